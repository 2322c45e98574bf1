Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbSeparatorPS_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorPS_D_END.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorPS_D_END.Location = New System.Drawing.Point(420, 152)
        Me.lbSeparatorPS_D_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorPS_D_END.Name = "lbSeparatorPS_D_END"
        Me.lbSeparatorPS_D_END.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorPS_D_END.TabIndex = 47
        Me.lbSeparatorPS_D_END.Text = "—"
        Me.lbSeparatorPS_D_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorPS_D_END.Visible = False
        '
        'btnSelPS_D_END_END
        '
        Me.btnSelPS_D_END_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPS_D_END_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPS_D_END_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPS_D_END_END.Location = New System.Drawing.Point(560, 151)
        Me.btnSelPS_D_END_END.Name = "btnSelPS_D_END_END"
        Me.btnSelPS_D_END_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPS_D_END_END.TabIndex = 46
        Me.btnSelPS_D_END_END.TabStop = False
        Me.btnSelPS_D_END_END.Visible = False
        '
        'tbPS_D_END_END
        '
        Me.tbPS_D_END_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_D_END_END.ForeColor = System.Drawing.Color.Black
        Me.tbPS_D_END_END.Location = New System.Drawing.Point(454, 152)
        Me.tbPS_D_END_END.MaxLength = 10
        Me.tbPS_D_END_END.Name = "tbPS_D_END_END"
        Me.tbPS_D_END_END.Size = New System.Drawing.Size(100, 20)
        Me.tbPS_D_END_END.TabIndex = 14
        Me.tbPS_D_END_END.Visible = False
        '
        'btnSelPS_D_END
        '
        Me.btnSelPS_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPS_D_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPS_D_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPS_D_END.Location = New System.Drawing.Point(392, 151)
        Me.btnSelPS_D_END.Name = "btnSelPS_D_END"
        Me.btnSelPS_D_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPS_D_END.TabIndex = 45
        Me.btnSelPS_D_END.TabStop = False
        '
        'linkRangePS_D_KONTR
        '
        Me.linkRangePS_D_KONTR.AutoSize = True
        Me.linkRangePS_D_KONTR.Location = New System.Drawing.Point(338, 107)
        Me.linkRangePS_D_KONTR.Name = "linkRangePS_D_KONTR"
        Me.linkRangePS_D_KONTR.Size = New System.Drawing.Size(98, 13)
        Me.linkRangePS_D_KONTR.TabIndex = 43
        Me.linkRangePS_D_KONTR.TabStop = True
        Me.linkRangePS_D_KONTR.Text = "указать диапазон"
        '
        'lbSeparatorPS_D_KONTR
        '
        Me.lbSeparatorPS_D_KONTR.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorPS_D_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorPS_D_KONTR.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorPS_D_KONTR.Location = New System.Drawing.Point(338, 103)
        Me.lbSeparatorPS_D_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorPS_D_KONTR.Name = "lbSeparatorPS_D_KONTR"
        Me.lbSeparatorPS_D_KONTR.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorPS_D_KONTR.TabIndex = 42
        Me.lbSeparatorPS_D_KONTR.Text = "—"
        Me.lbSeparatorPS_D_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorPS_D_KONTR.Visible = False
        '
        'btnSelPS_D_KONTR_END
        '
        Me.btnSelPS_D_KONTR_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPS_D_KONTR_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPS_D_KONTR_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPS_D_KONTR_END.Location = New System.Drawing.Point(478, 102)
        Me.btnSelPS_D_KONTR_END.Name = "btnSelPS_D_KONTR_END"
        Me.btnSelPS_D_KONTR_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPS_D_KONTR_END.TabIndex = 41
        Me.btnSelPS_D_KONTR_END.TabStop = False
        Me.btnSelPS_D_KONTR_END.Visible = False
        '
        'tbPS_D_KONTR_END
        '
        Me.tbPS_D_KONTR_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_D_KONTR_END.ForeColor = System.Drawing.Color.Black
        Me.tbPS_D_KONTR_END.Location = New System.Drawing.Point(372, 103)
        Me.tbPS_D_KONTR_END.MaxLength = 10
        Me.tbPS_D_KONTR_END.Name = "tbPS_D_KONTR_END"
        Me.tbPS_D_KONTR_END.Size = New System.Drawing.Size(100, 20)
        Me.tbPS_D_KONTR_END.TabIndex = 11
        Me.tbPS_D_KONTR_END.Visible = False
        '
        'btnSelPS_D_KONTR
        '
        Me.btnSelPS_D_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPS_D_KONTR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPS_D_KONTR.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPS_D_KONTR.Location = New System.Drawing.Point(309, 102)
        Me.btnSelPS_D_KONTR.Name = "btnSelPS_D_KONTR"
        Me.btnSelPS_D_KONTR.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPS_D_KONTR.TabIndex = 40
        Me.btnSelPS_D_KONTR.TabStop = False
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CLOSE.ForeColor = System.Drawing.Color.Black
        Me.tbD_CLOSE.Location = New System.Drawing.Point(285, 176)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(100, 20)
        Me.tbD_CLOSE.TabIndex = 15
        '
        'lbD_CLOSE
        '
        Me.lbD_CLOSE.BackColor = System.Drawing.Color.Silver
        Me.lbD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_CLOSE.ForeColor = System.Drawing.Color.Black
        Me.lbD_CLOSE.Location = New System.Drawing.Point(6, 176)
        Me.lbD_CLOSE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbD_CLOSE.Name = "lbD_CLOSE"
        Me.lbD_CLOSE.Size = New System.Drawing.Size(273, 20)
        Me.lbD_CLOSE.TabIndex = 36
        Me.lbD_CLOSE.Text = "Дата снятия с учёта УК"
        Me.lbD_CLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPS_D_END
        '
        Me.tbPS_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_D_END.ForeColor = System.Drawing.Color.Black
        Me.tbPS_D_END.Location = New System.Drawing.Point(285, 152)
        Me.tbPS_D_END.MaxLength = 10
        Me.tbPS_D_END.Name = "tbPS_D_END"
        Me.tbPS_D_END.Size = New System.Drawing.Size(100, 20)
        Me.tbPS_D_END.TabIndex = 13
        '
        'lbPS_D_END
        '
        Me.lbPS_D_END.BackColor = System.Drawing.Color.Silver
        Me.lbPS_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS_D_END.ForeColor = System.Drawing.Color.Black
        Me.lbPS_D_END.Location = New System.Drawing.Point(6, 152)
        Me.lbPS_D_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPS_D_END.Name = "lbPS_D_END"
        Me.lbPS_D_END.Size = New System.Drawing.Size(273, 20)
        Me.lbPS_D_END.TabIndex = 34
        Me.lbPS_D_END.Text = "Дата завершения исполнения обязательств"
        Me.lbPS_D_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS_NAMEV
        '
        Me.cmbPS_NAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS_NAMEV.DisplayMember = "NAMEV"
        Me.cmbPS_NAMEV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS_NAMEV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPS_NAMEV.FormattingEnabled = True
        Me.cmbPS_NAMEV.Location = New System.Drawing.Point(285, 127)
        Me.cmbPS_NAMEV.Name = "cmbPS_NAMEV"
        Me.cmbPS_NAMEV.Size = New System.Drawing.Size(578, 21)
        Me.cmbPS_NAMEV.TabIndex = 10
        Me.cmbPS_NAMEV.TabStop = False
        Me.cmbPS_NAMEV.ValueMember = "KOD"
        '
        'cmbPS_KVALK
        '
        Me.cmbPS_KVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPS_KVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPS_KVALK.DisplayMember = "KOD"
        Me.cmbPS_KVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPS_KVALK.FormattingEnabled = True
        Me.cmbPS_KVALK.Location = New System.Drawing.Point(203, 127)
        Me.cmbPS_KVALK.MaxLength = 3
        Me.cmbPS_KVALK.Name = "cmbPS_KVALK"
        Me.cmbPS_KVALK.Size = New System.Drawing.Size(76, 21)
        Me.cmbPS_KVALK.TabIndex = 12
        Me.cmbPS_KVALK.ValueMember = "KOD"
        '
        'lbPS_KVALK
        '
        Me.lbPS_KVALK.BackColor = System.Drawing.Color.Silver
        Me.lbPS_KVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS_KVALK.ForeColor = System.Drawing.Color.Black
        Me.lbPS_KVALK.Location = New System.Drawing.Point(6, 127)
        Me.lbPS_KVALK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPS_KVALK.Name = "lbPS_KVALK"
        Me.lbPS_KVALK.Size = New System.Drawing.Size(191, 20)
        Me.lbPS_KVALK.TabIndex = 29
        Me.lbPS_KVALK.Text = "Код валюты"
        Me.lbPS_KVALK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPS_D_KONTR
        '
        Me.tbPS_D_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_D_KONTR.ForeColor = System.Drawing.Color.Black
        Me.tbPS_D_KONTR.Location = New System.Drawing.Point(203, 103)
        Me.tbPS_D_KONTR.MaxLength = 10
        Me.tbPS_D_KONTR.Name = "tbPS_D_KONTR"
        Me.tbPS_D_KONTR.Size = New System.Drawing.Size(100, 20)
        Me.tbPS_D_KONTR.TabIndex = 10
        '
        'lbPS_D_KONTR
        '
        Me.lbPS_D_KONTR.BackColor = System.Drawing.Color.Silver
        Me.lbPS_D_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS_D_KONTR.ForeColor = System.Drawing.Color.Black
        Me.lbPS_D_KONTR.Location = New System.Drawing.Point(6, 103)
        Me.lbPS_D_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPS_D_KONTR.Name = "lbPS_D_KONTR"
        Me.lbPS_D_KONTR.Size = New System.Drawing.Size(191, 20)
        Me.lbPS_D_KONTR.TabIndex = 27
        Me.lbPS_D_KONTR.Text = "Дата контракта (договора)"
        Me.lbPS_D_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPS_N_KONTR
        '
        Me.tbPS_N_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPS_N_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_N_KONTR.ForeColor = System.Drawing.Color.Black
        Me.tbPS_N_KONTR.Location = New System.Drawing.Point(203, 79)
        Me.tbPS_N_KONTR.MaxLength = 100
        Me.tbPS_N_KONTR.Name = "tbPS_N_KONTR"
        Me.tbPS_N_KONTR.Size = New System.Drawing.Size(660, 20)
        Me.tbPS_N_KONTR.TabIndex = 9
        '
        'lbPS_N_KONTR
        '
        Me.lbPS_N_KONTR.BackColor = System.Drawing.Color.Silver
        Me.lbPS_N_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS_N_KONTR.ForeColor = System.Drawing.Color.Black
        Me.lbPS_N_KONTR.Location = New System.Drawing.Point(6, 79)
        Me.lbPS_N_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPS_N_KONTR.Name = "lbPS_N_KONTR"
        Me.lbPS_N_KONTR.Size = New System.Drawing.Size(191, 20)
        Me.lbPS_N_KONTR.TabIndex = 25
        Me.lbPS_N_KONTR.Text = "Номер контракта (договора)"
        Me.lbPS_N_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_RES
        '
        Me.tbPR_RES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPR_RES.ForeColor = System.Drawing.Color.Black
        Me.tbPR_RES.Location = New System.Drawing.Point(566, 55)
        Me.tbPR_RES.MaxLength = 1
        Me.tbPR_RES.Name = "tbPR_RES"
        Me.tbPR_RES.Size = New System.Drawing.Size(24, 20)
        Me.tbPR_RES.TabIndex = 8
        Me.tbPR_RES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbContractCode
        '
        Me.tbContractCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbContractCode.ForeColor = System.Drawing.Color.Black
        Me.tbContractCode.Location = New System.Drawing.Point(507, 55)
        Me.tbContractCode.MaxLength = 1
        Me.tbContractCode.Name = "tbContractCode"
        Me.tbContractCode.Size = New System.Drawing.Size(24, 20)
        Me.tbContractCode.TabIndex = 7
        Me.tbContractCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRegN2
        '
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.ForeColor = System.Drawing.Color.Black
        Me.tbRegN2.Location = New System.Drawing.Point(422, 55)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.Size = New System.Drawing.Size(50, 20)
        Me.tbRegN2.TabIndex = 6
        Me.tbRegN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbRegN1
        '
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.ForeColor = System.Drawing.Color.Black
        Me.tbRegN1.Location = New System.Drawing.Point(338, 55)
        Me.tbRegN1.MaxLength = 4
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.Size = New System.Drawing.Size(50, 20)
        Me.tbRegN1.TabIndex = 5
        Me.tbRegN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbN_PS
        '
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.ForeColor = System.Drawing.Color.Black
        Me.tbN_PS.Location = New System.Drawing.Point(203, 55)
        Me.tbN_PS.MaxLength = 8
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(100, 20)
        Me.tbN_PS.TabIndex = 4
        '
        'lbN_PSSeparator_4
        '
        Me.lbN_PSSeparator_4.BackColor = System.Drawing.Color.Silver
        Me.lbN_PSSeparator_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_PSSeparator_4.ForeColor = System.Drawing.Color.Black
        Me.lbN_PSSeparator_4.Location = New System.Drawing.Point(538, 55)
        Me.lbN_PSSeparator_4.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_PSSeparator_4.Name = "lbN_PSSeparator_4"
        Me.lbN_PSSeparator_4.Size = New System.Drawing.Size(21, 20)
        Me.lbN_PSSeparator_4.TabIndex = 19
        Me.lbN_PSSeparator_4.Text = "/"
        Me.lbN_PSSeparator_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbN_PSSeparator_3
        '
        Me.lbN_PSSeparator_3.BackColor = System.Drawing.Color.Silver
        Me.lbN_PSSeparator_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_PSSeparator_3.ForeColor = System.Drawing.Color.Black
        Me.lbN_PSSeparator_3.Location = New System.Drawing.Point(479, 55)
        Me.lbN_PSSeparator_3.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_PSSeparator_3.Name = "lbN_PSSeparator_3"
        Me.lbN_PSSeparator_3.Size = New System.Drawing.Size(21, 20)
        Me.lbN_PSSeparator_3.TabIndex = 18
        Me.lbN_PSSeparator_3.Text = "/"
        Me.lbN_PSSeparator_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbN_PSSeparator_2
        '
        Me.lbN_PSSeparator_2.BackColor = System.Drawing.Color.Silver
        Me.lbN_PSSeparator_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_PSSeparator_2.ForeColor = System.Drawing.Color.Black
        Me.lbN_PSSeparator_2.Location = New System.Drawing.Point(394, 55)
        Me.lbN_PSSeparator_2.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_PSSeparator_2.Name = "lbN_PSSeparator_2"
        Me.lbN_PSSeparator_2.Size = New System.Drawing.Size(21, 20)
        Me.lbN_PSSeparator_2.TabIndex = 17
        Me.lbN_PSSeparator_2.Text = "/"
        Me.lbN_PSSeparator_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbN_PSSeparator_1
        '
        Me.lbN_PSSeparator_1.BackColor = System.Drawing.Color.Silver
        Me.lbN_PSSeparator_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_PSSeparator_1.ForeColor = System.Drawing.Color.Black
        Me.lbN_PSSeparator_1.Location = New System.Drawing.Point(310, 55)
        Me.lbN_PSSeparator_1.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_PSSeparator_1.Name = "lbN_PSSeparator_1"
        Me.lbN_PSSeparator_1.Size = New System.Drawing.Size(21, 20)
        Me.lbN_PSSeparator_1.TabIndex = 16
        Me.lbN_PSSeparator_1.Text = "/"
        Me.lbN_PSSeparator_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbN_PS
        '
        Me.lbN_PS.BackColor = System.Drawing.Color.Silver
        Me.lbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_PS.ForeColor = System.Drawing.Color.Black
        Me.lbN_PS.Location = New System.Drawing.Point(6, 55)
        Me.lbN_PS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_PS.Name = "lbN_PS"
        Me.lbN_PS.Size = New System.Drawing.Size(191, 20)
        Me.lbN_PS.TabIndex = 15
        Me.lbN_PS.Text = "Номер УК"
        Me.lbN_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPS_U_ISB_ID
        '
        Me.tbPS_U_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPS_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPS_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.tbPS_U_ISB_ID.Location = New System.Drawing.Point(203, 7)
        Me.tbPS_U_ISB_ID.MaxLength = 40
        Me.tbPS_U_ISB_ID.Name = "tbPS_U_ISB_ID"
        Me.tbPS_U_ISB_ID.Size = New System.Drawing.Size(660, 20)
        Me.tbPS_U_ISB_ID.TabIndex = 1
        '
        'lbPS_U_ISB_ID
        '
        Me.lbPS_U_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.lbPS_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.lbPS_U_ISB_ID.Location = New System.Drawing.Point(6, 7)
        Me.lbPS_U_ISB_ID.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPS_U_ISB_ID.Name = "lbPS_U_ISB_ID"
        Me.lbPS_U_ISB_ID.Size = New System.Drawing.Size(191, 20)
        Me.lbPS_U_ISB_ID.TabIndex = 14
        Me.lbPS_U_ISB_ID.Text = "Уникальный идентификатор"
        Me.lbPS_U_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabPD
        '
        Me.tabPD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPD.Controls.Add(Me.tbPD_SPR_GUID)
        Me.tabPD.Controls.Add(Me.lbPD_SPR_GUID)
        Me.tabPD.Controls.Add(Me.btnClearPD)
        Me.tabPD.Controls.Add(Me.btnFindPD)
        Me.tabPD.Controls.Add(Me.linkRangePD_D_LOAD)
        Me.tabPD.Controls.Add(Me.lbSeparatorPD_D_LOAD)
        Me.tabPD.Controls.Add(Me.btnSelPD_D_LOAD_END)
        Me.tabPD.Controls.Add(Me.tbPD_D_LOAD_END)
        Me.tabPD.Controls.Add(Me.btnSelPD_D_LOAD)
        Me.tabPD.Controls.Add(Me.tbPD_D_LOAD)
        Me.tabPD.Controls.Add(Me.lbPD_D_LOAD)
        Me.tabPD.Controls.Add(Me.gbPD)
        Me.tabPD.Controls.Add(Me.linkRangeD_DOC)
        Me.tabPD.Controls.Add(Me.lbSeparatorD_DOC)
        Me.tabPD.Controls.Add(Me.btnSelD_DOC_END)
        Me.tabPD.Controls.Add(Me.tbD_DOC_END)
        Me.tabPD.Controls.Add(Me.btnSelD_DOC)
        Me.tabPD.Controls.Add(Me.tbKODD)
        Me.tabPD.Controls.Add(Me.lbKODD)
        Me.tabPD.Controls.Add(Me.tbPD_SUM)
        Me.tabPD.Controls.Add(Me.lbPD_SUM)
        Me.tabPD.Controls.Add(Me.cmbPD_NAMEV)
        Me.tabPD.Controls.Add(Me.cmbPD_VAL)
        Me.tabPD.Controls.Add(Me.lbPD_VAL)
        Me.tabPD.Controls.Add(Me.tbD_DOC)
        Me.tabPD.Controls.Add(Me.lbD_DOC)
        Me.tabPD.Controls.Add(Me.tbN_GTD)
        Me.tabPD.Controls.Add(Me.lbN_GTD)
        Me.tabPD.Controls.Add(Me.tbPD_U_ISB_ID)
        Me.tabPD.Controls.Add(Me.lbPD_U_ISB_ID)
        Me.tabPD.Location = New System.Drawing.Point(4, 25)
        Me.tabPD.Name = "tabPD"
        Me.tabPD.Size = New System.Drawing.Size(871, 457)
        Me.tabPD.TabIndex = 3
        Me.tabPD.Text = "ПД"
        '
        'btnClearPD
        '
        Me.btnClearPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearPD.Location = New System.Drawing.Point(789, 183)
        Me.btnClearPD.Name = "btnClearPD"
        Me.btnClearPD.Size = New System.Drawing.Size(75, 23)
        Me.btnClearPD.TabIndex = 11
        Me.btnClearPD.TabStop = False
        Me.btnClearPD.Text = "Очистить"
        Me.btnClearPD.UseVisualStyleBackColor = True
        '
        'btnFindPD
        '
        Me.btnFindPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPD.Location = New System.Drawing.Point(708, 183)
        Me.btnFindPD.Name = "btnFindPD"
        Me.btnFindPD.Size = New System.Drawing.Size(75, 23)
        Me.btnFindPD.TabIndex = 10
        Me.btnFindPD.Text = "Найти"
        Me.btnFindPD.UseVisualStyleBackColor = True
        '
        'linkRangePD_D_LOAD
        '
        Me.linkRangePD_D_LOAD.AutoSize = True
        Me.linkRangePD_D_LOAD.Location = New System.Drawing.Point(368, 59)
        Me.linkRangePD_D_LOAD.Name = "linkRangePD_D_LOAD"
        Me.linkRangePD_D_LOAD.Size = New System.Drawing.Size(98, 13)
        Me.linkRangePD_D_LOAD.TabIndex = 68
        Me.linkRangePD_D_LOAD.TabStop = True
        Me.linkRangePD_D_LOAD.Text = "указать диапазон"
        '
        'lbSeparatorPD_D_LOAD
        '
        Me.lbSeparatorPD_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorPD_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorPD_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorPD_D_LOAD.Location = New System.Drawing.Point(368, 55)
        Me.lbSeparatorPD_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorPD_D_LOAD.Name = "lbSeparatorPD_D_LOAD"
        Me.lbSeparatorPD_D_LOAD.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorPD_D_LOAD.TabIndex = 67
        Me.lbSeparatorPD_D_LOAD.Text = "—"
        Me.lbSeparatorPD_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorPD_D_LOAD.Visible = False
        '
        'btnSelPD_D_LOAD_END
        '
        Me.btnSelPD_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPD_D_LOAD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPD_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPD_D_LOAD_END.Location = New System.Drawing.Point(508, 54)
        Me.btnSelPD_D_LOAD_END.Name = "btnSelPD_D_LOAD_END"
        Me.btnSelPD_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPD_D_LOAD_END.TabIndex = 65
        Me.btnSelPD_D_LOAD_END.TabStop = False
        Me.btnSelPD_D_LOAD_END.Visible = False
        '
        'tbPD_D_LOAD_END
        '
        Me.tbPD_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPD_D_LOAD_END.ForeColor = System.Drawing.Color.Black
        Me.tbPD_D_LOAD_END.Location = New System.Drawing.Point(402, 55)
        Me.tbPD_D_LOAD_END.MaxLength = 10
        Me.tbPD_D_LOAD_END.Name = "tbPD_D_LOAD_END"
        Me.tbPD_D_LOAD_END.Size = New System.Drawing.Size(100, 20)
        Me.tbPD_D_LOAD_END.TabIndex = 4
        Me.tbPD_D_LOAD_END.Visible = False
        '
        'btnSelPD_D_LOAD
        '
        Me.btnSelPD_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelPD_D_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelPD_D_LOAD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelPD_D_LOAD.Location = New System.Drawing.Point(339, 54)
        Me.btnSelPD_D_LOAD.Name = "btnSelPD_D_LOAD"
        Me.btnSelPD_D_LOAD.Size = New System.Drawing.Size(23, 22)
        Me.btnSelPD_D_LOAD.TabIndex = 63
        Me.btnSelPD_D_LOAD.TabStop = False
        '
        'tbPD_D_LOAD
        '
        Me.tbPD_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPD_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.tbPD_D_LOAD.Location = New System.Drawing.Point(233, 55)
        Me.tbPD_D_LOAD.MaxLength = 10
        Me.tbPD_D_LOAD.Name = "tbPD_D_LOAD"
        Me.tbPD_D_LOAD.Size = New System.Drawing.Size(100, 20)
        Me.tbPD_D_LOAD.TabIndex = 3
        '
        'lbPD_D_LOAD
        '
        Me.lbPD_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbPD_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPD_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbPD_D_LOAD.Location = New System.Drawing.Point(6, 55)
        Me.lbPD_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPD_D_LOAD.Name = "lbPD_D_LOAD"
        Me.lbPD_D_LOAD.Size = New System.Drawing.Size(221, 20)
        Me.lbPD_D_LOAD.TabIndex = 66
        Me.lbPD_D_LOAD.Text = "Дата загрузки из АБС"
        Me.lbPD_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbPD
        '
        Me.gbPD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPD.Controls.Add(Me.GridPD)
        Me.gbPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPD.Location = New System.Drawing.Point(2, 205)
        Me.gbPD.Name = "gbPD"
        Me.gbPD.Size = New System.Drawing.Size(865, 248)
        Me.gbPD.TabIndex = 49
        Me.gbPD.TabStop = False
        Me.gbPD.Text = "Список соответствующих ПД"
        '
        'GridPD
        '
        Me.GridPD.AllowUserToAddRows = False
        Me.GridPD.AllowUserToDeleteRows = False
        Me.GridPD.AllowUserToOrderColumns = True
        Me.GridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridPD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridPD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_RESIDENT_ID, Me.PD_ID, Me.PD_PS_ID, Me.PD_PR_CLOSE, Me.PD_PR_LOAD, Me.PD_NAMER_FOR_LIST, Me.PRIZ_138_TEXT, Me.PD_N_PS, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewTextBoxColumn6, Me.GridViewTextBoxColumn7, Me.GridViewTextBoxColumn8, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn11, Me.GridViewTextBoxColumn19, Me.GridViewTextBoxColumn20, Me.D_PRED_BANK, Me.D_ACCEPT, Me.SPR_ID, Me.NPP, Me.N_GTD, Me.D_DOC, Me.KODD, Me.DIRECTION, Me.GridViewTextBoxColumn21, Me.VALP, Me.SUMP, Me.SUMP_OZHID, Me.GridViewTextBoxColumn22, Me.GridViewTextBoxColumn23, Me.SUMK_OZHID, Me.PRIZ_POST, Me.D_OZHID, Me.KODS, Me.KOR, Me.D_SPR_PREV, Me.N_KOR, Me.D_IZM_FOR_KOR, Me.PRIM_VBK, Me.PR_N_RAZDEL_VBK, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.PRIM_VBK_GR12, Me.LAST_D_LOAD_GTD, Me.KOR_GTD, Me.N_KOR_GTD, Me.GridViewTextBoxColumn24, Me.KONTR_SROK, Me.PR_911, Me.PR_134, Me.PR_PDT, Me.PR_PERERAB, Me.D_VVOZ_TOV, Me.D_PRED_TAX, Me.D_TAX, Me.D_PRED_STAT, Me.PD_D_LOAD, Me.PD_D_AUTHORISE, Me.GridViewTextBoxColumn47, Me.PD_SPR_GUID, Me.D_UNLOAD_SELNEZO, Me.SPR_ID_SELNEZO, Me.NPP_SELNEZO, Me.UNI_ID})
        Me.GridPD.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPD.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPD.Legend = Nothing
        Me.GridPD.Location = New System.Drawing.Point(3, 16)
        Me.GridPD.Name = "GridPD"
        Me.GridPD.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridPD.RowHeadersVisible = False
        Me.GridPD.RowHeadersWidth = 45
        Me.GridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPD.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridPD.RowTemplate.Height = 19
        Me.GridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPD.Size = New System.Drawing.Size(859, 229)
        Me.GridPD.TabIndex = 5
        Me.GridPD.TabStop = False
        '
        'linkRangeD_DOC
        '
        Me.linkRangeD_DOC.AutoSize = True
        Me.linkRangeD_DOC.Location = New System.Drawing.Point(368, 107)
        Me.linkRangeD_DOC.Name = "linkRangeD_DOC"
        Me.linkRangeD_DOC.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeD_DOC.TabIndex = 48
        Me.linkRangeD_DOC.TabStop = True
        Me.linkRangeD_DOC.Text = "указать диапазон"
        '
        'lbSeparatorD_DOC
        '
        Me.lbSeparatorD_DOC.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorD_DOC.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorD_DOC.Location = New System.Drawing.Point(368, 103)
        Me.lbSeparatorD_DOC.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorD_DOC.Name = "lbSeparatorD_DOC"
        Me.lbSeparatorD_DOC.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorD_DOC.TabIndex = 47
        Me.lbSeparatorD_DOC.Text = "—"
        Me.lbSeparatorD_DOC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorD_DOC.Visible = False
        '
        'btnSelD_DOC_END
        '
        Me.btnSelD_DOC_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_DOC_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_DOC_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_DOC_END.Location = New System.Drawing.Point(508, 102)
        Me.btnSelD_DOC_END.Name = "btnSelD_DOC_END"
        Me.btnSelD_DOC_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_DOC_END.TabIndex = 46
        Me.btnSelD_DOC_END.TabStop = False
        Me.btnSelD_DOC_END.Visible = False
        '
        'tbD_DOC_END
        '
        Me.tbD_DOC_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_DOC_END.ForeColor = System.Drawing.Color.Black
        Me.tbD_DOC_END.Location = New System.Drawing.Point(402, 103)
        Me.tbD_DOC_END.MaxLength = 10
        Me.tbD_DOC_END.Name = "tbD_DOC_END"
        Me.tbD_DOC_END.Size = New System.Drawing.Size(100, 20)
        Me.tbD_DOC_END.TabIndex = 7
        Me.tbD_DOC_END.Visible = False
        '
        'btnSelD_DOC
        '
        Me.btnSelD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_DOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_DOC.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_DOC.Location = New System.Drawing.Point(339, 102)
        Me.btnSelD_DOC.Name = "btnSelD_DOC"
        Me.btnSelD_DOC.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_DOC.TabIndex = 45
        Me.btnSelD_DOC.TabStop = False
        '
        'tbKODD
        '
        Me.tbKODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODD.ForeColor = System.Drawing.Color.Black
        Me.tbKODD.Location = New System.Drawing.Point(233, 127)
        Me.tbKODD.MaxLength = 4
        Me.tbKODD.Name = "tbKODD"
        Me.tbKODD.Size = New System.Drawing.Size(76, 20)
        Me.tbKODD.TabIndex = 8
        '
        'lbKODD
        '
        Me.lbKODD.BackColor = System.Drawing.Color.Silver
        Me.lbKODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKODD.ForeColor = System.Drawing.Color.Black
        Me.lbKODD.Location = New System.Drawing.Point(6, 127)
        Me.lbKODD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbKODD.Name = "lbKODD"
        Me.lbKODD.Size = New System.Drawing.Size(221, 20)
        Me.lbKODD.TabIndex = 37
        Me.lbKODD.Text = "Код вида ПД"
        Me.lbKODD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPD_SUM
        '
        Me.tbPD_SUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPD_SUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPD_SUM.ForeColor = System.Drawing.Color.Black
        Me.tbPD_SUM.Location = New System.Drawing.Point(716, 151)
        Me.tbPD_SUM.MaxLength = 20
        Me.tbPD_SUM.Name = "tbPD_SUM"
        Me.tbPD_SUM.Size = New System.Drawing.Size(147, 20)
        Me.tbPD_SUM.TabIndex = 10
        '
        'lbPD_SUM
        '
        Me.lbPD_SUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPD_SUM.BackColor = System.Drawing.Color.Silver
        Me.lbPD_SUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPD_SUM.ForeColor = System.Drawing.Color.Black
        Me.lbPD_SUM.Location = New System.Drawing.Point(638, 151)
        Me.lbPD_SUM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPD_SUM.Name = "lbPD_SUM"
        Me.lbPD_SUM.Size = New System.Drawing.Size(72, 20)
        Me.lbPD_SUM.TabIndex = 36
        Me.lbPD_SUM.Text = "Сумма"
        Me.lbPD_SUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPD_NAMEV
        '
        Me.cmbPD_NAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPD_NAMEV.DisplayMember = "NAMEV"
        Me.cmbPD_NAMEV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPD_NAMEV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPD_NAMEV.FormattingEnabled = True
        Me.cmbPD_NAMEV.Location = New System.Drawing.Point(315, 151)
        Me.cmbPD_NAMEV.Name = "cmbPD_NAMEV"
        Me.cmbPD_NAMEV.Size = New System.Drawing.Size(317, 21)
        Me.cmbPD_NAMEV.TabIndex = 6
        Me.cmbPD_NAMEV.TabStop = False
        Me.cmbPD_NAMEV.ValueMember = "KOD"
        '
        'cmbPD_VAL
        '
        Me.cmbPD_VAL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPD_VAL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPD_VAL.DisplayMember = "KOD"
        Me.cmbPD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPD_VAL.FormattingEnabled = True
        Me.cmbPD_VAL.Location = New System.Drawing.Point(233, 151)
        Me.cmbPD_VAL.Name = "cmbPD_VAL"
        Me.cmbPD_VAL.Size = New System.Drawing.Size(76, 21)
        Me.cmbPD_VAL.TabIndex = 9
        Me.cmbPD_VAL.ValueMember = "KOD"
        '
        'lbPD_VAL
        '
        Me.lbPD_VAL.BackColor = System.Drawing.Color.Silver
        Me.lbPD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPD_VAL.ForeColor = System.Drawing.Color.Black
        Me.lbPD_VAL.Location = New System.Drawing.Point(6, 151)
        Me.lbPD_VAL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPD_VAL.Name = "lbPD_VAL"
        Me.lbPD_VAL.Size = New System.Drawing.Size(221, 20)
        Me.lbPD_VAL.TabIndex = 35
        Me.lbPD_VAL.Text = "Код валюты"
        Me.lbPD_VAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_DOC.ForeColor = System.Drawing.Color.Black
        Me.tbD_DOC.Location = New System.Drawing.Point(233, 103)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(100, 20)
        Me.tbD_DOC.TabIndex = 6
        '
        'lbD_DOC
        '
        Me.lbD_DOC.BackColor = System.Drawing.Color.Silver
        Me.lbD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_DOC.ForeColor = System.Drawing.Color.Black
        Me.lbD_DOC.Location = New System.Drawing.Point(6, 103)
        Me.lbD_DOC.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbD_DOC.Name = "lbD_DOC"
        Me.lbD_DOC.Size = New System.Drawing.Size(221, 20)
        Me.lbD_DOC.TabIndex = 31
        Me.lbD_DOC.Text = "Дата документа"
        Me.lbD_DOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_GTD.ForeColor = System.Drawing.Color.Black
        Me.tbN_GTD.Location = New System.Drawing.Point(233, 79)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(630, 20)
        Me.tbN_GTD.TabIndex = 5
        '
        'lbN_GTD
        '
        Me.lbN_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbN_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_GTD.ForeColor = System.Drawing.Color.Black
        Me.lbN_GTD.Location = New System.Drawing.Point(6, 79)
        Me.lbN_GTD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbN_GTD.Name = "lbN_GTD"
        Me.lbN_GTD.Size = New System.Drawing.Size(221, 20)
        Me.lbN_GTD.TabIndex = 30
        Me.lbN_GTD.Text = "Номер документа"
        Me.lbN_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPD_U_ISB_ID
        '
        Me.tbPD_U_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPD_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPD_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.tbPD_U_ISB_ID.Location = New System.Drawing.Point(233, 7)
        Me.tbPD_U_ISB_ID.MaxLength = 40
        Me.tbPD_U_ISB_ID.Name = "tbPD_U_ISB_ID"
        Me.tbPD_U_ISB_ID.Size = New System.Drawing.Size(630, 20)
        Me.tbPD_U_ISB_ID.TabIndex = 1
        '
        'lbPD_U_ISB_ID
        '
        Me.lbPD_U_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.lbPD_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPD_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.lbPD_U_ISB_ID.Location = New System.Drawing.Point(6, 7)
        Me.lbPD_U_ISB_ID.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPD_U_ISB_ID.Name = "lbPD_U_ISB_ID"
        Me.lbPD_U_ISB_ID.Size = New System.Drawing.Size(221, 20)
        Me.lbPD_U_ISB_ID.TabIndex = 16
        Me.lbPD_U_ISB_ID.Text = "Уникальный идентификатор ПД"
        Me.lbPD_U_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabOplata
        '
        Me.tabOplata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOplata.Controls.Add(Me.btnClearOplata)
        Me.tabOplata.Controls.Add(Me.btnFindOplata)
        Me.tabOplata.Controls.Add(Me.gbOplata)
        Me.tabOplata.Controls.Add(Me.linkRangeOPL_D_LOAD)
        Me.tabOplata.Controls.Add(Me.lbSeparatorOPL_D_LOAD)
        Me.tabOplata.Controls.Add(Me.btnSelOPL_D_LOAD_END)
        Me.tabOplata.Controls.Add(Me.tbOPL_D_LOAD_END)
        Me.tabOplata.Controls.Add(Me.btnSelOPL_D_LOAD)
        Me.tabOplata.Controls.Add(Me.tbOPL_D_LOAD)
        Me.tabOplata.Controls.Add(Me.lbOPL_D_LOAD)
        Me.tabOplata.Controls.Add(Me.linkRangeD_REFER)
        Me.tabOplata.Controls.Add(Me.lbSeparatorD_REFER)
        Me.tabOplata.Controls.Add(Me.btnSelD_REFER_END)
        Me.tabOplata.Controls.Add(Me.tbD_REFER_END)
        Me.tabOplata.Controls.Add(Me.btnSelD_REFER)
        Me.tabOplata.Controls.Add(Me.tbKODOP)
        Me.tabOplata.Controls.Add(Me.lbKODOP)
        Me.tabOplata.Controls.Add(Me.tbOPL_SUM)
        Me.tabOplata.Controls.Add(Me.lbOPL_SUM)
        Me.tabOplata.Controls.Add(Me.cmbOPL_NAMEV)
        Me.tabOplata.Controls.Add(Me.cmbOPL_VAL)
        Me.tabOplata.Controls.Add(Me.lbOPL_VAL)
        Me.tabOplata.Controls.Add(Me.tbD_REFER)
        Me.tabOplata.Controls.Add(Me.lbD_REFER)
        Me.tabOplata.Controls.Add(Me.tbOPL_U_ISB_ID)
        Me.tabOplata.Controls.Add(Me.lbOPL_U_ISB_ID)
        Me.tabOplata.Location = New System.Drawing.Point(4, 25)
        Me.tabOplata.Name = "tabOplata"
        Me.tabOplata.Size = New System.Drawing.Size(871, 457)
        Me.tabOplata.TabIndex = 4
        Me.tabOplata.Text = "Платёж"
        '
        'btnClearOplata
        '
        Me.btnClearOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearOplata.Location = New System.Drawing.Point(789, 135)
        Me.btnClearOplata.Name = "btnClearOplata"
        Me.btnClearOplata.Size = New System.Drawing.Size(75, 23)
        Me.btnClearOplata.TabIndex = 10
        Me.btnClearOplata.TabStop = False
        Me.btnClearOplata.Text = "Очистить"
        Me.btnClearOplata.UseVisualStyleBackColor = True
        '
        'btnFindOplata
        '
        Me.btnFindOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindOplata.Location = New System.Drawing.Point(708, 135)
        Me.btnFindOplata.Name = "btnFindOplata"
        Me.btnFindOplata.Size = New System.Drawing.Size(75, 23)
        Me.btnFindOplata.TabIndex = 9
        Me.btnFindOplata.Text = "Найти"
        Me.btnFindOplata.UseVisualStyleBackColor = True
        '
        'gbOplata
        '
        Me.gbOplata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOplata.Controls.Add(Me.GridOplata)
        Me.gbOplata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOplata.Location = New System.Drawing.Point(2, 158)
        Me.gbOplata.Name = "gbOplata"
        Me.gbOplata.Size = New System.Drawing.Size(865, 295)
        Me.gbOplata.TabIndex = 76
        Me.gbOplata.TabStop = False
        Me.gbOplata.Text = "Список соответствующих платежей"
        '
        'GridOplata
        '
        Me.GridOplata.AllowUserToAddRows = False
        Me.GridOplata.AllowUserToDeleteRows = False
        Me.GridOplata.AllowUserToOrderColumns = True
        Me.GridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        Me.GridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.GridOplata.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridOplata.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridOplata.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OPL_RESIDENT_ID, Me.OPL_ID, Me.OPL_PR_CLOSE, Me.OPL_PR_LOAD, Me.OPL_NAMER_FOR_LIST, Me.OPL_NPP, Me.D_REFER, Me.GridViewTextBoxColumn28, Me.KODOP, Me.GridViewTextBoxColumn29, Me.TYPE_99010, Me.OPL_N_PS, Me.OPL_N_KONTR, Me.GridViewTextBoxColumn32, Me.N_SCHET, Me.N_REFER, Me.N_PLAT, Me.D_PLAT, Me.GridViewTextBoxColumn33, Me.GridViewTextBoxColumn34, Me.GridViewTextBoxColumn35, Me.GridViewTextBoxColumn36, Me.GridViewTextBoxColumn37, Me.D_AVANS, Me.GridViewTextBoxColumn38, Me.GridViewTextBoxColumn39, Me.GridViewTextBoxColumn40, Me.KODS_IN_BANK, Me.PR_PRED_DOC, Me.GridViewTextBoxColumn41, Me.KOD_VAL, Me.PRIZ_OUT, Me.PRIZ_BCARD, Me.FIO_OPER, Me.GridViewTextBoxColumn42, Me.OPL_D_LOAD, Me.OPL_D_AUTHORISE, Me.GridViewTextBoxColumn45, Me.GridViewTextBoxColumn46})
        Me.GridOplata.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridOplata.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridOplata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOplata.Legend = Nothing
        Me.GridOplata.Location = New System.Drawing.Point(3, 16)
        Me.GridOplata.Margin = New System.Windows.Forms.Padding(2)
        Me.GridOplata.Name = "GridOplata"
        Me.GridOplata.ReadOnly = True
        Me.GridOplata.RowHeadersVisible = False
        Me.GridOplata.RowHeadersWidth = 45
        Me.GridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridOplata.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.GridOplata.RowTemplate.Height = 19
        Me.GridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridOplata.Size = New System.Drawing.Size(859, 276)
        Me.GridOplata.TabIndex = 3
        Me.GridOplata.TabStop = False
        '
        'OPL_RESIDENT_ID
        '
        Me.OPL_RESIDENT_ID.AllowUserToSee = False

    End Sub

End Class
