Partial Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    'Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_Tuner))

        Me.btnHelp_181_2_20.TabStop = False
        Me.rb181_2_20_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_20_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_20_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_2_20_OPL.Name = "rb181_2_20_OPL"
        Me.rb181_2_20_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb181_2_20_OPL.TabIndex = 2
        Me.rb181_2_20_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_2_20_SPR
        '
        Me.rb181_2_20_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_20_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_20_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_2_20_SPR.Name = "rb181_2_20_SPR"
        Me.rb181_2_20_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_2_20_SPR.TabIndex = 1
        Me.rb181_2_20_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_2_20
        '
        Me.chk181_2_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_20.Location = New System.Drawing.Point(8, 14)
        Me.chk181_2_20.Name = "chk181_2_20"
        Me.chk181_2_20.Size = New System.Drawing.Size(522, 25)
        Me.chk181_2_20.TabIndex = 0
        Me.chk181_2_20.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_2_1
        '
        Me.grb181_2_1.Controls.Add(Me.btnHelp_181_2_1)
        Me.grb181_2_1.Controls.Add(Me.rb181_2_1_OPL)
        Me.grb181_2_1.Controls.Add(Me.rb181_2_1_SPR)
        Me.grb181_2_1.Controls.Add(Me.chk181_2_1)
        Me.grb181_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_2_1.Location = New System.Drawing.Point(6, 30)
        Me.grb181_2_1.Name = "grb181_2_1"
        Me.grb181_2_1.Size = New System.Drawing.Size(534, 81)
        Me.grb181_2_1.TabIndex = 22
        Me.grb181_2_1.TabStop = False
        Me.grb181_2_1.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 2.1"
        '
        'btnHelp_181_2_1
        '
        Me.btnHelp_181_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_1.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_1.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_181_2_1.Name = "btnHelp_181_2_1"
        Me.btnHelp_181_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_1.TabIndex = 17
        Me.btnHelp_181_2_1.TabStop = False
        '
        'rb181_2_1_OPL
        '
        Me.rb181_2_1_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_1_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_1_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_2_1_OPL.Name = "rb181_2_1_OPL"
        Me.rb181_2_1_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb181_2_1_OPL.TabIndex = 2
        Me.rb181_2_1_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_2_1_SPR
        '
        Me.rb181_2_1_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_1_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_1_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_2_1_SPR.Name = "rb181_2_1_SPR"
        Me.rb181_2_1_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_2_1_SPR.TabIndex = 1
        Me.rb181_2_1_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_2_1
        '
        Me.chk181_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_1.Location = New System.Drawing.Point(8, 14)
        Me.chk181_2_1.Name = "chk181_2_1"
        Me.chk181_2_1.Size = New System.Drawing.Size(522, 25)
        Me.chk181_2_1.TabIndex = 0
        Me.chk181_2_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'tab138I
        '
        Me.tab138I.Controls.Add(Me.Panel1)
        Me.tab138I.Location = New System.Drawing.Point(4, 22)
        Me.tab138I.Name = "tab138I"
        Me.tab138I.Padding = New System.Windows.Forms.Padding(3)
        Me.tab138I.Size = New System.Drawing.Size(628, 560)
        Me.tab138I.TabIndex = 1
        Me.tab138I.Text = "173-ФЗ / 138-И / 117-И / 258-П"
        Me.tab138I.UseVisualStyleBackColor = True
        '
        'tabUP
        '
        Me.tabUP.Controls.Add(Me.Panel3)
        Me.tabUP.Location = New System.Drawing.Point(4, 22)
        Me.tabUP.Name = "tabUP"
        Me.tabUP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUP.Size = New System.Drawing.Size(628, 560)
        Me.tabUP.TabIndex = 2
        Me.tabUP.Text = "Указы Президента РФ"
        Me.tabUP.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(622, 559)
        Me.Panel3.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grb79_2)
        Me.GroupBox2.Controls.Add(Me.grb79_1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 524)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Нормы нормативных правовых актов, по которым будет осуществляться выявление наруш" & _
    "ений"
        '
        'grb79_2
        '
        Me.grb79_2.Controls.Add(Me.Label36)
        Me.grb79_2.Controls.Add(Me.btnHelp_79_2)
        Me.grb79_2.Controls.Add(Me.chk79_2)
        Me.grb79_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb79_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb79_2.Location = New System.Drawing.Point(6, 115)
        Me.grb79_2.Name = "grb79_2"
        Me.grb79_2.Size = New System.Drawing.Size(534, 81)
        Me.grb79_2.TabIndex = 23
        Me.grb79_2.TabStop = False
        Me.grb79_2.Text = "Указ Президента РФ от 28.02.2022 № 79 пункт 2"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(20, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(440, 28)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "Контроль производится на основе информации Платежей"
        '
        'btnHelp_79_2
        '
        Me.btnHelp_79_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_79_2.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_79_2.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_79_2.Name = "btnHelp_79_2"
        Me.btnHelp_79_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_79_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_79_2.TabIndex = 18
        Me.btnHelp_79_2.TabStop = False
        '
        'chk79_2
        '
        Me.chk79_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk79_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk79_2.Location = New System.Drawing.Point(8, 14)
        Me.chk79_2.Name = "chk79_2"
        Me.chk79_2.Size = New System.Drawing.Size(522, 25)
        Me.chk79_2.TabIndex = 0
        Me.chk79_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb79_1
        '
        Me.grb79_1.Controls.Add(Me.Label35)
        Me.grb79_1.Controls.Add(Me.btnHelp_79_1)
        Me.grb79_1.Controls.Add(Me.chk79_1)
        Me.grb79_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb79_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb79_1.Location = New System.Drawing.Point(6, 30)
        Me.grb79_1.Name = "grb79_1"
        Me.grb79_1.Size = New System.Drawing.Size(534, 81)
        Me.grb79_1.TabIndex = 22
        Me.grb79_1.TabStop = False
        Me.grb79_1.Text = "Указ Президента РФ от 28.02.2022 № 79 пункт 1"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(20, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(440, 28)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "Контроль производится на основе информации Платежей"
        '
        'btnHelp_79_1
        '
        Me.btnHelp_79_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_79_1.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_79_1.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_79_1.Name = "btnHelp_79_1"
        Me.btnHelp_79_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_79_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_79_1.TabIndex = 17
        Me.btnHelp_79_1.TabStop = False
        '
        'chk79_1
        '
        Me.chk79_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk79_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk79_1.Location = New System.Drawing.Point(8, 14)
        Me.chk79_1.Name = "chk79_1"
        Me.chk79_1.Size = New System.Drawing.Size(522, 25)
        Me.chk79_1.TabIndex = 0
        Me.chk79_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'tabResol
        '
        Me.tabResol.Controls.Add(Me.Panel4)
        Me.tabResol.Controls.Add(Me.GroupBox3)
        Me.tabResol.Location = New System.Drawing.Point(4, 22)
        Me.tabResol.Name = "tabResol"
        Me.tabResol.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResol.Size = New System.Drawing.Size(628, 560)
        Me.tabResol.TabIndex = 3
        Me.tabResol.Text = "Постановления Правительства РФ"
        Me.tabResol.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.GroupBox6)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(625, 559)
        Me.Panel4.TabIndex = 14
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.grb1681_1_B)
        Me.GroupBox6.Controls.Add(Me.grb2433_4_A)
        Me.GroupBox6.Controls.Add(Me.grb2433_3_V)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(612, 524)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Нормы нормативных правовых актов, по которым будет осуществляться выявление наруш" & _
    "ений"
        '
        'grb2433_4_A
        '
        Me.grb2433_4_A.Controls.Add(Me.Label39)
        Me.grb2433_4_A.Controls.Add(Me.btnHelp_2433_4_A)
        Me.grb2433_4_A.Controls.Add(Me.chk2433_4_A)
        Me.grb2433_4_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb2433_4_A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb2433_4_A.Location = New System.Drawing.Point(6, 115)
        Me.grb2433_4_A.Name = "grb2433_4_A"
        Me.grb2433_4_A.Size = New System.Drawing.Size(581, 81)
        Me.grb2433_4_A.TabIndex = 23
        Me.grb2433_4_A.TabStop = False
        Me.grb2433_4_A.Text = "Постановление Правительства РФ от 26 декабря 2022 г. N 2433 подпункт ""а"" пункта" & _
    " 4"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(20, 42)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(440, 28)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Контроль производится на основе информации Платежей"
        '
        'btnHelp_2433_4_A
        '
        Me.btnHelp_2433_4_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_2433_4_A.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_2433_4_A.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_2433_4_A.Name = "btnHelp_2433_4_A"
        Me.btnHelp_2433_4_A.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_2433_4_A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_2433_4_A.TabIndex = 18
        Me.btnHelp_2433_4_A.TabStop = False
        '
        'chk2433_4_A
        '
        Me.chk2433_4_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk2433_4_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk2433_4_A.Location = New System.Drawing.Point(8, 14)
        Me.chk2433_4_A.Name = "chk2433_4_A"
        Me.chk2433_4_A.Size = New System.Drawing.Size(522, 25)
        Me.chk2433_4_A.TabIndex = 0
        Me.chk2433_4_A.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb2433_3_V
        '
        Me.grb2433_3_V.Controls.Add(Me.Label40)
        Me.grb2433_3_V.Controls.Add(Me.btnHelp_2433_3_V)
        Me.grb2433_3_V.Controls.Add(Me.chk2433_3_V)
        Me.grb2433_3_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb2433_3_V.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb2433_3_V.Location = New System.Drawing.Point(6, 30)
        Me.grb2433_3_V.Name = "grb2433_3_V"
        Me.grb2433_3_V.Size = New System.Drawing.Size(581, 82)
        Me.grb2433_3_V.TabIndex = 22
        Me.grb2433_3_V.TabStop = False
        Me.grb2433_3_V.Text = "Постановление Правительства РФ от 26 декабря 2022 г. N 2433 подпункт ""в"" пункта 3"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(20, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(440, 28)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "Контроль производится на основе информации Платежей"
        '
        'btnHelp_2433_3_V
        '
        Me.btnHelp_2433_3_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_2433_3_V.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_2433_3_V.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_2433_3_V.Name = "btnHelp_2433_3_V"
        Me.btnHelp_2433_3_V.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_2433_3_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_2433_3_V.TabIndex = 17
        Me.btnHelp_2433_3_V.TabStop = False
        '
        'chk2433_3_V
        '
        Me.chk2433_3_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk2433_3_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk2433_3_V.Location = New System.Drawing.Point(8, 14)
        Me.chk2433_3_V.Name = "chk2433_3_V"
        Me.chk2433_3_V.Size = New System.Drawing.Size(522, 25)
        Me.chk2433_3_V.TabIndex = 0
        Me.chk2433_3_V.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(550, 524)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Нормы нормативных правовых актов, по которым будет осуществляться выявление наруш" & _
    "ений"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 115)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(534, 81)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Указ Президента РФ от 28.02.2022 № 79 пункт 2"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(20, 42)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(440, 28)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "Контроль производится на основе информации Платежей"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.PictureBox1.Location = New System.Drawing.Point(502, 36)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(8, 14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(522, 25)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.PictureBox2)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 30)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(534, 81)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Указ Президента РФ от 28.02.2022 № 79 пункт 1"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(20, 42)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(440, 28)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "Контроль производится на основе информации Платежей"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.PictureBox2.Location = New System.Drawing.Point(502, 36)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(8, 14)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(522, 25)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb1681_1_B
        '
        Me.grb1681_1_B.Controls.Add(Me.Label41)
        Me.grb1681_1_B.Controls.Add(Me.btnHelp_1681_1_B)
        Me.grb1681_1_B.Controls.Add(Me.chk1681_1_B)
        Me.grb1681_1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb1681_1_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb1681_1_B.Location = New System.Drawing.Point(6, 202)
        Me.grb1681_1_B.Name = "grb1681_1_B"
        Me.grb1681_1_B.Size = New System.Drawing.Size(581, 81)
        Me.grb1681_1_B.TabIndex = 24
        Me.grb1681_1_B.TabStop = False
        Me.grb1681_1_B.Text = "Постановление Правительства РФ от 12 октября 2023 г. N 1681 подпункт ""б"" пункта " & _
    "1"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(20, 42)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(440, 28)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Контроль производится на основе информации Платежей"
        '
        'btnHelp_1681_1_B
        '
        Me.btnHelp_1681_1_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_1681_1_B.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnHelp_1681_1_B.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_1681_1_B.Name = "btnHelp_1681_1_B"
        Me.btnHelp_1681_1_B.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_1681_1_B.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_1681_1_B.TabIndex = 18
        Me.btnHelp_1681_1_B.TabStop = False
        '
        'chk1681_1_B
        '
        Me.chk1681_1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk1681_1_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1681_1_B.Location = New System.Drawing.Point(8, 14)
        Me.chk1681_1_B.Name = "chk1681_1_B"
        Me.chk1681_1_B.Size = New System.Drawing.Size(522, 25)
        Me.chk1681_1_B.TabIndex = 0
        Me.chk1681_1_B.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'Frm4498U_Tuner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(656, 753)
        Me.Controls.Add(Me.TabVIOLATIONS)
        Me.Controls.Add(Me.cmbMode)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTunerVIDOP)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(900, 870)
        Me.Name = "Frm4498U_Tuner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка выявления нарушений"
        Me.GroupBox1.ResumeLayout(False)
        Me.grb173_19_1_3.ResumeLayout(False)
        Me.grb173_19_1_3.PerformLayout()
        CType(Me.btnHelp_173_19_1_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_9_1_2.ResumeLayout(False)
        Me.grb138_9_1_2.PerformLayout()
        CType(Me.btnHelp_138_9_1_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_2_6.ResumeLayout(False)
        Me.grb138_2_6.PerformLayout()
        CType(Me.btnHelp_138_2_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_3_11.ResumeLayout(False)
        Me.grb138_3_11.PerformLayout()
        CType(Me.btnHelp_138_3_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_2_5.ResumeLayout(False)
        Me.grb138_2_5.PerformLayout()
        CType(Me.btnHelp_138_2_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_3_10.ResumeLayout(False)
        Me.grb138_3_10.PerformLayout()
        CType(Me.btnHelp_138_3_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_3_8.ResumeLayout(False)
        Me.grb138_3_8.PerformLayout()
        CType(Me.btnHelp_138_3_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_12_4.ResumeLayout(False)
        Me.grb138_6_12_4.PerformLayout()
        CType(Me.btnHelp_138_6_12_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_12_1.ResumeLayout(False)
        Me.grb138_6_12_1.PerformLayout()
        CType(Me.btnHelp_138_6_12_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_14_2.ResumeLayout(False)
        Me.grb138_14_2.PerformLayout()
        CType(Me.btnHelp_138_14_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_9_8.ResumeLayout(False)
        Me.grb138_9_8.PerformLayout()
        CType(Me.btnHelp_138_9_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_8_8.ResumeLayout(False)
        Me.grb138_8_8.PerformLayout()
        CType(Me.btnHelp_138_8_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_8_4.ResumeLayout(False)
        Me.grb138_8_4.PerformLayout()
        CType(Me.btnHelp_138_8_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_7.ResumeLayout(False)
        Me.grb138_6_5_7.PerformLayout()
        CType(Me.btnHelp_138_6_5_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_6.ResumeLayout(False)
        Me.grb138_6_5_6.PerformLayout()
        CType(Me.btnHelp_138_6_5_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_5.ResumeLayout(False)
        Me.grb138_6_5_5.PerformLayout()
        CType(Me.btnHelp_138_6_5_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_4.ResumeLayout(False)
        Me.grb138_6_5_4.PerformLayout()
        CType(Me.btnHelp_138_6_5_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_3.ResumeLayout(False)
        Me.grb138_6_5_3.PerformLayout()
        CType(Me.btnHelp_138_6_5_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_2.ResumeLayout(False)
        Me.grb138_6_5_2.PerformLayout()
        CType(Me.btnHelp_138_6_5_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_6_5_1.ResumeLayout(False)
        Me.grb138_6_5_1.PerformLayout()
        CType(Me.btnHelp_138_6_5_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb173_19_1_2.ResumeLayout(False)
        Me.grb173_19_1_2.PerformLayout()
        CType(Me.btnHelp_173_19_1_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb173_19_1_1.ResumeLayout(False)
        Me.grb173_19_1_1.PerformLayout()
        CType(Me.btnHelp_173_19_1_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_16_3.ResumeLayout(False)
        Me.grb138_16_3.PerformLayout()
        CType(Me.btnHelp_138_16_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_12_6.ResumeLayout(False)
        Me.grb138_12_6.PerformLayout()
        CType(Me.btnHelp_138_12_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_12_5.ResumeLayout(False)
        Me.grb138_12_5.PerformLayout()
        CType(Me.btnHelp_138_12_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_11_10.ResumeLayout(False)
        Me.grb138_11_10.PerformLayout()
        CType(Me.btnHelp_138_11_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_9_7.ResumeLayout(False)
        Me.grb138_9_7.PerformLayout()
        CType(Me.btnHelp_138_9_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_9_2_2.ResumeLayout(False)
        Me.grb138_9_2_2.PerformLayout()
        CType(Me.btnHelp_138_9_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_9_2_1.ResumeLayout(False)
        Me.grb138_9_2_1.PerformLayout()
        CType(Me.btnHelp_138_9_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_3_15.ResumeLayout(False)
        Me.grb138_3_15.PerformLayout()
        CType(Me.btnHelp_138_3_15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_2_9.ResumeLayout(False)
        Me.grb138_2_9.PerformLayout()
        CType(Me.btnHelp_138_2_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb138_2_3.ResumeLayout(False)
        Me.grb138_2_3.PerformLayout()
        CType(Me.btnHelp_138_2_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb117_3_15.ResumeLayout(False)
        Me.gb117_3_15.PerformLayout()
        CType(Me.btnHelp_117_3_15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb258_2_17.ResumeLayout(False)
        Me.gb258_2_17.PerformLayout()
        CType(Me.btnHelp_258_2_17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb117_4_10.ResumeLayout(False)
        Me.gb117_4_10.PerformLayout()
        CType(Me.btnHelp_117_4_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb258_2_7.ResumeLayout(False)
        Me.gb258_2_7.PerformLayout()
        CType(Me.btnHelp_258_2_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb258_2_4.ResumeLayout(False)
        Me.gb258_2_4.PerformLayout()
        CType(Me.btnHelp_258_2_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb117_3_14.ResumeLayout(False)
        Me.gb117_3_14.PerformLayout()
        CType(Me.btnHelp_117_3_14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb117_1_3.ResumeLayout(False)
        Me.gb117_1_3.PerformLayout()
        CType(Me.btnHelp_117_1_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb117_2_4.ResumeLayout(False)
        Me.gb117_2_4.PerformLayout()
        CType(Me.btnHelp_117_2_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TabVIOLATIONS.ResumeLayout(False)
        Me.tab181I.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.gb181I.ResumeLayout(False)
        Me.grb181_2_24.ResumeLayout(False)
        Me.grb181_2_24.PerformLayout()
        CType(Me.btnHelp_181_2_24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_10_2_5.ResumeLayout(False)
        Me.grb181_10_2_5.PerformLayout()
        CType(Me.btnHelp_181_10_2_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_2_23.ResumeLayout(False)
        Me.grb181_2_23.PerformLayout()
        CType(Me.btnHelp_181_2_23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_7_8.ResumeLayout(False)
        Me.grb181_7_8.PerformLayout()
        CType(Me.btnHelp_181_7_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_4.ResumeLayout(False)
        Me.grb181_5_7_4.PerformLayout()
        CType(Me.btnHelp_181_5_7_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_8_2_1.ResumeLayout(False)
        Me.grb181_8_2_1.PerformLayout()
        CType(Me.btnHelp_181_8_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_10_13.ResumeLayout(False)
        Me.grb181_10_13.PerformLayout()
        CType(Me.btnHelp_181_10_13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_10_11.ResumeLayout(False)
        Me.grb181_10_11.PerformLayout()
        CType(Me.btnHelp_181_10_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_2_22.ResumeLayout(False)
        Me.grb181_2_22.PerformLayout()
        CType(Me.btnHelp_181_2_22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_10.ResumeLayout(False)
        Me.grb181_5_10.PerformLayout()
        CType(Me.btnHelp_181_5_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_12_1.ResumeLayout(False)
        Me.grb181_12_1.PerformLayout()
        CType(Me.btnHelp_181_12_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_8_8.ResumeLayout(False)
        Me.grb181_8_8.PerformLayout()
        CType(Me.btnHelp_181_8_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_7_9.ResumeLayout(False)
        Me.grb181_7_9.PerformLayout()
        CType(Me.btnHelp_181_7_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_7_4.ResumeLayout(False)
        Me.grb181_7_4.PerformLayout()
        CType(Me.btnHelp_181_7_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_8.ResumeLayout(False)
        Me.grb181_5_7_8.PerformLayout()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_7.ResumeLayout(False)
        Me.grb181_5_7_7.PerformLayout()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_6.ResumeLayout(False)
        Me.grb181_5_7_6.PerformLayout()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_5.ResumeLayout(False)
        Me.grb181_5_7_5.PerformLayout()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_3.ResumeLayout(False)
        Me.grb181_5_7_3.PerformLayout()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_1.ResumeLayout(False)
        Me.grb181_5_7_1.PerformLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_5_7_2.ResumeLayout(False)
        Me.grb181_5_7_2.PerformLayout()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_14_2.ResumeLayout(False)
        Me.grb181_14_2.PerformLayout()
        CType(Me.btnHelp_181_14_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_10_5.ResumeLayout(False)
        Me.grb181_10_5.PerformLayout()
        CType(Me.btnHelp_181_10_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_10_4.ResumeLayout(False)
        Me.grb181_10_4.PerformLayout()
        CType(Me.btnHelp_181_10_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_8_7.ResumeLayout(False)
        Me.grb181_8_7.PerformLayout()
        CType(Me.btnHelp_181_8_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_8_2_2.ResumeLayout(False)
        Me.grb181_8_2_2.PerformLayout()
        CType(Me.btnHelp_181_8_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_2_20.ResumeLayout(False)
        Me.grb181_2_20.PerformLayout()
        CType(Me.btnHelp_181_2_20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb181_2_1.ResumeLayout(False)
        Me.grb181_2_1.PerformLayout()
        CType(Me.btnHelp_181_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab138I.ResumeLayout(False)
        Me.tabUP.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grb79_2.ResumeLayout(False)
        Me.grb79_2.PerformLayout()
        CType(Me.btnHelp_79_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb79_1.ResumeLayout(False)
        Me.grb79_1.PerformLayout()
        CType(Me.btnHelp_79_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabResol.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.grb2433_4_A.ResumeLayout(False)
        Me.grb2433_4_A.PerformLayout()
        CType(Me.btnHelp_2433_4_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb2433_3_V.ResumeLayout(False)
        Me.grb2433_3_V.PerformLayout()
        CType(Me.btnHelp_2433_3_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb1681_1_B.ResumeLayout(False)
        Me.grb1681_1_B.PerformLayout()
        CType(Me.btnHelp_1681_1_B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
