Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        
        Me.GroupBox11.Controls.Add(Me.Label95)
        Me.GroupBox11.Controls.Add(Me.Label96)
        Me.GroupBox11.Controls.Add(Me.Label97)
        Me.GroupBox11.Controls.Add(Me.tbD_LOAD)
        Me.GroupBox11.Controls.Add(Me.tbD_AUTHORISE)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(8, 235)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(859, 96)
        Me.GroupBox11.TabIndex = 30
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Загрузка информации из информационной системы Банка"
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(212, 67)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(333, 20)
        Me.tbU_ISB_ID.TabIndex = 31
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Silver
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label95.Location = New System.Drawing.Point(8, 67)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(198, 20)
        Me.Label95.TabIndex = 85
        Me.Label95.Text = "Уникальный идентификатор ПС"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Silver
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(8, 42)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(198, 20)
        Me.Label96.TabIndex = 76
        Me.Label96.Text = "Дата и время авторизации"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Silver
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(8, 17)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(198, 20)
        Me.Label97.TabIndex = 75
        Me.Label97.Text = "Дата и время загрузки"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(212, 17)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(134, 20)
        Me.tbD_LOAD.TabIndex = 6
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(212, 42)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(134, 20)
        Me.tbD_AUTHORISE.TabIndex = 7
        Me.tbD_AUTHORISE.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_PROJECT_DOG)
        Me.GroupBox1.Controls.Add(Me.Label60)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_SIGNED_DOG)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(859, 78)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация для выявления нарушений по 308-П"
        '
        'tbD_PRED_PROJECT_DOG
        '
        Me.tbD_PRED_PROJECT_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PROJECT_DOG.Location = New System.Drawing.Point(551, 20)
        Me.tbD_PRED_PROJECT_DOG.MaxLength = 10
        Me.tbD_PRED_PROJECT_DOG.Name = "tbD_PRED_PROJECT_DOG"
        Me.tbD_PRED_PROJECT_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_PROJECT_DOG.TabIndex = 28
        Me.tbD_PRED_PROJECT_DOG.TabStop = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(6, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(539, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата представления проекта договора для оформления ПС"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_SIGNED_DOG
        '
        Me.tbD_PRED_SIGNED_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_SIGNED_DOG.Location = New System.Drawing.Point(551, 47)
        Me.tbD_PRED_SIGNED_DOG.MaxLength = 10
        Me.tbD_PRED_SIGNED_DOG.Name = "tbD_PRED_SIGNED_DOG"
        Me.tbD_PRED_SIGNED_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_SIGNED_DOG.TabIndex = 29
        Me.tbD_PRED_SIGNED_DOG.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(6, 47)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(539, 20)
        Me.Label61.TabIndex = 7
        Me.Label61.Text = "Дата представления подписанного договора при оформлении ПС по проекту договора"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbForFocus_7
        '
        Me.LbForFocus_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus_7.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus_7.Location = New System.Drawing.Point(470, 379)
        Me.LbForFocus_7.Name = "LbForFocus_7"
        Me.LbForFocus_7.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus_7.TabIndex = 26
        '
        'tbDATE_PS_NAPRAV
        '
        Me.tbDATE_PS_NAPRAV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_PS_NAPRAV.Location = New System.Drawing.Point(774, 106)
        Me.tbDATE_PS_NAPRAV.MaxLength = 10
        Me.tbDATE_PS_NAPRAV.Name = "tbDATE_PS_NAPRAV"
        Me.tbDATE_PS_NAPRAV.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_PS_NAPRAV.TabIndex = 25
        '
        'cmbTYPE_PS_NAPRAV
        '
        Me.cmbTYPE_PS_NAPRAV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_PS_NAPRAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_PS_NAPRAV.Items.AddRange(New Object() {"", "1 - ПС направлен банком ПС резиденту на бумажном носителе", "2 - ПС направлен банком ПС резиденту в электронном виде "})
        Me.cmbTYPE_PS_NAPRAV.Location = New System.Drawing.Point(8, 106)
        Me.cmbTYPE_PS_NAPRAV.Name = "cmbTYPE_PS_NAPRAV"
        Me.cmbTYPE_PS_NAPRAV.Size = New System.Drawing.Size(757, 21)
        Me.cmbTYPE_PS_NAPRAV.TabIndex = 24
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(774, 43)
        Me.tbDATE_DOC_PRED.MaxLength = 10
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 23
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"", "1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде "})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(8, 43)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(757, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 22
        '
        'Label64
        '
        Me.Label64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.Color.Silver
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(8, 73)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(859, 28)
        Me.Label64.TabIndex = 21
        Me.Label64.Text = "Способ и дата направления резиденту оформленного (переоформленного, принятого на " & _
            "обслуживание, закрытого) ПС "
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(8, 10)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(859, 28)
        Me.Label80.TabIndex = 20
        Me.Label80.Text = "Способ и дата представления резидентом документов для оформления (переоформления" & _
            ", принятия на обслуживание, закрытия) ПС"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(240, 20)
        Me.Label67.TabIndex = 1
        '
        'TabPaymentCredit
        '
        Me.TabPaymentCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R8_2)
        Me.TabPaymentCredit.Controls.Add(Me.Label85)
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G4)
        Me.TabPaymentCredit.Controls.Add(Me.Label53)
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G3)
        Me.TabPaymentCredit.Controls.Add(Me.Label52)
        Me.TabPaymentCredit.Controls.Add(Me.cmbF2_R61_G2)
        Me.TabPaymentCredit.Controls.Add(Me.Label51)
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G1)
        Me.TabPaymentCredit.Controls.Add(Me.Label50)
        Me.TabPaymentCredit.Controls.Add(Me.Label49)
        Me.TabPaymentCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPaymentCredit.Location = New System.Drawing.Point(4, 106)
        Me.TabPaymentCredit.Name = "TabPaymentCredit"
        Me.TabPaymentCredit.Size = New System.Drawing.Size(875, 346)
        Me.TabPaymentCredit.TabIndex = 7
        Me.TabPaymentCredit.Text = "8.1. и 8.2. Платежи"
        Me.TabPaymentCredit.ToolTipText = "Процентные и иные платежи, предусмотренные кредитным договором"
        '
        'tbF2_R8_2
        '
        Me.tbF2_R8_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R8_2.Location = New System.Drawing.Point(7, 223)
        Me.tbF2_R8_2.MaxLength = 3000
        Me.tbF2_R8_2.Multiline = True
        Me.tbF2_R8_2.Name = "tbF2_R8_2"
        Me.tbF2_R8_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbF2_R8_2.Size = New System.Drawing.Size(860, 200)
        Me.tbF2_R8_2.TabIndex = 10
        '
        'Label85
        '
        Me.Label85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(0, 181)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(867, 32)
        Me.Label85.TabIndex = 9
        Me.Label85.Text = "8.2. Иные платежи, предусмотренные кредитным договором " & ChrW(13) & ChrW(10) & "(за исключением платежей п" & _
            "о возврату основного долга и процентных платежей, указанных в пункте 8.1)"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbF2_R61_G4
        '
        Me.tbF2_R61_G4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G4.Location = New System.Drawing.Point(362, 140)
        Me.tbF2_R61_G4.MaxLength = 250
        Me.tbF2_R61_G4.Name = "tbF2_R61_G4"
        Me.tbF2_R61_G4.Size = New System.Drawing.Size(505, 20)
        Me.tbF2_R61_G4.TabIndex = 8
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.Location = New System.Drawing.Point(8, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(348, 32)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке," & _
            " % годовых"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G3
        '
        Me.tbF2_R61_G3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G3.Location = New System.Drawing.Point(8, 115)
        Me.tbF2_R61_G3.MaxLength = 3000
        Me.tbF2_R61_G3.Name = "tbF2_R61_G3"
        Me.tbF2_R61_G3.Size = New System.Drawing.Size(859, 20)
        Me.tbF2_R61_G3.TabIndex = 6
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Location = New System.Drawing.Point(8, 90)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(859, 20)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "Другие методы определения процентной ставки"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbF2_R61_G2
        '
        Me.cmbF2_R61_G2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbF2_R61_G2.Location = New System.Drawing.Point(362, 65)
        Me.cmbF2_R61_G2.MaxLength = 6
        Me.cmbF2_R61_G2.Name = "cmbF2_R61_G2"
        Me.cmbF2_R61_G2.Size = New System.Drawing.Size(505, 21)
        Me.cmbF2_R61_G2.TabIndex = 4
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(8, 65)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(348, 20)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "Код ставки ""ЛИБОР"""
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G1
        '
        Me.tbF2_R61_G1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G1.Location = New System.Drawing.Point(362, 40)
        Me.tbF2_R61_G1.MaxLength = 250
        Me.tbF2_R61_G1.Name = "tbF2_R61_G1"
        Me.tbF2_R61_G1.Size = New System.Drawing.Size(505, 20)
        Me.tbF2_R61_G1.TabIndex = 2
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.Location = New System.Drawing.Point(8, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(348, 20)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "Фиксированный размер процентной ставки, % годовых"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(0, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(875, 32)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "8.1. Процентные платежи, предусмотренные кредитным договором " & ChrW(13) & ChrW(10) & "(за исключением плате" & _
            "жей по возврату основного долга)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabZadolgnost
        '
        Me.TabZadolgnost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabZadolgnost.Controls.Add(Me.lbForFocus8_3)
        Me.TabZadolgnost.Controls.Add(Me.tbF2_R62_G3_DATE)
        Me.TabZadolgnost.Controls.Add(Me.Label89)
        Me.TabZadolgnost.Controls.Add(Me.Label83)
        Me.TabZadolgnost.Controls.Add(Me.cmbF2_R62_G1)
        Me.TabZadolgnost.Controls.Add(Me.tbF2_R62_G2)
        Me.TabZadolgnost.Controls.Add(Me.Label57)
        Me.TabZadolgnost.Controls.Add(Me.tbNAMEV)
        Me.TabZadolgnost.Controls.Add(Me.Label55)
        Me.TabZadolgnost.Controls.Add(Me.Label54)
        Me.TabZadolgnost.Controls.Add(Me.PnlZadol)
        Me.TabZadolgnost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabZadolgnost.Location = New System.Drawing.Point(4, 106)
        Me.TabZadolgnost.Name = "TabZadolgnost"
        Me.TabZadolgnost.Size = New System.Drawing.Size(875, 346)
        Me.TabZadolgnost.TabIndex = 8
        Me.TabZadolgnost.Text = "8.3. Сумма задолженности"
        '
        'lbForFocus8_3
        '
        Me.lbForFocus8_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbForFocus8_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbForFocus8_3.Location = New System.Drawing.Point(824, 65)
        Me.lbForFocus8_3.Name = "lbForFocus8_3"
        Me.lbForFocus8_3.Size = New System.Drawing.Size(20, 10)
        Me.lbForFocus8_3.TabIndex = 42
        '
        'tbF2_R62_G3_DATE
        '
        Me.tbF2_R62_G3_DATE.Location = New System.Drawing.Point(543, 89)
        Me.tbF2_R62_G3_DATE.MaxLength = 10
        Me.tbF2_R62_G3_DATE.Name = "tbF2_R62_G3_DATE"
        Me.tbF2_R62_G3_DATE.Size = New System.Drawing.Size(96, 20)
        Me.tbF2_R62_G3_DATE.TabIndex = 3
        Me.TTKodUsl.SetToolTip(Me.tbF2_R62_G3_DATE, "Дата, на которую указывается задолженность по основному долгу")
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Silver
        Me.Label89.Location = New System.Drawing.Point(8, 89)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(528, 20)
        Me.Label89.TabIndex = 41
        Me.Label89.Text = "Дата, по состоянию на которую указывается задолженность по основному долгу"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(0, 120)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(874, 32)
        Me.Label83.TabIndex = 35
        Me.Label83.Text = "Списание текущей задолженности, начисление начальной задолженности в случаях изме" & _
            "нения кода валюты цены кредитного договора"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbF2_R62_G1
        '
        Me.cmbF2_R62_G1.Location = New System.Drawing.Point(232, 40)
        Me.cmbF2_R62_G1.MaxLength = 3
        Me.cmbF2_R62_G1.Name = "cmbF2_R62_G1"
        Me.cmbF2_R62_G1.Size = New System.Drawing.Size(88, 21)
        Me.cmbF2_R62_G1.TabIndex = 1
        '
        'tbF2_R62_G2
        '
        Me.tbF2_R62_G2.Location = New System.Drawing.Point(232, 65)
        Me.tbF2_R62_G2.MaxLength = 20
        Me.tbF2_R62_G2.Name = "tbF2_R62_G2"
        Me.tbF2_R62_G2.Size = New System.Drawing.Size(304, 20)
        Me.tbF2_R62_G2.TabIndex = 2
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.Location = New System.Drawing.Point(8, 65)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(218, 20)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "Сумма"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMEV
        '
        Me.tbNAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEV.Location = New System.Drawing.Point(328, 40)
        Me.tbNAMEV.Name = "tbNAMEV"
        Me.tbNAMEV.ReadOnly = True
        Me.tbNAMEV.Size = New System.Drawing.Size(538, 20)
        Me.tbNAMEV.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.Location = New System.Drawing.Point(8, 40)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(218, 20)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "Код и наименование валюты цены"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(0, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(874, 25)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "8.3. Сумма задолженности по основному долгу на дату, предшествующую дате оформлен" & _
            "ия  ПС"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlZadol
        '
        Me.PnlZadol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlZadol.Controls.Add(Me.gridZADOL)
        Me.PnlZadol.Controls.Add(Me.btnDelZadol)
        Me.PnlZadol.Controls.Add(Me.btnEditZadol)
        Me.PnlZadol.Controls.Add(Me.btnAddZadol)
        Me.PnlZadol.Location = New System.Drawing.Point(0, 128)
        Me.PnlZadol.Name = "PnlZadol"
        Me.PnlZadol.Size = New System.Drawing.Size(874, 255)
        Me.PnlZadol.TabIndex = 40
        '
        'gridZADOL
        '
        Me.gridZADOL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZADOL.CaptionVisible = False
        Me.gridZADOL.DataMember = ""
        Me.gridZADOL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridZADOL.Location = New System.Drawing.Point(8, 32)
        Me.gridZADOL.Name = "gridZADOL"
        Me.gridZADOL.ReadOnly = True
        Me.gridZADOL.Size = New System.Drawing.Size(820, 220)
        Me.gridZADOL.TabIndex = 42
        Me.gridZADOL.TabStop = False
        '
        'btnDelZadol
        '
        Me.btnDelZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelZadol.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelZadol.Location = New System.Drawing.Point(834, 90)
        Me.btnDelZadol.Name = "btnDelZadol"
        Me.btnDelZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnDelZadol.TabIndex = 41
        Me.TTKodUsl.SetToolTip(Me.btnDelZadol, "Удалить")
        '
        'btnEditZadol
        '
        Me.btnEditZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditZadol.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditZadol.Location = New System.Drawing.Point(834, 61)
        Me.btnEditZadol.Name = "btnEditZadol"
        Me.btnEditZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnEditZadol.TabIndex = 40
        Me.TTKodUsl.SetToolTip(Me.btnEditZadol, "Изменить")
        '
        'btnAddZadol
        '
        Me.btnAddZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddZadol.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddZadol.Location = New System.Drawing.Point(834, 32)
        Me.btnAddZadol.Name = "btnAddZadol"
        Me.btnAddZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnAddZadol.TabIndex = 39
        Me.TTKodUsl.SetToolTip(Me.btnAddZadol, "Добавить")
        '
        'TabGRAF_VOZVRAT
        '
        Me.TabGRAF_VOZVRAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbF2_R64_USL)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label78)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbOS_USL)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label59)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.chkF2_R9_1_2)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.chkF2_R9_1_1)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label58)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.cmbNameVALK_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.cmbVALK_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnDelVozv)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnEditVozv)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnAddVozv)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.gridGRAF_VOZVR)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbSUM_PROC)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbD_PROC)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbSUM_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbD_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label73)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label72)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label71)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label70)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label69)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label63)
        Me.TabGRAF_VOZVRAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabGRAF_VOZVRAT.Location = New System.Drawing.Point(4, 106)
        Me.TabGRAF_VOZVRAT.Name = "TabGRAF_VOZVRAT"
        Me.TabGRAF_VOZVRAT.Size = New System.Drawing.Size(875, 346)
        Me.TabGRAF_VOZVRAT.TabIndex = 10
        Me.TabGRAF_VOZVRAT.Text = "9.1. и 9.2. График платежей"
        '
        'tbF2_R64_USL
        '
        Me.tbF2_R64_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R64_USL.Location = New System.Drawing.Point(263, 174)
        Me.tbF2_R64_USL.MaxLength = 3000
        Me.tbF2_R64_USL.Name = "tbF2_R64_USL"
        Me.tbF2_R64_USL.Size = New System.Drawing.Size(603, 20)
        Me.tbF2_R64_USL.TabIndex = 41
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Silver
        Me.Label78.Location = New System.Drawing.Point(8, 174)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(248, 29)
        Me.Label78.TabIndex = 40
        Me.Label78.Text = "Описание особых условий до приведения к форме 138-И"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOS_USL
        '
        Me.tbOS_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOS_USL.Location = New System.Drawing.Point(263, 149)
        Me.tbOS_USL.MaxLength = 3000
        Me.tbOS_USL.Name = "tbOS_USL"
        Me.tbOS_USL.Size = New System.Drawing.Size(603, 20)
        Me.tbOS_USL.TabIndex = 39
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(8, 149)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(248, 20)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "Описание особых условий "
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF2_R9_1_2
        '
        Me.chkF2_R9_1_2.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R9_1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R9_1_2.Location = New System.Drawing.Point(339, 21)
        Me.chkF2_R9_1_2.Name = "chkF2_R9_1_2"
        Me.chkF2_R9_1_2.Size = New System.Drawing.Size(248, 20)
        Me.chkF2_R9_1_2.TabIndex = 37
        Me.chkF2_R9_1_2.Text = "Оценочные данные"
        Me.chkF2_R9_1_2.UseVisualStyleBackColor = False
        '
        'chkF2_R9_1_1
        '
        Me.chkF2_R9_1_1.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R9_1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R9_1_1.Location = New System.Drawing.Point(8, 21)
        Me.chkF2_R9_1_1.Name = "chkF2_R9_1_1"
        Me.chkF2_R9_1_1.Size = New System.Drawing.Size(248, 20)
        Me.chkF2_R9_1_1.TabIndex = 36
        Me.chkF2_R9_1_1.Text = "Сведения из кредитного договора"
        Me.chkF2_R9_1_1.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(-1, -1)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(874, 19)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "9.1. Основания заполнения пункта 9.2"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbNameVALK_VOZV
        '
        Me.cmbNameVALK_VOZV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK_VOZV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK_VOZV.Location = New System.Drawing.Point(339, 73)
        Me.cmbNameVALK_VOZV.Name = "cmbNameVALK_VOZV"
        Me.cmbNameVALK_VOZV.Size = New System.Drawing.Size(527, 21)
        Me.cmbNameVALK_VOZV.TabIndex = 34
        Me.cmbNameVALK_VOZV.TabStop = False
        '
        'cmbVALK_VOZV
        '
        Me.cmbVALK_VOZV.Location = New System.Drawing.Point(263, 73)
        Me.cmbVALK_VOZV.MaxLength = 3
        Me.cmbVALK_VOZV.Name = "cmbVALK_VOZV"
        Me.cmbVALK_VOZV.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALK_VOZV.TabIndex = 33
        '
        'btnDelVozv
        '
        Me.btnDelVozv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelVozv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelVozv.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelVozv.Location = New System.Drawing.Point(834, 264)
        Me.btnDelVozv.Name = "btnDelVozv"
        Me.btnDelVozv.Size = New System.Drawing.Size(32, 23)
        Me.btnDelVozv.TabIndex = 7
        Me.btnDelVozv.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDelVozv, "Удалить")
        '
        'btnEditVozv
        '
        Me.btnEditVozv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditVozv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditVozv.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditVozv.Location = New System.Drawing.Point(834, 235)
        Me.btnEditVozv.Name = "btnEditVozv"
        Me.btnEditVozv.Size = New System.Drawing.Size(32, 23)
        Me.btnEditVozv.TabIndex = 6
        Me.btnEditVozv.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditVozv, "Изменить")
        '
        'btnAddVozv
        '
        Me.btnAddVozv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddVozv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddVozv.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddVozv.Location = New System.Drawing.Point(834, 206)
        Me.btnAddVozv.Name = "btnAddVozv"
        Me.btnAddVozv.Size = New System.Drawing.Size(32, 23)
        Me.btnAddVozv.TabIndex = 5
        Me.btnAddVozv.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddVozv, "Добавить")
        '
        'gridGRAF_VOZVR
        '
        Me.gridGRAF_VOZVR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridGRAF_VOZVR.CaptionText = "Суммы платежей по датам их осуществления"
        Me.gridGRAF_VOZVR.DataMember = ""
        Me.gridGRAF_VOZVR.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridGRAF_VOZVR.Location = New System.Drawing.Point(8, 206)
        Me.gridGRAF_VOZVR.Name = "gridGRAF_VOZVR"
        Me.gridGRAF_VOZVR.ReadOnly = True
        Me.gridGRAF_VOZVR.Size = New System.Drawing.Size(820, 177)
        Me.gridGRAF_VOZVR.TabIndex = 30
        Me.gridGRAF_VOZVR.TabStop = False
        '
        'tbSUM_PROC
        '
        Me.tbSUM_PROC.Location = New System.Drawing.Point(394, 123)
        Me.tbSUM_PROC.MaxLength = 20
        Me.tbSUM_PROC.Name = "tbSUM_PROC"
        Me.tbSUM_PROC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROC.Size = New System.Drawing.Size(247, 20)
        Me.tbSUM_PROC.TabIndex = 4
        '
        'tbD_PROC
        '
        Me.tbD_PROC.Location = New System.Drawing.Point(263, 123)
        Me.tbD_PROC.MaxLength = 10
        Me.tbD_PROC.Name = "tbD_PROC"
        Me.tbD_PROC.Size = New System.Drawing.Size(70, 20)
        Me.tbD_PROC.TabIndex = 3
        '
        'tbSUM_VOZV
        '
        Me.tbSUM_VOZV.Location = New System.Drawing.Point(394, 98)
        Me.tbSUM_VOZV.MaxLength = 20
        Me.tbSUM_VOZV.Name = "tbSUM_VOZV"
        Me.tbSUM_VOZV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_VOZV.Size = New System.Drawing.Size(247, 20)
        Me.tbSUM_VOZV.TabIndex = 2
        '
        'tbD_VOZV
        '
        Me.tbD_VOZV.Location = New System.Drawing.Point(263, 98)
        Me.tbD_VOZV.MaxLength = 10
        Me.tbD_VOZV.Name = "tbD_VOZV"
        Me.tbD_VOZV.Size = New System.Drawing.Size(70, 20)
        Me.tbD_VOZV.TabIndex = 1
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.Location = New System.Drawing.Point(339, 123)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(49, 20)
        Me.Label73.TabIndex = 25
        Me.Label73.Text = "Сумма"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Location = New System.Drawing.Point(8, 123)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(248, 20)
        Me.Label72.TabIndex = 24
        Me.Label72.Text = "В счёт процентных платежей:     Дата"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Location = New System.Drawing.Point(339, 98)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 20)
        Me.Label71.TabIndex = 23
        Me.Label71.Text = "Сумма "
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Location = New System.Drawing.Point(8, 98)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(248, 20)
        Me.Label70.TabIndex = 22
        Me.Label70.Text = "По погашению основного долга: Дата"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Location = New System.Drawing.Point(8, 73)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(248, 20)
        Me.Label69.TabIndex = 14
        Me.Label69.Text = "Код валюты цены кредитного договора"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(-1, 49)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(874, 19)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "9.2. Описание графика платежей по возврату основного долга и процентных платежей"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabLabelInvestirovanie
        '
        Me.TabLabelInvestirovanie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLabelInvestirovanie.Controls.Add(Me.tbF2_R67_SUM)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label68)
        Me.TabLabelInvestirovanie.Controls.Add(Me.chkF2_R66_INVEST)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label66)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label62)
        Me.TabLabelInvestirovanie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabLabelInvestirovanie.Location = New System.Drawing.Point(4, 106)
        Me.TabLabelInvestirovanie.Name = "TabLabelInvestirovanie"
        Me.TabLabelInvestirovanie.Size = New System.Drawing.Size(875, 346)
        Me.TabLabelInvestirovanie.TabIndex = 12
        Me.TabLabelInvestirovanie.Text = "9.3. и 9.4. Прямое инвестирование и обеспечение"
        '
        'tbF2_R67_SUM
        '
        Me.tbF2_R67_SUM.Location = New System.Drawing.Point(373, 107)
        Me.tbF2_R67_SUM.MaxLength = 20
        Me.tbF2_R67_SUM.Name = "tbF2_R67_SUM"
        Me.tbF2_R67_SUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbF2_R67_SUM.Size = New System.Drawing.Size(268, 20)
        Me.tbF2_R67_SUM.TabIndex = 1
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Location = New System.Drawing.Point(8, 107)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(358, 20)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Сумма залогового или другого обеспечения"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF2_R66_INVEST
        '
        Me.chkF2_R66_INVEST.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R66_INVEST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R66_INVEST.Location = New System.Drawing.Point(8, 33)
        Me.chkF2_R66_INVEST.Name = "chkF2_R66_INVEST"
        Me.chkF2_R66_INVEST.Size = New System.Drawing.Size(378, 20)
        Me.chkF2_R66_INVEST.TabIndex = 0
        Me.chkF2_R66_INVEST.Text = "Отметка о наличии отношений прямого инвестирования               "
        Me.chkF2_R66_INVEST.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(0, 74)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(874, 24)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "9.4. Сумма залогового или другого обеспечения "
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(0, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(874, 24)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "9.3. Отметка о наличии отношений прямого инвестирования "
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabZAIM
        '
        Me.TabZAIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabZAIM.Controls.Add(Me.tbNameVALKZaim)
        Me.TabZAIM.Controls.Add(Me.tbVALKZaim)
        Me.TabZAIM.Controls.Add(Me.Label75)
        Me.TabZAIM.Controls.Add(Me.btnDelZaim)
        Me.TabZAIM.Controls.Add(Me.btnEditZaim)
        Me.TabZAIM.Controls.Add(Me.btnAddZaim)
        Me.TabZAIM.Controls.Add(Me.gridZAIM)
        Me.TabZAIM.Controls.Add(Me.tbNameSTRZaim)
        Me.TabZAIM.Controls.Add(Me.tbSUM_PROCZaim)
        Me.TabZAIM.Controls.Add(Me.Label77)
        Me.TabZAIM.Controls.Add(Me.tbSUMPZaim)
        Me.TabZAIM.Controls.Add(Me.Label76)
        Me.TabZAIM.Controls.Add(Me.tbKODStrZaim)
        Me.TabZAIM.Controls.Add(Me.Label74)
        Me.TabZAIM.Controls.Add(Me.GroupBox9)
        Me.TabZAIM.Controls.Add(Me.Label65)
        Me.TabZAIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabZAIM.Location = New System.Drawing.Point(4, 106)
        Me.TabZAIM.Name = "TabZAIM"
        Me.TabZAIM.Size = New System.Drawing.Size(875, 346)
        Me.TabZAIM.TabIndex = 13
        Me.TabZAIM.Text = "9.5. Информация о кредите (займе)"
        '
        'tbNameVALKZaim
        '
        Me.tbNameVALKZaim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVALKZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameVALKZaim.Location = New System.Drawing.Point(300, 112)
        Me.tbNameVALKZaim.Name = "tbNameVALKZaim"
        Me.tbNameVALKZaim.ReadOnly = True
        Me.tbNameVALKZaim.Size = New System.Drawing.Size(566, 20)
        Me.tbNameVALKZaim.TabIndex = 35
        Me.tbNameVALKZaim.TabStop = False
        '
        'tbVALKZaim
        '
        Me.tbVALKZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbVALKZaim.Location = New System.Drawing.Point(232, 112)
        Me.tbVALKZaim.MaxLength = 3
        Me.tbVALKZaim.Name = "tbVALKZaim"
        Me.tbVALKZaim.Size = New System.Drawing.Size(61, 20)
        Me.tbVALKZaim.TabIndex = 34
        Me.tbVALKZaim.TabStop = False
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label75.Location = New System.Drawing.Point(8, 112)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(216, 20)
        Me.Label75.TabIndex = 32
        Me.Label75.Text = "Код валюты цены "
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDelZaim
        '
        Me.btnDelZaim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelZaim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelZaim.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelZaim.Location = New System.Drawing.Point(834, 246)
        Me.btnDelZaim.Name = "btnDelZaim"
        Me.btnDelZaim.Size = New System.Drawing.Size(32, 23)
        Me.btnDelZaim.TabIndex = 5
        Me.TTKodUsl.SetToolTip(Me.btnDelZaim, "Удалить")
        '
        'btnEditZaim
        '
        Me.btnEditZaim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditZaim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditZaim.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditZaim.Location = New System.Drawing.Point(834, 217)
        Me.btnEditZaim.Name = "btnEditZaim"
        Me.btnEditZaim.Size = New System.Drawing.Size(32, 23)
        Me.btnEditZaim.TabIndex = 4
        Me.TTKodUsl.SetToolTip(Me.btnEditZaim, "Изменить")
        '
        'btnAddZaim
        '
        Me.btnAddZaim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddZaim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddZaim.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddZaim.Location = New System.Drawing.Point(834, 188)
        Me.btnAddZaim.Name = "btnAddZaim"
        Me.btnAddZaim.Size = New System.Drawing.Size(32, 23)
        Me.btnAddZaim.TabIndex = 3
        Me.TTKodUsl.SetToolTip(Me.btnAddZaim, "Добавить")
        '
        'gridZAIM
        '
        Me.gridZAIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZAIM.CaptionText = "Суммы платежей по датам их осуществления"
        Me.gridZAIM.CaptionVisible = False
        Me.gridZAIM.DataMember = ""
        Me.gridZAIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridZAIM.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridZAIM.Location = New System.Drawing.Point(8, 188)
        Me.gridZAIM.Name = "gridZAIM"
        Me.gridZAIM.ReadOnly = True
        Me.gridZAIM.Size = New System.Drawing.Size(820, 195)
        Me.gridZAIM.TabIndex = 31
        Me.gridZAIM.TabStop = False
        '
        'tbNameSTRZaim
        '
        Me.tbNameSTRZaim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameSTRZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameSTRZaim.Location = New System.Drawing.Point(300, 85)
        Me.tbNameSTRZaim.Name = "tbNameSTRZaim"
        Me.tbNameSTRZaim.ReadOnly = True
        Me.tbNameSTRZaim.Size = New System.Drawing.Size(566, 20)
        Me.tbNameSTRZaim.TabIndex = 27
        '
        'tbSUM_PROCZaim
        '
        Me.tbSUM_PROCZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUM_PROCZaim.Location = New System.Drawing.Point(300, 163)
        Me.tbSUM_PROCZaim.MaxLength = 20
        Me.tbSUM_PROCZaim.Name = "tbSUM_PROCZaim"
        Me.tbSUM_PROCZaim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROCZaim.Size = New System.Drawing.Size(197, 20)
        Me.tbSUM_PROCZaim.TabIndex = 2
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Silver
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 163)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(285, 20)
        Me.Label77.TabIndex = 25
        Me.Label77.Text = "Доля в общей сумме кредита (займа), %"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMPZaim
        '
        Me.tbSUMPZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMPZaim.Location = New System.Drawing.Point(300, 138)
        Me.tbSUMPZaim.MaxLength = 20
        Me.tbSUMPZaim.Name = "tbSUMPZaim"
        Me.tbSUMPZaim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUMPZaim.Size = New System.Drawing.Size(197, 20)
        Me.tbSUMPZaim.TabIndex = 1
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Silver
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.Location = New System.Drawing.Point(8, 138)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(285, 20)
        Me.Label76.TabIndex = 23
        Me.Label76.Text = "Предоставляемая сумма "
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKODStrZaim
        '
        Me.tbKODStrZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODStrZaim.Location = New System.Drawing.Point(232, 85)
        Me.tbKODStrZaim.Name = "tbKODStrZaim"
        Me.tbKODStrZaim.ReadOnly = True
        Me.tbKODStrZaim.Size = New System.Drawing.Size(61, 20)
        Me.tbKODStrZaim.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.Location = New System.Drawing.Point(8, 85)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(216, 20)
        Me.Label74.TabIndex = 7
        Me.Label74.Text = "Код страны"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.cmbInPartner)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(858, 45)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Список нерезидентов"
        '
        'cmbInPartner
        '
        Me.cmbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInPartner.Location = New System.Drawing.Point(8, 18)
        Me.cmbInPartner.Name = "cmbInPartner"
        Me.cmbInPartner.Size = New System.Drawing.Size(842, 21)
        Me.cmbInPartner.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(0, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(874, 32)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "9.5. Информация о привлечении резидентом кредита (займа)," & ChrW(13) & ChrW(10) & " предоставленного нерез" & _
            "идентами на синдицированной (консорциональной) основе"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPodpisi
        '
        Me.TabPodpisi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPodpisi.CausesValidation = False
        Me.TabPodpisi.Controls.Add(Me.GroupBox8)
        Me.TabPodpisi.Controls.Add(Me.GroupBox7)
        Me.TabPodpisi.Controls.Add(Me.GroupBox6)
        Me.TabPodpisi.Controls.Add(Me.GroupBox5)
        Me.TabPodpisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPodpisi.Location = New System.Drawing.Point(4, 106)
        Me.TabPodpisi.Name = "TabPodpisi"
        Me.TabPodpisi.Size = New System.Drawing.Size(875, 346)
        Me.TabPodpisi.TabIndex = 6
        Me.TabPodpisi.Text = "Подписи и особые отметки банка"
        Me.TabPodpisi.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 286)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(856, 41)
        Me.GroupBox8.TabIndex = 22
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 16)
        Me.tbPRIM.MaxLength = 500
    End Sub
End Class
