Partial Public Class FrmSF_LOAD_REPORT

    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSF_LOAD_REPORT))
        Me.gbRes = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnMonth_D_SF_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_LOAD_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_SF_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_LOAD_BEG = New System.Windows.Forms.Button()
        Me.gbNotVBK = New System.Windows.Forms.GroupBox()
        Me.chkNotVBK12 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK10 = New System.Windows.Forms.CheckBox()
        Me.chkNotVBK11 = New System.Windows.Forms.CheckBox()
        Me.cmbVBK_RESULT = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbD_SF_END = New System.Windows.Forms.TextBox()
        Me.tbD_LOAD_END = New System.Windows.Forms.TextBox()
        Me.tbD_SF_BEG = New System.Windows.Forms.TextBox()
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
        Me.btnShowSF = New System.Windows.Forms.Button()
        Me.gridSF = New BCCAS.Data.GridView()
        Me.STAT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_STATUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNUM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_N_RAZDEL_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G04 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G03_OGRN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G03_INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G03_KPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G07_KOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G07_STOIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G06_KOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G08_KOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_O = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UPD_SF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DEL_SF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNUM_CANCEL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_CANCEL = New BCCAS.Data.GridViewTextBoxColumn()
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
        CType(Me.gridSF, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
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
        Me.btnFindPS.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(759, 19)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_SF_END)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_LOAD_END)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_SF_BEG)
        Me.GroupBox4.Controls.Add(Me.btnMonth_D_LOAD_BEG)
        Me.GroupBox4.Controls.Add(Me.gbNotVBK)
        Me.GroupBox4.Controls.Add(Me.cmbVBK_RESULT)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.tbD_SF_END)
        Me.GroupBox4.Controls.Add(Me.tbD_LOAD_END)
        Me.GroupBox4.Controls.Add(Me.tbD_SF_BEG)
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
        Me.GroupBox4.Size = New System.Drawing.Size(795, 160)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дополнительные  условия  отбора"
        '
        'btnMonth_D_SF_END
        '
        Me.btnMonth_D_SF_END.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_SF_END.Location = New System.Drawing.Point(585, 42)
        Me.btnMonth_D_SF_END.Name = "btnMonth_D_SF_END"
        Me.btnMonth_D_SF_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_SF_END.TabIndex = 135
        Me.btnMonth_D_SF_END.TabStop = False
        '
        'btnMonth_D_LOAD_END
        '
        Me.btnMonth_D_LOAD_END.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_LOAD_END.Location = New System.Drawing.Point(585, 17)
        Me.btnMonth_D_LOAD_END.Name = "btnMonth_D_LOAD_END"
        Me.btnMonth_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_LOAD_END.TabIndex = 134
        Me.btnMonth_D_LOAD_END.TabStop = False
        '
        'btnMonth_D_SF_BEG
        '
        Me.btnMonth_D_SF_BEG.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_SF_BEG.Location = New System.Drawing.Point(403, 42)
        Me.btnMonth_D_SF_BEG.Name = "btnMonth_D_SF_BEG"
        Me.btnMonth_D_SF_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_SF_BEG.TabIndex = 133
        Me.btnMonth_D_SF_BEG.TabStop = False
        '
        'btnMonth_D_LOAD_BEG
        '
        Me.btnMonth_D_LOAD_BEG.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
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
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK12)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK10)
        Me.gbNotVBK.Controls.Add(Me.chkNotVBK11)
        Me.gbNotVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbNotVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbNotVBK.Location = New System.Drawing.Point(6, 98)
        Me.gbNotVBK.Name = "gbNotVBK"
        Me.gbNotVBK.Size = New System.Drawing.Size(779, 54)
        Me.gbNotVBK.TabIndex = 12
        Me.gbNotVBK.TabStop = False
        Me.gbNotVBK.Text = "Причина непереноса информации в ВБК"
        '
        'chkNotVBK12
        '
        Me.chkNotVBK12.AutoSize = True
        Me.chkNotVBK12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotVBK12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotVBK12.Location = New System.Drawing.Point(499, 22)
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
        Me.chkNotVBK10.Size = New System.Drawing.Size(296, 17)
        Me.chkNotVBK10.TabIndex = 14
        Me.chkNotVBK10.Text = "Дата в номере статистической формы до 01.10.2013"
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
        'tbD_SF_END
        '
        Me.tbD_SF_END.Location = New System.Drawing.Point(469, 43)
        Me.tbD_SF_END.MaxLength = 10
        Me.tbD_SF_END.Name = "tbD_SF_END"
        Me.tbD_SF_END.Size = New System.Drawing.Size(110, 20)
        Me.tbD_SF_END.TabIndex = 10
        '
        'tbD_LOAD_END
        '
        Me.tbD_LOAD_END.Location = New System.Drawing.Point(469, 18)
        Me.tbD_LOAD_END.MaxLength = 10
        Me.tbD_LOAD_END.Name = "tbD_LOAD_END"
        Me.tbD_LOAD_END.Size = New System.Drawing.Size(110, 20)
        Me.tbD_LOAD_END.TabIndex = 8
        '
        'tbD_SF_BEG
        '
        Me.tbD_SF_BEG.AcceptsReturn = True
        Me.tbD_SF_BEG.Location = New System.Drawing.Point(287, 43)
        Me.tbD_SF_BEG.MaxLength = 10
        Me.tbD_SF_BEG.Name = "tbD_SF_BEG"
        Me.tbD_SF_BEG.Size = New System.Drawing.Size(110, 20)
        Me.tbD_SF_BEG.TabIndex = 9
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
        Me.Label6.Text = "Дата статистической формы"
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
        Me.btnClear.Location = New System.Drawing.Point(11, 335)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(174, 23)
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(633, 335)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(174, 23)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.Text = "Применить условия отбора"
        '
        'btnExcel
        '
        Me.btnExcel.Enabled = False
        Me.btnExcel.Image = Global.ELSANOR.My.Resources.Resources.img_FileXLS_16x16
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(191, 335)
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
        Me.btnShowPD.Location = New System.Drawing.Point(243, 678)
        Me.btnShowPD.Name = "btnShowPD"
        Me.btnShowPD.Size = New System.Drawing.Size(149, 23)
        Me.btnShowPD.TabIndex = 24
        Me.btnShowPD.Text = "Перейти к просмотру ПД"
        Me.btnShowPD.UseVisualStyleBackColor = True
        '
        'btnShowSF
        '
        Me.btnShowSF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowSF.Location = New System.Drawing.Point(11, 678)
        Me.btnShowSF.Name = "btnShowSF"
        Me.btnShowSF.Size = New System.Drawing.Size(215, 23)
        Me.btnShowSF.TabIndex = 23
        Me.btnShowSF.Text = "Детализация статистической формы"
        Me.btnShowSF.UseVisualStyleBackColor = True
        '
        'gridSF
        '
        Me.gridSF.AllowUserToAddRows = False
        Me.gridSF.AllowUserToDeleteRows = False
        Me.gridSF.AllowUserToOrderColumns = True
        Me.gridSF.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
        Me.gridSF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridSF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSF.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.gridSF.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.gridSF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STAT_ID, Me.VBK_STATUS, Me.D_LOAD, Me.REGNUM, Me.NAMER, Me.N_PS, Me.PR_N_RAZDEL_VBK, Me.G04, Me.G03_OGRN, Me.G03_INN, Me.G03_KPP, Me.G07_KOD, Me.G07_STOIM, Me.G06_KOD, Me.G08_KOD, Me.DATE_O, Me.UPD_SF, Me.DEL_SF, Me.REGNUM_CANCEL, Me.DATE_CANCEL, Me.RESIDENT_ID, Me.SPR_CONFIRM_PD_ID, Me.SPR_CONFIRM_VBK_PD_VBK_ID, Me.PS_ID})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSF.DefaultCellStyle = DataGridViewCellStyle9
        Me.gridSF.Legend = Nothing
        Me.gridSF.Location = New System.Drawing.Point(12, 364)
        Me.gridSF.Name = "gridSF"
        Me.gridSF.ReadOnly = True
        Me.gridSF.RowHeadersVisible = False
        Me.gridSF.RowHeadersWidth = 45
        Me.gridSF.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSF.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSF.RowTemplate.Height = 19
        Me.gridSF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSF.Size = New System.Drawing.Size(795, 308)
        Me.gridSF.TabIndex = 22
        '
        'STAT_ID
        '
        Me.STAT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STAT_ID.DataPropertyName = "STAT_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STAT_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.STAT_ID.HeaderText = "Порядковый номер ЭС"
        Me.STAT_ID.Name = "STAT_ID"
        Me.STAT_ID.ReadOnly = True
        Me.STAT_ID.Width = 138
        '
        'VBK_STATUS
        '
        Me.VBK_STATUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_STATUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_STATUS.DataPropertyName = "VBK_STATUS_TEXT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VBK_STATUS.DefaultCellStyle = DataGridViewCellStyle12
        Me.VBK_STATUS.HeaderText = "Результат переноса информации в ВБК"
        Me.VBK_STATUS.Name = "VBK_STATUS"
        Me.VBK_STATUS.ReadOnly = True
        Me.VBK_STATUS.Width = 111
        '
        'D_LOAD
        '
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle13
        Me.D_LOAD.HeaderText = "Дата загрузки"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Width = 110
        '
        'REGNUM
        '
        Me.REGNUM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNUM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNUM.DataPropertyName = "REGNUM"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNUM.DefaultCellStyle = DataGridViewCellStyle14
        Me.REGNUM.HeaderText = "Номер статистической формы"
        Me.REGNUM.Name = "REGNUM"
        Me.REGNUM.ReadOnly = True
        Me.REGNUM.Width = 150
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle4
        Me.PR_N_RAZDEL_VBK.HeaderText = "№ подраздела раздела III ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 114
        '
        'G04
        '
        Me.G04.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G04.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G04.DataPropertyName = "G04"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G04.DefaultCellStyle = DataGridViewCellStyle17
        Me.G04.HeaderText = "Направление перемещения товаров"
        Me.G04.Name = "G04"
        Me.G04.ReadOnly = True
        Me.G04.Width = 151
        '
        'G03_OGRN
        '
        Me.G03_OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G03_OGRN.DataPropertyName = "G03_OGRN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_OGRN.DefaultCellStyle = DataGridViewCellStyle18
        Me.G03_OGRN.HeaderText = "ОГРН лица, ответственного за финансовое урегулирование"
        Me.G03_OGRN.Name = "G03_OGRN"
        Me.G03_OGRN.ReadOnly = True
        Me.G03_OGRN.Width = 135
        '
        'G03_INN
        '
        Me.G03_INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G03_INN.DataPropertyName = "G03_INN"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_INN.DefaultCellStyle = DataGridViewCellStyle19
        Me.G03_INN.HeaderText = "ИНН лица, ответственного за финансовое урегулирование"
        Me.G03_INN.Name = "G03_INN"
        Me.G03_INN.ReadOnly = True
        Me.G03_INN.Width = 135
        '
        'G03_KPP
        '
        Me.G03_KPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_KPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G03_KPP.DataPropertyName = "G03_KPP"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G03_KPP.DefaultCellStyle = DataGridViewCellStyle5
        Me.G03_KPP.HeaderText = "КПП лица, ответственного за финансовое урегулирование"
        Me.G03_KPP.Name = "G03_KPP"
        Me.G03_KPP.ReadOnly = True
        Me.G03_KPP.Width = 135
        '
        'G07_KOD
        '
        Me.G07_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G07_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G07_KOD.DataPropertyName = "G07_KOD"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G07_KOD.DefaultCellStyle = DataGridViewCellStyle6
        Me.G07_KOD.HeaderText = "Код валюты договора"
        Me.G07_KOD.Name = "G07_KOD"
        Me.G07_KOD.ReadOnly = True
        Me.G07_KOD.Width = 98
        '
        'G07_STOIM
        '
        Me.G07_STOIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.G07_STOIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G07_STOIM.DataPropertyName = "G07_STOIM"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.G07_STOIM.DefaultCellStyle = DataGridViewCellStyle21
        Me.G07_STOIM.HeaderText = "Общая стоимость товара"
        Me.G07_STOIM.Name = "G07_STOIM"
        Me.G07_STOIM.ReadOnly = True
        Me.G07_STOIM.Width = 131
        '
        'G06_KOD
        '
        Me.G06_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G06_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G06_KOD.DataPropertyName = "G06_KOD"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.G06_KOD.DefaultCellStyle = DataGridViewCellStyle22
        Me.G06_KOD.HeaderText = "Код страны назначения товаров"
        Me.G06_KOD.Name = "G06_KOD"
        Me.G06_KOD.ReadOnly = True
        Me.G06_KOD.Width = 173
        '
        'G08_KOD
        '
        Me.G08_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G08_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G08_KOD.DataPropertyName = "G08_KOD"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G08_KOD.DefaultCellStyle = DataGridViewCellStyle23
        Me.G08_KOD.HeaderText = "Код страны отправления товаров"
        Me.G08_KOD.Name = "G08_KOD"
        Me.G08_KOD.ReadOnly = True
        Me.G08_KOD.Width = 173
        '
        'DATE_O
        '
        Me.DATE_O.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_O.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_O.DataPropertyName = "DATE_O"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_O.DefaultCellStyle = DataGridViewCellStyle20
        Me.DATE_O.HeaderText = "Месяц и год отгрузки (получения) товара"
        Me.DATE_O.Name = "DATE_O"
        Me.DATE_O.ReadOnly = True
        Me.DATE_O.Width = 180
        '
        'UPD_SF
        '
        Me.UPD_SF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPD_SF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPD_SF.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.UPD_SF.DataPropertyName = "UPD_SF"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.UPD_SF.DefaultCellStyle = DataGridViewCellStyle7
        Me.UPD_SF.HeaderText = "Дата и время корректировки статистической формы"
        Me.UPD_SF.Name = "UPD_SF"
        Me.UPD_SF.ReadOnly = True
        Me.UPD_SF.Width = 180
        '
        'DEL_SF
        '
        Me.DEL_SF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEL_SF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DEL_SF.DataPropertyName = "DEL_SF"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEL_SF.DefaultCellStyle = DataGridViewCellStyle25
        Me.DEL_SF.HeaderText = "Признак удаления статистической формы"
        Me.DEL_SF.Name = "DEL_SF"
        Me.DEL_SF.ReadOnly = True
        Me.DEL_SF.Width = 180
        '
        'REGNUM_CANCEL
        '
        Me.REGNUM_CANCEL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNUM_CANCEL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNUM_CANCEL.DataPropertyName = "REGNUM_CANCEL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNUM_CANCEL.DefaultCellStyle = DataGridViewCellStyle16
        Me.REGNUM_CANCEL.HeaderText = "Номер аннулируемой статистической формы"
        Me.REGNUM_CANCEL.Name = "REGNUM_CANCEL"
        Me.REGNUM_CANCEL.ReadOnly = True
        Me.REGNUM_CANCEL.Width = 150
        '
        'DATE_CANCEL
        '
        Me.DATE_CANCEL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_CANCEL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_CANCEL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_CANCEL.DataPropertyName = "DATE_CANCEL"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        Me.DATE_CANCEL.DefaultCellStyle = DataGridViewCellStyle26
        Me.DATE_CANCEL.HeaderText = "Дата аннулирования статистической формы"
        Me.DATE_CANCEL.Name = "DATE_CANCEL"
        Me.DATE_CANCEL.ReadOnly = True
        Me.DATE_CANCEL.Width = 180
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle27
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
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_PD_ID.DefaultCellStyle = DataGridViewCellStyle24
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_PD_VBK_ID.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle28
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
        Me.btnFindG.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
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
        'FrmSF_LOAD_REPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(823, 711)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnShowSF)
        Me.Controls.Add(Me.btnShowPD)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.gridSF)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbPS)
        Me.Controls.Add(Me.gbRes)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(839, 624)
        Me.Name = "FrmSF_LOAD_REPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Список принятых из ФТС России электронных сообщений с информацией о статистичес" &
    "ких формах"
        Me.gbRes.ResumeLayout(False)
        Me.gbPS.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbNotVBK.ResumeLayout(False)
        Me.gbNotVBK.PerformLayout()
        CType(Me.gridSF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
