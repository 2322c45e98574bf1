Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.grb138_6_12_4.TabIndex = 47
        Me.grb138_6_12_4.TabStop = False
        Me.grb138_6_12_4.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.12 абзац 4"
        Me.btnHelp_138_6_12_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_12_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_12_4.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_12_4.Name = "btnHelp_138_6_12_4"
        Me.btnHelp_138_6_12_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_12_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_12_4.TabIndex = 17
        Me.btnHelp_138_6_12_4.TabStop = False
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(24, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(440, 28)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Контроль производится на основе информации Паспортов сделок"
        Me.chk138_6_12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_12_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_12_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_12_4.Name = "chk138_6_12_4"
        Me.chk138_6_12_4.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_12_4.TabIndex = 13
        Me.chk138_6_12_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_12_1
        '
        Me.grb138_6_12_1.Controls.Add(Me.btnHelp_138_6_12_1)
        Me.grb138_6_12_1.Controls.Add(Me.Label18)
        Me.grb138_6_12_1.Controls.Add(Me.chk138_6_12_1)
        Me.grb138_6_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_12_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_12_1.Location = New System.Drawing.Point(6, 1478)
        Me.grb138_6_12_1.Name = "grb138_6_12_1"
        Me.grb138_6_12_1.Size = New System.Drawing.Size(534, 64)
        Me.grb138_6_12_1.TabIndex = 46
        Me.grb138_6_12_1.TabStop = False
        Me.grb138_6_12_1.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.12 абзац 1 "
        '
        'btnHelp_138_6_12_1
        '
        Me.btnHelp_138_6_12_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_12_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_12_1.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_12_1.Name = "btnHelp_138_6_12_1"
        Me.btnHelp_138_6_12_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_12_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_12_1.TabIndex = 17
        Me.btnHelp_138_6_12_1.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(24, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(440, 28)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Контроль производится на основе информации Паспортов сделок"
        '
        'chk138_6_12_1
        '
        Me.chk138_6_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_12_1.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_12_1.Name = "chk138_6_12_1"
        Me.chk138_6_12_1.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_12_1.TabIndex = 13
        Me.chk138_6_12_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_14_2
        '
        Me.grb138_14_2.Controls.Add(Me.btnHelp_138_14_2)
        Me.grb138_14_2.Controls.Add(Me.Label17)
        Me.grb138_14_2.Controls.Add(Me.chk138_14_2)
        Me.grb138_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_14_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_14_2.Location = New System.Drawing.Point(6, 2370)
        Me.grb138_14_2.Name = "grb138_14_2"
        Me.grb138_14_2.Size = New System.Drawing.Size(534, 56)
        Me.grb138_14_2.TabIndex = 45
        Me.grb138_14_2.TabStop = False
        Me.grb138_14_2.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 14.2"
        '
        'btnHelp_138_14_2
        '
        Me.btnHelp_138_14_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_14_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_14_2.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_14_2.Name = "btnHelp_138_14_2"
        Me.btnHelp_138_14_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_14_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_14_2.TabIndex = 17
        Me.btnHelp_138_14_2.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(24, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(464, 16)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Контроль производится на основе информации Паспортов сделок"
        '
        'chk138_14_2
        '
        Me.chk138_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_14_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_14_2.Location = New System.Drawing.Point(8, 16)
        Me.chk138_14_2.Name = "chk138_14_2"
        Me.chk138_14_2.Size = New System.Drawing.Size(496, 20)
        Me.chk138_14_2.TabIndex = 10
        Me.chk138_14_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_9_8
        '
        Me.grb138_9_8.Controls.Add(Me.btnHelp_138_9_8)
        Me.grb138_9_8.Controls.Add(Me.Label16)
        Me.grb138_9_8.Controls.Add(Me.chk138_9_8)
        Me.grb138_9_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_9_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_9_8.Location = New System.Drawing.Point(6, 2047)
        Me.grb138_9_8.Name = "grb138_9_8"
        Me.grb138_9_8.Size = New System.Drawing.Size(534, 64)
        Me.grb138_9_8.TabIndex = 44
        Me.grb138_9_8.TabStop = False
        Me.grb138_9_8.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 9.8"
        '
        'btnHelp_138_9_8
        '
        Me.btnHelp_138_9_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_9_8.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_9_8.Name = "btnHelp_138_9_8"
        Me.btnHelp_138_9_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_8.TabIndex = 17
        Me.btnHelp_138_9_8.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(24, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(440, 28)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_9_8
        '
        Me.chk138_9_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_8.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_8.Name = "chk138_9_8"
        Me.chk138_9_8.Size = New System.Drawing.Size(496, 20)
        Me.chk138_9_8.TabIndex = 13
        Me.chk138_9_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_8_8
        '
        Me.grb138_8_8.Controls.Add(Me.btnHelp_138_8_8)
        Me.grb138_8_8.Controls.Add(Me.Label15)
        Me.grb138_8_8.Controls.Add(Me.chk138_8_8)
        Me.grb138_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_8_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_8_8.Location = New System.Drawing.Point(6, 1693)
        Me.grb138_8_8.Name = "grb138_8_8"
        Me.grb138_8_8.Size = New System.Drawing.Size(534, 64)
        Me.grb138_8_8.TabIndex = 43
        Me.grb138_8_8.TabStop = False
        Me.grb138_8_8.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 8.8"
        '
        'btnHelp_138_8_8
        '
        Me.btnHelp_138_8_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_8_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_8_8.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_8_8.Name = "btnHelp_138_8_8"
        Me.btnHelp_138_8_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_8_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_8_8.TabIndex = 17
        Me.btnHelp_138_8_8.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(24, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(440, 28)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Контроль производится на основе информации о переоформлениях ПС"
        '
        'chk138_8_8
        '
        Me.chk138_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_8_8.Location = New System.Drawing.Point(8, 13)
        Me.chk138_8_8.Name = "chk138_8_8"
        Me.chk138_8_8.Size = New System.Drawing.Size(496, 20)
        Me.chk138_8_8.TabIndex = 13
        Me.chk138_8_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_8_4
        '
        Me.grb138_8_4.Controls.Add(Me.btnHelp_138_8_4)
        Me.grb138_8_4.Controls.Add(Me.Label14)
        Me.grb138_8_4.Controls.Add(Me.chk138_8_4)
        Me.grb138_8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_8_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_8_4.Location = New System.Drawing.Point(6, 1619)
        Me.grb138_8_4.Name = "grb138_8_4"
        Me.grb138_8_4.Size = New System.Drawing.Size(534, 64)
        Me.grb138_8_4.TabIndex = 42
        Me.grb138_8_4.TabStop = False
        Me.grb138_8_4.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 8.4"
        '
        'btnHelp_138_8_4
        '
        Me.btnHelp_138_8_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_8_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_8_4.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_8_4.Name = "btnHelp_138_8_4"
        Me.btnHelp_138_8_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_8_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_8_4.TabIndex = 17
        Me.btnHelp_138_8_4.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(24, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(440, 28)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Контроль производится на основе информации о переоформлениях ПС"
        '
        'chk138_8_4
        '
        Me.chk138_8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_8_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_8_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_8_4.Name = "chk138_8_4"
        Me.chk138_8_4.Size = New System.Drawing.Size(496, 20)
        Me.chk138_8_4.TabIndex = 13
        Me.chk138_8_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_7
        '
        Me.grb138_6_5_7.Controls.Add(Me.btnHelp_138_6_5_7)
        Me.grb138_6_5_7.Controls.Add(Me.Label13)
        Me.grb138_6_5_7.Controls.Add(Me.chk138_6_5_7)
        Me.grb138_6_5_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_7.Location = New System.Drawing.Point(6, 1410)
        Me.grb138_6_5_7.Name = "grb138_6_5_7"
        Me.grb138_6_5_7.Size = New System.Drawing.Size(534, 64)
        Me.grb138_6_5_7.TabIndex = 41
        Me.grb138_6_5_7.TabStop = False
        Me.grb138_6_5_7.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.7"
        '
        'btnHelp_138_6_5_7
        '
        Me.btnHelp_138_6_5_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_7.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_7.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_5_7.Name = "btnHelp_138_6_5_7"
        Me.btnHelp_138_6_5_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_7.TabIndex = 17
        Me.btnHelp_138_6_5_7.TabStop = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(440, 28)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_6_5_7
        '
        Me.chk138_6_5_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_7.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_7.Name = "chk138_6_5_7"
        Me.chk138_6_5_7.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_5_7.TabIndex = 13
        Me.chk138_6_5_7.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_6
        '
        Me.grb138_6_5_6.Controls.Add(Me.btnHelp_138_6_5_6)
        Me.grb138_6_5_6.Controls.Add(Me.Label12)
        Me.grb138_6_5_6.Controls.Add(Me.chk138_6_5_6)
        Me.grb138_6_5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_6.Location = New System.Drawing.Point(6, 1343)
        Me.grb138_6_5_6.Name = "grb138_6_5_6"
        Me.grb138_6_5_6.Size = New System.Drawing.Size(534, 64)
        Me.grb138_6_5_6.TabIndex = 40
        Me.grb138_6_5_6.TabStop = False
        Me.grb138_6_5_6.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.6"
        '
        'btnHelp_138_6_5_6
        '
        Me.btnHelp_138_6_5_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_6.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_5_6.Name = "btnHelp_138_6_5_6"
        Me.btnHelp_138_6_5_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_6.TabIndex = 17
        Me.btnHelp_138_6_5_6.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(24, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(440, 28)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_6_5_6
        '
        Me.chk138_6_5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_6.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_6.Name = "chk138_6_5_6"
        Me.chk138_6_5_6.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_5_6.TabIndex = 13
        Me.chk138_6_5_6.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_5
        '
        Me.grb138_6_5_5.Controls.Add(Me.btnHelp_138_6_5_5)
        Me.grb138_6_5_5.Controls.Add(Me.Label11)
        Me.grb138_6_5_5.Controls.Add(Me.chk138_6_5_5)
        Me.grb138_6_5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_5.Location = New System.Drawing.Point(6, 1272)
        Me.grb138_6_5_5.Name = "grb138_6_5_5"
        Me.grb138_6_5_5.Size = New System.Drawing.Size(534, 64)
        Me.grb138_6_5_5.TabIndex = 39
        Me.grb138_6_5_5.TabStop = False
        Me.grb138_6_5_5.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.5"
        '
        'btnHelp_138_6_5_5
        '
        Me.btnHelp_138_6_5_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_5.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_5_5.Name = "btnHelp_138_6_5_5"
        Me.btnHelp_138_6_5_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_5.TabIndex = 17
        Me.btnHelp_138_6_5_5.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(24, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(440, 28)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_6_5_5
        '
        Me.chk138_6_5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_5.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_5.Name = "chk138_6_5_5"
        Me.chk138_6_5_5.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_5_5.TabIndex = 13
        Me.chk138_6_5_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_4
        '
        Me.grb138_6_5_4.Controls.Add(Me.btnHelp_138_6_5_4)
        Me.grb138_6_5_4.Controls.Add(Me.Label10)
        Me.grb138_6_5_4.Controls.Add(Me.chk138_6_5_4)
        Me.grb138_6_5_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_4.Location = New System.Drawing.Point(6, 1202)
        Me.grb138_6_5_4.Name = "grb138_6_5_4"
        Me.grb138_6_5_4.Size = New System.Drawing.Size(534, 64)
        Me.grb138_6_5_4.TabIndex = 38
        Me.grb138_6_5_4.TabStop = False
        Me.grb138_6_5_4.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.4"
        '
        'btnHelp_138_6_5_4
        '
        Me.btnHelp_138_6_5_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_4.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_6_5_4.Name = "btnHelp_138_6_5_4"
        Me.btnHelp_138_6_5_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_4.TabIndex = 17
        Me.btnHelp_138_6_5_4.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(24, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(440, 28)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_6_5_4
        '
        Me.chk138_6_5_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_4.Name = "chk138_6_5_4"
        Me.chk138_6_5_4.Size = New System.Drawing.Size(496, 20)
        Me.chk138_6_5_4.TabIndex = 13
        Me.chk138_6_5_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_3
        '
        Me.grb138_6_5_3.Controls.Add(Me.btnHelp_138_6_5_3)
        Me.grb138_6_5_3.Controls.Add(Me.rb138_6_5_3_OPL)
        Me.grb138_6_5_3.Controls.Add(Me.rb138_6_5_3_SPR)
        Me.grb138_6_5_3.Controls.Add(Me.chk138_6_5_3)
        Me.grb138_6_5_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_3.Location = New System.Drawing.Point(6, 1115)
        Me.grb138_6_5_3.Name = "grb138_6_5_3"
        Me.grb138_6_5_3.Size = New System.Drawing.Size(534, 81)
        Me.grb138_6_5_3.TabIndex = 37
        Me.grb138_6_5_3.TabStop = False
        Me.grb138_6_5_3.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.3"
        '
        'btnHelp_138_6_5_3
        '
        Me.btnHelp_138_6_5_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_3.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_6_5_3.Name = "btnHelp_138_6_5_3"
        Me.btnHelp_138_6_5_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_3.TabIndex = 17
        Me.btnHelp_138_6_5_3.TabStop = False
        '
        'rb138_6_5_3_OPL
        '
        Me.rb138_6_5_3_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_3_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_3_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_6_5_3_OPL.Name = "rb138_6_5_3_OPL"
        Me.rb138_6_5_3_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_6_5_3_OPL.TabIndex = 2
        Me.rb138_6_5_3_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_6_5_3_SPR
        '
        Me.rb138_6_5_3_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_3_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_3_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_6_5_3_SPR.Name = "rb138_6_5_3_SPR"
        Me.rb138_6_5_3_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_6_5_3_SPR.TabIndex = 1
        Me.rb138_6_5_3_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_6_5_3
        '
        Me.chk138_6_5_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_3.Location = New System.Drawing.Point(8, 14)
        Me.chk138_6_5_3.Name = "chk138_6_5_3"
        Me.chk138_6_5_3.Size = New System.Drawing.Size(516, 25)
        Me.chk138_6_5_3.TabIndex = 0
        Me.chk138_6_5_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_2
        '
        Me.grb138_6_5_2.Controls.Add(Me.btnHelp_138_6_5_2)
        Me.grb138_6_5_2.Controls.Add(Me.rb138_6_5_2_OPL)
        Me.grb138_6_5_2.Controls.Add(Me.rb138_6_5_2_SPR)
        Me.grb138_6_5_2.Controls.Add(Me.chk138_6_5_2)
        Me.grb138_6_5_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_2.Location = New System.Drawing.Point(6, 1029)
        Me.grb138_6_5_2.Name = "grb138_6_5_2"
        Me.grb138_6_5_2.Size = New System.Drawing.Size(534, 81)
        Me.grb138_6_5_2.TabIndex = 36
        Me.grb138_6_5_2.TabStop = False
        Me.grb138_6_5_2.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.2"
        '
        'btnHelp_138_6_5_2
        '
        Me.btnHelp_138_6_5_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_2.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_6_5_2.Name = "btnHelp_138_6_5_2"
        Me.btnHelp_138_6_5_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_2.TabIndex = 17
        Me.btnHelp_138_6_5_2.TabStop = False
        '
        'rb138_6_5_2_OPL
        '
        Me.rb138_6_5_2_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_2_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_2_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_6_5_2_OPL.Name = "rb138_6_5_2_OPL"
        Me.rb138_6_5_2_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_6_5_2_OPL.TabIndex = 2
        Me.rb138_6_5_2_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_6_5_2_SPR
        '
        Me.rb138_6_5_2_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_2_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_2_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_6_5_2_SPR.Name = "rb138_6_5_2_SPR"
        Me.rb138_6_5_2_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_6_5_2_SPR.TabIndex = 1
        Me.rb138_6_5_2_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_6_5_2
        '
        Me.chk138_6_5_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_2.Location = New System.Drawing.Point(8, 14)
        Me.chk138_6_5_2.Name = "chk138_6_5_2"
        Me.chk138_6_5_2.Size = New System.Drawing.Size(516, 25)
        Me.chk138_6_5_2.TabIndex = 0
        Me.chk138_6_5_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_6_5_1
        '
        Me.grb138_6_5_1.Controls.Add(Me.btnHelp_138_6_5_1)
        Me.grb138_6_5_1.Controls.Add(Me.rb138_6_5_1_OPL)
        Me.grb138_6_5_1.Controls.Add(Me.rb138_6_5_1_SPR)
        Me.grb138_6_5_1.Controls.Add(Me.chk138_6_5_1)
        Me.grb138_6_5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_6_5_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_6_5_1.Location = New System.Drawing.Point(6, 942)
        Me.grb138_6_5_1.Name = "grb138_6_5_1"
        Me.grb138_6_5_1.Size = New System.Drawing.Size(534, 81)
        Me.grb138_6_5_1.TabIndex = 35
        Me.grb138_6_5_1.TabStop = False
        Me.grb138_6_5_1.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 6.5.1"
        '
        'btnHelp_138_6_5_1
        '
        Me.btnHelp_138_6_5_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_1.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_6_5_1.Name = "btnHelp_138_6_5_1"
        Me.btnHelp_138_6_5_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_1.TabIndex = 17
        Me.btnHelp_138_6_5_1.TabStop = False
        '
        'rb138_6_5_1_OPL
        '
        Me.rb138_6_5_1_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_1_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_1_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_6_5_1_OPL.Name = "rb138_6_5_1_OPL"
        Me.rb138_6_5_1_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_6_5_1_OPL.TabIndex = 2
        Me.rb138_6_5_1_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_6_5_1_SPR
        '
        Me.rb138_6_5_1_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_6_5_1_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_6_5_1_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_6_5_1_SPR.Name = "rb138_6_5_1_SPR"
        Me.rb138_6_5_1_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_6_5_1_SPR.TabIndex = 1
        Me.rb138_6_5_1_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_6_5_1
        '
        Me.chk138_6_5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_1.Location = New System.Drawing.Point(8, 14)
        Me.chk138_6_5_1.Name = "chk138_6_5_1"
        Me.chk138_6_5_1.Size = New System.Drawing.Size(516, 25)
        Me.chk138_6_5_1.TabIndex = 0
        Me.chk138_6_5_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb173_19_1_2
        '
        Me.grb173_19_1_2.Controls.Add(Me.btnHelp_173_19_1_2)
        Me.grb173_19_1_2.Controls.Add(Me.chk173_19_1_2)
        Me.grb173_19_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb173_19_1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb173_19_1_2.Location = New System.Drawing.Point(6, 100)
        Me.grb173_19_1_2.Name = "grb173_19_1_2"
        Me.grb173_19_1_2.Size = New System.Drawing.Size(534, 60)
        Me.grb173_19_1_2.TabIndex = 34
        Me.grb173_19_1_2.TabStop = False
        Me.grb173_19_1_2.Text = "Закон РФ 173-ФЗ  от 10.12.2003 статья 19, часть 1, пункт 2"
        '
        'btnHelp_173_19_1_2
        '
        Me.btnHelp_173_19_1_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_173_19_1_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_173_19_1_2.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_173_19_1_2.Name = "btnHelp_173_19_1_2"
        Me.btnHelp_173_19_1_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_173_19_1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_173_19_1_2.TabIndex = 17
        Me.btnHelp_173_19_1_2.TabStop = False
        '
        'chk173_19_1_2
        '
        Me.chk173_19_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk173_19_1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_19_1_2.Location = New System.Drawing.Point(8, 15)
        Me.chk173_19_1_2.Name = "chk173_19_1_2"
        Me.chk173_19_1_2.Size = New System.Drawing.Size(440, 35)
        Me.chk173_19_1_2.TabIndex = 13
        Me.chk173_19_1_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb173_19_1_1
        '
        Me.grb173_19_1_1.Controls.Add(Me.btnHelp_173_19_1_1)
        Me.grb173_19_1_1.Controls.Add(Me.chk173_19_1_1)
        Me.grb173_19_1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb173_19_1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb173_19_1_1.Location = New System.Drawing.Point(6, 34)
        Me.grb173_19_1_1.Name = "grb173_19_1_1"
        Me.grb173_19_1_1.Size = New System.Drawing.Size(534, 60)
        Me.grb173_19_1_1.TabIndex = 33
        Me.grb173_19_1_1.TabStop = False
        Me.grb173_19_1_1.Text = "Закон РФ 173-ФЗ  от 10.12.2003 статья 19, часть 1, пункт 1 и статья 24, часть 4"
        '
        'btnHelp_173_19_1_1
        '
        Me.btnHelp_173_19_1_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_173_19_1_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_173_19_1_1.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_173_19_1_1.Name = "btnHelp_173_19_1_1"
        Me.btnHelp_173_19_1_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_173_19_1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_173_19_1_1.TabIndex = 16
        Me.btnHelp_173_19_1_1.TabStop = False
        '
        'chk173_19_1_1
        '
        Me.chk173_19_1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk173_19_1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_19_1_1.Location = New System.Drawing.Point(8, 15)
        Me.chk173_19_1_1.Name = "chk173_19_1_1"
        Me.chk173_19_1_1.Size = New System.Drawing.Size(440, 35)
        Me.chk173_19_1_1.TabIndex = 13
        Me.chk173_19_1_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_16_3
        '
        Me.grb138_16_3.Controls.Add(Me.btnHelp_138_16_3)
        Me.grb138_16_3.Controls.Add(Me.rb138_16_3_OPL)
        Me.grb138_16_3.Controls.Add(Me.rb138_16_3_SPR)
        Me.grb138_16_3.Controls.Add(Me.chk138_16_3)
        Me.grb138_16_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_16_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_16_3.Location = New System.Drawing.Point(6, 2430)
        Me.grb138_16_3.Name = "grb138_16_3"
        Me.grb138_16_3.Size = New System.Drawing.Size(534, 81)
        Me.grb138_16_3.TabIndex = 32
        Me.grb138_16_3.TabStop = False
        Me.grb138_16_3.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 16.3"
        '
        'btnHelp_138_16_3
        '
        Me.btnHelp_138_16_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_16_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_16_3.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_16_3.Name = "btnHelp_138_16_3"
        Me.btnHelp_138_16_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_16_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_16_3.TabIndex = 17
        Me.btnHelp_138_16_3.TabStop = False
        '
        'rb138_16_3_OPL
        '
        Me.rb138_16_3_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_16_3_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_16_3_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_16_3_OPL.Name = "rb138_16_3_OPL"
        Me.rb138_16_3_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_16_3_OPL.TabIndex = 2
        Me.rb138_16_3_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_16_3_SPR
        '
        Me.rb138_16_3_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_16_3_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_16_3_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_16_3_SPR.Name = "rb138_16_3_SPR"
        Me.rb138_16_3_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_16_3_SPR.TabIndex = 1
        Me.rb138_16_3_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_16_3
        '
        Me.chk138_16_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_16_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_16_3.Location = New System.Drawing.Point(8, 14)
        Me.chk138_16_3.Name = "chk138_16_3"
        Me.chk138_16_3.Size = New System.Drawing.Size(516, 25)
        Me.chk138_16_3.TabIndex = 0
        Me.chk138_16_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_12_6
        '
        Me.grb138_12_6.Controls.Add(Me.btnHelp_138_12_6)
        Me.grb138_12_6.Controls.Add(Me.rb138_12_6_OPL)
        Me.grb138_12_6.Controls.Add(Me.rb138_12_6_SPR)
        Me.grb138_12_6.Controls.Add(Me.chk138_12_6)
        Me.grb138_12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_12_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_12_6.Location = New System.Drawing.Point(6, 2286)
        Me.grb138_12_6.Name = "grb138_12_6"
        Me.grb138_12_6.Size = New System.Drawing.Size(534, 81)
        Me.grb138_12_6.TabIndex = 31
        Me.grb138_12_6.TabStop = False
        Me.grb138_12_6.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 12.6"
        '
        'btnHelp_138_12_6
        '
        Me.btnHelp_138_12_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_12_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_12_6.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_12_6.Name = "btnHelp_138_12_6"
        Me.btnHelp_138_12_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_12_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_12_6.TabIndex = 17
        Me.btnHelp_138_12_6.TabStop = False
        '
        'rb138_12_6_OPL
        '
        Me.rb138_12_6_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_12_6_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_12_6_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_12_6_OPL.Name = "rb138_12_6_OPL"
        Me.rb138_12_6_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_12_6_OPL.TabIndex = 2
        Me.rb138_12_6_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_12_6_SPR
        '
        Me.rb138_12_6_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_12_6_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_12_6_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_12_6_SPR.Name = "rb138_12_6_SPR"
        Me.rb138_12_6_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_12_6_SPR.TabIndex = 1
        Me.rb138_12_6_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_12_6
        '
        Me.chk138_12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_12_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_12_6.Location = New System.Drawing.Point(8, 14)
        Me.chk138_12_6.Name = "chk138_12_6"
        Me.chk138_12_6.Size = New System.Drawing.Size(516, 25)
        Me.chk138_12_6.TabIndex = 0
        Me.chk138_12_6.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_12_5
        '
        Me.grb138_12_5.Controls.Add(Me.btnHelp_138_12_5)
        Me.grb138_12_5.Controls.Add(Me.rb138_12_5_OPL)
        Me.grb138_12_5.Controls.Add(Me.rb138_12_5_SPR)
        Me.grb138_12_5.Controls.Add(Me.chk138_12_5)
        Me.grb138_12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_12_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_12_5.Location = New System.Drawing.Point(6, 2202)
        Me.grb138_12_5.Name = "grb138_12_5"
        Me.grb138_12_5.Size = New System.Drawing.Size(534, 81)
        Me.grb138_12_5.TabIndex = 30
        Me.grb138_12_5.TabStop = False
        Me.grb138_12_5.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 12.5"
        '
        'btnHelp_138_12_5
        '
        Me.btnHelp_138_12_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_12_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_12_5.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_12_5.Name = "btnHelp_138_12_5"
        Me.btnHelp_138_12_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_12_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_12_5.TabIndex = 17
        Me.btnHelp_138_12_5.TabStop = False
        '
        'rb138_12_5_OPL
        '
        Me.rb138_12_5_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_12_5_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_12_5_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_12_5_OPL.Name = "rb138_12_5_OPL"
        Me.rb138_12_5_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_12_5_OPL.TabIndex = 2
        Me.rb138_12_5_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_12_5_SPR
        '
        Me.rb138_12_5_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_12_5_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_12_5_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_12_5_SPR.Name = "rb138_12_5_SPR"
        Me.rb138_12_5_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_12_5_SPR.TabIndex = 1
        Me.rb138_12_5_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_12_5
        '
        Me.chk138_12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_12_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_12_5.Location = New System.Drawing.Point(8, 14)
        Me.chk138_12_5.Name = "chk138_12_5"
        Me.chk138_12_5.Size = New System.Drawing.Size(516, 25)
        Me.chk138_12_5.TabIndex = 0
        Me.chk138_12_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_11_10
        '
        Me.grb138_11_10.Controls.Add(Me.btnHelp_138_11_10)
        Me.grb138_11_10.Controls.Add(Me.rb138_11_10_OPL)
        Me.grb138_11_10.Controls.Add(Me.rb138_11_10_SPR)
        Me.grb138_11_10.Controls.Add(Me.chk138_11_10)
        Me.grb138_11_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_11_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_11_10.Location = New System.Drawing.Point(6, 2116)
        Me.grb138_11_10.Name = "grb138_11_10"
        Me.grb138_11_10.Size = New System.Drawing.Size(534, 81)
        Me.grb138_11_10.TabIndex = 29
        Me.grb138_11_10.TabStop = False
        Me.grb138_11_10.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 11.10"
        '
        'btnHelp_138_11_10
        '
        Me.btnHelp_138_11_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_11_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_11_10.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_11_10.Name = "btnHelp_138_11_10"
        Me.btnHelp_138_11_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_11_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_11_10.TabIndex = 17
        Me.btnHelp_138_11_10.TabStop = False
        '
        'rb138_11_10_OPL
        '
        Me.rb138_11_10_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_11_10_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_11_10_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_11_10_OPL.Name = "rb138_11_10_OPL"
        Me.rb138_11_10_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_11_10_OPL.TabIndex = 2
        Me.rb138_11_10_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_11_10_SPR
        '
        Me.rb138_11_10_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_11_10_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_11_10_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_11_10_SPR.Name = "rb138_11_10_SPR"
        Me.rb138_11_10_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_11_10_SPR.TabIndex = 1
        Me.rb138_11_10_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_11_10
        '
        Me.chk138_11_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_11_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_11_10.Location = New System.Drawing.Point(8, 14)
        Me.chk138_11_10.Name = "chk138_11_10"
        Me.chk138_11_10.Size = New System.Drawing.Size(516, 25)
        Me.chk138_11_10.TabIndex = 0
        Me.chk138_11_10.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_9_7
        '
        Me.grb138_9_7.Controls.Add(Me.btnHelp_138_9_7)
        Me.grb138_9_7.Controls.Add(Me.Label9)
        Me.grb138_9_7.Controls.Add(Me.chk138_9_7)
        Me.grb138_9_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_9_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_9_7.Location = New System.Drawing.Point(6, 1976)
        Me.grb138_9_7.Name = "grb138_9_7"
        Me.grb138_9_7.Size = New System.Drawing.Size(534, 64)
        Me.grb138_9_7.TabIndex = 28
        Me.grb138_9_7.TabStop = False
        Me.grb138_9_7.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 9.7"
        '
        'btnHelp_138_9_7
        '
        Me.btnHelp_138_9_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_7.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_9_7.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_9_7.Name = "btnHelp_138_9_7"
        Me.btnHelp_138_9_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_7.TabIndex = 17
        Me.btnHelp_138_9_7.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(440, 28)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_9_7
        '
        Me.chk138_9_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_7.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_7.Name = "chk138_9_7"
        Me.chk138_9_7.Size = New System.Drawing.Size(496, 20)
        Me.chk138_9_7.TabIndex = 13
        Me.chk138_9_7.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_9_2_2
        '
        Me.grb138_9_2_2.Controls.Add(Me.btnHelp_138_9_2_2)
        Me.grb138_9_2_2.Controls.Add(Me.Label8)
        Me.grb138_9_2_2.Controls.Add(Me.chk138_9_2_2)
        Me.grb138_9_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_9_2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_9_2_2.Location = New System.Drawing.Point(6, 1909)
        Me.grb138_9_2_2.Name = "grb138_9_2_2"
        Me.grb138_9_2_2.Size = New System.Drawing.Size(534, 64)
        Me.grb138_9_2_2.TabIndex = 27
        Me.grb138_9_2_2.TabStop = False
        Me.grb138_9_2_2.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 9.2.2"
        '
        'btnHelp_138_9_2_2
        '
        Me.btnHelp_138_9_2_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_2_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_9_2_2.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_9_2_2.Name = "btnHelp_138_9_2_2"
        Me.btnHelp_138_9_2_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_2_2.TabIndex = 17
        Me.btnHelp_138_9_2_2.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(440, 28)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_9_2_2
        '
        Me.chk138_9_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_2_2.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_2_2.Name = "chk138_9_2_2"
        Me.chk138_9_2_2.Size = New System.Drawing.Size(496, 20)
        Me.chk138_9_2_2.TabIndex = 13
        Me.chk138_9_2_2.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_9_2_1
        '
        Me.grb138_9_2_1.Controls.Add(Me.btnHelp_138_9_2_1)
        Me.grb138_9_2_1.Controls.Add(Me.Label7)
        Me.grb138_9_2_1.Controls.Add(Me.chk138_9_2_1)
        Me.grb138_9_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_9_2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_9_2_1.Location = New System.Drawing.Point(6, 1839)
        Me.grb138_9_2_1.Name = "grb138_9_2_1"
        Me.grb138_9_2_1.Size = New System.Drawing.Size(534, 64)
        Me.grb138_9_2_1.TabIndex = 26
        Me.grb138_9_2_1.TabStop = False
        Me.grb138_9_2_1.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 9.2.1"
        '
        'btnHelp_138_9_2_1
        '
        Me.btnHelp_138_9_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_2_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_9_2_1.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_138_9_2_1.Name = "btnHelp_138_9_2_1"
        Me.btnHelp_138_9_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_2_1.TabIndex = 17
        Me.btnHelp_138_9_2_1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(440, 28)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk138_9_2_1
        '
        Me.chk138_9_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_2_1.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_2_1.Name = "chk138_9_2_1"
        Me.chk138_9_2_1.Size = New System.Drawing.Size(496, 20)
        Me.chk138_9_2_1.TabIndex = 13
        Me.chk138_9_2_1.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_3_15
        '
        Me.grb138_3_15.Controls.Add(Me.btnHelp_138_3_15)
        Me.grb138_3_15.Controls.Add(Me.rb138_3_15_OPL)
    End Sub

End Class
