Partial Class FrmPereofAllPS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbD_SIGN_EQ_D_BEGIN = New System.Windows.Forms.CheckBox()
        Me.gbPEREOF_OSN = New System.Windows.Forms.GroupBox()
        Me.tbD_MOD_EGRUL = New System.Windows.Forms.TextBox()
        Me.lbModEGRUL = New System.Windows.Forms.Label()
        Me.chkFromDogovor = New System.Windows.Forms.CheckBox()
        Me.tbD_END_NEW = New System.Windows.Forms.TextBox()
        Me.txtPEREOF_OSN_p8_8 = New System.Windows.Forms.Label()
        Me.rbPEREOF_OSN_p8_8 = New System.Windows.Forms.RadioButton()
        Me.rbPEREOF_OSN_p8_9 = New System.Windows.Forms.RadioButton()
        Me.rbChangeResidentInfo = New System.Windows.Forms.RadioButton()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox()
        Me.txtD_PRED_PEREOF = New System.Windows.Forms.Label()
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox()
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox()
        Me.tbN_DOC_PEREOF = New System.Windows.Forms.TextBox()
        Me.txtD_SIGN_PEREOF = New System.Windows.Forms.Label()
        Me.txtN_DOC_PEREOF = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbNAMEB_OFORM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbDOC_PRED = New System.Windows.Forms.GroupBox()
        Me.rbNotChange = New System.Windows.Forms.RadioButton()
        Me.rbClearInformation = New System.Windows.Forms.RadioButton()
        Me.rbAddInformation = New System.Windows.Forms.RadioButton()
        Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox()
        Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkPrintVBK = New System.Windows.Forms.CheckBox()
        Me.lbCopies = New System.Windows.Forms.Label()
        Me.ChkPrintPS = New System.Windows.Forms.CheckBox()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.rbPdf = New System.Windows.Forms.RadioButton()
        Me.rbDoc = New System.Windows.Forms.RadioButton()
        Me.lbFormat = New System.Windows.Forms.Label()
        Me.chkCreateDirectory = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.ChkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnPereof = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.tabPS_Pereof = New System.Windows.Forms.TabControl()
        Me.tabPereof = New System.Windows.Forms.TabPage()
        Me.tabListPS = New System.Windows.Forms.TabPage()
        Me.grbPS_OPEN = New System.Windows.Forms.GroupBox()
        Me.gridPS = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OSN_PEREOF_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DGR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabVBKInfo = New System.Windows.Forms.TabPage()
        Me.btnFillNAMEB_OFORM = New System.Windows.Forms.Button()
        Me.gbUpolnomR2 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR2 = New System.Windows.Forms.TextBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gbUpolnomR1 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.ComboBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiB = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tabPrint = New System.Windows.Forms.TabPage()
        Me.pbPereofPS = New System.Windows.Forms.ProgressBar()
        Me.TTNameBOform = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.btnFiltr = New System.Windows.Forms.Button()
        Me.GbResidents.SuspendLayout()
        Me.gbPEREOF_OSN.SuspendLayout()
        Me.gbDOC_PRED.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPS_Pereof.SuspendLayout()
        Me.tabPereof.SuspendLayout()
        Me.tabListPS.SuspendLayout()
        Me.grbPS_OPEN.SuspendLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVBKInfo.SuspendLayout()
        Me.gbUpolnomR2.SuspendLayout()
        Me.gbUpolnomR1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindG)
        Me.GbResidents.Controls.Add(Me.cmbGroups)
        Me.GbResidents.Controls.Add(Me.Label4)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Controls.Add(Me.Label6)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 6)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(776, 68)
        Me.GbResidents.TabIndex = 1
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Условия отбора информации "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(739, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 3
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(190, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(544, 21)
        Me.cmbGroups.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Группа Клиентов Банка"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(190, 41)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(544, 21)
        Me.cmbResidents.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(739, 40)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 6
        Me.btnFindResident.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(37, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(551, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "* наиболее поздняя по сроку дата составления, подписания или вступления в силу до" & _
            "кумента - основания"
        '
        'cbD_SIGN_EQ_D_BEGIN
        '
        Me.cbD_SIGN_EQ_D_BEGIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbD_SIGN_EQ_D_BEGIN.AutoSize = True
        Me.cbD_SIGN_EQ_D_BEGIN.Enabled = False
        Me.cbD_SIGN_EQ_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbD_SIGN_EQ_D_BEGIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbD_SIGN_EQ_D_BEGIN.Location = New System.Drawing.Point(409, 63)
        Me.cbD_SIGN_EQ_D_BEGIN.Name = "cbD_SIGN_EQ_D_BEGIN"
        Me.cbD_SIGN_EQ_D_BEGIN.Size = New System.Drawing.Size(337, 17)
        Me.cbD_SIGN_EQ_D_BEGIN.TabIndex = 9
        Me.cbD_SIGN_EQ_D_BEGIN.Text = "Совпадает с датой вступления в силу документа - основания"
        Me.cbD_SIGN_EQ_D_BEGIN.UseVisualStyleBackColor = True
        '
        'gbPEREOF_OSN
        '
        Me.gbPEREOF_OSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPEREOF_OSN.Controls.Add(Me.tbD_MOD_EGRUL)
        Me.gbPEREOF_OSN.Controls.Add(Me.lbModEGRUL)
        Me.gbPEREOF_OSN.Controls.Add(Me.chkFromDogovor)
        Me.gbPEREOF_OSN.Controls.Add(Me.tbD_END_NEW)
        Me.gbPEREOF_OSN.Controls.Add(Me.txtPEREOF_OSN_p8_8)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_8)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_9)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbChangeResidentInfo)
        Me.gbPEREOF_OSN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPEREOF_OSN.Location = New System.Drawing.Point(9, 134)
        Me.gbPEREOF_OSN.Name = "gbPEREOF_OSN"
        Me.gbPEREOF_OSN.Size = New System.Drawing.Size(763, 167)
        Me.gbPEREOF_OSN.TabIndex = 13
        Me.gbPEREOF_OSN.TabStop = False
        Me.gbPEREOF_OSN.Text = "Основание для внесения изменений ( учитывается при контроле нарушений и формирова" & _
            "нии электронных документов )"
        '
        'tbD_MOD_EGRUL
        '
        Me.tbD_MOD_EGRUL.Enabled = False
        Me.tbD_MOD_EGRUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_MOD_EGRUL.Location = New System.Drawing.Point(229, 44)
        Me.tbD_MOD_EGRUL.MaxLength = 10
        Me.tbD_MOD_EGRUL.Name = "tbD_MOD_EGRUL"
        Me.tbD_MOD_EGRUL.Size = New System.Drawing.Size(103, 20)
        Me.tbD_MOD_EGRUL.TabIndex = 15
        Me.tbD_MOD_EGRUL.TabStop = False
        '
        'lbModEGRUL
        '
        Me.lbModEGRUL.AutoSize = True
        Me.lbModEGRUL.Enabled = False
        Me.lbModEGRUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbModEGRUL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbModEGRUL.Location = New System.Drawing.Point(22, 47)
        Me.lbModEGRUL.Name = "lbModEGRUL"
        Me.lbModEGRUL.Size = New System.Drawing.Size(192, 13)
        Me.lbModEGRUL.TabIndex = 24
        Me.lbModEGRUL.Text = "Дата внесения изменений в ЕГРЮЛ"
        '
        'chkFromDogovor
        '
        Me.chkFromDogovor.AutoSize = True
        Me.chkFromDogovor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFromDogovor.Location = New System.Drawing.Point(22, 118)
        Me.chkFromDogovor.Name = "chkFromDogovor"
        Me.chkFromDogovor.Size = New System.Drawing.Size(481, 17)
        Me.chkFromDogovor.TabIndex = 19
        Me.chkFromDogovor.TabStop = False
        Me.chkFromDogovor.Text = "Номер и дата документа-основания совпадает с номером и датой контракта ( договора" & _
            " )"
        Me.chkFromDogovor.UseVisualStyleBackColor = True
        '
        'tbD_END_NEW
        '
        Me.tbD_END_NEW.Enabled = False
        Me.tbD_END_NEW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_END_NEW.Location = New System.Drawing.Point(486, 94)
        Me.tbD_END_NEW.MaxLength = 10
        Me.tbD_END_NEW.Name = "tbD_END_NEW"
        Me.tbD_END_NEW.Size = New System.Drawing.Size(103, 20)
        Me.tbD_END_NEW.TabIndex = 17
        Me.tbD_END_NEW.TabStop = False
        '
        'txtPEREOF_OSN_p8_8
        '
        Me.txtPEREOF_OSN_p8_8.AutoSize = True
        Me.txtPEREOF_OSN_p8_8.Enabled = False
        Me.txtPEREOF_OSN_p8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPEREOF_OSN_p8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPEREOF_OSN_p8_8.Location = New System.Drawing.Point(22, 97)
        Me.txtPEREOF_OSN_p8_8.Name = "txtPEREOF_OSN_p8_8"
        Me.txtPEREOF_OSN_p8_8.Size = New System.Drawing.Size(452, 13)
        Me.txtPEREOF_OSN_p8_8.TabIndex = 16
        Me.txtPEREOF_OSN_p8_8.Text = "Дата завершения исполнения обязательств после пролонгации контракта ( договора )"
        '
        'rbPEREOF_OSN_p8_8
        '
        Me.rbPEREOF_OSN_p8_8.AutoSize = True
        Me.rbPEREOF_OSN_p8_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbPEREOF_OSN_p8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p8_8.Location = New System.Drawing.Point(6, 71)
        Me.rbPEREOF_OSN_p8_8.Name = "rbPEREOF_OSN_p8_8"
        Me.rbPEREOF_OSN_p8_8.Size = New System.Drawing.Size(742, 17)
        Me.rbPEREOF_OSN_p8_8.TabIndex = 16
        Me.rbPEREOF_OSN_p8_8.TabStop = True
        Me.rbPEREOF_OSN_p8_8.Tag = "2"
        Me.rbPEREOF_OSN_p8_8.Text = "Изменение даты завершения исполнения обязательств на основании условий контракт" & _
            "а ( договора ) о возможности его продления ( п.7.9 )"
        Me.rbPEREOF_OSN_p8_8.UseVisualStyleBackColor = True
        '
        'rbPEREOF_OSN_p8_9
        '
        Me.rbPEREOF_OSN_p8_9.AutoSize = True
        Me.rbPEREOF_OSN_p8_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbPEREOF_OSN_p8_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p8_9.Location = New System.Drawing.Point(6, 141)
        Me.rbPEREOF_OSN_p8_9.Name = "rbPEREOF_OSN_p8_9"
        Me.rbPEREOF_OSN_p8_9.Size = New System.Drawing.Size(332, 17)
        Me.rbPEREOF_OSN_p8_9.TabIndex = 18
        Me.rbPEREOF_OSN_p8_9.TabStop = True
        Me.rbPEREOF_OSN_p8_9.Tag = "4"
        Me.rbPEREOF_OSN_p8_9.Text = "Реорганизация банка УК в форме преобразования ( п.7.10 )"
        Me.rbPEREOF_OSN_p8_9.UseVisualStyleBackColor = True
        '
        'rbChangeResidentInfo
        '
        Me.rbChangeResidentInfo.AutoSize = True
        Me.rbChangeResidentInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbChangeResidentInfo.ForeColor = System.Drawing.Color.Black
        Me.rbChangeResidentInfo.Location = New System.Drawing.Point(6, 23)
        Me.rbChangeResidentInfo.Name = "rbChangeResidentInfo"
        Me.rbChangeResidentInfo.Size = New System.Drawing.Size(238, 17)
        Me.rbChangeResidentInfo.TabIndex = 14
        Me.rbChangeResidentInfo.TabStop = True
        Me.rbChangeResidentInfo.Tag = "1"
        Me.rbChangeResidentInfo.Text = "Изменение сведений о резиденте ( п.7.8 )"
        Me.rbChangeResidentInfo.UseVisualStyleBackColor = True
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(225, 104)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(544, 20)
        Me.tbPRIM.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 20)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Примечание"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(671, 7)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(101, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 4
        '
        'txtD_PRED_PEREOF
        '
        Me.txtD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_PRED_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_PRED_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_PRED_PEREOF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_PRED_PEREOF.Location = New System.Drawing.Point(409, 7)
        Me.txtD_PRED_PEREOF.Name = "txtD_PRED_PEREOF"
        Me.txtD_PRED_PEREOF.Size = New System.Drawing.Size(256, 20)
        Me.txtD_PRED_PEREOF.TabIndex = 3
        Me.txtD_PRED_PEREOF.Text = "Дата представления документов в Банк"
        Me.txtD_PRED_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(225, 60)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(103, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 8
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(225, 8)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(103, 20)
        Me.tbD_PS_MOD.TabIndex = 2
        '
        'tbN_DOC_PEREOF
        '
        Me.tbN_DOC_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOC_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_DOC_PEREOF.Location = New System.Drawing.Point(225, 33)
        Me.tbN_DOC_PEREOF.Name = "tbN_DOC_PEREOF"
        Me.tbN_DOC_PEREOF.Size = New System.Drawing.Size(547, 20)
        Me.tbN_DOC_PEREOF.TabIndex = 6
        '
        'txtD_SIGN_PEREOF
        '
        Me.txtD_SIGN_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_SIGN_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_SIGN_PEREOF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_SIGN_PEREOF.Location = New System.Drawing.Point(9, 60)
        Me.txtD_SIGN_PEREOF.Name = "txtD_SIGN_PEREOF"
        Me.txtD_SIGN_PEREOF.Size = New System.Drawing.Size(210, 20)
        Me.txtD_SIGN_PEREOF.TabIndex = 7
        Me.txtD_SIGN_PEREOF.Text = "Дата документа - основания *"
        Me.txtD_SIGN_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_DOC_PEREOF
        '
        Me.txtN_DOC_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtN_DOC_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_DOC_PEREOF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtN_DOC_PEREOF.Location = New System.Drawing.Point(9, 33)
        Me.txtN_DOC_PEREOF.Name = "txtN_DOC_PEREOF"
        Me.txtN_DOC_PEREOF.Size = New System.Drawing.Size(210, 20)
        Me.txtN_DOC_PEREOF.TabIndex = 5
        Me.txtN_DOC_PEREOF.Text = "Номер документа - основания"
        Me.txtN_DOC_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Дата внесения изменений"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMEB_OFORM
        '
        Me.tbNAMEB_OFORM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_OFORM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEB_OFORM.Location = New System.Drawing.Point(286, 102)
        Me.tbNAMEB_OFORM.MaxLength = 300
        Me.tbNAMEB_OFORM.Name = "tbNAMEB_OFORM"
        Me.tbNAMEB_OFORM.Size = New System.Drawing.Size(459, 20)
        Me.tbNAMEB_OFORM.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 33)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Новое наименование и (или) новая организационно-правовая форма банка УК"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbDOC_PRED
        '
        Me.gbDOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDOC_PRED.Controls.Add(Me.rbNotChange)
        Me.gbDOC_PRED.Controls.Add(Me.rbClearInformation)
        Me.gbDOC_PRED.Controls.Add(Me.rbAddInformation)
        Me.gbDOC_PRED.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.gbDOC_PRED.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.gbDOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDOC_PRED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDOC_PRED.Location = New System.Drawing.Point(8, 10)
        Me.gbDOC_PRED.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
        Me.gbDOC_PRED.Name = "gbDOC_PRED"
        Me.gbDOC_PRED.Size = New System.Drawing.Size(776, 79)
        Me.gbDOC_PRED.TabIndex = 1
        Me.gbDOC_PRED.TabStop = False
        Me.gbDOC_PRED.Text = "Способ и дата представления резидентом документов для внесения изменений в учетну" & _
            "ю информацию контракта (договора) "
        '
        'rbNotChange
        '
        Me.rbNotChange.AutoSize = True
        Me.rbNotChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbNotChange.Location = New System.Drawing.Point(329, 20)
        Me.rbNotChange.Name = "rbNotChange"
        Me.rbNotChange.Size = New System.Drawing.Size(149, 17)
        Me.rbNotChange.TabIndex = 3
        Me.rbNotChange.Text = "Не изменять реквизиты"
        Me.rbNotChange.UseVisualStyleBackColor = True
        '
        'rbClearInformation
        '
        Me.rbClearInformation.AutoSize = True
        Me.rbClearInformation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbClearInformation.Location = New System.Drawing.Point(180, 20)
        Me.rbClearInformation.Name = "rbClearInformation"
        Me.rbClearInformation.Size = New System.Drawing.Size(141, 17)
        Me.rbClearInformation.TabIndex = 2
        Me.rbClearInformation.Text = "Очистить информацию"
        Me.rbClearInformation.UseVisualStyleBackColor = True
        '
        'rbAddInformation
        '
        Me.rbAddInformation.AutoSize = True
        Me.rbAddInformation.Checked = True
        Me.rbAddInformation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAddInformation.Location = New System.Drawing.Point(10, 20)
        Me.rbAddInformation.Name = "rbAddInformation"
        Me.rbAddInformation.Size = New System.Drawing.Size(161, 17)
        Me.rbAddInformation.TabIndex = 1
        Me.rbAddInformation.TabStop = True
        Me.rbAddInformation.Text = "Указать новые реквизиты"
        Me.rbAddInformation.UseVisualStyleBackColor = True
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(627, 48)
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(142, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 5
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_DOC_PRED.DisplayMember = "Key"
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTYPE_DOC_PRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTYPE_DOC_PRED.FormattingEnabled = True
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде", "0 - прочее"})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(8, 47)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(610, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 4
        Me.cmbTYPE_DOC_PRED.ValueMember = "Value"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ChkPrintVBK)
        Me.GroupBox4.Controls.Add(Me.lbCopies)
        Me.GroupBox4.Controls.Add(Me.ChkPrintPS)
        Me.GroupBox4.Controls.Add(Me.nudCopies)
        Me.GroupBox4.Controls.Add(Me.rbPdf)
        Me.GroupBox4.Controls.Add(Me.rbDoc)
        Me.GroupBox4.Controls.Add(Me.lbFormat)
        Me.GroupBox4.Controls.Add(Me.chkCreateDirectory)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.tbPathToFile)
        Me.GroupBox4.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox4.Controls.Add(Me.ChkPrintToFile)
        Me.GroupBox4.Controls.Add(Me.ChkPrintToPrinter)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(776, 123)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Документы и способ печати"
        '
        'ChkPrintVBK
        '
        Me.ChkPrintVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintVBK.Location = New System.Drawing.Point(210, 19)
        Me.ChkPrintVBK.Name = "ChkPrintVBK"
        Me.ChkPrintVBK.Size = New System.Drawing.Size(104, 20)
        Me.ChkPrintVBK.TabIndex = 1
        Me.ChkPrintVBK.Text = "Печатать ВБК"
        '
        'lbCopies
        '
        Me.lbCopies.AutoSize = True
        Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopies.Location = New System.Drawing.Point(155, 48)
        Me.lbCopies.Name = "lbCopies"
        Me.lbCopies.Size = New System.Drawing.Size(41, 13)
        Me.lbCopies.TabIndex = 34
        Me.lbCopies.Text = "Копии:"
        Me.lbCopies.Visible = False
        '
        'ChkPrintPS
        '
        Me.ChkPrintPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintPS.Location = New System.Drawing.Point(8, 19)
        Me.ChkPrintPS.Name = "ChkPrintPS"
        Me.ChkPrintPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintPS.Size = New System.Drawing.Size(176, 20)
        Me.ChkPrintPS.TabIndex = 0
        Me.ChkPrintPS.Text = "Печатать раздел I ВБК"
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(208, 44)
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.TabIndex = 33
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Visible = False
        '
        'rbPdf
        '
        Me.rbPdf.AutoSize = True
        Me.rbPdf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPdf.Location = New System.Drawing.Point(560, 46)
        Me.rbPdf.Name = "rbPdf"
        Me.rbPdf.Size = New System.Drawing.Size(43, 17)
        Me.rbPdf.TabIndex = 6
        Me.rbPdf.Text = ".pdf"
        Me.rbPdf.UseVisualStyleBackColor = True
        Me.rbPdf.Visible = False
        '
        'rbDoc
        '
        Me.rbDoc.AutoSize = True
        Me.rbDoc.Checked = True
        Me.rbDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDoc.Location = New System.Drawing.Point(507, 46)
        Me.rbDoc.Name = "rbDoc"
        Me.rbDoc.Size = New System.Drawing.Size(46, 17)
        Me.rbDoc.TabIndex = 5
        Me.rbDoc.TabStop = True
        Me.rbDoc.Text = ".doc"
        Me.rbDoc.UseVisualStyleBackColor = True
        Me.rbDoc.Visible = False
        '
        'lbFormat
        '
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFormat.Location = New System.Drawing.Point(447, 48)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(59, 13)
        Me.lbFormat.TabIndex = 4
        Me.lbFormat.Text = "Формат:"
        Me.lbFormat.Visible = False
        '
        'chkCreateDirectory
        '
        Me.chkCreateDirectory.AutoSize = True
        Me.chkCreateDirectory.Enabled = False
        Me.chkCreateDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateDirectory.Location = New System.Drawing.Point(264, 96)
        Me.chkCreateDirectory.Name = "chkCreateDirectory"
        Me.chkCreateDirectory.Size = New System.Drawing.Size(384, 17)
        Me.chkCreateDirectory.TabIndex = 9
        Me.chkCreateDirectory.Text = "Создать папку для каждого Клиента ([Наименование Клиента]_[ИНН])"
        Me.chkCreateDirectory.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(248, 41)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Каталог для файлов с печатными формами документов"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.Location = New System.Drawing.Point(264, 69)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(474, 20)
        Me.tbPathToFile.TabIndex = 7
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(744, 68)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 8
        '
        'ChkPrintToFile
        '
        Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToFile.Location = New System.Drawing.Point(264, 45)
        Me.ChkPrintToFile.Name = "ChkPrintToFile"
        Me.ChkPrintToFile.Size = New System.Drawing.Size(167, 21)
        Me.ChkPrintToFile.TabIndex = 3
        Me.ChkPrintToFile.Text = "Печать в файл"
        '
        'ChkPrintToPrinter
        '
        Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToPrinter.Location = New System.Drawing.Point(8, 45)
        Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
        Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintToPrinter.Size = New System.Drawing.Size(141, 21)
        Me.ChkPrintToPrinter.TabIndex = 2
        Me.ChkPrintToPrinter.Text = "Печать на принтер"
        '
        'btnPereof
        '
        Me.btnPereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPereof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPereof.Location = New System.Drawing.Point(603, 469)
        Me.btnPereof.Name = "btnPereof"
        Me.btnPereof.Size = New System.Drawing.Size(100, 23)
        Me.btnPereof.TabIndex = 100
        Me.btnPereof.TabStop = False
        Me.btnPereof.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(709, 469)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 23)
        Me.BtnExit.TabIndex = 101
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "Закрыть"
        '
        'tabPS_Pereof
        '
        Me.tabPS_Pereof.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPS_Pereof.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabPS_Pereof.Controls.Add(Me.tabPereof)
        Me.tabPS_Pereof.Controls.Add(Me.tabListPS)
        Me.tabPS_Pereof.Controls.Add(Me.tabVBKInfo)
        Me.tabPS_Pereof.Controls.Add(Me.tabPrint)
        Me.tabPS_Pereof.Location = New System.Drawing.Point(12, 12)
        Me.tabPS_Pereof.MinimumSize = New System.Drawing.Size(800, 451)
        Me.tabPS_Pereof.Name = "tabPS_Pereof"
        Me.tabPS_Pereof.SelectedIndex = 0
        Me.tabPS_Pereof.Size = New System.Drawing.Size(800, 451)
        Me.tabPS_Pereof.TabIndex = 35
        '
        'tabPereof
        '
        Me.tabPereof.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPereof.Controls.Add(Me.Label1)
        Me.tabPereof.Controls.Add(Me.cbD_SIGN_EQ_D_BEGIN)
        Me.tabPereof.Controls.Add(Me.Label2)
        Me.tabPereof.Controls.Add(Me.gbPEREOF_OSN)
        Me.tabPereof.Controls.Add(Me.txtN_DOC_PEREOF)
        Me.tabPereof.Controls.Add(Me.tbPRIM)
        Me.tabPereof.Controls.Add(Me.txtD_SIGN_PEREOF)
        Me.tabPereof.Controls.Add(Me.Label9)
        Me.tabPereof.Controls.Add(Me.tbN_DOC_PEREOF)
        Me.tabPereof.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.tabPereof.Controls.Add(Me.tbD_PS_MOD)
        Me.tabPereof.Controls.Add(Me.txtD_PRED_PEREOF)
        Me.tabPereof.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.tabPereof.Location = New System.Drawing.Point(4, 25)
        Me.tabPereof.Name = "tabPereof"
        Me.tabPereof.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPereof.Size = New System.Drawing.Size(792, 422)
        Me.tabPereof.TabIndex = 1
        Me.tabPereof.Text = "Сведения о внесении изменений"
        Me.tabPereof.UseVisualStyleBackColor = True
        '
        'tabListPS
        '
        Me.tabListPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabListPS.Controls.Add(Me.grbPS_OPEN)
        Me.tabListPS.Controls.Add(Me.GbResidents)
        Me.tabListPS.Location = New System.Drawing.Point(4, 25)
        Me.tabListPS.Name = "tabListPS"
        Me.tabListPS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListPS.Size = New System.Drawing.Size(792, 422)
        Me.tabListPS.TabIndex = 0
        Me.tabListPS.Text = "Список УК"
        Me.tabListPS.UseVisualStyleBackColor = True
        '
        'grbPS_OPEN
        '
        Me.grbPS_OPEN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPS_OPEN.Controls.Add(Me.gridPS)
        Me.grbPS_OPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPS_OPEN.Location = New System.Drawing.Point(8, 80)
        Me.grbPS_OPEN.Name = "grbPS_OPEN"
        Me.grbPS_OPEN.Size = New System.Drawing.Size(776, 329)
        Me.grbPS_OPEN.TabIndex = 7
        Me.grbPS_OPEN.TabStop = False
        Me.grbPS_OPEN.Text = "Список контрактов (договоров), состоящих на учете"
        '
        'gridPS
        '
        Me.gridPS.AllowUserToAddRows = False
        Me.gridPS.AllowUserToChooseRows = True
        Me.gridPS.AllowUserToDeleteRows = False
        Me.gridPS.AllowUserToOrderColumns = True
        Me.gridPS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PS_ID, Me.D_PS, Me.N_PS, Me.NAMER, Me.N_KONTR, Me.D_KONTR, Me.D_END, Me.KVALK, Me.SUMK, Me.N_PS_MOD_LAST, Me.D_PS_MOD_LAST, Me.OSN_PEREOF_LAST, Me.INN, Me.TYPE, Me.DGR})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPS.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPS.Legend = Nothing
        Me.gridPS.Location = New System.Drawing.Point(11, 20)
        Me.gridPS.Name = "gridPS"
        Me.gridPS.ReadOnly = True
        Me.gridPS.RowHeadersVisible = False
        Me.gridPS.RowHeadersWidth = 25
        Me.gridPS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPS.RowTemplate.Height = 19
        Me.gridPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPS.Size = New System.Drawing.Size(755, 303)
        Me.gridPS.TabIndex = 8
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'D_PS
        '
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle7
        Me.D_PS.HeaderText = "Дата постановки на учет контракта (договора)"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle8
        Me.N_PS.HeaderText = "Уникальный номер контракта (договора)"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 120
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 105
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle10
        Me.N_KONTR.HeaderText = "Номер контракта (договора)"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 124
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_KONTR.HeaderText = "Дата подписания контракта (договора)"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        '
        'D_END
        '
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle12
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle13
        Me.KVALK.HeaderText = "Код валюты цены контракта (договора)"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Width = 116
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUMK.HeaderText = "Сумма контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 124
        '
        'N_PS_MOD_LAST
        '
        Me.N_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_MOD_LAST.DataPropertyName = "N_PS_MOD_LAST"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle15
        Me.N_PS_MOD_LAST.HeaderText = "Номер последнего изменения"
        Me.N_PS_MOD_LAST.Name = "N_PS_MOD_LAST"
        Me.N_PS_MOD_LAST.ReadOnly = True
        Me.N_PS_MOD_LAST.Width = 135
        '
        'D_PS_MOD_LAST
        '
        Me.D_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS_MOD_LAST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS_MOD_LAST.DataPropertyName = "D_PS_MOD_LAST"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_PS_MOD_LAST.HeaderText = "Дата последнего изменения"
        Me.D_PS_MOD_LAST.Name = "D_PS_MOD_LAST"
        Me.D_PS_MOD_LAST.ReadOnly = True
        '
        'OSN_PEREOF_LAST
        '
        Me.OSN_PEREOF_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OSN_PEREOF_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OSN_PEREOF_LAST.DataPropertyName = "OSN_PEREOF_LAST"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OSN_PEREOF_LAST.DefaultCellStyle = DataGridViewCellStyle17
        Me.OSN_PEREOF_LAST.HeaderText = "Основание для последнего изменения"
        Me.OSN_PEREOF_LAST.Name = "OSN_PEREOF_LAST"
        Me.OSN_PEREOF_LAST.ReadOnly = True
        Me.OSN_PEREOF_LAST.Width = 181
        '
        'INN
        '
        Me.INN.AllowUserToSee = False
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle18
        Me.INN.HeaderText = "INN"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Visible = False
        Me.INN.Width = 54
        '
        'TYPE
        '
        Me.TYPE.AllowUserToSee = False
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle19
        Me.TYPE.HeaderText = "TYPE"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Visible = False
        Me.TYPE.Width = 64
        '
        'DGR
        '
        Me.DGR.AllowUserToSee = False
        Me.DGR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DGR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DGR.DataPropertyName = "DGR"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.DGR.DefaultCellStyle = DataGridViewCellStyle20
        Me.DGR.HeaderText = "DGR"
        Me.DGR.Name = "DGR"
        Me.DGR.ReadOnly = True
        Me.DGR.Visible = False
        Me.DGR.Width = 59
        '
        'tabVBKInfo
        '
        Me.tabVBKInfo.Controls.Add(Me.btnFillNAMEB_OFORM)
        Me.tabVBKInfo.Controls.Add(Me.gbUpolnomR2)
        Me.tabVBKInfo.Controls.Add(Me.gbUpolnomR1)
        Me.tabVBKInfo.Controls.Add(Me.gbDOC_PRED)
        Me.tabVBKInfo.Controls.Add(Me.tbNAMEB_OFORM)
        Me.tabVBKInfo.Controls.Add(Me.GroupBox5)
        Me.tabVBKInfo.Controls.Add(Me.Label3)
        Me.tabVBKInfo.Location = New System.Drawing.Point(4, 25)
        Me.tabVBKInfo.Name = "tabVBKInfo"
        Me.tabVBKInfo.Size = New System.Drawing.Size(792, 422)
        Me.tabVBKInfo.TabIndex = 4
        Me.tabVBKInfo.Text = "Информация для ВБК"
        Me.tabVBKInfo.UseVisualStyleBackColor = True
        '
        'btnFillNAMEB_OFORM
        '
        Me.btnFillNAMEB_OFORM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillNAMEB_OFORM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillNAMEB_OFORM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFillNAMEB_OFORM.Image = Global.ELSANOR.My.Resources.Resources.img_Bank_16x16
        Me.btnFillNAMEB_OFORM.Location = New System.Drawing.Point(751, 101)
        Me.btnFillNAMEB_OFORM.Name = "btnFillNAMEB_OFORM"
        Me.btnFillNAMEB_OFORM.Size = New System.Drawing.Size(26, 22)
        Me.btnFillNAMEB_OFORM.TabIndex = 11
        Me.btnFillNAMEB_OFORM.TabStop = False
        Me.btnFillNAMEB_OFORM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTNameBOform.SetToolTip(Me.btnFillNAMEB_OFORM, "Заполнить")
        '
        'gbUpolnomR2
        '
        Me.gbUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUpolnomR2.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.gbUpolnomR2.Controls.Add(Me.tbDatePodpisiR2)
        Me.gbUpolnomR2.Controls.Add(Me.tbDOLUpolnomR2)
        Me.gbUpolnomR2.Controls.Add(Me.Label34)
        Me.gbUpolnomR2.Controls.Add(Me.Label32)
        Me.gbUpolnomR2.Controls.Add(Me.Label31)
        Me.gbUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbUpolnomR2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbUpolnomR2.Location = New System.Drawing.Point(8, 327)
        Me.gbUpolnomR2.Name = "gbUpolnomR2"
        Me.gbUpolnomR2.Size = New System.Drawing.Size(776, 87)
        Me.gbUpolnomR2.TabIndex = 36
        Me.gbUpolnomR2.TabStop = False
        Me.gbUpolnomR2.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(656, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(656, 20)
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
        Me.Label31.Size = New System.Drawing.Size(96, 21)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbUpolnomR1
        '
        Me.gbUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUpolnomR1.Controls.Add(Me.tbDOLUpolnomR1)
        Me.gbUpolnomR1.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.gbUpolnomR1.Controls.Add(Me.tbDatePodpisiR1)
        Me.gbUpolnomR1.Controls.Add(Me.Label33)
        Me.gbUpolnomR1.Controls.Add(Me.Label30)
        Me.gbUpolnomR1.Controls.Add(Me.Label29)
        Me.gbUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbUpolnomR1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbUpolnomR1.Location = New System.Drawing.Point(8, 235)
        Me.gbUpolnomR1.Name = "gbUpolnomR1"
        Me.gbUpolnomR1.Size = New System.Drawing.Size(776, 87)
        Me.gbUpolnomR1.TabIndex = 35
        Me.gbUpolnomR1.TabStop = False
        Me.gbUpolnomR1.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(656, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(656, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.Label30.Size = New System.Drawing.Size(96, 21)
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
        Me.GroupBox5.Location = New System.Drawing.Point(8, 142)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(776, 87)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(656, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(656, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.Label27.Size = New System.Drawing.Size(96, 21)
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
        'tabPrint
        '
        Me.tabPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPrint.Controls.Add(Me.GroupBox4)
        Me.tabPrint.Location = New System.Drawing.Point(4, 25)
        Me.tabPrint.Name = "tabPrint"
        Me.tabPrint.Size = New System.Drawing.Size(792, 422)
        Me.tabPrint.TabIndex = 3
        Me.tabPrint.Text = "Печать документов"
        Me.tabPrint.UseVisualStyleBackColor = True
        '
        'pbPereofPS
        '
        Me.pbPereofPS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbPereofPS.Location = New System.Drawing.Point(0, 502)
        Me.pbPereofPS.Name = "pbPereofPS"
        Me.pbPereofPS.Size = New System.Drawing.Size(824, 23)
        Me.pbPereofPS.TabIndex = 102
        '
        'TTNameBOform
        '
        Me.TTNameBOform.AutoPopDelay = 5000
        Me.TTNameBOform.InitialDelay = 500
        Me.TTNameBOform.ReshowDelay = 100
        Me.TTNameBOform.ShowAlways = True
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtokol.Location = New System.Drawing.Point(450, 469)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(139, 23)
        Me.btnProtokol.TabIndex = 103
        Me.btnProtokol.TabStop = False
        Me.btnProtokol.Text = "Просмотреть протокол"
        Me.btnProtokol.Visible = False
        '
        'btnFiltr
        '
        Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFiltr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFiltr.Location = New System.Drawing.Point(14, 469)
        Me.btnFiltr.Name = "btnFiltr"
        Me.btnFiltr.Size = New System.Drawing.Size(279, 23)
        Me.btnFiltr.TabIndex = 105
        Me.btnFiltr.TabStop = False
        Me.btnFiltr.Text = "Исключить из отбора переоформленные ранее ПС"
        Me.btnFiltr.Visible = False
        '
        'FrmPereofAllPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(824, 525)
        Me.Controls.Add(Me.btnFiltr)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.pbPereofPS)
        Me.Controls.Add(Me.tabPS_Pereof)
        Me.Controls.Add(Me.btnPereof)
        Me.Controls.Add(Me.BtnExit)
        Me.MinimumSize = New System.Drawing.Size(840, 563)
        Me.Name = "FrmPereofAllPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Массовое изменение сведений об учтённых контрактах (договорах)"
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_UK
        Me.GbResidents.ResumeLayout(False)
        Me.gbPEREOF_OSN.ResumeLayout(False)
        Me.gbPEREOF_OSN.PerformLayout()
        Me.gbDOC_PRED.ResumeLayout(False)
        Me.gbDOC_PRED.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPS_Pereof.ResumeLayout(False)
        Me.tabPereof.ResumeLayout(False)
        Me.tabPereof.PerformLayout()
        Me.tabListPS.ResumeLayout(False)
        Me.grbPS_OPEN.ResumeLayout(False)
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVBKInfo.ResumeLayout(False)
        Me.tabVBKInfo.PerformLayout()
        Me.gbUpolnomR2.ResumeLayout(False)
        Me.gbUpolnomR2.PerformLayout()
        Me.gbUpolnomR1.ResumeLayout(False)
        Me.gbUpolnomR1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
