Partial Class FrmDT_LOAD_REPORT
    Inherits System.Windows.Forms.Form

    'Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDT_LOAD_REPORT))
        Me.gbRes = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkPR1_DU = New System.Windows.Forms.CheckBox()
        Me.btnMonth_D_DT_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_LOAD_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_DT_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_LOAD_BEG = New System.Windows.Forms.Button()
        Me.gbNotVBK = New System.Windows.Forms.GroupBox()
        Me.chkNotVBK14 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK13 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK12 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK10 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK11 = New System.Windows.Forms.CheckBox()
        Me.cmbVBK_RESULT = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbD_DT_END = New System.Windows.Forms.TextBox()
        Me.tbD_LOAD_END = New System.Windows.Forms.TextBox()
        Me.tbD_DT_BEG = New System.Windows.Forms.TextBox()
        Me.tbD_LOAD_BEG = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnShowPD = New System.Windows.Forms.Button()
        Me.btnShowGTD = New System.Windows.Forms.Button()
        Me.gridDT = New BCCAS.Data.GridView()
        Me.GTD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_STATUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ND = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_N_RAZDEL_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G011 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_DU = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR1_DU = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G0121 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G07 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G090 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G091 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G097 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G221 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G222 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_N = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G28221 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G28212 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G40 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GD0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GD1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DEL_FLAG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_PD_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.gbRes.SuspendLayout()
        Me.gbPS.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbNotVBK.SuspendLayout()
        CType(Me.gridDT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbRes
        '
        Me.gbRes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRes.Controls.Add(Me.btnFindResident)
        Me.gbRes.Controls.Add(Me.cmbResidents)
        Me.gbRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbRes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbRes.Location = New System.Drawing.Point(12, 60)
        Me.gbRes.Name = "gbRes"
        Me.gbRes.Size = New System.Drawing.Size(795, 48)
        Me.gbRes.TabIndex = 1
        Me.gbRes.TabStop = False
        Me.gbRes.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(759, 19)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(8, 20)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(743, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'gbPS
        '
        Me.gbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS.Controls.Add(Me.cmbPS)
        Me.gbPS.Controls.Add(Me.btnFindPS)
        Me.gbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPS.Location = New System.Drawing.Point(12, 114)
        Me.gbPS.Name = "gbPS"
        Me.gbPS.Size = New System.Drawing.Size(795, 48)
        Me.gbPS.TabIndex = 3
        Me.gbPS.TabStop = False
        Me.gbPS.Text = "УК"
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(8, 20)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(743, 21)
        Me.cmbPS.TabIndex = 4
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(759, 19)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.chkPR1_DU)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_DT_END)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_LOAD_END)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_DT_BEG)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_LOAD_BEG)
        Me.GroupBox4.Controls.Add(Me.gbNotVBK)
        Me.GroupBox4.Controls.Add(Me.cmbVBK_RESULT)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.tbD_DT_END)
        Me.GroupBox4.Controls.Add(Me.tbD_LOAD_END)
        Me.GroupBox4.Controls.Add(Me.tbD_DT_BEG)
        Me.GroupBox4.Controls.Add(Me.tbD_LOAD_BEG)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 167)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(795, 202)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дополнительные  условия  отбора"
        '
        'chkPR1_DU
        '
        Me.chkPR1_DU.AutoSize = True
        Me.chkPR1_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPR1_DU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR1_DU.Location = New System.Drawing.Point(6, 175)
        Me.chkPR1_DU.Name = "chkPR1_DU"
        Me.chkPR1_DU.Size = New System.Drawing.Size(675, 17)
        Me.chkPR1_DU.TabIndex = 18
        Me.chkPR1_DU.Text = "отобразить только ДТ, содержащие отметку о наличии признака завышения стоимости в" & _
            "возимых на территорию РФ товаров"
        Me.chkPR1_DU.UseVisualStyleBackColor = True
        '
        'btnMonth_D_DT_END
        '
        Me.btnMonth_D_DT_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DT_END.Location = New System.Drawing.Point(585, 42)
        Me.btnMonth_D_DT_END.Name = "btnMonth_D_DT_END"
        Me.btnMonth_D_DT_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_DT_END.TabIndex = 135
        Me.btnMonth_D_DT_END.TabStop = False
        '
        'btnMonth_D_LOAD_END
        '
        Me.btnMonth_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_LOAD_END.Location = New System.Drawing.Point(585, 17)
        Me.btnMonth_D_LOAD_END.Name = "btnMonth_D_LOAD_END"
        Me.btnMonth_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_LOAD_END.TabIndex = 134
        Me.btnMonth_D_LOAD_END.TabStop = False
        '
        'btnMonth_D_DT_BEG
        '
        Me.btnMonth_D_DT_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DT_BEG.Location = New System.Drawing.Point(403, 42)
        Me.btnMonth_D_DT_BEG.Name = "btnMonth_D_DT_BEG"
        Me.btnMonth_D_DT_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_DT_BEG.TabIndex = 133
        Me.btnMonth_D_DT_BEG.TabStop = False
        '
        'btnMonth_D_LOAD_BEG
        '
        Me.btnMonth_D_LOAD_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_LOAD_BEG.Location = New System.Drawing.Point(403, 17)
        Me.btnMonth_D_LOAD_BEG.Name = "btnMonth_D_LOAD_BEG"
        Me.btnMonth_D_LOAD_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_LOAD_BEG.TabIndex = 132
        Me.btnMonth_D_LOAD_BEG.TabStop = False
        '
        'gbNotVBK
        '
        Me.gbNotVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK14)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK13)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK12)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK10)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK11)
        Me.gbNotVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbNotVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbNotVBK.Location = New System.Drawing.Point(6, 98)
        Me.gbNotVBK.Name = "gbNotVBK"
        Me.gbNotVBK.Size = New System.Drawing.Size(779, 71)
        Me.gbNotVBK.TabIndex = 12
        Me.gbNotVBK.TabStop = False
        Me.gbNotVBK.Text = "Причина непереноса информации в ВБК"
        '
        'chkNotVBK14
        '
        Me.chkNotVBK14.AutoSize = True
        Me.chkNotVBK14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK14.Location = New System.Drawing.Point(178, 45)
        Me.chkNotVBK14.Name = "chkNotVBK14"
        Me.chkNotVBK14.Size = New System.Drawing.Size(102, 17)
        Me.chkNotVBK14.TabIndex = 17
        Me.chkNotVBK14.Text = "Временная ДТ"
        Me.chkNotVBK14.UseVisualStyleBackColor = True
        '
        'chkNotVBK13
        '
        Me.chkNotVBK13.AutoSize = True
        Me.chkNotVBK13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK13.Location = New System.Drawing.Point(382, 22)
        Me.chkNotVBK13.Name = "chkNotVBK13"
        Me.chkNotVBK13.Size = New System.Drawing.Size(246, 17)
        Me.chkNotVBK13.TabIndex = 15
        Me.chkNotVBK13.Text = "2-ой разряд кода характера сделки 5 или 6"
        Me.chkNotVBK13.UseVisualStyleBackColor = True
        '
        'chkNotVBK12
        '
        Me.chkNotVBK12.AutoSize = True
        Me.chkNotVBK12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK12.Location = New System.Drawing.Point(7, 45)
        Me.chkNotVBK12.Name = "chkNotVBK12"
        Me.chkNotVBK12.Size = New System.Drawing.Size(162, 17)
        Me.chkNotVBK12.TabIndex = 16
        Me.chkNotVBK12.Text = "Реквизиты не изменились"
        Me.chkNotVBK12.UseVisualStyleBackColor = True
        '
        'chkNotVBK10
        '
        Me.chkNotVBK10.AutoSize = True
        Me.chkNotVBK10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK10.Location = New System.Drawing.Point(178, 22)
        Me.chkNotVBK10.Name = "chkNotVBK10"
        Me.chkNotVBK10.Size = New System.Drawing.Size(193, 17)
        Me.chkNotVBK10.TabIndex = 14
        Me.chkNotVBK10.Text = "Дата в номере ДТ до 01.10.2013"
        Me.chkNotVBK10.UseVisualStyleBackColor = True
        '
        'chkNotVBK11
        '
        Me.chkNotVBK11.AutoSize = True
        Me.chkNotVBK11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK11.Location = New System.Drawing.Point(7, 22)
        Me.chkNotVBK11.Name = "chkNotVBK11"
        Me.chkNotVBK11.Size = New System.Drawing.Size(152, 17)
        Me.chkNotVBK11.TabIndex = 13
        Me.chkNotVBK11.Text = "Отклонена из-за ошибки"
        Me.chkNotVBK11.UseVisualStyleBackColor = True
        '
        'cmbVBK_RESULT
        '
        Me.cmbVBK_RESULT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVBK_RESULT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBK_RESULT.Location = New System.Drawing.Point(266, 72)
        Me.cmbVBK_RESULT.Name = "cmbVBK_RESULT"
        Me.cmbVBK_RESULT.Size = New System.Drawing.Size(519, 21)
        Me.cmbVBK_RESULT.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 20)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Результат переноса информации в ВБК"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_DT_END
        '
        Me.tbD_DT_END.Location = New System.Drawing.Point(469, 43)
        Me.tbD_DT_END.MaxLength = 10
        Me.tbD_DT_END.Name = "tbD_DT_END"
        Me.tbD_DT_END.Size = New System.Drawing.Size(110, 20)
        Me.tbD_DT_END.TabIndex = 10
        '
        'tbD_LOAD_END
        '
        Me.tbD_LOAD_END.Location = New System.Drawing.Point(469, 18)
        Me.tbD_LOAD_END.MaxLength = 10
        Me.tbD_LOAD_END.Name = "tbD_LOAD_END"
        Me.tbD_LOAD_END.Size = New System.Drawing.Size(110, 20)
        Me.tbD_LOAD_END.TabIndex = 8
        '
        'tbD_DT_BEG
        '
        Me.tbD_DT_BEG.AcceptsReturn = True
        Me.tbD_DT_BEG.Location = New System.Drawing.Point(287, 43)
        Me.tbD_DT_BEG.MaxLength = 10
        Me.tbD_DT_BEG.Name = "tbD_DT_BEG"
        Me.tbD_DT_BEG.Size = New System.Drawing.Size(110, 20)
        Me.tbD_DT_BEG.TabIndex = 9
        '
        'tbD_LOAD_BEG
        '
        Me.tbD_LOAD_BEG.AcceptsReturn = True
        Me.tbD_LOAD_BEG.Location = New System.Drawing.Point(287, 18)
        Me.tbD_LOAD_BEG.MaxLength = 10
        Me.tbD_LOAD_BEG.Name = "tbD_LOAD_BEG"
        Me.tbD_LOAD_BEG.Size = New System.Drawing.Size(110, 20)
        Me.tbD_LOAD_BEG.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(439, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "по"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(439, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "по"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(263, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 20)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "с"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(263, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 20)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "с"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(248, 20)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Дата ДТ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 20)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Дата загрузки информации из ФТС "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(11, 375)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(174, 23)
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(633, 375)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(174, 23)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.Text = "Применить условия отбора"
        '
        'btnExcel
        '
        Me.btnExcel.Enabled = False
        Me.btnExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(191, 375)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(197, 23)
        Me.btnExcel.TabIndex = 20
        Me.btnExcel.Text = "Сформировать файл MS Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(703, 678)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 23)
        Me.btnClose.TabIndex = 25
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnShowPD
        '
        Me.btnShowPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowPD.Enabled = False
        Me.btnShowPD.Location = New System.Drawing.Point(166, 678)
        Me.btnShowPD.Name = "btnShowPD"
        Me.btnShowPD.Size = New System.Drawing.Size(149, 23)
        Me.btnShowPD.TabIndex = 24
        Me.btnShowPD.Text = "Перейти к просмотру ПД"
        Me.btnShowPD.UseVisualStyleBackColor = True
        '
        'btnShowGTD
        '
        Me.btnShowGTD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowGTD.Location = New System.Drawing.Point(11, 678)
        Me.btnShowGTD.Name = "btnShowGTD"
        Me.btnShowGTD.Size = New System.Drawing.Size(149, 23)
        Me.btnShowGTD.TabIndex = 23
        Me.btnShowGTD.Text = "Детализация ДТ"
        Me.btnShowGTD.UseVisualStyleBackColor = True
        '
        'gridDT
        '
        Me.gridDT.AllowUserToAddRows = False
        Me.gridDT.AllowUserToDeleteRows = False
        Me.gridDT.AllowUserToOrderColumns = True
        Me.gridDT.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightGray
        Me.gridDT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.gridDT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDT.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.gridDT.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.gridDT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GTD_ID, Me.VBK_STATUS, Me.D_LOAD, Me.ND, Me.NAMER, Me.N_PS, Me.PR_N_RAZDEL_VBK, Me.G011, Me.PR_DU, Me.PR1_DU, Me.G0121, Me.G07, Me.G090, Me.G091, Me.G097, Me.G221, Me.G222, Me.SUM_N, Me.G28221, Me.G28212, Me.G40, Me.GD0, Me.GD1, Me.DKOR, Me.DEL_FLAG, Me.RESIDENT_ID, Me.SPR_CONFIRM_PD_ID, Me.SPR_CONFIRM_VBK_PD_VBK_ID, Me.PS_ID})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDT.DefaultCellStyle = DataGridViewCellStyle17
        Me.gridDT.Legend = Nothing
        Me.gridDT.Location = New System.Drawing.Point(12, 409)
        Me.gridDT.Name = "gridDT"
        Me.gridDT.ReadOnly = True
        Me.gridDT.RowHeadersVisible = False
        Me.gridDT.RowHeadersWidth = 45
        Me.gridDT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDT.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.gridDT.RowTemplate.Height = 19
        Me.gridDT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDT.Size = New System.Drawing.Size(795, 263)
        Me.gridDT.TabIndex = 22
        '
        'GTD_ID
        '
        Me.GTD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GTD_ID.DataPropertyName = "GTD_ID"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_ID.DefaultCellStyle = DataGridViewCellStyle19
        Me.GTD_ID.HeaderText = "Порядковый номер ЭС"
        Me.GTD_ID.Name = "GTD_ID"
        Me.GTD_ID.ReadOnly = True
        Me.GTD_ID.Width = 138
        '
        'VBK_STATUS
        '
        Me.VBK_STATUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_STATUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_STATUS.DataPropertyName = "VBK_STATUS_TEXT"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_STATUS.DefaultCellStyle = DataGridViewCellStyle20
        Me.VBK_STATUS.HeaderText = "Результат переноса информации в ВБК"
        Me.VBK_STATUS.Name = "VBK_STATUS"
        Me.VBK_STATUS.ReadOnly = True
        Me.VBK_STATUS.Width = 111
        '
        'D_LOAD
        '
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Local
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle21
        Me.D_LOAD.HeaderText = "Дата загрузки"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Width = 110
        '
        'ND
        '
        Me.ND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND.DataPropertyName = "ND"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND.DefaultCellStyle = DataGridViewCellStyle22
        Me.ND.HeaderText = "Номер ДТ"
        Me.ND.Name = "ND"
        Me.ND.ReadOnly = True
        Me.ND.Width = 86
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle23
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
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle24
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 85
        '
        'PR_N_RAZDEL_VBK
        '
        Me.PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle25
        Me.PR_N_RAZDEL_VBK.HeaderText = "№ подраздела раздела III ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 114
        '
        'G011
        '
        Me.G011.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G011.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G011.DataPropertyName = "G011"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G011.DefaultCellStyle = DataGridViewCellStyle26
        Me.G011.HeaderText = "Направление перемещения товаров"
        Me.G011.Name = "G011"
        Me.G011.ReadOnly = True
        Me.G011.Width = 151
        '
        'PR_DU
        '
        Me.PR_DU.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_DU.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_DU.DataPropertyName = "PR_DU"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_DU.DefaultCellStyle = DataGridViewCellStyle27
        Me.PR_DU.HeaderText = "Признак особенностей учёта информации по ДТ"
        Me.PR_DU.Name = "PR_DU"
        Me.PR_DU.ReadOnly = True
        Me.PR_DU.Width = 166
        '
        'PR1_DU
        '
        Me.PR1_DU.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR1_DU.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR1_DU.DataPropertyName = "PR1_DU"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR1_DU.DefaultCellStyle = DataGridViewCellStyle28
        Me.PR1_DU.HeaderText = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыно" & _
            "чной стоимости"
        Me.PR1_DU.Name = "PR1_DU"
        Me.PR1_DU.ReadOnly = True
        Me.PR1_DU.Width = 239
        '
        'G0121
        '
        Me.G0121.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G0121.DataPropertyName = "G0121"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121.DefaultCellStyle = DataGridViewCellStyle29
        Me.G0121.HeaderText = "Код заявляемой таможенной процедуры"
        Me.G0121.Name = "G0121"
        Me.G0121.ReadOnly = True
        Me.G0121.Width = 123
        '
        'G07
        '
        Me.G07.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G07.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G07.DataPropertyName = "G07"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G07.DefaultCellStyle = DataGridViewCellStyle30
        Me.G07.HeaderText = "Код особенностей таможенного декларирования товаров"
        Me.G07.Name = "G07"
        Me.G07.ReadOnly = True
        Me.G07.Width = 166
        '
        'G090
        '
        Me.G090.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G090.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G090.DataPropertyName = "G090"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G090.DefaultCellStyle = DataGridViewCellStyle31
        Me.G090.HeaderText = "ОГРН лица, ответственного за финансовое урегулирование"
        Me.G090.Name = "G090"
        Me.G090.ReadOnly = True
        Me.G090.Width = 135
        '
        'G091
        '
        Me.G091.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G091.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G091.DataPropertyName = "G091"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G091.DefaultCellStyle = DataGridViewCellStyle32
        Me.G091.HeaderText = "ИНН лица, ответственного за финансовое урегулирование"
        Me.G091.Name = "G091"
        Me.G091.ReadOnly = True
        Me.G091.Width = 135
        '
        'G097
        '
        Me.G097.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G097.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G097.DataPropertyName = "G097"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G097.DefaultCellStyle = DataGridViewCellStyle33
        Me.G097.HeaderText = "КПП лица, ответственного за финансовое урегулирование"
        Me.G097.Name = "G097"
        Me.G097.ReadOnly = True
        Me.G097.Width = 135
        '
        'G221
        '
        Me.G221.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G221.DataPropertyName = "G221"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221.DefaultCellStyle = DataGridViewCellStyle34
        Me.G221.HeaderText = "Код валюты договора"
        Me.G221.Name = "G221"
        Me.G221.ReadOnly = True
        Me.G221.Width = 98
        '
        'G222
        '
        Me.G222.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.G222.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G222.DataPropertyName = "G222"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.G222.DefaultCellStyle = DataGridViewCellStyle35
        Me.G222.HeaderText = "Общая стоимость товара"
        Me.G222.Name = "G222"
        Me.G222.ReadOnly = True
        Me.G222.Width = 131
        '
        'SUM_N
        '
        Me.SUM_N.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_N.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_N.DataPropertyName = "SUM_N"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_N.DefaultCellStyle = DataGridViewCellStyle36
        Me.SUM_N.HeaderText = "Общая стоимость невыпущенной части товаров"
        Me.SUM_N.Name = "SUM_N"
        Me.SUM_N.ReadOnly = True
        Me.SUM_N.Width = 131
        '
        'G28221
        '
        Me.G28221.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28221.DataPropertyName = "G28221"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221.DefaultCellStyle = DataGridViewCellStyle37
        Me.G28221.HeaderText = "Код характера сделки"
        Me.G28221.Name = "G28221"
        Me.G28221.ReadOnly = True
        Me.G28221.Width = 113
        '
        'G28212
        '
        Me.G28212.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28212.DataPropertyName = "G28212"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212.DefaultCellStyle = DataGridViewCellStyle38
        Me.G28212.HeaderText = "Код особенностей внешнеэкономической сделки"
        Me.G28212.Name = "G28212"
        Me.G28212.ReadOnly = True
        Me.G28212.Width = 195
        '
        'G40
        '
        Me.G40.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G40.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G40.DataPropertyName = "G40"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.G40.DefaultCellStyle = DataGridViewCellStyle39
        Me.G40.HeaderText = "Номер ДТ при помещении товара под предшествующую таможенную процедуру"
        Me.G40.Name = "G40"
        Me.G40.ReadOnly = True
        Me.G40.Width = 173
        '
        'GD0
        '
        Me.GD0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GD0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GD0.DataPropertyName = "GD0"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GD0.DefaultCellStyle = DataGridViewCellStyle40
        Me.GD0.HeaderText = "Решение таможенного органа в отношении товаров"
        Me.GD0.Name = "GD0"
        Me.GD0.ReadOnly = True
        Me.GD0.Width = 156
        '
        'GD1
        '
        Me.GD1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GD1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GD1.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Local
        Me.GD1.DataPropertyName = "GD1"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.Format = "dd.MM.yyyy"
        Me.GD1.DefaultCellStyle = DataGridViewCellStyle41
        Me.GD1.HeaderText = "Дата выпуска (условного выпуска) товаров"
        Me.GD1.Name = "GD1"
        Me.GD1.ReadOnly = True
        Me.GD1.Width = 126
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Local
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Format = "dd.MM.yyyy"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle42
        Me.DKOR.HeaderText = "Дата ввода-модификации ДТ"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Width = 169
        '
        'DEL_FLAG
        '
        Me.DEL_FLAG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEL_FLAG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DEL_FLAG.DataPropertyName = "DEL_FLAG"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEL_FLAG.DefaultCellStyle = DataGridViewCellStyle43
        Me.DEL_FLAG.HeaderText = "Признак удаления ДТ"
        Me.DEL_FLAG.Name = "DEL_FLAG"
        Me.DEL_FLAG.ReadOnly = True
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle44
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'SPR_CONFIRM_PD_ID
        '
        Me.SPR_CONFIRM_PD_ID.AllowUserToSee = False
        Me.SPR_CONFIRM_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_PD_ID.DataPropertyName = "SPR_CONFIRM_PD_ID"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_PD_ID.DefaultCellStyle = DataGridViewCellStyle45
        Me.SPR_CONFIRM_PD_ID.HeaderText = "SPR_CONFIRM_PD_ID"
        Me.SPR_CONFIRM_PD_ID.Name = "SPR_CONFIRM_PD_ID"
        Me.SPR_CONFIRM_PD_ID.ReadOnly = True
        Me.SPR_CONFIRM_PD_ID.Visible = False
        Me.SPR_CONFIRM_PD_ID.Width = 164
        '
        'SPR_CONFIRM_VBK_PD_VBK_ID
        '
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.DataPropertyName = "SPR_CONFIRM_VBK_PD_VBK_ID"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.DefaultCellStyle = DataGridViewCellStyle46
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.HeaderText = "SPR_CONFIRM_VBK_PD_VBK_ID"
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.Name = "SPR_CONFIRM_VBK_PD_VBK_ID"
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.ReadOnly = True
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.Visible = False
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.Width = 226
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle47
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnFindG)
        Me.GroupBox1.Controls.Add(Me.cmbGroups)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Группы Клиентов Банка"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(759, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 8
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Items.AddRange(New Object() {"", "Нерезидент", "Резидент"})
        Me.cmbGroups.Location = New System.Drawing.Point(8, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(743, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'FrmDT_LOAD_REPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(823, 711)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnShowGTD)
        Me.Controls.Add(Me.btnShowPD)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.gridDT)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbPS)
        Me.Controls.Add(Me.gbRes)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(839, 624)
        Me.Name = "FrmDT_LOAD_REPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Список принятых из ФТС России электронных сообщений с информацией о декларациях" & _
            " на товары"
        Me.gbRes.ResumeLayout(False)
        Me.gbPS.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbNotVBK.ResumeLayout(False)
        Me.gbNotVBK.PerformLayout()
        CType(Me.gridDT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
