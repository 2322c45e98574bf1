Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'tbPRIM
        '
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(842, 20)
        Me.tbPRIM.TabIndex = 132
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDatePodpisiR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 194)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(856, 87)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(736, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(736, 20)
        Me.tbDOLUpolnomR2.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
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
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.tbDatePodpisiR1)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 102)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(856, 87)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(736, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(736, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(112, 63)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR1.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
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
        Me.GroupBox5.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(856, 87)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(736, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(736, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(112, 63)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiB.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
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
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabOplata_VBK
        '
        Me.TabOplata_VBK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOplata_VBK.Controls.Add(Me.btnDeleteOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.btnEditOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.btnAddOplataVBK)
        Me.TabOplata_VBK.Controls.Add(Me.gridOplata_VBK)
        Me.TabOplata_VBK.Location = New System.Drawing.Point(4, 106)
        Me.TabOplata_VBK.Name = "TabOplata_VBK"
        Me.TabOplata_VBK.Size = New System.Drawing.Size(875, 346)
        Me.TabOplata_VBK.TabIndex = 15
        Me.TabOplata_VBK.Text = "Платежи в других банках"
        '
        'btnDeleteOplataVBK
        '
        Me.btnDeleteOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteOplataVBK.Enabled = False
        Me.btnDeleteOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteOplataVBK.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDeleteOplataVBK.Location = New System.Drawing.Point(834, 68)
        Me.btnDeleteOplataVBK.Name = "btnDeleteOplataVBK"
        Me.btnDeleteOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteOplataVBK.TabIndex = 51
        Me.btnDeleteOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDeleteOplataVBK, "Удалить")
        '
        'btnEditOplataVBK
        '
        Me.btnEditOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditOplataVBK.Enabled = False
        Me.btnEditOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOplataVBK.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditOplataVBK.Location = New System.Drawing.Point(834, 39)
        Me.btnEditOplataVBK.Name = "btnEditOplataVBK"
        Me.btnEditOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnEditOplataVBK.TabIndex = 52
        Me.btnEditOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditOplataVBK, "Изменить")
        '
        'btnAddOplataVBK
        '
        Me.btnAddOplataVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOplataVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddOplataVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOplataVBK.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddOplataVBK.Location = New System.Drawing.Point(834, 10)
        Me.btnAddOplataVBK.Name = "btnAddOplataVBK"
        Me.btnAddOplataVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnAddOplataVBK.TabIndex = 50
        Me.btnAddOplataVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddOplataVBK, "Добавить")
        '
        'gridOplata_VBK
        '
        Me.gridOplata_VBK.AllowUserToAddRows = False
        Me.gridOplata_VBK.AllowUserToDeleteRows = False
        Me.gridOplata_VBK.AllowUserToOrderColumns = True
        Me.gridOplata_VBK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridOplata_VBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridOplata_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOplata_VBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata_VBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridOplata_VBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOplata_VBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OPL_VBK_ID, Me.NPP_VBK, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.KODOP_XML, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.D_AVANS, Me.D_OZHID, Me.OPLATA_VBK_KODS, Me.KOR, Me.N_KOR, Me.KODS_IN_BANK, Me.TYPE, Me.TYPE_99010, Me.PRIM, Me.OPLATA_VBK_REGNB, Me.REGNB_KOR, Me.DKOR, Me.UNI_ID, Me.D_LOAD, Me.PRIZ_138})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOplata_VBK.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridOplata_VBK.Legend = Nothing
        Me.gridOplata_VBK.Location = New System.Drawing.Point(8, 10)
        Me.gridOplata_VBK.Name = "gridOplata_VBK"
        Me.gridOplata_VBK.ReadOnly = True
        Me.gridOplata_VBK.RowHeadersVisible = False
        Me.gridOplata_VBK.RowHeadersWidth = 35
        Me.gridOplata_VBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOplata_VBK.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridOplata_VBK.RowTemplate.Height = 19
        Me.gridOplata_VBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOplata_VBK.Size = New System.Drawing.Size(820, 331)
        Me.gridOplata_VBK.TabIndex = 2
        '
        'OPL_VBK_ID
        '
        Me.OPL_VBK_ID.AllowUserToSee = False
        Me.OPL_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_VBK_ID.DataPropertyName = "OPL_VBK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_VBK_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.OPL_VBK_ID.HeaderText = "OPL_VBK_ID"
        Me.OPL_VBK_ID.IsPrimaryKey = True
        Me.OPL_VBK_ID.Name = "OPL_VBK_ID"
        Me.OPL_VBK_ID.ReadOnly = True
        Me.OPL_VBK_ID.Visible = False
        Me.OPL_VBK_ID.Width = 107
        '
        'NPP_VBK
        '
        Me.NPP_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_VBK.DataPropertyName = "NPP_VBK"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_VBK.DefaultCellStyle = DataGridViewCellStyle6
        Me.NPP_VBK.HeaderText = "№ п/п"
        Me.NPP_VBK.Name = "NPP_VBK"
        Me.NPP_VBK.ReadOnly = True
        Me.NPP_VBK.Width = 63
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle7
        Me.D_REFER.HeaderText = "Дата операции"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 112
        '
        'DIRECTION
        '
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle8
        Me.DIRECTION.HeaderText = "Признак платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 125
        '
        'KODOP
        '
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle9
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 138
        '
        'KODOP_XML
        '
        Me.KODOP_XML.AllowUserToSee = False
        Me.KODOP_XML.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODOP_XML.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP_XML.DataPropertyName = "KODOP_XML"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODOP_XML.DefaultCellStyle = DataGridViewCellStyle10
        Me.KODOP_XML.HeaderText = "KODOP_XML"
        Me.KODOP_XML.Name = "KODOP_XML"
        Me.KODOP_XML.ReadOnly = True
        Me.KODOP_XML.Visible = False
        Me.KODOP_XML.Width = 107
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle11
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 98
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle12
        Me.SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 128
        '
        'VALK
        '
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle13
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 128
        '
        'D_AVANS
        '
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 123
        '
        'OPLATA_VBK_KODS
        '
        Me.OPLATA_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle17
        Me.OPLATA_VBK_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.OPLATA_VBK_KODS.Name = "OPLATA_VBK_KODS"
        Me.OPLATA_VBK_KODS.ReadOnly = True
        Me.OPLATA_VBK_KODS.Width = 173
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle18
        Me.KOR.HeaderText = "Признак изменения записи"
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Width = 142
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle19
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle20
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 200
        '
        'TYPE
        '
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle21
        Me.TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Width = 111
        '
        'TYPE_99010
        '
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle22
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Width = 134
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle23
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 105
        '
        'OPLATA_VBK_REGNB
        '
        Me.OPLATA_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle24
        Me.OPLATA_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.OPLATA_VBK_REGNB.Name = "OPLATA_VBK_REGNB"
        Me.OPLATA_VBK_REGNB.ReadOnly = True
        Me.OPLATA_VBK_REGNB.Width = 186
        '
        'REGNB_KOR
        '
        Me.REGNB_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB_KOR.DataPropertyName = "REGNB_KOR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_KOR.DefaultCellStyle = DataGridViewCellStyle25
        Me.REGNB_KOR.HeaderText = "Регистрационный номер банка, корректировавшего данные сведения в ВБК"
        Me.REGNB_KOR.Name = "REGNB_KOR"
        Me.REGNB_KOR.ReadOnly = True
        Me.REGNB_KOR.Width = 205
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle26
        Me.DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Width = 176
        '
        'UNI_ID
        '
        Me.UNI_ID.AllowUserToSee = False
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle27
        Me.UNI_ID.HeaderText = "Уникальный идентификатор для взаимодействия с ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 209
        '
        'D_LOAD
        '
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_LOAD.HeaderText = "Дата загрузки информации из ВБК"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Width = 139
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle29
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        Me.PRIZ_138.Width = 89
        '
        'TabSPR_CONFIRM_VBK
        '
        Me.TabSPR_CONFIRM_VBK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnDeleteSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnEditSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.btnAddSprConfirmVBK)
        Me.TabSPR_CONFIRM_VBK.Controls.Add(Me.gridSPR_CONFIRM_VBK)
        Me.TabSPR_CONFIRM_VBK.Location = New System.Drawing.Point(4, 106)
        Me.TabSPR_CONFIRM_VBK.Name = "TabSPR_CONFIRM_VBK"
        Me.TabSPR_CONFIRM_VBK.Size = New System.Drawing.Size(875, 346)
        Me.TabSPR_CONFIRM_VBK.TabIndex = 16
        Me.TabSPR_CONFIRM_VBK.Text = "ПД в других банках"
        '
        'btnDeleteSprConfirmVBK
        '
        Me.btnDeleteSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteSprConfirmVBK.Enabled = False
        Me.btnDeleteSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSprConfirmVBK.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDeleteSprConfirmVBK.Location = New System.Drawing.Point(834, 68)
        Me.btnDeleteSprConfirmVBK.Name = "btnDeleteSprConfirmVBK"
        Me.btnDeleteSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteSprConfirmVBK.TabIndex = 54
        Me.btnDeleteSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDeleteSprConfirmVBK, "Удалить")
        '
        'btnEditSprConfirmVBK
        '
        Me.btnEditSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditSprConfirmVBK.Enabled = False
        Me.btnEditSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditSprConfirmVBK.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditSprConfirmVBK.Location = New System.Drawing.Point(834, 39)
        Me.btnEditSprConfirmVBK.Name = "btnEditSprConfirmVBK"
        Me.btnEditSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnEditSprConfirmVBK.TabIndex = 55
        Me.btnEditSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditSprConfirmVBK, "Изменить")
        '
        'btnAddSprConfirmVBK
        '
        Me.btnAddSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSprConfirmVBK.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddSprConfirmVBK.Location = New System.Drawing.Point(834, 10)
        Me.btnAddSprConfirmVBK.Name = "btnAddSprConfirmVBK"
        Me.btnAddSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnAddSprConfirmVBK.TabIndex = 53
        Me.btnAddSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddSprConfirmVBK, "Добавить")
        '
        'gridSPR_CONFIRM_VBK
        '
        Me.gridSPR_CONFIRM_VBK.AllowUserToAddRows = False
        Me.gridSPR_CONFIRM_VBK.AllowUserToDeleteRows = False
        Me.gridSPR_CONFIRM_VBK.AllowUserToOrderColumns = True
        Me.gridSPR_CONFIRM_VBK.AllowUserToResizeRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.LightGray
        Me.gridSPR_CONFIRM_VBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.gridSPR_CONFIRM_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSPR_CONFIRM_VBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSPR_CONFIRM_VBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.gridSPR_CONFIRM_VBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSPR_CONFIRM_VBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_VBK_ID, Me.SPR_CONFIRM_VBK_NPP_VBK, Me.N_GTD, Me.D_DOC, Me.KODD, Me.KODD_XML, Me.SPR_CONFIRM_VBK_DIRECTION, Me.SPR_CONFIRM_VBK_VALP, Me.SPR_CONFIRM_VBK_SUMP, Me.SPR_CONFIRM_VBK_VALK, Me.SPR_CONFIRM_VBK_SUMK, Me.PRIZ_POST, Me.SPR_CONFIRM_VBK_D_OZHID, Me.SPR_CONFIRM_VBK_KOR, Me.SPR_CONFIRM_VBK_N_KOR, Me.SPR_CONFIRM_VBK_KODS, Me.PRIM_VBK, Me.SPR_CONFIRM_VBK_REGNB, Me.SPR_CONFIRM_VBK_REGNB_KOR, Me.SPR_CONFIRM_VBK_DKOR, Me.SPR_CONFIRM_VBK_UNI_ID, Me.SPR_CONFIRM_VBK_D_LOAD, Me.SPR_CONFIRM_VBK_PRIZ_138, Me.PR_NOT_CALC})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSPR_CONFIRM_VBK.DefaultCellStyle = DataGridViewCellStyle32
        Me.gridSPR_CONFIRM_VBK.Legend = Nothing
        Me.gridSPR_CONFIRM_VBK.Location = New System.Drawing.Point(8, 10)
        Me.gridSPR_CONFIRM_VBK.Name = "gridSPR_CONFIRM_VBK"
        Me.gridSPR_CONFIRM_VBK.ReadOnly = True
        Me.gridSPR_CONFIRM_VBK.RowHeadersWidth = 35
        Me.gridSPR_CONFIRM_VBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSPR_CONFIRM_VBK.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.gridSPR_CONFIRM_VBK.RowsNumbering = True
        Me.gridSPR_CONFIRM_VBK.RowTemplate.Height = 19
        Me.gridSPR_CONFIRM_VBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSPR_CONFIRM_VBK.Size = New System.Drawing.Size(820, 331)
        Me.gridSPR_CONFIRM_VBK.TabIndex = 3
        '
        'PD_VBK_ID
        '
        Me.PD_VBK_ID.AllowUserToSee = False
        Me.PD_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VBK_ID.DataPropertyName = "PD_VBK_ID"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_VBK_ID.DefaultCellStyle = DataGridViewCellStyle34
        Me.PD_VBK_ID.HeaderText = "PD_VBK_ID"
        Me.PD_VBK_ID.IsPrimaryKey = True
        Me.PD_VBK_ID.Name = "PD_VBK_ID"
        Me.PD_VBK_ID.ReadOnly = True
        Me.PD_VBK_ID.Visible = False
        '
        'SPR_CONFIRM_VBK_NPP_VBK
        '
        Me.SPR_CONFIRM_VBK_NPP_VBK.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_NPP_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_NPP_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_NPP_VBK.DataPropertyName = "NPP_VBK"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_NPP_VBK.DefaultCellStyle = DataGridViewCellStyle35
        Me.SPR_CONFIRM_VBK_NPP_VBK.HeaderText = "№ п/п"
        Me.SPR_CONFIRM_VBK_NPP_VBK.Name = "SPR_CONFIRM_VBK_NPP_VBK"
        Me.SPR_CONFIRM_VBK_NPP_VBK.ReadOnly = True
        Me.SPR_CONFIRM_VBK_NPP_VBK.Visible = False
        Me.SPR_CONFIRM_VBK_NPP_VBK.Width = 68
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle36
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 87
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.Format = "dd.MM.yyyy"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle37
        Me.D_DOC.HeaderText = "Дата ПД"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 78
        '
        'KODD
        '
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle38
        Me.KODD.HeaderText = "Код вида ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 60
        '
        'KODD_XML
        '
        Me.KODD_XML.AllowUserToSee = False
        Me.KODD_XML.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODD_XML.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD_XML.DataPropertyName = "KODD_XML"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODD_XML.DefaultCellStyle = DataGridViewCellStyle39
        Me.KODD_XML.HeaderText = "KODD_XML"
        Me.KODD_XML.Name = "KODD_XML"
        Me.KODD_XML.ReadOnly = True
        Me.KODD_XML.Visible = False
        Me.KODD_XML.Width = 99
        '
        'SPR_CONFIRM_VBK_DIRECTION
        '
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.DefaultCellStyle = DataGridViewCellStyle40
        Me.SPR_CONFIRM_VBK_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.SPR_CONFIRM_VBK_DIRECTION.Name = "SPR_CONFIRM_VBK_DIRECTION"
        Me.SPR_CONFIRM_VBK_DIRECTION.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DIRECTION.Width = 126
        '
        'SPR_CONFIRM_VBK_VALP
        '
        Me.SPR_CONFIRM_VBK_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALP.DataPropertyName = "VALP"
    End Sub

End Class
