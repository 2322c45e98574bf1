Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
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
        '
        'NAMEP
        '
        Me.NAMEP.FillWeight = 140.0!
        Me.NAMEP.HeaderText = "Наименование нерезидента"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAMES
        '
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle1
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle2
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 87
        '
        'GpbIN_PART
        '
        Me.GpbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GpbIN_PART.Controls.Add(Me.tbKod)
        Me.GpbIN_PART.Controls.Add(Me.Label21)
        Me.GpbIN_PART.Controls.Add(Me.tbCountry)
        Me.GpbIN_PART.Controls.Add(Me.Label20)
        Me.GpbIN_PART.Controls.Add(Me.tbInPartner)
        Me.GpbIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GpbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GpbIN_PART.Location = New System.Drawing.Point(8, 10)
        Me.GpbIN_PART.Name = "GpbIN_PART"
        Me.GpbIN_PART.Size = New System.Drawing.Size(856, 98)
        Me.GpbIN_PART.TabIndex = 2
        Me.GpbIN_PART.TabStop = False
        Me.GpbIN_PART.Text = "Основной нерезидент"
        '
        'tbKod
        '
        Me.tbKod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKod.Location = New System.Drawing.Point(176, 69)
        Me.tbKod.Name = "tbKod"
        Me.tbKod.ReadOnly = True
        Me.tbKod.Size = New System.Drawing.Size(64, 20)
        Me.tbKod.TabIndex = 11
        Me.tbKod.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 20)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCountry
        '
        Me.tbCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCountry.Location = New System.Drawing.Point(176, 44)
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.ReadOnly = True
        Me.tbCountry.Size = New System.Drawing.Size(672, 20)
        Me.tbCountry.TabIndex = 9
        Me.tbCountry.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 20)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Наименование страны"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbInPartner
        '
        Me.tbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInPartner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbInPartner.Location = New System.Drawing.Point(8, 18)
        Me.tbInPartner.Name = "tbInPartner"
        Me.tbInPartner.ReadOnly = True
        Me.tbInPartner.Size = New System.Drawing.Size(840, 20)
        Me.tbInPartner.TabIndex = 0
        Me.tbInPartner.TabStop = False
        '
        'TabContractRekvizit
        '
        Me.TabContractRekvizit.AutoScroll = True
        Me.TabContractRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabContractRekvizit.CausesValidation = False
        Me.TabContractRekvizit.Controls.Add(Me.btnSelectVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.btnTransh)
        Me.TabContractRekvizit.Controls.Add(Me.GroupBox10)
        Me.TabContractRekvizit.Controls.Add(Me.cmbVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.Label82)
        Me.TabContractRekvizit.Controls.Add(Me.tbF2_R3_G10)
        Me.TabContractRekvizit.Controls.Add(Me.Label43)
        Me.TabContractRekvizit.Controls.Add(Me.tbF2_R3_G8)
        Me.TabContractRekvizit.Controls.Add(Me.Label41)
        Me.TabContractRekvizit.Controls.Add(Me.tbR3_G7)
        Me.TabContractRekvizit.Controls.Add(Me.Label42)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_END)
        Me.TabContractRekvizit.Controls.Add(Me.Label40)
        Me.TabContractRekvizit.Controls.Add(Me.tbSUMK)
        Me.TabContractRekvizit.Controls.Add(Me.Label39)
        Me.TabContractRekvizit.Controls.Add(Me.tbKVALK)
        Me.TabContractRekvizit.Controls.Add(Me.Label38)
        Me.TabContractRekvizit.Controls.Add(Me.tbNameValw)
        Me.TabContractRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabContractRekvizit.Location = New System.Drawing.Point(4, 106)
        Me.TabContractRekvizit.Name = "TabContractRekvizit"
        Me.TabContractRekvizit.Size = New System.Drawing.Size(875, 346)
        Me.TabContractRekvizit.TabIndex = 2
        Me.TabContractRekvizit.Text = "3. Сведения о кредитном договоре"
        Me.TabContractRekvizit.Visible = False
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(839, 261)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 130
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'btnTransh
        '
        Me.btnTransh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTransh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTransh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnTransh.Location = New System.Drawing.Point(7, 298)
        Me.btnTransh.Name = "btnTransh"
        Me.btnTransh.Size = New System.Drawing.Size(858, 23)
        Me.btnTransh.TabIndex = 12
        Me.btnTransh.Text = "Информация о траншах"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.btnEditDogovor)
        Me.GroupBox10.Controls.Add(Me.btnAddDogovor)
        Me.GroupBox10.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox10.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox10.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox10.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(856, 98)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Информация о Договоре"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(792, 70)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnEditDogovor.TabIndex = 85
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnEditDogovor, "Изменить Договор (дополнительное соглашение)")
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(761, 70)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnAddDogovor.TabIndex = 84
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnAddDogovor, "Добавить Договор (дополнительное соглашение)")
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(824, 70)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDogovor.TabIndex = 82
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Договоре (дополнительном соглашении)")
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(7, 70)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(750, 22)
        Me.btnFindDogovor.TabIndex = 13
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Договор (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(762, 42)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(88, 20)
        Me.tbD_DOPSOGL.TabIndex = 12
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(608, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(148, 20)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "Дата доп. соглашения"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(762, 18)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_KONTR.TabIndex = 10
        Me.tbD_KONTR.TabStop = False
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(168, 42)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(425, 20)
        Me.tbN_DOPSOGL.TabIndex = 11
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 42)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(154, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(608, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(148, 20)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Дата "
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(168, 18)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(425, 20)
        Me.tbN_KONTR.TabIndex = 9
        Me.tbN_KONTR.TabStop = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(8, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(154, 20)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Номер"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(447, 262)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(387, 21)
        Me.cmbVID_USLUG.TabIndex = 20
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Silver
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 262)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(433, 28)
        Me.Label82.TabIndex = 70
        Me.Label82.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R3_G10
        '
        Me.tbF2_R3_G10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G10.Location = New System.Drawing.Point(447, 239)
        Me.tbF2_R3_G10.Name = "tbF2_R3_G10"
        Me.tbF2_R3_G10.ReadOnly = True
        Me.tbF2_R3_G10.Size = New System.Drawing.Size(417, 20)
        Me.tbF2_R3_G10.TabIndex = 19
        Me.tbF2_R3_G10.TabStop = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(8, 239)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(433, 20)
        Me.Label43.TabIndex = 25
        Me.Label43.Text = "Код срока привлечения (предоставления)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R3_G8
        '
        Me.tbF2_R3_G8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G8.Location = New System.Drawing.Point(447, 215)
        Me.tbF2_R3_G8.Name = "tbF2_R3_G8"
        Me.tbF2_R3_G8.ReadOnly = True
        Me.tbF2_R3_G8.Size = New System.Drawing.Size(417, 20)
        Me.tbF2_R3_G8.TabIndex = 17
        Me.tbF2_R3_G8.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(8, 215)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(433, 20)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "Погашение за счёт валютной выручки"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbR3_G7
        '
        Me.tbR3_G7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbR3_G7.Location = New System.Drawing.Point(447, 192)
        Me.tbR3_G7.Name = "tbR3_G7"
        Me.tbR3_G7.ReadOnly = True
        Me.tbR3_G7.Size = New System.Drawing.Size(417, 20)
        Me.tbR3_G7.TabIndex = 16
        Me.tbR3_G7.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(8, 192)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(433, 20)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Зачисление на счета за рубежом "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(447, 169)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(417, 20)
        Me.tbD_END.TabIndex = 15
        Me.tbD_END.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(8, 169)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(433, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Дата завершения исполнения обязательств по кредитному договору"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(447, 146)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.ReadOnly = True
        Me.tbSUMK.Size = New System.Drawing.Size(417, 20)
        Me.tbSUMK.TabIndex = 14
        Me.tbSUMK.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(8, 146)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(433, 20)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Сумма кредитного договора"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(176, 123)
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(93, 20)
        Me.tbKVALK.TabIndex = 13
        Me.tbKVALK.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 123)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(162, 20)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Код валюты цены"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(280, 123)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(584, 20)
        Me.tbNameValw.TabIndex = 4
        Me.tbNameValw.TabStop = False
        '
        'TabPerevod
        '
        Me.TabPerevod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPerevod.CausesValidation = False
        Me.TabPerevod.Controls.Add(Me.chkPerevod)
        Me.TabPerevod.Controls.Add(Me.PnlPerevod)
        Me.TabPerevod.Controls.Add(Me.GroupBox2)
        Me.TabPerevod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPerevod.Location = New System.Drawing.Point(4, 106)
        Me.TabPerevod.Name = "TabPerevod"
        Me.TabPerevod.Size = New System.Drawing.Size(875, 346)
        Me.TabPerevod.TabIndex = 3
        Me.TabPerevod.Text = "4. Сведения об оформлении, переводе и закрытии ПС"
        Me.TabPerevod.Visible = False
        '
        'chkPerevod
        '
        Me.chkPerevod.AutoSize = True
        Me.chkPerevod.BackColor = System.Drawing.Color.Silver
        Me.chkPerevod.Enabled = False
        Me.chkPerevod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPerevod.Location = New System.Drawing.Point(8, 52)
        Me.chkPerevod.Name = "chkPerevod"
        Me.chkPerevod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPerevod.Size = New System.Drawing.Size(508, 17)
        Me.chkPerevod.TabIndex = 58
        Me.chkPerevod.Text = "Оформление переводного ПС по пункту 20.9 Инструкции Банка России № 138-И" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkPerevod.UseVisualStyleBackColor = False
        Me.chkPerevod.Visible = False
        '
        'PnlPerevod
        '
        Me.PnlPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlPerevod.Controls.Add(Me.Label11)
        Me.PnlPerevod.Controls.Add(Me.Label45)
        Me.PnlPerevod.Controls.Add(Me.Label48)
        Me.PnlPerevod.Controls.Add(Me.Label47)
        Me.PnlPerevod.Controls.Add(Me.Label46)
        Me.PnlPerevod.Controls.Add(Me.GridPerevod)
        Me.PnlPerevod.Controls.Add(Me.lbStar)
        Me.PnlPerevod.Controls.Add(Me.lbPR_PS)
        Me.PnlPerevod.Controls.Add(Me.btnDelPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnDownPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnUpPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnEditPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnAddPerevod)
        Me.PnlPerevod.Controls.Add(Me.cmbO_CLOSE)
        Me.PnlPerevod.Controls.Add(Me.tbD_CLOSE)
        Me.PnlPerevod.Controls.Add(Me.tbD_OFORM_PEREVOD)
        Me.PnlPerevod.Controls.Add(Me.tbREGNB2)
        Me.PnlPerevod.Controls.Add(Me.mtbREGNB1)
        Me.PnlPerevod.Location = New System.Drawing.Point(8, 69)
        Me.PnlPerevod.Name = "PnlPerevod"
        Me.PnlPerevod.Size = New System.Drawing.Size(861, 331)
        Me.PnlPerevod.TabIndex = 50
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(240, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 17)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "/"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(0, 6)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.Label45.TabIndex = 56
        Me.Label45.Text = "Рег. номер банка ПС"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(0, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(305, 20)
        Me.Label48.TabIndex = 55
        Me.Label48.Text = "Основание закрытия ПС"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(0, 55)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(305, 20)
        Me.Label47.TabIndex = 54
        Me.Label47.Text = "Дата закрытия ПС"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Location = New System.Drawing.Point(0, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(305, 20)
        Me.Label46.TabIndex = 53
        Me.Label46.Text = "Дата принятия ПС при его переводе"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridPerevod
        '
        Me.GridPerevod.AllowUserToAddRows = False
        Me.GridPerevod.AllowUserToDeleteRows = False
        Me.GridPerevod.AllowUserToOrderColumns = True
        Me.GridPerevod.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        Me.GridPerevod.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPerevod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridPerevod.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPerevod.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridPerevod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPerevod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREVOD_ID, Me.PR_PS, Me.REGNB, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPerevod.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridPerevod.Legend = Nothing
        Me.GridPerevod.Location = New System.Drawing.Point(0, 105)
        Me.GridPerevod.Name = "GridPerevod"
        Me.GridPerevod.ReadOnly = True
        Me.GridPerevod.RowHeadersWidth = 50
        Me.GridPerevod.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPerevod.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.GridPerevod.RowsNumbering = True
        Me.GridPerevod.RowTemplate.Height = 19
        Me.GridPerevod.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPerevod.Size = New System.Drawing.Size(820, 204)
        Me.GridPerevod.TabIndex = 49
        Me.GridPerevod.TabStop = False
        '
        'PEREVOD_ID
        '
        Me.PEREVOD_ID.AllowUserToSee = False
        Me.PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PEREVOD_ID.DataPropertyName = "PEREVOD_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.NullValue = Nothing
        Me.PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PEREVOD_ID.HeaderText = "PEREVOD_ID"
        Me.PEREVOD_ID.IsPrimaryKey = True
        Me.PEREVOD_ID.Name = "PEREVOD_ID"
        Me.PEREVOD_ID.ReadOnly = True
        Me.PEREVOD_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PEREVOD_ID.Visible = False
        '
        'PR_PS
        '
        Me.PR_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PS.DataPropertyName = "PR_PS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PR_PS.DefaultCellStyle = DataGridViewCellStyle8
        Me.PR_PS.HeaderText = "Информация из таблицы PS"
        Me.PR_PS.Name = "PR_PS"
        Me.PR_PS.ReadOnly = True
        Me.PR_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PS.Visible = False
        '
        'REGNB
        '
        Me.REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.REGNB.DefaultCellStyle = DataGridViewCellStyle9
        Me.REGNB.HeaderText = "Рег. номер банка ПС"
        Me.REGNB.Name = "REGNB"
        Me.REGNB.ReadOnly = True
        Me.REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle10
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия ПС при его переводе"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_CLOSE
        '
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_CLOSE.HeaderText = "Дата закрытия ПС"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.NullValue = Nothing
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle12
        Me.O_CLOSE.HeaderText = "Основание закрытия ПС"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lbStar
        '
        Me.lbStar.AutoSize = True
        Me.lbStar.Location = New System.Drawing.Point(311, 8)
        Me.lbStar.Name = "lbStar"
        Me.lbStar.Size = New System.Drawing.Size(0, 13)
        Me.lbStar.TabIndex = 51
        '
        'lbPR_PS
        '
        Me.lbPR_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPR_PS.AutoSize = True
        Me.lbPR_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPR_PS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbPR_PS.Location = New System.Drawing.Point(0, 316)
        Me.lbPR_PS.Name = "lbPR_PS"
        Me.lbPR_PS.Size = New System.Drawing.Size(0, 13)
        Me.lbPR_PS.TabIndex = 50
        Me.TTKodUsl.SetToolTip(Me.lbPR_PS, "Запись содержит информацию об оформлении, о переводе и закрытии ПС в вашем банке " & _
                "и доступна только для коррекции")
        '
        'btnDelPerevod
        '
        Me.btnDelPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelPerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelPerevod.Location = New System.Drawing.Point(829, 163)
        Me.btnDelPerevod.Name = "btnDelPerevod"
        Me.btnDelPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDelPerevod.TabIndex = 8
        Me.btnDelPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDelPerevod, "Удалить")
        '
        'btnDownPerevod
        '
        Me.btnDownPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPerevod.Location = New System.Drawing.Point(829, 221)
        Me.btnDownPerevod.Name = "btnDownPerevod"
        Me.btnDownPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPerevod.TabIndex = 36
        Me.btnDownPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDownPerevod, "Опустить")
        '
        'btnUpPerevod
        '
        Me.btnUpPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPerevod.Location = New System.Drawing.Point(829, 192)
        Me.btnUpPerevod.Name = "btnUpPerevod"
        Me.btnUpPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPerevod.TabIndex = 35
        Me.btnUpPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnUpPerevod, "Поднять")
        '
        'btnEditPerevod
        '
        Me.btnEditPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPerevod.Location = New System.Drawing.Point(829, 134)
        Me.btnEditPerevod.Name = "btnEditPerevod"
        Me.btnEditPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPerevod.TabIndex = 43
        Me.btnEditPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditPerevod, "Изменить")
        '
        'btnAddPerevod
        '
        Me.btnAddPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPerevod.Location = New System.Drawing.Point(829, 105)
        Me.btnAddPerevod.Name = "btnAddPerevod"
        Me.btnAddPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPerevod.TabIndex = 6
        Me.btnAddPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddPerevod, "Добавить")
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(311, 80)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(550, 21)
        Me.cmbO_CLOSE.TabIndex = 48
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Location = New System.Drawing.Point(311, 55)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(81, 20)
        Me.tbD_CLOSE.TabIndex = 47
        '
        'tbD_OFORM_PEREVOD
        '
        Me.tbD_OFORM_PEREVOD.Location = New System.Drawing.Point(311, 30)
        Me.tbD_OFORM_PEREVOD.MaxLength = 10
        Me.tbD_OFORM_PEREVOD.Name = "tbD_OFORM_PEREVOD"
        Me.tbD_OFORM_PEREVOD.Size = New System.Drawing.Size(81, 20)
        Me.tbD_OFORM_PEREVOD.TabIndex = 46
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Location = New System.Drawing.Point(255, 6)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(50, 20)
        Me.tbREGNB2.TabIndex = 45
        '
        'mtbREGNB1
        '
        Me.mtbREGNB1.Location = New System.Drawing.Point(186, 6)
        Me.mtbREGNB1.Mask = "0000"
        Me.mtbREGNB1.Name = "mtbREGNB1"
        Me.mtbREGNB1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbREGNB1.Size = New System.Drawing.Size(50, 20)
        Me.mtbREGNB1.TabIndex = 44
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnFillNAMEB_OFORM)
        Me.GroupBox2.Controls.Add(Me.tbNAMEB_OFORM)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(859, 40)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Наименование банка, впервые оформившего ПС"
        '
        'btnFillNAMEB_OFORM
        '
        Me.btnFillNAMEB_OFORM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillNAMEB_OFORM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFillNAMEB_OFORM.Image = My.Resources.Resources.img_Bank_16x16
        Me.btnFillNAMEB_OFORM.Location = New System.Drawing.Point(826, 14)
        Me.btnFillNAMEB_OFORM.Name = "btnFillNAMEB_OFORM"
        Me.btnFillNAMEB_OFORM.Size = New System.Drawing.Size(26, 22)
        Me.btnFillNAMEB_OFORM.TabIndex = 85
        Me.btnFillNAMEB_OFORM.TabStop = False
        Me.btnFillNAMEB_OFORM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnFillNAMEB_OFORM, "Заполнить")
        '
        'tbNAMEB_OFORM
        '
        Me.tbNAMEB_OFORM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_OFORM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEB_OFORM.Location = New System.Drawing.Point(6, 15)
        Me.tbNAMEB_OFORM.MaxLength = 300
        Me.tbNAMEB_OFORM.Name = "tbNAMEB_OFORM"
        Me.tbNAMEB_OFORM.Size = New System.Drawing.Size(814, 20)
        Me.tbNAMEB_OFORM.TabIndex = 41
        '
        'TabPS_MOD
        '
        Me.TabPS_MOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPS_MOD.CausesValidation = False
        Me.TabPS_MOD.Controls.Add(Me.tbN_DOC_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.Label22)
        Me.TabPS_MOD.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.Label23)
        Me.TabPS_MOD.Controls.Add(Me.tbD_PS_MOD)
        Me.TabPS_MOD.Controls.Add(Me.Label24)
        Me.TabPS_MOD.Controls.Add(Me.Label25)
        Me.TabPS_MOD.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.BtnPS_MOD)
        Me.TabPS_MOD.Controls.Add(Me.Label44)
        Me.TabPS_MOD.Controls.Add(Me.tbN_PS_MOD)
        Me.TabPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_MOD.Location = New System.Drawing.Point(4, 106)
        Me.TabPS_MOD.Name = "TabPS_MOD"
        Me.TabPS_MOD.Size = New System.Drawing.Size(875, 346)
        Me.TabPS_MOD.TabIndex = 4
        Me.TabPS_MOD.Text = "5. Сведения о переоформлении ПС "
        Me.TabPS_MOD.Visible = False
        '
        'tbN_DOC_PEREOF
        '
        Me.tbN_DOC_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOC_PEREOF.Location = New System.Drawing.Point(480, 85)
        Me.tbN_DOC_PEREOF.MaxLength = 100
        Me.tbN_DOC_PEREOF.Name = "tbN_DOC_PEREOF"
        Me.tbN_DOC_PEREOF.ReadOnly = True
        Me.tbN_DOC_PEREOF.Size = New System.Drawing.Size(387, 20)
        Me.tbN_DOC_PEREOF.TabIndex = 51
        Me.tbN_DOC_PEREOF.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(8, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(464, 20)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Номер документа-основания для переоформления ПС"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(480, 60)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.ReadOnly = True
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(144, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 49
        Me.tbD_SIGN_PEREOF.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(8, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(179, 20)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Дата переоформления ПС"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(193, 35)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.ReadOnly = True
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(108, 20)
        Me.tbD_PS_MOD.TabIndex = 45
        Me.tbD_PS_MOD.TabStop = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(8, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(464, 20)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Дата документа-основания для переоформления ПС"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(8, 110)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(464, 20)
        Me.Label25.TabIndex = 44
        Me.Label25.Text = "Дата представления документов для переоформления ПС"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(480, 111)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.ReadOnly = True
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(144, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 46
        Me.tbD_PRED_PEREOF.TabStop = False
        '
        'BtnPS_MOD
        '
        Me.BtnPS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnPS_MOD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnPS_MOD.Location = New System.Drawing.Point(7, 156)
        Me.BtnPS_MOD.Name = "BtnPS_MOD"
        Me.BtnPS_MOD.Size = New System.Drawing.Size(861, 31)
        Me.BtnPS_MOD.TabIndex = 47
        Me.BtnPS_MOD.Text = "Переоформления ПС"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Location = New System.Drawing.Point(8, 10)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(179, 20)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "Номер переоформления ПС"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(193, 10)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.ReadOnly = True
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(108, 20)
        Me.tbN_PS_MOD.TabIndex = 43
        Me.tbN_PS_MOD.TabStop = False
        '
        'TabPS_DR
        '
        Me.TabPS_DR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPS_DR.CausesValidation = False
        Me.TabPS_DR.Controls.Add(Me.Label56)
        Me.TabPS_DR.Controls.Add(Me.tbN_PS_DR)
        Me.TabPS_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_DR.Location = New System.Drawing.Point(4, 106)
        Me.TabPS_DR.Name = "TabPS_DR"
        Me.TabPS_DR.Size = New System.Drawing.Size(875, 346)
        Me.TabPS_DR.TabIndex = 5
        Me.TabPS_DR.Text = "6. Сведения о ранее оформленном ПС по кредитному договору"
        Me.TabPS_DR.Visible = False
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 10)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(149, 20)
        Me.Label56.TabIndex = 13
        Me.Label56.Text = "Номер ПС"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Location = New System.Drawing.Point(166, 10)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(700, 20)
        Me.tbN_PS_DR.TabIndex = 12
        '
        'TabDopInformation
        '
        Me.TabDopInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInformation.Controls.Add(Me.GroupBox11)
        Me.TabDopInformation.Controls.Add(Me.GroupBox1)
        Me.TabDopInformation.Controls.Add(Me.LbForFocus_7)
        Me.TabDopInformation.Controls.Add(Me.tbDATE_PS_NAPRAV)
        Me.TabDopInformation.Controls.Add(Me.cmbTYPE_PS_NAPRAV)
        Me.TabDopInformation.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.TabDopInformation.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.TabDopInformation.Controls.Add(Me.Label64)
        Me.TabDopInformation.Controls.Add(Me.Label80)
        Me.TabDopInformation.Controls.Add(Me.Label67)
        Me.TabDopInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabDopInformation.Location = New System.Drawing.Point(4, 106)
        Me.TabDopInformation.Name = "TabDopInformation"
        Me.TabDopInformation.Size = New System.Drawing.Size(875, 346)
        Me.TabDopInformation.TabIndex = 11
        Me.TabDopInformation.Text = "7. Справочная информация"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbU_ISB_ID)
    End Sub
End Class
