Partial Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ: следующая процедура обязательна для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Label21.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_8_2_1
        '
        chk181_8_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_8_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_8_2_1.Location = New System.Drawing.Point(8, 13)
        chk181_8_2_1.Name = "chk181_8_2_1"
        chk181_8_2_1.Size = New System.Drawing.Size(496, 20)
        chk181_8_2_1.TabIndex = 13
        chk181_8_2_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_10_13
        '
        grb181_10_13.Controls.Add(btnHelp_181_10_13)
        grb181_10_13.Controls.Add(rb181_10_13_OPL)
        grb181_10_13.Controls.Add(rb181_10_13_SPR)
        grb181_10_13.Controls.Add(chk181_10_13)
        grb181_10_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_10_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_10_13.Location = New System.Drawing.Point(6, 2050)
        grb181_10_13.Name = "grb181_10_13"
        grb181_10_13.Size = New System.Drawing.Size(534, 81)
        grb181_10_13.TabIndex = 50
        grb181_10_13.TabStop = False
        grb181_10_13.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 10.13"
        '
        'btnHelp_181_10_13
        '
        btnHelp_181_10_13.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_10_13.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_10_13.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_10_13.Name = "btnHelp_181_10_13"
        btnHelp_181_10_13.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_10_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_10_13.TabIndex = 20
        btnHelp_181_10_13.TabStop = False
        '
        'rb181_10_13_OPL
        '
        rb181_10_13_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_13_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_13_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_10_13_OPL.Name = "rb181_10_13_OPL"
        rb181_10_13_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_10_13_OPL.TabIndex = 2
        rb181_10_13_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_10_13_SPR
        '
        rb181_10_13_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_13_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_13_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_10_13_SPR.Name = "rb181_10_13_SPR"
        rb181_10_13_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_10_13_SPR.TabIndex = 1
        rb181_10_13_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_10_13
        '
        chk181_10_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_10_13.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_10_13.Location = New System.Drawing.Point(8, 14)
        chk181_10_13.Name = "chk181_10_13"
        chk181_10_13.Size = New System.Drawing.Size(514, 25)
        chk181_10_13.TabIndex = 0
        chk181_10_13.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_10_11
        '
        grb181_10_11.Controls.Add(btnHelp_181_10_11)
        grb181_10_11.Controls.Add(rb181_10_11_OPL)
        grb181_10_11.Controls.Add(rb181_10_11_SPR)
        grb181_10_11.Controls.Add(chk181_10_11)
        grb181_10_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_10_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_10_11.Location = New System.Drawing.Point(6, 1960)
        grb181_10_11.Name = "grb181_10_11"
        grb181_10_11.Size = New System.Drawing.Size(534, 81)
        grb181_10_11.TabIndex = 48
        grb181_10_11.TabStop = False
        grb181_10_11.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 10.11"
        '
        'btnHelp_181_10_11
        '
        btnHelp_181_10_11.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_10_11.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_10_11.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_10_11.Name = "btnHelp_181_10_11"
        btnHelp_181_10_11.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_10_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_10_11.TabIndex = 20
        btnHelp_181_10_11.TabStop = False
        '
        'rb181_10_11_OPL
        '
        rb181_10_11_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_11_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_11_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_10_11_OPL.Name = "rb181_10_11_OPL"
        rb181_10_11_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_10_11_OPL.TabIndex = 2
        rb181_10_11_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_10_11_SPR
        '
        rb181_10_11_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_11_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_11_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_10_11_SPR.Name = "rb181_10_11_SPR"
        rb181_10_11_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_10_11_SPR.TabIndex = 1
        rb181_10_11_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_10_11
        '
        chk181_10_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_10_11.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_10_11.Location = New System.Drawing.Point(8, 14)
        chk181_10_11.Name = "chk181_10_11"
        chk181_10_11.Size = New System.Drawing.Size(514, 25)
        chk181_10_11.TabIndex = 0
        chk181_10_11.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_2_22
        '
        grb181_2_22.Controls.Add(btnHelp_181_2_22)
        grb181_2_22.Controls.Add(rb181_2_22_OPL)
        grb181_2_22.Controls.Add(rb181_2_22_SPR)
        grb181_2_22.Controls.Add(chk181_2_22)
        grb181_2_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_2_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_2_22.Location = New System.Drawing.Point(6, 203)
        grb181_2_22.Name = "grb181_2_22"
        grb181_2_22.Size = New System.Drawing.Size(534, 81)
        grb181_2_22.TabIndex = 24
        grb181_2_22.TabStop = False
        grb181_2_22.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 2.22"
        '
        'btnHelp_181_2_22
        '
        btnHelp_181_2_22.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_2_22.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_2_22.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_2_22.Name = "btnHelp_181_2_22"
        btnHelp_181_2_22.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_2_22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_2_22.TabIndex = 19
        btnHelp_181_2_22.TabStop = False
        '
        'rb181_2_22_OPL
        '
        rb181_2_22_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_2_22_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_2_22_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_2_22_OPL.Name = "rb181_2_22_OPL"
        rb181_2_22_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_2_22_OPL.TabIndex = 2
        rb181_2_22_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_2_22_SPR
        '
        rb181_2_22_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_2_22_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_2_22_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_2_22_SPR.Name = "rb181_2_22_SPR"
        rb181_2_22_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_2_22_SPR.TabIndex = 1
        rb181_2_22_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_2_22
        '
        chk181_2_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_2_22.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_2_22.Location = New System.Drawing.Point(8, 14)
        chk181_2_22.Name = "chk181_2_22"
        chk181_2_22.Size = New System.Drawing.Size(514, 25)
        chk181_2_22.TabIndex = 0
        chk181_2_22.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_10
        '
        grb181_5_10.Controls.Add(btnHelp_181_5_10)
        grb181_5_10.Controls.Add(Label23)
        grb181_5_10.Controls.Add(chk181_5_10)
        grb181_5_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_10.Location = New System.Drawing.Point(6, 1114)
        grb181_5_10.Name = "grb181_5_10"
        grb181_5_10.Size = New System.Drawing.Size(534, 64)
        grb181_5_10.TabIndex = 46
        grb181_5_10.TabStop = False
        grb181_5_10.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.10"
        '
        'btnHelp_181_5_10
        '
        btnHelp_181_5_10.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_10.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_10.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_5_10.Name = "btnHelp_181_5_10"
        btnHelp_181_5_10.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_10.TabIndex = 19
        btnHelp_181_5_10.TabStop = False
        '
        'Label23
        '
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Label23.Location = New System.Drawing.Point(24, 32)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(440, 28)
        Label23.TabIndex = 3
        Label23.Text = "Контроль производится на основе информации УК"
        '
        'chk181_5_10
        '
        chk181_5_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_10.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_10.Location = New System.Drawing.Point(8, 13)
        chk181_5_10.Name = "chk181_5_10"
        chk181_5_10.Size = New System.Drawing.Size(496, 20)
        chk181_5_10.TabIndex = 13
        chk181_5_10.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_12_1
        '
        grb181_12_1.Controls.Add(btnHelp_181_12_1)
        grb181_12_1.Controls.Add(Label24)
        grb181_12_1.Controls.Add(chk181_12_1)
        grb181_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_12_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_12_1.Location = New System.Drawing.Point(6, 2140)
        grb181_12_1.Name = "grb181_12_1"
        grb181_12_1.Size = New System.Drawing.Size(534, 56)
        grb181_12_1.TabIndex = 45
        grb181_12_1.TabStop = False
        grb181_12_1.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 12.1"
        '
        'btnHelp_181_12_1
        '
        btnHelp_181_12_1.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_12_1.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_12_1.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_12_1.Name = "btnHelp_181_12_1"
        btnHelp_181_12_1.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_12_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_12_1.TabIndex = 20
        btnHelp_181_12_1.TabStop = False
        '
        'Label24
        '
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Label24.Location = New System.Drawing.Point(24, 35)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(464, 16)
        Label24.TabIndex = 3
        Label24.Text = "Контроль производится на основе информации УК"
        '
        'chk181_12_1
        '
        chk181_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_12_1.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_12_1.Location = New System.Drawing.Point(8, 16)
        chk181_12_1.Name = "chk181_12_1"
        chk181_12_1.Size = New System.Drawing.Size(496, 20)
        chk181_12_1.TabIndex = 10
        chk181_12_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_8_8
        '
        grb181_8_8.Controls.Add(btnHelp_181_8_8)
        grb181_8_8.Controls.Add(Label25)
        grb181_8_8.Controls.Add(chk181_8_8)
        grb181_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_8_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_8_8.Location = New System.Drawing.Point(6, 1605)
        grb181_8_8.Name = "grb181_8_8"
        grb181_8_8.Size = New System.Drawing.Size(534, 64)
        grb181_8_8.TabIndex = 44
        grb181_8_8.TabStop = False
        grb181_8_8.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 8.8"
        '
        'btnHelp_181_8_8
        '
        btnHelp_181_8_8.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_8_8.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_8_8.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_8_8.Name = "btnHelp_181_8_8"
        btnHelp_181_8_8.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_8_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_8_8.TabIndex = 20
        btnHelp_181_8_8.TabStop = False
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Label25.Location = New System.Drawing.Point(24, 32)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(440, 28)
        Label25.TabIndex = 3
        Label25.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_8_8
        '
        chk181_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_8_8.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_8_8.Location = New System.Drawing.Point(8, 13)
        chk181_8_8.Name = "chk181_8_8"
        chk181_8_8.Size = New System.Drawing.Size(496, 20)
        chk181_8_8.TabIndex = 13
        chk181_8_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_7_9
        '
        grb181_7_9.Controls.Add(btnHelp_181_7_9)
        grb181_7_9.Controls.Add(Label26)
        grb181_7_9.Controls.Add(chk181_7_9)
        grb181_7_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_7_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_7_9.Location = New System.Drawing.Point(6, 1326)
        grb181_7_9.Name = "grb181_7_9"
        grb181_7_9.Size = New System.Drawing.Size(534, 64)
        grb181_7_9.TabIndex = 43
        grb181_7_9.TabStop = False
        grb181_7_9.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 7.9"
        '
        'btnHelp_181_7_9
        '
        btnHelp_181_7_9.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_7_9.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_7_9.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_7_9.Name = "btnHelp_181_7_9"
        btnHelp_181_7_9.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_7_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_7_9.TabIndex = 19
        btnHelp_181_7_9.TabStop = False
        '
        'Label26
        '
        Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Label26.Location = New System.Drawing.Point(24, 32)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(440, 28)
        Label26.TabIndex = 3
        Label26.Text = "Контроль производится на основе информации о внесении изменений в УК"
        '
        'chk181_7_9
        '
        chk181_7_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_7_9.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_7_9.Location = New System.Drawing.Point(8, 13)
        chk181_7_9.Name = "chk181_7_9"
        chk181_7_9.Size = New System.Drawing.Size(496, 20)
        chk181_7_9.TabIndex = 13
        chk181_7_9.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_7_4
        '
        grb181_7_4.Controls.Add(btnHelp_181_7_4)
        grb181_7_4.Controls.Add(Label27)
        grb181_7_4.Controls.Add(chk181_7_4)
        grb181_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_7_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_7_4.Location = New System.Drawing.Point(6, 1184)
        grb181_7_4.Name = "grb181_7_4"
        grb181_7_4.Size = New System.Drawing.Size(534, 64)
        grb181_7_4.TabIndex = 42
        grb181_7_4.TabStop = False
        grb181_7_4.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 7.4"
        '
        'btnHelp_181_7_4
        '
        btnHelp_181_7_4.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_7_4.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_7_4.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_7_4.Name = "btnHelp_181_7_4"
        btnHelp_181_7_4.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_7_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_7_4.TabIndex = 19
        btnHelp_181_7_4.TabStop = False
        '
        'Label27
        '
        Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Label27.Location = New System.Drawing.Point(24, 32)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(440, 28)
        Label27.TabIndex = 3
        Label27.Text = "Контроль производится на основе информации о внесении изменений в УК"
        '
        'chk181_7_4
        '
        chk181_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_7_4.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_7_4.Location = New System.Drawing.Point(8, 13)
        chk181_7_4.Name = "chk181_7_4"
        chk181_7_4.Size = New System.Drawing.Size(496, 20)
        chk181_7_4.TabIndex = 13
        chk181_7_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_8
        '
        grb181_5_7_8.Controls.Add(btnHelp_181_5_7_8)
        grb181_5_7_8.Controls.Add(Label28)
        grb181_5_7_8.Controls.Add(chk181_5_7_8)
        grb181_5_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_8.Location = New System.Drawing.Point(6, 1044)
        grb181_5_7_8.Name = "grb181_5_7_8"
        grb181_5_7_8.Size = New System.Drawing.Size(534, 64)
        grb181_5_7_8.TabIndex = 41
        grb181_5_7_8.TabStop = False
        grb181_5_7_8.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.8"
        '
        'btnHelp_181_5_7_8
        '
        btnHelp_181_5_7_8.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_8.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_8.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_5_7_8.Name = "btnHelp_181_5_7_8"
        btnHelp_181_5_7_8.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_8.TabIndex = 19
        btnHelp_181_5_7_8.TabStop = False
        '
        'Label28
        '
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Label28.Location = New System.Drawing.Point(24, 32)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(440, 28)
        Label28.TabIndex = 3
        Label28.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_5_7_8
        '
        chk181_5_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_8.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_8.Location = New System.Drawing.Point(8, 13)
        chk181_5_7_8.Name = "chk181_5_7_8"
        chk181_5_7_8.Size = New System.Drawing.Size(496, 20)
        chk181_5_7_8.TabIndex = 13
        chk181_5_7_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_7
        '
        grb181_5_7_7.Controls.Add(btnHelp_181_5_7_7)
        grb181_5_7_7.Controls.Add(Label29)
        grb181_5_7_7.Controls.Add(chk181_5_7_7)
        grb181_5_7_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_7.Location = New System.Drawing.Point(6, 975)
        grb181_5_7_7.Name = "grb181_5_7_7"
        grb181_5_7_7.Size = New System.Drawing.Size(534, 64)
        grb181_5_7_7.TabIndex = 40
        grb181_5_7_7.TabStop = False
        grb181_5_7_7.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.7"
        '
        'btnHelp_181_5_7_7
        '
        btnHelp_181_5_7_7.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_7.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_7.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_5_7_7.Name = "btnHelp_181_5_7_7"
        btnHelp_181_5_7_7.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_7.TabIndex = 19
        btnHelp_181_5_7_7.TabStop = False
        '
        'Label29
        '
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Label29.Location = New System.Drawing.Point(24, 32)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(440, 28)
        Label29.TabIndex = 3
        Label29.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_5_7_7
        '
        chk181_5_7_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_7.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_7.Location = New System.Drawing.Point(8, 13)
        chk181_5_7_7.Name = "chk181_5_7_7"
        chk181_5_7_7.Size = New System.Drawing.Size(496, 20)
        chk181_5_7_7.TabIndex = 13
        chk181_5_7_7.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_6
        '
        grb181_5_7_6.Controls.Add(btnHelp_181_5_7_6)
        grb181_5_7_6.Controls.Add(Label30)
        grb181_5_7_6.Controls.Add(chk181_5_7_6)
        grb181_5_7_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_6.Location = New System.Drawing.Point(6, 905)
        grb181_5_7_6.Name = "grb181_5_7_6"
        grb181_5_7_6.Size = New System.Drawing.Size(534, 64)
        grb181_5_7_6.TabIndex = 39
        grb181_5_7_6.TabStop = False
        grb181_5_7_6.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.6"
        '
        'btnHelp_181_5_7_6
        '
        btnHelp_181_5_7_6.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_6.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_6.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_5_7_6.Name = "btnHelp_181_5_7_6"
        btnHelp_181_5_7_6.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_6.TabIndex = 19
        btnHelp_181_5_7_6.TabStop = False
        '
        'Label30
        '
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Label30.Location = New System.Drawing.Point(24, 32)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(440, 28)
        Label30.TabIndex = 3
        Label30.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_5_7_6
        '
        chk181_5_7_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_6.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_6.Location = New System.Drawing.Point(8, 13)
        chk181_5_7_6.Name = "chk181_5_7_6"
        chk181_5_7_6.Size = New System.Drawing.Size(496, 20)
        chk181_5_7_6.TabIndex = 13
        chk181_5_7_6.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_5
        '
        grb181_5_7_5.Controls.Add(btnHelp_181_5_7_5)
        grb181_5_7_5.Controls.Add(Label31)
        grb181_5_7_5.Controls.Add(chk181_5_7_5)
        grb181_5_7_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_5.Location = New System.Drawing.Point(6, 835)
        grb181_5_7_5.Name = "grb181_5_7_5"
        grb181_5_7_5.Size = New System.Drawing.Size(534, 64)
        grb181_5_7_5.TabIndex = 38
        grb181_5_7_5.TabStop = False
        grb181_5_7_5.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.5"
        '
        'btnHelp_181_5_7_5
        '
        btnHelp_181_5_7_5.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_5.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_5.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_5_7_5.Name = "btnHelp_181_5_7_5"
        btnHelp_181_5_7_5.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_5.TabIndex = 19
        btnHelp_181_5_7_5.TabStop = False
        '
        'Label31
        '
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Label31.Location = New System.Drawing.Point(24, 32)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(440, 28)
        Label31.TabIndex = 3
        Label31.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_5_7_5
        '
        chk181_5_7_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_5.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_5.Location = New System.Drawing.Point(8, 13)
        chk181_5_7_5.Name = "chk181_5_7_5"
        chk181_5_7_5.Size = New System.Drawing.Size(496, 20)
        chk181_5_7_5.TabIndex = 13
        chk181_5_7_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_3
        '
        grb181_5_7_3.Controls.Add(btnHelp_181_5_7_3)
        grb181_5_7_3.Controls.Add(rb181_5_7_3_OPL)
        grb181_5_7_3.Controls.Add(rb181_5_7_3_SPR)
        grb181_5_7_3.Controls.Add(chk181_5_7_3)
        grb181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_3.Location = New System.Drawing.Point(6, 645)
        grb181_5_7_3.Name = "grb181_5_7_3"
        grb181_5_7_3.Size = New System.Drawing.Size(534, 81)
        grb181_5_7_3.TabIndex = 37
        grb181_5_7_3.TabStop = False
        grb181_5_7_3.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.3"
        '
        'btnHelp_181_5_7_3
        '
        btnHelp_181_5_7_3.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_3.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_3.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_5_7_3.Name = "btnHelp_181_5_7_3"
        btnHelp_181_5_7_3.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_3.TabIndex = 19
        btnHelp_181_5_7_3.TabStop = False
        '
        'rb181_5_7_3_OPL
        '
        rb181_5_7_3_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_3_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_3_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_5_7_3_OPL.Name = "rb181_5_7_3_OPL"
        rb181_5_7_3_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_5_7_3_OPL.TabIndex = 2
        rb181_5_7_3_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_5_7_3_SPR
        '
        rb181_5_7_3_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_3_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_3_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_5_7_3_SPR.Name = "rb181_5_7_3_SPR"
        rb181_5_7_3_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_5_7_3_SPR.TabIndex = 1
        rb181_5_7_3_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_5_7_3
        '
        chk181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_3.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_3.Location = New System.Drawing.Point(8, 14)
        chk181_5_7_3.Name = "chk181_5_7_3"
        chk181_5_7_3.Size = New System.Drawing.Size(516, 25)
        chk181_5_7_3.TabIndex = 0
        chk181_5_7_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_1
        '
        grb181_5_7_1.Controls.Add(btnHelp_181_5_7_1)
        grb181_5_7_1.Controls.Add(rb181_5_7_1_OPL)
        grb181_5_7_1.Controls.Add(rb181_5_7_1_SPR)
        grb181_5_7_1.Controls.Add(chk181_5_7_1)
        grb181_5_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_1.Location = New System.Drawing.Point(6, 470)
        grb181_5_7_1.Name = "grb181_5_7_1"
        grb181_5_7_1.Size = New System.Drawing.Size(534, 81)
        grb181_5_7_1.TabIndex = 36
        grb181_5_7_1.TabStop = False
        grb181_5_7_1.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.1"
        '
        'btnHelp_181_5_7_1
        '
        btnHelp_181_5_7_1.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_1.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_1.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_5_7_1.Name = "btnHelp_181_5_7_1"
        btnHelp_181_5_7_1.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_1.TabIndex = 19
        btnHelp_181_5_7_1.TabStop = False
        '
        'rb181_5_7_1_OPL
        '
        rb181_5_7_1_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_1_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_1_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_5_7_1_OPL.Name = "rb181_5_7_1_OPL"
        rb181_5_7_1_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_5_7_1_OPL.TabIndex = 2
        rb181_5_7_1_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_5_7_1_SPR
        '
        rb181_5_7_1_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_1_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_1_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_5_7_1_SPR.Name = "rb181_5_7_1_SPR"
        rb181_5_7_1_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_5_7_1_SPR.TabIndex = 1
        rb181_5_7_1_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_5_7_1
        '
        chk181_5_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_1.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_1.Location = New System.Drawing.Point(8, 14)
        chk181_5_7_1.Name = "chk181_5_7_1"
        chk181_5_7_1.Size = New System.Drawing.Size(516, 25)
        chk181_5_7_1.TabIndex = 0
        chk181_5_7_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_2
        '
        grb181_5_7_2.Controls.Add(btnHelp_181_5_7_2)
        grb181_5_7_2.Controls.Add(rb181_5_7_2_OPL)
        grb181_5_7_2.Controls.Add(rb181_5_7_2_SPR)
        grb181_5_7_2.Controls.Add(chk181_5_7_2)
        grb181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_5_7_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_5_7_2.Location = New System.Drawing.Point(6, 559)
        grb181_5_7_2.Name = "grb181_5_7_2"
        grb181_5_7_2.Size = New System.Drawing.Size(534, 81)
        grb181_5_7_2.TabIndex = 35
        grb181_5_7_2.TabStop = False
        grb181_5_7_2.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.2"
        '
        'btnHelp_181_5_7_2
        '
        btnHelp_181_5_7_2.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_5_7_2.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_5_7_2.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_5_7_2.Name = "btnHelp_181_5_7_2"
        btnHelp_181_5_7_2.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_5_7_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_5_7_2.TabIndex = 19
        btnHelp_181_5_7_2.TabStop = False
        '
        'rb181_5_7_2_OPL
        '
        rb181_5_7_2_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_2_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_2_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_5_7_2_OPL.Name = "rb181_5_7_2_OPL"
        rb181_5_7_2_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_5_7_2_OPL.TabIndex = 2
        rb181_5_7_2_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_5_7_2_SPR
        '
        rb181_5_7_2_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_5_7_2_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_5_7_2_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_5_7_2_SPR.Name = "rb181_5_7_2_SPR"
        rb181_5_7_2_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_5_7_2_SPR.TabIndex = 1
        rb181_5_7_2_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_5_7_2
        '
        chk181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_5_7_2.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_5_7_2.Location = New System.Drawing.Point(8, 14)
        chk181_5_7_2.Name = "chk181_5_7_2"
        chk181_5_7_2.Size = New System.Drawing.Size(516, 25)
        chk181_5_7_2.TabIndex = 0
        chk181_5_7_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_14_2
        '
        grb181_14_2.Controls.Add(btnHelp_181_14_2)
        grb181_14_2.Controls.Add(rb181_14_2_OPL)
        grb181_14_2.Controls.Add(rb181_14_2_SPR)
        grb181_14_2.Controls.Add(chk181_14_2)
        grb181_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_14_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_14_2.Location = New System.Drawing.Point(6, 2205)
        grb181_14_2.Name = "grb181_14_2"
        grb181_14_2.Size = New System.Drawing.Size(534, 81)
        grb181_14_2.TabIndex = 32
        grb181_14_2.TabStop = False
        grb181_14_2.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 14.2"
        '
        'btnHelp_181_14_2
        '
        btnHelp_181_14_2.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_14_2.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_14_2.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_14_2.Name = "btnHelp_181_14_2"
        btnHelp_181_14_2.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_14_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_14_2.TabIndex = 20
        btnHelp_181_14_2.TabStop = False
        '
        'rb181_14_2_OPL
        '
        rb181_14_2_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_14_2_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_14_2_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_14_2_OPL.Name = "rb181_14_2_OPL"
        rb181_14_2_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_14_2_OPL.TabIndex = 2
        rb181_14_2_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_14_2_SPR
        '
        rb181_14_2_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_14_2_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_14_2_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_14_2_SPR.Name = "rb181_14_2_SPR"
        rb181_14_2_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_14_2_SPR.TabIndex = 1
        rb181_14_2_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_14_2
        '
        chk181_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_14_2.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_14_2.Location = New System.Drawing.Point(8, 14)
        chk181_14_2.Name = "chk181_14_2"
        chk181_14_2.Size = New System.Drawing.Size(516, 25)
        chk181_14_2.TabIndex = 0
        chk181_14_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_10_5
        '
        grb181_10_5.Controls.Add(btnHelp_181_10_5)
        grb181_10_5.Controls.Add(rb181_10_5_OPL)
        grb181_10_5.Controls.Add(rb181_10_5_SPR)
        grb181_10_5.Controls.Add(chk181_10_5)
        grb181_10_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_10_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_10_5.Location = New System.Drawing.Point(6, 1870)
        grb181_10_5.Name = "grb181_10_5"
        grb181_10_5.Size = New System.Drawing.Size(534, 81)
        grb181_10_5.TabIndex = 31
        grb181_10_5.TabStop = False
        grb181_10_5.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 10.5"
        '
        'btnHelp_181_10_5
        '
        btnHelp_181_10_5.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_10_5.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_10_5.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_10_5.Name = "btnHelp_181_10_5"
        btnHelp_181_10_5.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_10_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_10_5.TabIndex = 20
        btnHelp_181_10_5.TabStop = False
        '
        'rb181_10_5_OPL
        '
        rb181_10_5_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_5_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_5_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_10_5_OPL.Name = "rb181_10_5_OPL"
        rb181_10_5_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_10_5_OPL.TabIndex = 2
        rb181_10_5_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_10_5_SPR
        '
        rb181_10_5_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_5_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_5_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_10_5_SPR.Name = "rb181_10_5_SPR"
        rb181_10_5_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_10_5_SPR.TabIndex = 1
        rb181_10_5_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_10_5
        '
        chk181_10_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_10_5.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_10_5.Location = New System.Drawing.Point(8, 14)
        chk181_10_5.Name = "chk181_10_5"
        chk181_10_5.Size = New System.Drawing.Size(516, 25)
        chk181_10_5.TabIndex = 0
        chk181_10_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_10_4
        '
        grb181_10_4.Controls.Add(btnHelp_181_10_4)
        grb181_10_4.Controls.Add(rb181_10_4_OPL)
        grb181_10_4.Controls.Add(rb181_10_4_SPR)
        grb181_10_4.Controls.Add(chk181_10_4)
        grb181_10_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_10_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_10_4.Location = New System.Drawing.Point(6, 1781)
        grb181_10_4.Name = "grb181_10_4"
        grb181_10_4.Size = New System.Drawing.Size(534, 81)
        grb181_10_4.TabIndex = 30
        grb181_10_4.TabStop = False
        grb181_10_4.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 10.4"
        '
        'btnHelp_181_10_4
        '
        btnHelp_181_10_4.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_10_4.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_10_4.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_10_4.Name = "btnHelp_181_10_4"
        btnHelp_181_10_4.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_10_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_10_4.TabIndex = 20
        btnHelp_181_10_4.TabStop = False
        '
        'rb181_10_4_OPL
        '
        rb181_10_4_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_4_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_4_OPL.Location = New System.Drawing.Point(28, 56)
        rb181_10_4_OPL.Name = "rb181_10_4_OPL"
        rb181_10_4_OPL.Size = New System.Drawing.Size(239, 16)
        rb181_10_4_OPL.TabIndex = 2
        rb181_10_4_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_10_4_SPR
        '
        rb181_10_4_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        rb181_10_4_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        rb181_10_4_SPR.Location = New System.Drawing.Point(28, 36)
        rb181_10_4_SPR.Name = "rb181_10_4_SPR"
        rb181_10_4_SPR.Size = New System.Drawing.Size(468, 16)
        rb181_10_4_SPR.TabIndex = 1
        rb181_10_4_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_10_4
        '
        chk181_10_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_10_4.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_10_4.Location = New System.Drawing.Point(8, 14)
        chk181_10_4.Name = "chk181_10_4"
        chk181_10_4.Size = New System.Drawing.Size(516, 25)
        chk181_10_4.TabIndex = 0
        chk181_10_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_8_7
        '
        grb181_8_7.Controls.Add(btnHelp_181_8_7)
        grb181_8_7.Controls.Add(Label32)
        grb181_8_7.Controls.Add(chk181_8_7)
        grb181_8_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_8_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_8_7.Location = New System.Drawing.Point(6, 1535)
        grb181_8_7.Name = "grb181_8_7"
        grb181_8_7.Size = New System.Drawing.Size(534, 64)
        grb181_8_7.TabIndex = 28
        grb181_8_7.TabStop = False
        grb181_8_7.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 8.7"
        '
        'btnHelp_181_8_7
        '
        btnHelp_181_8_7.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_8_7.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_8_7.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_8_7.Name = "btnHelp_181_8_7"
        btnHelp_181_8_7.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_8_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_8_7.TabIndex = 20
        btnHelp_181_8_7.TabStop = False
        '
        'Label32
        '
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Label32.Location = New System.Drawing.Point(24, 32)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(440, 28)
        Label32.TabIndex = 3
        Label32.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_8_7
        '
        chk181_8_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_8_7.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_8_7.Location = New System.Drawing.Point(8, 13)
        chk181_8_7.Name = "chk181_8_7"
        chk181_8_7.Size = New System.Drawing.Size(496, 20)
        chk181_8_7.TabIndex = 13
        chk181_8_7.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_8_2_2
        '
        grb181_8_2_2.Controls.Add(btnHelp_181_8_2_2)
        grb181_8_2_2.Controls.Add(Label34)
        grb181_8_2_2.Controls.Add(chk181_8_2_2)
        grb181_8_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_8_2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_8_2_2.Location = New System.Drawing.Point(6, 1465)
        grb181_8_2_2.Name = "grb181_8_2_2"
        grb181_8_2_2.Size = New System.Drawing.Size(534, 64)
        grb181_8_2_2.TabIndex = 26
        grb181_8_2_2.TabStop = False
        grb181_8_2_2.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 8.2.2"
        '
        'btnHelp_181_8_2_2
        '
        btnHelp_181_8_2_2.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_8_2_2.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_8_2_2.Location = New System.Drawing.Point(502, 26)
        btnHelp_181_8_2_2.Name = "btnHelp_181_8_2_2"
        btnHelp_181_8_2_2.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_8_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_8_2_2.TabIndex = 19
        btnHelp_181_8_2_2.TabStop = False
        '
        'Label34
        '
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Label34.Location = New System.Drawing.Point(24, 32)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(440, 28)
        Label34.TabIndex = 3
        Label34.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk181_8_2_2
        '
        chk181_8_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        chk181_8_2_2.ForeColor = System.Drawing.SystemColors.ControlText
        chk181_8_2_2.Location = New System.Drawing.Point(8, 13)
        chk181_8_2_2.Name = "chk181_8_2_2"
        chk181_8_2_2.Size = New System.Drawing.Size(496, 20)
        chk181_8_2_2.TabIndex = 13
        chk181_8_2_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_2_20
        '
        grb181_2_20.Controls.Add(btnHelp_181_2_20)
        grb181_2_20.Controls.Add(rb181_2_20_OPL)
        grb181_2_20.Controls.Add(rb181_2_20_SPR)
        grb181_2_20.Controls.Add(chk181_2_20)
        grb181_2_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        grb181_2_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        grb181_2_20.Location = New System.Drawing.Point(6, 115)
        grb181_2_20.Name = "grb181_2_20"
        grb181_2_20.Size = New System.Drawing.Size(534, 81)
        grb181_2_20.TabIndex = 23
        grb181_2_20.TabStop = False
        grb181_2_20.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 2.20"
        '
        'btnHelp_181_2_20
        '
        btnHelp_181_2_20.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp_181_2_20.Image = My.Resources.Resources.img_Question_20x20
        btnHelp_181_2_20.Location = New System.Drawing.Point(502, 36)
        btnHelp_181_2_20.Name = "btnHelp_181_2_20"
        btnHelp_181_2_20.Size = New System.Drawing.Size(20, 20)
        btnHelp_181_2_20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        btnHelp_181_2_20.TabIndex = 18
    End Sub
End Class
