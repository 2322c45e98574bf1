Partial Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.grb138_3_15.Controls.Add(Me.rb138_3_15_SPR)
        Me.grb138_3_15.Controls.Add(Me.chk138_3_15)
        Me.grb138_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_3_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_3_15.Location = New System.Drawing.Point(6, 855)
        Me.grb138_3_15.Name = "grb138_3_15"
        Me.grb138_3_15.Size = New System.Drawing.Size(534, 81)
        Me.grb138_3_15.TabIndex = 25
        Me.grb138_3_15.TabStop = False
        Me.grb138_3_15.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 3.15"
        '
        'btnHelp_138_3_15
        '
        Me.btnHelp_138_3_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_15.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_15.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_3_15.Name = "btnHelp_138_3_15"
        Me.btnHelp_138_3_15.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_15.TabIndex = 17
        Me.btnHelp_138_3_15.TabStop = False
        '
        'rb138_3_15_OPL
        '
        Me.rb138_3_15_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_15_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_15_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_3_15_OPL.Name = "rb138_3_15_OPL"
        Me.rb138_3_15_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_3_15_OPL.TabIndex = 2
        Me.rb138_3_15_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_3_15_SPR
        '
        Me.rb138_3_15_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_3_15_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_3_15_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_3_15_SPR.Name = "rb138_3_15_SPR"
        Me.rb138_3_15_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_3_15_SPR.TabIndex = 1
        Me.rb138_3_15_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_3_15
        '
        Me.chk138_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_15.Location = New System.Drawing.Point(8, 14)
        Me.chk138_3_15.Name = "chk138_3_15"
        Me.chk138_3_15.Size = New System.Drawing.Size(516, 25)
        Me.chk138_3_15.TabIndex = 0
        Me.chk138_3_15.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_2_9
        '
        Me.grb138_2_9.Controls.Add(Me.btnHelp_138_2_9)
        Me.grb138_2_9.Controls.Add(Me.rb138_2_9_OPL)
        Me.grb138_2_9.Controls.Add(Me.rb138_2_9_SPR)
        Me.grb138_2_9.Controls.Add(Me.chk138_2_9)
        Me.grb138_2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_2_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_2_9.Location = New System.Drawing.Point(6, 496)
        Me.grb138_2_9.Name = "grb138_2_9"
        Me.grb138_2_9.Size = New System.Drawing.Size(534, 81)
        Me.grb138_2_9.TabIndex = 23
        Me.grb138_2_9.TabStop = False
        Me.grb138_2_9.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 2.9"
        '
        'btnHelp_138_2_9
        '
        Me.btnHelp_138_2_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_9.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_9.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_2_9.Name = "btnHelp_138_2_9"
        Me.btnHelp_138_2_9.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_9.TabIndex = 17
        Me.btnHelp_138_2_9.TabStop = False
        '
        'rb138_2_9_OPL
        '
        Me.rb138_2_9_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_9_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_9_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_2_9_OPL.Name = "rb138_2_9_OPL"
        Me.rb138_2_9_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_2_9_OPL.TabIndex = 2
        Me.rb138_2_9_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_2_9_SPR
        '
        Me.rb138_2_9_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_9_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_9_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_2_9_SPR.Name = "rb138_2_9_SPR"
        Me.rb138_2_9_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_2_9_SPR.TabIndex = 1
        Me.rb138_2_9_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_2_9
        '
        Me.chk138_2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_9.Location = New System.Drawing.Point(8, 14)
        Me.chk138_2_9.Name = "chk138_2_9"
        Me.chk138_2_9.Size = New System.Drawing.Size(522, 25)
        Me.chk138_2_9.TabIndex = 0
        Me.chk138_2_9.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb138_2_3
        '
        Me.grb138_2_3.Controls.Add(Me.btnHelp_138_2_3)
        Me.grb138_2_3.Controls.Add(Me.rb138_2_3_OPL)
        Me.grb138_2_3.Controls.Add(Me.rb138_2_3_SPR)
        Me.grb138_2_3.Controls.Add(Me.chk138_2_3)
        Me.grb138_2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb138_2_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb138_2_3.Location = New System.Drawing.Point(6, 233)
        Me.grb138_2_3.Name = "grb138_2_3"
        Me.grb138_2_3.Size = New System.Drawing.Size(534, 81)
        Me.grb138_2_3.TabIndex = 22
        Me.grb138_2_3.TabStop = False
        Me.grb138_2_3.Text = "Инструкция Банка России № 138-И от 04.06.2012 пункт 2.3"
        '
        'btnHelp_138_2_3
        '
        Me.btnHelp_138_2_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_3.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_138_2_3.Name = "btnHelp_138_2_3"
        Me.btnHelp_138_2_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_3.TabIndex = 17
        Me.btnHelp_138_2_3.TabStop = False
        '
        'rb138_2_3_OPL
        '
        Me.rb138_2_3_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_3_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_3_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb138_2_3_OPL.Name = "rb138_2_3_OPL"
        Me.rb138_2_3_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb138_2_3_OPL.TabIndex = 2
        Me.rb138_2_3_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb138_2_3_SPR
        '
        Me.rb138_2_3_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb138_2_3_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138_2_3_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb138_2_3_SPR.Name = "rb138_2_3_SPR"
        Me.rb138_2_3_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb138_2_3_SPR.TabIndex = 1
        Me.rb138_2_3_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk138_2_3
        '
        Me.chk138_2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_3.Location = New System.Drawing.Point(8, 14)
        Me.chk138_2_3.Name = "chk138_2_3"
        Me.chk138_2_3.Size = New System.Drawing.Size(522, 25)
        Me.chk138_2_3.TabIndex = 0
        Me.chk138_2_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb117_3_15
        '
        Me.gb117_3_15.Controls.Add(Me.btnHelp_117_3_15)
        Me.gb117_3_15.Controls.Add(Me.Label6)
        Me.gb117_3_15.Controls.Add(Me.chk117_3_15)
        Me.gb117_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_3_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_3_15.Location = New System.Drawing.Point(6, 2784)
        Me.gb117_3_15.Name = "gb117_3_15"
        Me.gb117_3_15.Size = New System.Drawing.Size(534, 78)
        Me.gb117_3_15.TabIndex = 21
        Me.gb117_3_15.TabStop = False
        Me.gb117_3_15.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 3.15 '"
        '
        'btnHelp_117_3_15
        '
        Me.btnHelp_117_3_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_3_15.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_3_15.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_117_3_15.Name = "btnHelp_117_3_15"
        Me.btnHelp_117_3_15.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_3_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_3_15.TabIndex = 17
        Me.btnHelp_117_3_15.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(464, 40)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Контроль производится на основе информации о переоформлениях ПС, информации Плате" & _
    "жей, Справок о подтверждающих документах, Справок о валютных операциях и Справок" & _
    " о поступлении валюты РФ"
        '
        'chk117_3_15
        '
        Me.chk117_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_3_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_3_15.Location = New System.Drawing.Point(8, 16)
        Me.chk117_3_15.Name = "chk117_3_15"
        Me.chk117_3_15.Size = New System.Drawing.Size(496, 16)
        Me.chk117_3_15.TabIndex = 7
        Me.chk117_3_15.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb258_2_17
        '
        Me.gb258_2_17.Controls.Add(Me.btnHelp_258_2_17)
        Me.gb258_2_17.Controls.Add(Me.Label5)
        Me.gb258_2_17.Controls.Add(Me.chk258_2_17)
        Me.gb258_2_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_17.Location = New System.Drawing.Point(6, 3073)
        Me.gb258_2_17.Name = "gb258_2_17"
        Me.gb258_2_17.Size = New System.Drawing.Size(534, 64)
        Me.gb258_2_17.TabIndex = 20
        Me.gb258_2_17.TabStop = False
        Me.gb258_2_17.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.17"
        '
        'btnHelp_258_2_17
        '
        Me.btnHelp_258_2_17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_17.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_17.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_258_2_17.Name = "btnHelp_258_2_17"
        Me.btnHelp_258_2_17.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_17.TabIndex = 23
        Me.btnHelp_258_2_17.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(440, 28)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk258_2_17
        '
        Me.chk258_2_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_17.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_17.Name = "chk258_2_17"
        Me.chk258_2_17.Size = New System.Drawing.Size(496, 16)
        Me.chk258_2_17.TabIndex = 21
        Me.chk258_2_17.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb117_4_10
        '
        Me.gb117_4_10.Controls.Add(Me.btnHelp_117_4_10)
        Me.gb117_4_10.Controls.Add(Me.Label4)
        Me.gb117_4_10.Controls.Add(Me.chk117_4_10)
        Me.gb117_4_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_4_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_4_10.Location = New System.Drawing.Point(6, 2865)
        Me.gb117_4_10.Name = "gb117_4_10"
        Me.gb117_4_10.Size = New System.Drawing.Size(534, 56)
        Me.gb117_4_10.TabIndex = 9
        Me.gb117_4_10.TabStop = False
        Me.gb117_4_10.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 4.10"
        '
        'btnHelp_117_4_10
        '
        Me.btnHelp_117_4_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_4_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_4_10.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_117_4_10.Name = "btnHelp_117_4_10"
        Me.btnHelp_117_4_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_4_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_4_10.TabIndex = 17
        Me.btnHelp_117_4_10.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(464, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Контроль производится на основе информации Паспортов сделок"
        '
        'chk117_4_10
        '
        Me.chk117_4_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_4_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_4_10.Location = New System.Drawing.Point(8, 16)
        Me.chk117_4_10.Name = "chk117_4_10"
        Me.chk117_4_10.Size = New System.Drawing.Size(496, 16)
        Me.chk117_4_10.TabIndex = 10
        Me.chk117_4_10.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb258_2_7
        '
        Me.gb258_2_7.Controls.Add(Me.btnHelp_258_2_7)
        Me.gb258_2_7.Controls.Add(Me.rb258_2_7_OPL)
        Me.gb258_2_7.Controls.Add(Me.rb258_2_7_SPR)
        Me.gb258_2_7.Controls.Add(Me.chk258_2_7)
        Me.gb258_2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_7.Location = New System.Drawing.Point(6, 2988)
        Me.gb258_2_7.Name = "gb258_2_7"
        Me.gb258_2_7.Size = New System.Drawing.Size(534, 84)
        Me.gb258_2_7.TabIndex = 15
        Me.gb258_2_7.TabStop = False
        Me.gb258_2_7.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.7"
        '
        'btnHelp_258_2_7
        '
        Me.btnHelp_258_2_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_7.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_7.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_258_2_7.Name = "btnHelp_258_2_7"
        Me.btnHelp_258_2_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_7.TabIndex = 20
        Me.btnHelp_258_2_7.TabStop = False
        '
        'rb258_2_7_OPL
        '
        Me.rb258_2_7_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb258_2_7_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb258_2_7_OPL.Name = "rb258_2_7_OPL"
        Me.rb258_2_7_OPL.Size = New System.Drawing.Size(420, 20)
        Me.rb258_2_7_OPL.TabIndex = 18
        Me.rb258_2_7_OPL.Text = "контролировать на основе Платежей  (для зачислений в валюте РФ)"
        '
        'rb258_2_7_SPR
        '
        Me.rb258_2_7_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb258_2_7_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb258_2_7_SPR.Name = "rb258_2_7_SPR"
        Me.rb258_2_7_SPR.Size = New System.Drawing.Size(420, 16)
        Me.rb258_2_7_SPR.TabIndex = 17
        Me.rb258_2_7_SPR.Text = "контролировать на основе Справок о поступлении валюты РФ"
        '
        'chk258_2_7
        '
        Me.chk258_2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_7.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_7.Name = "chk258_2_7"
        Me.chk258_2_7.Size = New System.Drawing.Size(488, 16)
        Me.chk258_2_7.TabIndex = 16
        Me.chk258_2_7.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb258_2_4
        '
        Me.gb258_2_4.Controls.Add(Me.btnHelp_258_2_4)
        Me.gb258_2_4.Controls.Add(Me.Label3)
        Me.gb258_2_4.Controls.Add(Me.chk258_2_4)
        Me.gb258_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_4.Location = New System.Drawing.Point(6, 2922)
        Me.gb258_2_4.Name = "gb258_2_4"
        Me.gb258_2_4.Size = New System.Drawing.Size(534, 64)
        Me.gb258_2_4.TabIndex = 12
        Me.gb258_2_4.TabStop = False
        Me.gb258_2_4.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.4"
        '
        'btnHelp_258_2_4
        '
        Me.btnHelp_258_2_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_4.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_258_2_4.Name = "btnHelp_258_2_4"
        Me.btnHelp_258_2_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_4.TabIndex = 17
        Me.btnHelp_258_2_4.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 28)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk258_2_4
        '
        Me.chk258_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_4.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_4.Name = "chk258_2_4"
        Me.chk258_2_4.Size = New System.Drawing.Size(496, 16)
        Me.chk258_2_4.TabIndex = 13
        Me.chk258_2_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb117_3_14
        '
        Me.gb117_3_14.Controls.Add(Me.btnHelp_117_3_14)
        Me.gb117_3_14.Controls.Add(Me.Label2)
        Me.gb117_3_14.Controls.Add(Me.chk117_3_14)
        Me.gb117_3_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_3_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_3_14.Location = New System.Drawing.Point(6, 2705)
        Me.gb117_3_14.Name = "gb117_3_14"
        Me.gb117_3_14.Size = New System.Drawing.Size(534, 76)
        Me.gb117_3_14.TabIndex = 6
        Me.gb117_3_14.TabStop = False
        Me.gb117_3_14.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 3.14"
        '
        'btnHelp_117_3_14
        '
        Me.btnHelp_117_3_14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_3_14.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_3_14.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_117_3_14.Name = "btnHelp_117_3_14"
        Me.btnHelp_117_3_14.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_3_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_3_14.TabIndex = 17
        Me.btnHelp_117_3_14.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(464, 40)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Контроль производится на основе информации Паспортов сделок, Платежей, Справок о " & _
    "подтверждающих документах, Справок о валютных операциях и Справок о поступлении " & _
    "валюты РФ"
        '
        'chk117_3_14
        '
        Me.chk117_3_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_3_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_3_14.Location = New System.Drawing.Point(8, 16)
        Me.chk117_3_14.Name = "chk117_3_14"
        Me.chk117_3_14.Size = New System.Drawing.Size(496, 16)
        Me.chk117_3_14.TabIndex = 7
        Me.chk117_3_14.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'gb117_1_3
        '
        Me.gb117_1_3.Controls.Add(Me.btnHelp_117_1_3)
        Me.gb117_1_3.Controls.Add(Me.rb117_1_3_OPL)
        Me.gb117_1_3.Controls.Add(Me.rb117_1_3_SPR)
        Me.gb117_1_3.Controls.Add(Me.chk117_1_3)
        Me.gb117_1_3.Controls.Add(Me.chk117_1_3_2)
        Me.gb117_1_3.Controls.Add(Me.chk117_1_3_1)
        Me.gb117_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_1_3.Location = New System.Drawing.Point(6, 2516)
        Me.gb117_1_3.Name = "gb117_1_3"
        Me.gb117_1_3.Size = New System.Drawing.Size(534, 96)
        Me.gb117_1_3.TabIndex = 0
        Me.gb117_1_3.TabStop = False
        Me.gb117_1_3.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 1.3"
        '
        'btnHelp_117_1_3
        '
        Me.btnHelp_117_1_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_1_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_1_3.Location = New System.Drawing.Point(502, 46)
        Me.btnHelp_117_1_3.Name = "btnHelp_117_1_3"
        Me.btnHelp_117_1_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_1_3.TabIndex = 17
        Me.btnHelp_117_1_3.TabStop = False
        '
        'rb117_1_3_OPL
        '
        Me.rb117_1_3_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb117_1_3_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb117_1_3_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb117_1_3_OPL.Name = "rb117_1_3_OPL"
        Me.rb117_1_3_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb117_1_3_OPL.TabIndex = 2
        Me.rb117_1_3_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb117_1_3_SPR
        '
        Me.rb117_1_3_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb117_1_3_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb117_1_3_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb117_1_3_SPR.Name = "rb117_1_3_SPR"
        Me.rb117_1_3_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb117_1_3_SPR.TabIndex = 1
        Me.rb117_1_3_SPR.Text = "контролировать на основе Справок о валютных операциях  ( для зачислений )"
        '
        'chk117_1_3
        '
        Me.chk117_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_1_3.Location = New System.Drawing.Point(8, 16)
        Me.chk117_1_3.Name = "chk117_1_3"
        Me.chk117_1_3.Size = New System.Drawing.Size(520, 16)
        Me.chk117_1_3.TabIndex = 0
        Me.chk117_1_3.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'chk117_1_3_2
        '
        Me.chk117_1_3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_1_3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_1_3_2.Location = New System.Drawing.Point(184, 76)
        Me.chk117_1_3_2.Name = "chk117_1_3_2"
        Me.chk117_1_3_2.Size = New System.Drawing.Size(104, 16)
        Me.chk117_1_3_2.TabIndex = 4
        Me.chk117_1_3_2.Text = "Списаний"
        '
        'chk117_1_3_1
        '
        Me.chk117_1_3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_1_3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_1_3_1.Location = New System.Drawing.Point(68, 76)
        Me.chk117_1_3_1.Name = "chk117_1_3_1"
        Me.chk117_1_3_1.Size = New System.Drawing.Size(104, 16)
        Me.chk117_1_3_1.TabIndex = 3
        Me.chk117_1_3_1.Text = "Зачислений"
        '
        'gb117_2_4
        '
        Me.gb117_2_4.Controls.Add(Me.btnHelp_117_2_4)
        Me.gb117_2_4.Controls.Add(Me.rb117_2_4_OPL)
        Me.gb117_2_4.Controls.Add(Me.rb117_2_4_SPR)
        Me.gb117_2_4.Controls.Add(Me.chk117_2_4)
        Me.gb117_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_2_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_2_4.Location = New System.Drawing.Point(6, 2618)
        Me.gb117_2_4.Name = "gb117_2_4"
        Me.gb117_2_4.Size = New System.Drawing.Size(534, 84)
        Me.gb117_2_4.TabIndex = 17
        Me.gb117_2_4.TabStop = False
        Me.gb117_2_4.Text = "Положение  Банка России № 117-И от 15.06.2004 пункт 2 .4"
        '
        'btnHelp_117_2_4
        '
        Me.btnHelp_117_2_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_2_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_2_4.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_117_2_4.Name = "btnHelp_117_2_4"
        Me.btnHelp_117_2_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_2_4.TabIndex = 22
        Me.btnHelp_117_2_4.TabStop = False
        '
        'rb117_2_4_OPL
        '
        Me.rb117_2_4_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb117_2_4_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb117_2_4_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb117_2_4_OPL.Name = "rb117_2_4_OPL"
        Me.rb117_2_4_OPL.Size = New System.Drawing.Size(423, 20)
        Me.rb117_2_4_OPL.TabIndex = 20
        Me.rb117_2_4_OPL.Text = "контролировать на основе Платежей  (для зачислений в валюте РФ)"
        '
        'rb117_2_4_SPR
        '
        Me.rb117_2_4_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb117_2_4_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb117_2_4_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb117_2_4_SPR.Name = "rb117_2_4_SPR"
        Me.rb117_2_4_SPR.Size = New System.Drawing.Size(424, 16)
        Me.rb117_2_4_SPR.TabIndex = 19
        Me.rb117_2_4_SPR.Text = "контролировать на основе Справок о поступлении валюты РФ"
        '
        'chk117_2_4
        '
        Me.chk117_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_2_4.Location = New System.Drawing.Point(8, 16)
        Me.chk117_2_4.Name = "chk117_2_4"
        Me.chk117_2_4.Size = New System.Drawing.Size(519, 16)
        Me.chk117_2_4.TabIndex = 18
        Me.chk117_2_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'btnTunerVIDOP
        '
        Me.btnTunerVIDOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTunerVIDOP.Enabled = False
        Me.btnTunerVIDOP.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerVIDOP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTunerVIDOP.Location = New System.Drawing.Point(110, 729)
        Me.btnTunerVIDOP.Name = "btnTunerVIDOP"
        Me.btnTunerVIDOP.Size = New System.Drawing.Size(212, 23)
        Me.btnTunerVIDOP.TabIndex = 31
        Me.btnTunerVIDOP.Text = "Настройка кодов видов ВО"
        Me.btnTunerVIDOP.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 559)
        Me.Panel1.TabIndex = 11
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Location = New System.Drawing.Point(243, 9)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(401, 21)
        Me.cmbMode.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(228, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Использовать настройку в режиме"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY
        '
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Location = New System.Drawing.Point(8, 18)
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Name = "chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY"
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Size = New System.Drawing.Size(589, 32)
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.TabIndex = 33
        Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Text = "Если последний день окончания срока приходится на нерабочий день, то днём оконча" & _
    "ния срока считать ближайший следующий за ним рабочий день"
        '
        'chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY
        '
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Location = New System.Drawing.Point(8, 54)
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Name = "chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY"
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Size = New System.Drawing.Size(589, 32)
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.TabIndex = 34
        Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Text = "Если день нарушения приходится на нерабочий день, то днём нарушения считать ближ" & _
    "айший следующий за ним рабочий день"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY)
        Me.GroupBox10.Controls.Add(Me.chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(12, 632)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(639, 92)
        Me.GroupBox10.TabIndex = 35
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Использование календаря системы"
        '
        'TabVIOLATIONS
        '
        Me.TabVIOLATIONS.Controls.Add(Me.tab181I)
        Me.TabVIOLATIONS.Controls.Add(Me.tab138I)
        Me.TabVIOLATIONS.Controls.Add(Me.tabUP)
        Me.TabVIOLATIONS.Controls.Add(Me.tabResol)
        Me.TabVIOLATIONS.HotTrack = True
        Me.TabVIOLATIONS.Location = New System.Drawing.Point(8, 45)
        Me.TabVIOLATIONS.Name = "TabVIOLATIONS"
        Me.TabVIOLATIONS.SelectedIndex = 0
        Me.TabVIOLATIONS.Size = New System.Drawing.Size(636, 586)
        Me.TabVIOLATIONS.TabIndex = 36
        '
        'tab181I
        '
        Me.tab181I.Controls.Add(Me.Panel2)
        Me.tab181I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tab181I.Location = New System.Drawing.Point(4, 22)
        Me.tab181I.Name = "tab181I"
        Me.tab181I.Padding = New System.Windows.Forms.Padding(3)
        Me.tab181I.Size = New System.Drawing.Size(628, 560)
        Me.tab181I.TabIndex = 0
        Me.tab181I.Text = "181-И"
        Me.tab181I.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.gb181I)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(625, 559)
        Me.Panel2.TabIndex = 12
        '
        'gb181I
        '
        Me.gb181I.Controls.Add(Me.grb181_2_24)
        Me.gb181I.Controls.Add(Me.grb181_10_2_5)
        Me.gb181I.Controls.Add(Me.grb181_2_23)
        Me.gb181I.Controls.Add(Me.grb181_7_8)
        Me.gb181I.Controls.Add(Me.grb181_5_7_4)
        Me.gb181I.Controls.Add(Me.grb181_8_2_1)
        Me.gb181I.Controls.Add(Me.grb181_10_13)
        Me.gb181I.Controls.Add(Me.grb181_10_11)
        Me.gb181I.Controls.Add(Me.grb181_2_22)
        Me.gb181I.Controls.Add(Me.grb181_5_10)
        Me.gb181I.Controls.Add(Me.grb181_12_1)
        Me.gb181I.Controls.Add(Me.grb181_8_8)
        Me.gb181I.Controls.Add(Me.grb181_7_9)
        Me.gb181I.Controls.Add(Me.grb181_7_4)
        Me.gb181I.Controls.Add(Me.grb181_5_7_8)
        Me.gb181I.Controls.Add(Me.grb181_5_7_7)
        Me.gb181I.Controls.Add(Me.grb181_5_7_6)
        Me.gb181I.Controls.Add(Me.grb181_5_7_5)
        Me.gb181I.Controls.Add(Me.grb181_5_7_3)
        Me.gb181I.Controls.Add(Me.grb181_5_7_1)
        Me.gb181I.Controls.Add(Me.grb181_5_7_2)
        Me.gb181I.Controls.Add(Me.grb181_14_2)
        Me.gb181I.Controls.Add(Me.grb181_10_5)
        Me.gb181I.Controls.Add(Me.grb181_10_4)
        Me.gb181I.Controls.Add(Me.grb181_8_7)
        Me.gb181I.Controls.Add(Me.grb181_8_2_2)
        Me.gb181I.Controls.Add(Me.grb181_2_20)
        Me.gb181I.Controls.Add(Me.grb181_2_1)
        Me.gb181I.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181I.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181I.Location = New System.Drawing.Point(10, 5)
        Me.gb181I.Name = "gb181I"
        Me.gb181I.Size = New System.Drawing.Size(595, 2293)
        Me.gb181I.TabIndex = 0
        Me.gb181I.TabStop = False
        Me.gb181I.Text = "Нормы нормативных правовых актов, по которым будет осуществляться выявление наруш" & _
    "ений"
        '
        'grb181_2_24
        '
        Me.grb181_2_24.Controls.Add(Me.btnHelp_181_2_24)
        Me.grb181_2_24.Controls.Add(Me.rb181_2_24_OPL)
        Me.grb181_2_24.Controls.Add(Me.rb181_2_24_SPR)
        Me.grb181_2_24.Controls.Add(Me.chk181_2_24)
        Me.grb181_2_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_2_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_2_24.Location = New System.Drawing.Point(6, 379)
        Me.grb181_2_24.Name = "grb181_2_24"
        Me.grb181_2_24.Size = New System.Drawing.Size(534, 81)
        Me.grb181_2_24.TabIndex = 57
        Me.grb181_2_24.TabStop = False
        Me.grb181_2_24.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 2.24"
        '
        'btnHelp_181_2_24
        '
        Me.btnHelp_181_2_24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_24.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_24.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_181_2_24.Name = "btnHelp_181_2_24"
        Me.btnHelp_181_2_24.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_24.TabIndex = 19
        Me.btnHelp_181_2_24.TabStop = False
        '
        'rb181_2_24_OPL
        '
        Me.rb181_2_24_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_24_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_24_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_2_24_OPL.Name = "rb181_2_24_OPL"
        Me.rb181_2_24_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb181_2_24_OPL.TabIndex = 2
        Me.rb181_2_24_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_2_24_SPR
        '
        Me.rb181_2_24_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_24_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_24_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_2_24_SPR.Name = "rb181_2_24_SPR"
        Me.rb181_2_24_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_2_24_SPR.TabIndex = 1
        Me.rb181_2_24_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_2_24
        '
        Me.chk181_2_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_24.Location = New System.Drawing.Point(8, 14)
        Me.chk181_2_24.Name = "chk181_2_24"
        Me.chk181_2_24.Size = New System.Drawing.Size(514, 25)
        Me.chk181_2_24.TabIndex = 0
        Me.chk181_2_24.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_10_2_5
        '
        Me.grb181_10_2_5.Controls.Add(Me.btnHelp_181_10_2_5)
        Me.grb181_10_2_5.Controls.Add(Me.Label33)
        Me.grb181_10_2_5.Controls.Add(Me.rb181_10_2_5_OPL)
        Me.grb181_10_2_5.Controls.Add(Me.rb181_10_2_5_SPR)
        Me.grb181_10_2_5.Controls.Add(Me.chk181_10_2_5)
        Me.grb181_10_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_10_2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_10_2_5.Location = New System.Drawing.Point(6, 1671)
        Me.grb181_10_2_5.Name = "grb181_10_2_5"
        Me.grb181_10_2_5.Size = New System.Drawing.Size(534, 108)
        Me.grb181_10_2_5.TabIndex = 56
        Me.grb181_10_2_5.TabStop = False
        Me.grb181_10_2_5.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 10.2 абзац 5"
        '
        'btnHelp_181_10_2_5
        '
        Me.btnHelp_181_10_2_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_2_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_2_5.Location = New System.Drawing.Point(502, 46)
        Me.btnHelp_181_10_2_5.Name = "btnHelp_181_10_2_5"
        Me.btnHelp_181_10_2_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_2_5.TabIndex = 20
        Me.btnHelp_181_10_2_5.TabStop = False
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(25, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(497, 28)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Контроль производится на основе информации подтверждающих документов и сведений о" & _
    " валютных операциях"
        '
        'rb181_10_2_5_OPL
        '
        Me.rb181_10_2_5_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_10_2_5_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_10_2_5_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_10_2_5_OPL.Name = "rb181_10_2_5_OPL"
        Me.rb181_10_2_5_OPL.Size = New System.Drawing.Size(239, 18)
        Me.rb181_10_2_5_OPL.TabIndex = 2
        Me.rb181_10_2_5_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_10_2_5_SPR
        '
        Me.rb181_10_2_5_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_10_2_5_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_10_2_5_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_10_2_5_SPR.Name = "rb181_10_2_5_SPR"
        Me.rb181_10_2_5_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_10_2_5_SPR.TabIndex = 1
        Me.rb181_10_2_5_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_10_2_5
        '
        Me.chk181_10_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_2_5.Location = New System.Drawing.Point(8, 14)
        Me.chk181_10_2_5.Name = "chk181_10_2_5"
        Me.chk181_10_2_5.Size = New System.Drawing.Size(516, 25)
        Me.chk181_10_2_5.TabIndex = 0
        Me.chk181_10_2_5.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_2_23
        '
        Me.grb181_2_23.Controls.Add(Me.btnHelp_181_2_23)
        Me.grb181_2_23.Controls.Add(Me.rb181_2_23_OPL)
        Me.grb181_2_23.Controls.Add(Me.rb181_2_23_SPR)
        Me.grb181_2_23.Controls.Add(Me.chk181_2_23)
        Me.grb181_2_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_2_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_2_23.Location = New System.Drawing.Point(6, 290)
        Me.grb181_2_23.Name = "grb181_2_23"
        Me.grb181_2_23.Size = New System.Drawing.Size(534, 81)
        Me.grb181_2_23.TabIndex = 55
        Me.grb181_2_23.TabStop = False
        Me.grb181_2_23.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 2.23"
        '
        'btnHelp_181_2_23
        '
        Me.btnHelp_181_2_23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_23.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_23.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_181_2_23.Name = "btnHelp_181_2_23"
        Me.btnHelp_181_2_23.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_23.TabIndex = 19
        Me.btnHelp_181_2_23.TabStop = False
        '
        'rb181_2_23_OPL
        '
        Me.rb181_2_23_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_23_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_23_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_2_23_OPL.Name = "rb181_2_23_OPL"
        Me.rb181_2_23_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb181_2_23_OPL.TabIndex = 2
        Me.rb181_2_23_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_2_23_SPR
        '
        Me.rb181_2_23_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_2_23_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_2_23_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_2_23_SPR.Name = "rb181_2_23_SPR"
        Me.rb181_2_23_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_2_23_SPR.TabIndex = 1
        Me.rb181_2_23_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_2_23
        '
        Me.chk181_2_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_23.Location = New System.Drawing.Point(8, 14)
        Me.chk181_2_23.Name = "chk181_2_23"
        Me.chk181_2_23.Size = New System.Drawing.Size(514, 25)
        Me.chk181_2_23.TabIndex = 0
        Me.chk181_2_23.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_7_8
        '
        Me.grb181_7_8.Controls.Add(Me.btnHelp_181_7_8)
        Me.grb181_7_8.Controls.Add(Me.Label22)
        Me.grb181_7_8.Controls.Add(Me.chk181_7_8)
        Me.grb181_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_7_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_7_8.Location = New System.Drawing.Point(6, 1254)
        Me.grb181_7_8.Name = "grb181_7_8"
        Me.grb181_7_8.Size = New System.Drawing.Size(534, 64)
        Me.grb181_7_8.TabIndex = 54
        Me.grb181_7_8.TabStop = False
        Me.grb181_7_8.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 7.8"
        '
        'btnHelp_181_7_8
        '
        Me.btnHelp_181_7_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_7_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_7_8.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_181_7_8.Name = "btnHelp_181_7_8"
        Me.btnHelp_181_7_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_7_8.TabIndex = 19
        Me.btnHelp_181_7_8.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(24, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(440, 28)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Контроль производится на основе информации о внесении изменений в УК"
        '
        'chk181_7_8
        '
        Me.chk181_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_7_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_7_8.Location = New System.Drawing.Point(8, 13)
        Me.chk181_7_8.Name = "chk181_7_8"
        Me.chk181_7_8.Size = New System.Drawing.Size(496, 20)
        Me.chk181_7_8.TabIndex = 13
        Me.chk181_7_8.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_5_7_4
        '
        Me.grb181_5_7_4.Controls.Add(Me.btnHelp_181_5_7_4)
        Me.grb181_5_7_4.Controls.Add(Me.rb181_5_7_4_OPL)
        Me.grb181_5_7_4.Controls.Add(Me.rb181_5_7_4_SPR)
        Me.grb181_5_7_4.Controls.Add(Me.chk181_5_7_4)
        Me.grb181_5_7_4.Enabled = False
        Me.grb181_5_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_5_7_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_5_7_4.Location = New System.Drawing.Point(6, 740)
        Me.grb181_5_7_4.Name = "grb181_5_7_4"
        Me.grb181_5_7_4.Size = New System.Drawing.Size(534, 81)
        Me.grb181_5_7_4.TabIndex = 53
        Me.grb181_5_7_4.TabStop = False
        Me.grb181_5_7_4.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 5.7.4"
        Me.grb181_5_7_4.Visible = False
        '
        'btnHelp_181_5_7_4
        '
        Me.btnHelp_181_5_7_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_4.Location = New System.Drawing.Point(502, 36)
        Me.btnHelp_181_5_7_4.Name = "btnHelp_181_5_7_4"
        Me.btnHelp_181_5_7_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_4.TabIndex = 19
        Me.btnHelp_181_5_7_4.TabStop = False
        '
        'rb181_5_7_4_OPL
        '
        Me.rb181_5_7_4_OPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_5_7_4_OPL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_5_7_4_OPL.Location = New System.Drawing.Point(28, 56)
        Me.rb181_5_7_4_OPL.Name = "rb181_5_7_4_OPL"
        Me.rb181_5_7_4_OPL.Size = New System.Drawing.Size(239, 16)
        Me.rb181_5_7_4_OPL.TabIndex = 2
        Me.rb181_5_7_4_OPL.Text = "контролировать на основе Платежей  "
        '
        'rb181_5_7_4_SPR
        '
        Me.rb181_5_7_4_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb181_5_7_4_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181_5_7_4_SPR.Location = New System.Drawing.Point(28, 36)
        Me.rb181_5_7_4_SPR.Name = "rb181_5_7_4_SPR"
        Me.rb181_5_7_4_SPR.Size = New System.Drawing.Size(468, 16)
        Me.rb181_5_7_4_SPR.TabIndex = 1
        Me.rb181_5_7_4_SPR.Text = "контролировать на основе Справок о валютных операциях"
        '
        'chk181_5_7_4
        '
        Me.chk181_5_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_4.Location = New System.Drawing.Point(8, 14)
        Me.chk181_5_7_4.Name = "chk181_5_7_4"
        Me.chk181_5_7_4.Size = New System.Drawing.Size(516, 25)
        Me.chk181_5_7_4.TabIndex = 0
        Me.chk181_5_7_4.Text = "Выявлять нарушения и рекомендовать их для включения в список нарушений"
        '
        'grb181_8_2_1
        '
        Me.grb181_8_2_1.Controls.Add(Me.btnHelp_181_8_2_1)
        Me.grb181_8_2_1.Controls.Add(Me.Label21)
        Me.grb181_8_2_1.Controls.Add(Me.chk181_8_2_1)
        Me.grb181_8_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grb181_8_2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grb181_8_2_1.Location = New System.Drawing.Point(6, 1396)
        Me.grb181_8_2_1.Name = "grb181_8_2_1"
        Me.grb181_8_2_1.Size = New System.Drawing.Size(534, 64)
        Me.grb181_8_2_1.TabIndex = 52
        Me.grb181_8_2_1.TabStop = False
        Me.grb181_8_2_1.Text = "Инструкция Банка России № 181-И от 16.08.2017 пункт 8.2.1"
        '
        'btnHelp_181_8_2_1
        '
        Me.btnHelp_181_8_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_8_2_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_8_2_1.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_181_8_2_1.Name = "btnHelp_181_8_2_1"
        Me.btnHelp_181_8_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_8_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_8_2_1.TabIndex = 19
        Me.btnHelp_181_8_2_1.TabStop = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(24, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(440, 28)
        Me.Label21.TabIndex = 3
    End Sub

End Class
