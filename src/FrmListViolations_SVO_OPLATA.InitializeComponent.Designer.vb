Partial Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListViolations_SVO_OPLATA))
        Me.btnInclude = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gb138_3_11 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_11 = New System.Windows.Forms.PictureBox()
        Me.chk138_3_11 = New System.Windows.Forms.CheckBox()
        Me.gb138_2_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_6 = New System.Windows.Forms.PictureBox()
        Me.chk138_2_6 = New System.Windows.Forms.CheckBox()
        Me.gb138_16_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_16_3 = New System.Windows.Forms.PictureBox()
        Me.chk138_16_3 = New System.Windows.Forms.CheckBox()
        Me.gb138_12_6 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_12_6 = New System.Windows.Forms.PictureBox()
        Me.chk138_12_6 = New System.Windows.Forms.CheckBox()
        Me.gb138_12_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_12_5 = New System.Windows.Forms.PictureBox()
        Me.chk138_12_5 = New System.Windows.Forms.CheckBox()
        Me.gb138_11_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_11_10 = New System.Windows.Forms.PictureBox()
        Me.chk138_11_10 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_3 = New System.Windows.Forms.PictureBox()
        Me.chk138_6_5_3 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_2 = New System.Windows.Forms.PictureBox()
        Me.chk138_6_5_2 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_6_5_1 = New System.Windows.Forms.PictureBox()
        Me.chk138_6_5_1 = New System.Windows.Forms.CheckBox()
        Me.gb138_3_8 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_8 = New System.Windows.Forms.PictureBox()
        Me.chk138_3_8 = New System.Windows.Forms.CheckBox()
        Me.gb138_2_9 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_9 = New System.Windows.Forms.PictureBox()
        Me.chk138_2_9 = New System.Windows.Forms.CheckBox()
        Me.gb138_2_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_5 = New System.Windows.Forms.PictureBox()
        Me.chk138_2_5 = New System.Windows.Forms.CheckBox()
        Me.gb138_2_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_2_3 = New System.Windows.Forms.PictureBox()
        Me.chk138_2_3 = New System.Windows.Forms.CheckBox()
        Me.gb138_3_15 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_15 = New System.Windows.Forms.PictureBox()
        Me.chk138_3_15 = New System.Windows.Forms.CheckBox()
        Me.gb138_3_10 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_138_3_10 = New System.Windows.Forms.PictureBox()
        Me.chk138_3_10 = New System.Windows.Forms.CheckBox()
        Me.btnNotInclude = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gb181_2_24 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_24 = New System.Windows.Forms.PictureBox()
        Me.chk181_2_24 = New System.Windows.Forms.CheckBox()
        Me.gb181_2_23 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_23 = New System.Windows.Forms.PictureBox()
        Me.chk181_2_23 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_4 = New System.Windows.Forms.PictureBox()
        Me.chk181_5_7_4 = New System.Windows.Forms.CheckBox()
        Me.gb181_2_22 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_22 = New System.Windows.Forms.PictureBox()
        Me.chk181_2_22 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.gb181_14_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_14_2 = New System.Windows.Forms.PictureBox()
        Me.chk181_14_2 = New System.Windows.Forms.CheckBox()
        Me.gb181_10_13 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_13 = New System.Windows.Forms.PictureBox()
        Me.chk181_10_13 = New System.Windows.Forms.CheckBox()
        Me.gb181_10_11 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_11 = New System.Windows.Forms.PictureBox()
        Me.chk181_10_11 = New System.Windows.Forms.CheckBox()
        Me.gb181_10_5 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_5 = New System.Windows.Forms.PictureBox()
        Me.chk181_10_5 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_2 = New System.Windows.Forms.PictureBox()
        Me.chk181_5_7_2 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_1 = New System.Windows.Forms.PictureBox()
        Me.chk181_5_7_1 = New System.Windows.Forms.CheckBox()
        Me.gb181_2_20 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_20 = New System.Windows.Forms.PictureBox()
        Me.chk181_2_20 = New System.Windows.Forms.CheckBox()
        Me.gb181_2_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_2_1 = New System.Windows.Forms.PictureBox()
        Me.chk181_2_1 = New System.Windows.Forms.CheckBox()
        Me.gb181_10_4 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_10_4 = New System.Windows.Forms.PictureBox()
        Me.chk181_10_4 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_3 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_181_5_7_3 = New System.Windows.Forms.PictureBox()
        Me.chk181_5_7_3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gb79_2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_79_2 = New System.Windows.Forms.PictureBox()
        Me.chk79_2 = New System.Windows.Forms.CheckBox()
        Me.gb79_1 = New System.Windows.Forms.GroupBox()
        Me.btnHelp_79_1 = New System.Windows.Forms.PictureBox()
        Me.chk79_1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gb1681_1_B = New System.Windows.Forms.GroupBox()
        Me.btnHelp_1681_1_B = New System.Windows.Forms.PictureBox()
        Me.chk1681_1_B = New System.Windows.Forms.CheckBox()
        Me.gb2433_4_A = New System.Windows.Forms.GroupBox()
        Me.btnHelp_2433_4_A = New System.Windows.Forms.PictureBox()
        Me.chk2433_4_A = New System.Windows.Forms.CheckBox()
        Me.gb2433_3_V = New System.Windows.Forms.GroupBox()
        Me.btnHelp_2433_3_V = New System.Windows.Forms.PictureBox()
        Me.chk2433_3_V = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.gb138_3_11.SuspendLayout()
        CType(Me.btnHelp_138_3_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_2_6.SuspendLayout()
        CType(Me.btnHelp_138_2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_16_3.SuspendLayout()
        CType(Me.btnHelp_138_16_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_12_6.SuspendLayout()
        CType(Me.btnHelp_138_12_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_12_5.SuspendLayout()
        CType(Me.btnHelp_138_12_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_11_10.SuspendLayout()
        CType(Me.btnHelp_138_11_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_6_5_3.SuspendLayout()
        CType(Me.btnHelp_138_6_5_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_6_5_2.SuspendLayout()
        CType(Me.btnHelp_138_6_5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_6_5_1.SuspendLayout()
        CType(Me.btnHelp_138_6_5_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_3_8.SuspendLayout()
        CType(Me.btnHelp_138_3_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_2_9.SuspendLayout()
        CType(Me.btnHelp_138_2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_2_5.SuspendLayout()
        CType(Me.btnHelp_138_2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_2_3.SuspendLayout()
        CType(Me.btnHelp_138_2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_3_15.SuspendLayout()
        CType(Me.btnHelp_138_3_15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb138_3_10.SuspendLayout()
        CType(Me.btnHelp_138_3_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb181_2_24.SuspendLayout()
        CType(Me.btnHelp_181_2_24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_2_23.SuspendLayout()
        CType(Me.btnHelp_181_2_23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_5_7_4.SuspendLayout()
        CType(Me.btnHelp_181_5_7_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_2_22.SuspendLayout()
        CType(Me.btnHelp_181_2_22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.gb181_14_2.SuspendLayout()
        CType(Me.btnHelp_181_14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_10_13.SuspendLayout()
        CType(Me.btnHelp_181_10_13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_10_11.SuspendLayout()
        CType(Me.btnHelp_181_10_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_10_5.SuspendLayout()
        CType(Me.btnHelp_181_10_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_5_7_2.SuspendLayout()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_5_7_1.SuspendLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_2_20.SuspendLayout()
        CType(Me.btnHelp_181_2_20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_2_1.SuspendLayout()
        CType(Me.btnHelp_181_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_10_4.SuspendLayout()
        CType(Me.btnHelp_181_10_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb181_5_7_3.SuspendLayout()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.gb79_2.SuspendLayout()
        CType(Me.btnHelp_79_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb79_1.SuspendLayout()
        CType(Me.btnHelp_79_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.gb1681_1_B.SuspendLayout()
        CType(Me.btnHelp_1681_1_B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb2433_4_A.SuspendLayout()
        CType(Me.btnHelp_2433_4_A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb2433_3_V.SuspendLayout()
        CType(Me.btnHelp_2433_3_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInclude
        '
        Me.btnInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInclude.Location = New System.Drawing.Point(20, 646)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New System.Drawing.Size(196, 23)
        Me.btnInclude.TabIndex = 30
        Me.btnInclude.Text = "Включить в список нарушений"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(600, 646)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(93, 23)
        Me.BtnCancel.TabIndex = 32
        Me.BtnCancel.Text = "Отмена"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gb138_3_11)
        Me.GroupBox1.Controls.Add(Me.gb138_2_6)
        Me.GroupBox1.Controls.Add(Me.gb138_16_3)
        Me.GroupBox1.Controls.Add(Me.gb138_12_6)
        Me.GroupBox1.Controls.Add(Me.gb138_12_5)
        Me.GroupBox1.Controls.Add(Me.gb138_11_10)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_3)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_2)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_1)
        Me.GroupBox1.Controls.Add(Me.gb138_3_8)
        Me.GroupBox1.Controls.Add(Me.gb138_2_9)
        Me.GroupBox1.Controls.Add(Me.gb138_2_5)
        Me.GroupBox1.Controls.Add(Me.gb138_2_3)
        Me.GroupBox1.Controls.Add(Me.gb138_3_15)
        Me.GroupBox1.Controls.Add(Me.gb138_3_10)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(494, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(193, 625)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Инструкция ЦБ № 138-И  "
        '
        'gb138_3_11
        '
        Me.gb138_3_11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_3_11.Controls.Add(Me.btnHelp_138_3_11)
        Me.gb138_3_11.Controls.Add(Me.chk138_3_11)
        Me.gb138_3_11.Enabled = False
        Me.gb138_3_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_3_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_3_11.Location = New System.Drawing.Point(10, 249)
        Me.gb138_3_11.Name = "gb138_3_11"
        Me.gb138_3_11.Size = New System.Drawing.Size(175, 40)
        Me.gb138_3_11.TabIndex = 52
        Me.gb138_3_11.TabStop = False
        '
        'btnHelp_138_3_11
        '
        Me.btnHelp_138_3_11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_11.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_11.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_3_11.Name = "btnHelp_138_3_11"
        Me.btnHelp_138_3_11.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_11.TabIndex = 21
        Me.btnHelp_138_3_11.TabStop = False
        '
        'chk138_3_11
        '
        Me.chk138_3_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_11.Location = New System.Drawing.Point(8, 17)
        Me.chk138_3_11.Name = "chk138_3_11"
        Me.chk138_3_11.Size = New System.Drawing.Size(159, 18)
        Me.chk138_3_11.TabIndex = 0
        Me.chk138_3_11.Text = " пункт 3.11"
        '
        'gb138_2_6
        '
        Me.gb138_2_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_2_6.Controls.Add(Me.btnHelp_138_2_6)
        Me.gb138_2_6.Controls.Add(Me.chk138_2_6)
        Me.gb138_2_6.Enabled = False
        Me.gb138_2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_2_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_2_6.Location = New System.Drawing.Point(10, 91)
        Me.gb138_2_6.Name = "gb138_2_6"
        Me.gb138_2_6.Size = New System.Drawing.Size(175, 40)
        Me.gb138_2_6.TabIndex = 51
        Me.gb138_2_6.TabStop = False
        '
        'btnHelp_138_2_6
        '
        Me.btnHelp_138_2_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_6.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_2_6.Name = "btnHelp_138_2_6"
        Me.btnHelp_138_2_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_6.TabIndex = 21
        Me.btnHelp_138_2_6.TabStop = False
        '
        'chk138_2_6
        '
        Me.chk138_2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_6.Location = New System.Drawing.Point(8, 13)
        Me.chk138_2_6.Name = "chk138_2_6"
        Me.chk138_2_6.Size = New System.Drawing.Size(114, 20)
        Me.chk138_2_6.TabIndex = 13
        Me.chk138_2_6.Text = " пункт 2.6"
        '
        'gb138_16_3
        '
        Me.gb138_16_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_16_3.Controls.Add(Me.btnHelp_138_16_3)
        Me.gb138_16_3.Controls.Add(Me.chk138_16_3)
        Me.gb138_16_3.Enabled = False
        Me.gb138_16_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_16_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_16_3.Location = New System.Drawing.Point(10, 571)
        Me.gb138_16_3.Name = "gb138_16_3"
        Me.gb138_16_3.Size = New System.Drawing.Size(175, 40)
        Me.gb138_16_3.TabIndex = 50
        Me.gb138_16_3.TabStop = False
        '
        'btnHelp_138_16_3
        '
        Me.btnHelp_138_16_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_16_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_16_3.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_16_3.Name = "btnHelp_138_16_3"
        Me.btnHelp_138_16_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_16_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_16_3.TabIndex = 21
        Me.btnHelp_138_16_3.TabStop = False
        '
        'chk138_16_3
        '
        Me.chk138_16_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_16_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_16_3.Location = New System.Drawing.Point(8, 13)
        Me.chk138_16_3.Name = "chk138_16_3"
        Me.chk138_16_3.Size = New System.Drawing.Size(159, 20)
        Me.chk138_16_3.TabIndex = 13
        Me.chk138_16_3.Text = " пункт 16.3"
        '
        'gb138_12_6
        '
        Me.gb138_12_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_12_6.Controls.Add(Me.btnHelp_138_12_6)
        Me.gb138_12_6.Controls.Add(Me.chk138_12_6)
        Me.gb138_12_6.Enabled = False
        Me.gb138_12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_12_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_12_6.Location = New System.Drawing.Point(10, 530)
        Me.gb138_12_6.Name = "gb138_12_6"
        Me.gb138_12_6.Size = New System.Drawing.Size(175, 40)
        Me.gb138_12_6.TabIndex = 49
        Me.gb138_12_6.TabStop = False
        '
        'btnHelp_138_12_6
        '
        Me.btnHelp_138_12_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_12_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_12_6.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_12_6.Name = "btnHelp_138_12_6"
        Me.btnHelp_138_12_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_12_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_12_6.TabIndex = 21
        Me.btnHelp_138_12_6.TabStop = False
        '
        'chk138_12_6
        '
        Me.chk138_12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_12_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_12_6.Location = New System.Drawing.Point(8, 13)
        Me.chk138_12_6.Name = "chk138_12_6"
        Me.chk138_12_6.Size = New System.Drawing.Size(114, 20)
        Me.chk138_12_6.TabIndex = 13
        Me.chk138_12_6.Text = " пункт 12.6"
        '
        'gb138_12_5
        '
        Me.gb138_12_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_12_5.Controls.Add(Me.btnHelp_138_12_5)
        Me.gb138_12_5.Controls.Add(Me.chk138_12_5)
        Me.gb138_12_5.Enabled = False
        Me.gb138_12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_12_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_12_5.Location = New System.Drawing.Point(10, 489)
        Me.gb138_12_5.Name = "gb138_12_5"
        Me.gb138_12_5.Size = New System.Drawing.Size(175, 40)
        Me.gb138_12_5.TabIndex = 48
        Me.gb138_12_5.TabStop = False
        '
        'btnHelp_138_12_5
        '
        Me.btnHelp_138_12_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_12_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_12_5.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_12_5.Name = "btnHelp_138_12_5"
        Me.btnHelp_138_12_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_12_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_12_5.TabIndex = 21
        Me.btnHelp_138_12_5.TabStop = False
        '
        'chk138_12_5
        '
        Me.chk138_12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_12_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_12_5.Location = New System.Drawing.Point(8, 13)
        Me.chk138_12_5.Name = "chk138_12_5"
        Me.chk138_12_5.Size = New System.Drawing.Size(131, 20)
        Me.chk138_12_5.TabIndex = 13
        Me.chk138_12_5.Text = " пункт 12.5"
        '
        'gb138_11_10
        '
        Me.gb138_11_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_11_10.Controls.Add(Me.btnHelp_138_11_10)
        Me.gb138_11_10.Controls.Add(Me.chk138_11_10)
        Me.gb138_11_10.Enabled = False
        Me.gb138_11_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_11_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_11_10.Location = New System.Drawing.Point(10, 450)
        Me.gb138_11_10.Name = "gb138_11_10"
        Me.gb138_11_10.Size = New System.Drawing.Size(175, 40)
        Me.gb138_11_10.TabIndex = 47
        Me.gb138_11_10.TabStop = False
        '
        'btnHelp_138_11_10
        '
        Me.btnHelp_138_11_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_11_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_11_10.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_11_10.Name = "btnHelp_138_11_10"
        Me.btnHelp_138_11_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_11_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_11_10.TabIndex = 21
        Me.btnHelp_138_11_10.TabStop = False
        '
        'chk138_11_10
        '
        Me.chk138_11_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_11_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_11_10.Location = New System.Drawing.Point(8, 13)
        Me.chk138_11_10.Name = "chk138_11_10"
        Me.chk138_11_10.Size = New System.Drawing.Size(159, 20)
        Me.chk138_11_10.TabIndex = 13
        Me.chk138_11_10.Text = " пункт 11.10"
        '
        'gb138_6_5_3
        '
        Me.gb138_6_5_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_6_5_3.Controls.Add(Me.btnHelp_138_6_5_3)
        Me.gb138_6_5_3.Controls.Add(Me.chk138_6_5_3)
        Me.gb138_6_5_3.Enabled = False
        Me.gb138_6_5_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_6_5_3.Location = New System.Drawing.Point(10, 411)
        Me.gb138_6_5_3.Name = "gb138_6_5_3"
        Me.gb138_6_5_3.Size = New System.Drawing.Size(175, 40)
        Me.gb138_6_5_3.TabIndex = 46
        Me.gb138_6_5_3.TabStop = False
        '
        'btnHelp_138_6_5_3
        '
        Me.btnHelp_138_6_5_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_3.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_6_5_3.Name = "btnHelp_138_6_5_3"
        Me.btnHelp_138_6_5_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_3.TabIndex = 21
        Me.btnHelp_138_6_5_3.TabStop = False
        '
        'chk138_6_5_3
        '
        Me.chk138_6_5_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_3.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_3.Name = "chk138_6_5_3"
        Me.chk138_6_5_3.Size = New System.Drawing.Size(131, 20)
        Me.chk138_6_5_3.TabIndex = 13
        Me.chk138_6_5_3.Text = " пункт 6.5.3"
        '
        'gb138_6_5_2
        '
        Me.gb138_6_5_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_6_5_2.Controls.Add(Me.btnHelp_138_6_5_2)
        Me.gb138_6_5_2.Controls.Add(Me.chk138_6_5_2)
        Me.gb138_6_5_2.Enabled = False
        Me.gb138_6_5_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_6_5_2.Location = New System.Drawing.Point(10, 371)
        Me.gb138_6_5_2.Name = "gb138_6_5_2"
        Me.gb138_6_5_2.Size = New System.Drawing.Size(175, 40)
        Me.gb138_6_5_2.TabIndex = 45
        Me.gb138_6_5_2.TabStop = False
        '
        'btnHelp_138_6_5_2
        '
        Me.btnHelp_138_6_5_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_2.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_6_5_2.Name = "btnHelp_138_6_5_2"
        Me.btnHelp_138_6_5_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_2.TabIndex = 21
        Me.btnHelp_138_6_5_2.TabStop = False
        '
        'chk138_6_5_2
        '
        Me.chk138_6_5_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_2.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_2.Name = "chk138_6_5_2"
        Me.chk138_6_5_2.Size = New System.Drawing.Size(159, 20)
        Me.chk138_6_5_2.TabIndex = 13
        Me.chk138_6_5_2.Text = " пункт 6.5.2"
        '
        'gb138_6_5_1
        '
        Me.gb138_6_5_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_6_5_1.Controls.Add(Me.btnHelp_138_6_5_1)
        Me.gb138_6_5_1.Controls.Add(Me.chk138_6_5_1)
        Me.gb138_6_5_1.Enabled = False
        Me.gb138_6_5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_6_5_1.Location = New System.Drawing.Point(10, 330)
        Me.gb138_6_5_1.Name = "gb138_6_5_1"
        Me.gb138_6_5_1.Size = New System.Drawing.Size(175, 40)
        Me.gb138_6_5_1.TabIndex = 43
        Me.gb138_6_5_1.TabStop = False
        '
        'btnHelp_138_6_5_1
        '
        Me.btnHelp_138_6_5_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_1.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_6_5_1.Name = "btnHelp_138_6_5_1"
        Me.btnHelp_138_6_5_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_1.TabIndex = 21
        Me.btnHelp_138_6_5_1.TabStop = False
        '
        'chk138_6_5_1
        '
        Me.chk138_6_5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_1.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_1.Name = "chk138_6_5_1"
        Me.chk138_6_5_1.Size = New System.Drawing.Size(159, 20)
        Me.chk138_6_5_1.TabIndex = 13
        Me.chk138_6_5_1.Text = " пункт 6.5.1"
        '
        'gb138_3_8
        '
        Me.gb138_3_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_3_8.Controls.Add(Me.btnHelp_138_3_8)
        Me.gb138_3_8.Controls.Add(Me.chk138_3_8)
        Me.gb138_3_8.Enabled = False
        Me.gb138_3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_3_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_3_8.Location = New System.Drawing.Point(10, 170)
        Me.gb138_3_8.Name = "gb138_3_8"
        Me.gb138_3_8.Size = New System.Drawing.Size(175, 40)
        Me.gb138_3_8.TabIndex = 42
        Me.gb138_3_8.TabStop = False
        '
        'btnHelp_138_3_8
        '
        Me.btnHelp_138_3_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_8.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_3_8.Name = "btnHelp_138_3_8"
        Me.btnHelp_138_3_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_8.TabIndex = 21
        Me.btnHelp_138_3_8.TabStop = False
        '
        'chk138_3_8
        '
        Me.chk138_3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_8.Location = New System.Drawing.Point(8, 13)
        Me.chk138_3_8.Name = "chk138_3_8"
        Me.chk138_3_8.Size = New System.Drawing.Size(159, 20)
        Me.chk138_3_8.TabIndex = 13
        Me.chk138_3_8.Text = " пункт 3.8"
        '
        'gb138_2_9
        '
        Me.gb138_2_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_2_9.Controls.Add(Me.btnHelp_138_2_9)
        Me.gb138_2_9.Controls.Add(Me.chk138_2_9)
        Me.gb138_2_9.Enabled = False
        Me.gb138_2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_2_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_2_9.Location = New System.Drawing.Point(10, 130)
        Me.gb138_2_9.Name = "gb138_2_9"
        Me.gb138_2_9.Size = New System.Drawing.Size(175, 40)
        Me.gb138_2_9.TabIndex = 41
        Me.gb138_2_9.TabStop = False
        '
        'btnHelp_138_2_9
        '
        Me.btnHelp_138_2_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_9.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_9.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_2_9.Name = "btnHelp_138_2_9"
        Me.btnHelp_138_2_9.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_9.TabIndex = 21
        Me.btnHelp_138_2_9.TabStop = False
        '
        'chk138_2_9
        '
        Me.chk138_2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_9.Location = New System.Drawing.Point(8, 13)
        Me.chk138_2_9.Name = "chk138_2_9"
        Me.chk138_2_9.Size = New System.Drawing.Size(159, 20)
        Me.chk138_2_9.TabIndex = 13
        Me.chk138_2_9.Text = " пункт 2.9"
        '
        'gb138_2_5
        '
        Me.gb138_2_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_2_5.Controls.Add(Me.btnHelp_138_2_5)
        Me.gb138_2_5.Controls.Add(Me.chk138_2_5)
        Me.gb138_2_5.Enabled = False
        Me.gb138_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_2_5.Location = New System.Drawing.Point(10, 52)
        Me.gb138_2_5.Name = "gb138_2_5"
        Me.gb138_2_5.Size = New System.Drawing.Size(175, 40)
        Me.gb138_2_5.TabIndex = 40
        Me.gb138_2_5.TabStop = False
        '
        'btnHelp_138_2_5
        '
        Me.btnHelp_138_2_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_5.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_2_5.Name = "btnHelp_138_2_5"
        Me.btnHelp_138_2_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_5.TabIndex = 21
        Me.btnHelp_138_2_5.TabStop = False
        '
        'chk138_2_5
        '
        Me.chk138_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_5.Location = New System.Drawing.Point(8, 13)
        Me.chk138_2_5.Name = "chk138_2_5"
        Me.chk138_2_5.Size = New System.Drawing.Size(142, 20)
        Me.chk138_2_5.TabIndex = 13
        Me.chk138_2_5.Text = " пункт 2.5"
        '
        'gb138_2_3
        '
        Me.gb138_2_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_2_3.Controls.Add(Me.btnHelp_138_2_3)
        Me.gb138_2_3.Controls.Add(Me.chk138_2_3)
        Me.gb138_2_3.Enabled = False
        Me.gb138_2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_2_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_2_3.Location = New System.Drawing.Point(10, 13)
        Me.gb138_2_3.Name = "gb138_2_3"
        Me.gb138_2_3.Size = New System.Drawing.Size(175, 40)
        Me.gb138_2_3.TabIndex = 39
        Me.gb138_2_3.TabStop = False
        '
        'btnHelp_138_2_3
        '
        Me.btnHelp_138_2_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_2_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_2_3.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_2_3.Name = "btnHelp_138_2_3"
        Me.btnHelp_138_2_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_2_3.TabIndex = 21
        Me.btnHelp_138_2_3.TabStop = False
        '
        'chk138_2_3
        '
        Me.chk138_2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_2_3.Location = New System.Drawing.Point(8, 13)
        Me.chk138_2_3.Name = "chk138_2_3"
        Me.chk138_2_3.Size = New System.Drawing.Size(159, 20)
        Me.chk138_2_3.TabIndex = 13
        Me.chk138_2_3.Text = " пункт 2.3"
        '
        'gb138_3_15
        '
        Me.gb138_3_15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_3_15.Controls.Add(Me.btnHelp_138_3_15)
        Me.gb138_3_15.Controls.Add(Me.chk138_3_15)
        Me.gb138_3_15.Enabled = False
        Me.gb138_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_3_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_3_15.Location = New System.Drawing.Point(10, 289)
        Me.gb138_3_15.Name = "gb138_3_15"
        Me.gb138_3_15.Size = New System.Drawing.Size(175, 40)
        Me.gb138_3_15.TabIndex = 28
        Me.gb138_3_15.TabStop = False
        '
        'btnHelp_138_3_15
        '
        Me.btnHelp_138_3_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_15.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_15.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_3_15.Name = "btnHelp_138_3_15"
        Me.btnHelp_138_3_15.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_15.TabIndex = 21
        Me.btnHelp_138_3_15.TabStop = False
        '
        'chk138_3_15
        '
        Me.chk138_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_15.Location = New System.Drawing.Point(8, 13)
        Me.chk138_3_15.Name = "chk138_3_15"
        Me.chk138_3_15.Size = New System.Drawing.Size(159, 20)
        Me.chk138_3_15.TabIndex = 13
        Me.chk138_3_15.Text = " пункт 3.15"
        '
        'gb138_3_10
        '
        Me.gb138_3_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb138_3_10.Controls.Add(Me.btnHelp_138_3_10)
        Me.gb138_3_10.Controls.Add(Me.chk138_3_10)
        Me.gb138_3_10.Enabled = False
        Me.gb138_3_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_3_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_3_10.Location = New System.Drawing.Point(10, 209)
        Me.gb138_3_10.Name = "gb138_3_10"
        Me.gb138_3_10.Size = New System.Drawing.Size(175, 40)
        Me.gb138_3_10.TabIndex = 0
        Me.gb138_3_10.TabStop = False
        '
        'btnHelp_138_3_10
        '
        Me.btnHelp_138_3_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_3_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_3_10.Location = New System.Drawing.Point(145, 13)
        Me.btnHelp_138_3_10.Name = "btnHelp_138_3_10"
        Me.btnHelp_138_3_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_3_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_3_10.TabIndex = 21
        Me.btnHelp_138_3_10.TabStop = False
        '
        'chk138_3_10
        '
        Me.chk138_3_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_3_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_3_10.Location = New System.Drawing.Point(8, 17)
        Me.chk138_3_10.Name = "chk138_3_10"
        Me.chk138_3_10.Size = New System.Drawing.Size(130, 18)
        Me.chk138_3_10.TabIndex = 0
        Me.chk138_3_10.Text = " пункт 3.10"
        '
        'btnNotInclude
        '
        Me.btnNotInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNotInclude.Location = New System.Drawing.Point(224, 646)
        Me.btnNotInclude.Name = "btnNotInclude"
        Me.btnNotInclude.Size = New System.Drawing.Size(212, 23)
        Me.btnNotInclude.TabIndex = 31
        Me.btnNotInclude.Text = "Не включать в список нарушений"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 636)
        Me.Panel1.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gb181_2_24)
        Me.GroupBox2.Controls.Add(Me.gb181_2_23)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_4)
        Me.GroupBox2.Controls.Add(Me.gb181_2_22)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.gb181_14_2)
        Me.GroupBox2.Controls.Add(Me.gb181_10_13)
        Me.GroupBox2.Controls.Add(Me.gb181_10_11)
        Me.GroupBox2.Controls.Add(Me.gb181_10_5)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_2)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_1)
        Me.GroupBox2.Controls.Add(Me.gb181_2_20)
        Me.GroupBox2.Controls.Add(Me.gb181_2_1)
        Me.GroupBox2.Controls.Add(Me.gb181_10_4)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(292, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(188, 625)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Инструкция ЦБ № 181-И "
        '
        'gb181_2_24
        '
        Me.gb181_2_24.Controls.Add(Me.btnHelp_181_2_24)
        Me.gb181_2_24.Controls.Add(Me.chk181_2_24)
        Me.gb181_2_24.Enabled = False
        Me.gb181_2_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_2_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_2_24.Location = New System.Drawing.Point(10, 172)
        Me.gb181_2_24.Name = "gb181_2_24"
        Me.gb181_2_24.Size = New System.Drawing.Size(167, 40)
        Me.gb181_2_24.TabIndex = 54
        Me.gb181_2_24.TabStop = False
        '
        'btnHelp_181_2_24
        '
        Me.btnHelp_181_2_24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_24.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_24.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_2_24.Name = "btnHelp_181_2_24"
        Me.btnHelp_181_2_24.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_24.TabIndex = 21
        Me.btnHelp_181_2_24.TabStop = False
        '
        'chk181_2_24
        '
        Me.chk181_2_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_24.Location = New System.Drawing.Point(8, 13)
        Me.chk181_2_24.Name = "chk181_2_24"
        Me.chk181_2_24.Size = New System.Drawing.Size(107, 20)
        Me.chk181_2_24.TabIndex = 13
        Me.chk181_2_24.Text = " пункт 2.24"
        '
        'gb181_2_23
        '
        Me.gb181_2_23.Controls.Add(Me.btnHelp_181_2_23)
        Me.gb181_2_23.Controls.Add(Me.chk181_2_23)
        Me.gb181_2_23.Enabled = False
        Me.gb181_2_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_2_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_2_23.Location = New System.Drawing.Point(10, 131)
        Me.gb181_2_23.Name = "gb181_2_23"
        Me.gb181_2_23.Size = New System.Drawing.Size(167, 40)
        Me.gb181_2_23.TabIndex = 53
        Me.gb181_2_23.TabStop = False
        '
        'btnHelp_181_2_23
        '
        Me.btnHelp_181_2_23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_23.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_23.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_2_23.Name = "btnHelp_181_2_23"
        Me.btnHelp_181_2_23.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_23.TabIndex = 21
        Me.btnHelp_181_2_23.TabStop = False
        '
        'chk181_2_23
        '
        Me.chk181_2_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_23.Location = New System.Drawing.Point(8, 13)
        Me.chk181_2_23.Name = "chk181_2_23"
        Me.chk181_2_23.Size = New System.Drawing.Size(107, 20)
        Me.chk181_2_23.TabIndex = 13
        Me.chk181_2_23.Text = " пункт 2.23"
        '
        'gb181_5_7_4
        '
        Me.gb181_5_7_4.Controls.Add(Me.btnHelp_181_5_7_4)
        Me.gb181_5_7_4.Controls.Add(Me.chk181_5_7_4)
        Me.gb181_5_7_4.Enabled = False
        Me.gb181_5_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_4.Location = New System.Drawing.Point(10, 331)
        Me.gb181_5_7_4.Name = "gb181_5_7_4"
        Me.gb181_5_7_4.Size = New System.Drawing.Size(167, 40)
        Me.gb181_5_7_4.TabIndex = 52
        Me.gb181_5_7_4.TabStop = False
        '
        'btnHelp_181_5_7_4
        '
        Me.btnHelp_181_5_7_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_4.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_5_7_4.Name = "btnHelp_181_5_7_4"
        Me.btnHelp_181_5_7_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_4.TabIndex = 21
        Me.btnHelp_181_5_7_4.TabStop = False
        '
        'chk181_5_7_4
        '
        Me.chk181_5_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_4.Location = New System.Drawing.Point(8, 17)
        Me.chk181_5_7_4.Name = "chk181_5_7_4"
        Me.chk181_5_7_4.Size = New System.Drawing.Size(107, 18)
        Me.chk181_5_7_4.TabIndex = 0
        Me.chk181_5_7_4.Text = " пункт 5.7.4"
        '
        'gb181_2_22
        '
        Me.gb181_2_22.Controls.Add(Me.btnHelp_181_2_22)
        Me.gb181_2_22.Controls.Add(Me.chk181_2_22)
        Me.gb181_2_22.Enabled = False
        Me.gb181_2_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_2_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_2_22.Location = New System.Drawing.Point(10, 91)
        Me.gb181_2_22.Name = "gb181_2_22"
        Me.gb181_2_22.Size = New System.Drawing.Size(167, 40)
        Me.gb181_2_22.TabIndex = 51
        Me.gb181_2_22.TabStop = False
        '
        'btnHelp_181_2_22
        '
        Me.btnHelp_181_2_22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_22.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_22.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_2_22.Name = "btnHelp_181_2_22"
        Me.btnHelp_181_2_22.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_22.TabIndex = 21
        Me.btnHelp_181_2_22.TabStop = False
        '
        'chk181_2_22
        '
        Me.chk181_2_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_22.Location = New System.Drawing.Point(8, 13)
        Me.chk181_2_22.Name = "chk181_2_22"
        Me.chk181_2_22.Size = New System.Drawing.Size(119, 20)
        Me.chk181_2_22.TabIndex = 13
        Me.chk181_2_22.Text = " пункт 2.22"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(10, 571)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(167, 40)
        Me.GroupBox5.TabIndex = 50
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(8, 13)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox3.TabIndex = 13
        Me.CheckBox3.Text = " пункт"
        '
        'gb181_14_2
        '
        Me.gb181_14_2.Controls.Add(Me.btnHelp_181_14_2)
        Me.gb181_14_2.Controls.Add(Me.chk181_14_2)
        Me.gb181_14_2.Enabled = False
        Me.gb181_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_14_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_14_2.Location = New System.Drawing.Point(10, 532)
        Me.gb181_14_2.Name = "gb181_14_2"
        Me.gb181_14_2.Size = New System.Drawing.Size(167, 40)
        Me.gb181_14_2.TabIndex = 47
        Me.gb181_14_2.TabStop = False
        '
        'btnHelp_181_14_2
        '
        Me.btnHelp_181_14_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_14_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_14_2.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_14_2.Name = "btnHelp_181_14_2"
        Me.btnHelp_181_14_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_14_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_14_2.TabIndex = 21
        Me.btnHelp_181_14_2.TabStop = False
        '
        'chk181_14_2
        '
        Me.chk181_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_14_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_14_2.Location = New System.Drawing.Point(8, 13)
        Me.chk181_14_2.Name = "chk181_14_2"
        Me.chk181_14_2.Size = New System.Drawing.Size(107, 20)
        Me.chk181_14_2.TabIndex = 13
        Me.chk181_14_2.Text = " пункт 14.2"
        '
        'gb181_10_13
        '
        Me.gb181_10_13.Controls.Add(Me.btnHelp_181_10_13)
        Me.gb181_10_13.Controls.Add(Me.chk181_10_13)
        Me.gb181_10_13.Enabled = False
        Me.gb181_10_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_10_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_10_13.Location = New System.Drawing.Point(10, 493)
        Me.gb181_10_13.Name = "gb181_10_13"
        Me.gb181_10_13.Size = New System.Drawing.Size(167, 40)
        Me.gb181_10_13.TabIndex = 46
        Me.gb181_10_13.TabStop = False
        '
        'btnHelp_181_10_13
        '
        Me.btnHelp_181_10_13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_13.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_13.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_10_13.Name = "btnHelp_181_10_13"
        Me.btnHelp_181_10_13.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_13.TabIndex = 21
        Me.btnHelp_181_10_13.TabStop = False
        '
        'chk181_10_13
        '
        Me.chk181_10_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_13.Location = New System.Drawing.Point(8, 13)
        Me.chk181_10_13.Name = "chk181_10_13"
        Me.chk181_10_13.Size = New System.Drawing.Size(107, 20)
        Me.chk181_10_13.TabIndex = 13
        Me.chk181_10_13.Text = " пункт 10.13"
        '
        'gb181_10_11
        '
        Me.gb181_10_11.Controls.Add(Me.btnHelp_181_10_11)
        Me.gb181_10_11.Controls.Add(Me.chk181_10_11)
        Me.gb181_10_11.Enabled = False
        Me.gb181_10_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_10_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_10_11.Location = New System.Drawing.Point(10, 453)
        Me.gb181_10_11.Name = "gb181_10_11"
        Me.gb181_10_11.Size = New System.Drawing.Size(167, 40)
        Me.gb181_10_11.TabIndex = 45
        Me.gb181_10_11.TabStop = False
        '
        'btnHelp_181_10_11
        '
        Me.btnHelp_181_10_11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_11.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_11.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_10_11.Name = "btnHelp_181_10_11"
        Me.btnHelp_181_10_11.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_11.TabIndex = 21
        Me.btnHelp_181_10_11.TabStop = False
        '
        'chk181_10_11
        '
        Me.chk181_10_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_11.Location = New System.Drawing.Point(8, 13)
        Me.chk181_10_11.Name = "chk181_10_11"
        Me.chk181_10_11.Size = New System.Drawing.Size(107, 20)
        Me.chk181_10_11.TabIndex = 13
        Me.chk181_10_11.Text = " пункт 10.11"
        '
        'gb181_10_5
        '
        Me.gb181_10_5.Controls.Add(Me.btnHelp_181_10_5)
        Me.gb181_10_5.Controls.Add(Me.chk181_10_5)
        Me.gb181_10_5.Enabled = False
        Me.gb181_10_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_10_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_10_5.Location = New System.Drawing.Point(10, 412)
        Me.gb181_10_5.Name = "gb181_10_5"
        Me.gb181_10_5.Size = New System.Drawing.Size(167, 40)
        Me.gb181_10_5.TabIndex = 43
        Me.gb181_10_5.TabStop = False
        '
        'btnHelp_181_10_5
        '
        Me.btnHelp_181_10_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_5.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_10_5.Name = "btnHelp_181_10_5"
        Me.btnHelp_181_10_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_5.TabIndex = 21
        Me.btnHelp_181_10_5.TabStop = False
        '
        'chk181_10_5
        '
        Me.chk181_10_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_5.Location = New System.Drawing.Point(8, 13)
        Me.chk181_10_5.Name = "chk181_10_5"
        Me.chk181_10_5.Size = New System.Drawing.Size(107, 20)
        Me.chk181_10_5.TabIndex = 13
        Me.chk181_10_5.Text = " пункт 10.5"
        '
        'gb181_5_7_2
        '
        Me.gb181_5_7_2.Controls.Add(Me.btnHelp_181_5_7_2)
        Me.gb181_5_7_2.Controls.Add(Me.chk181_5_7_2)
        Me.gb181_5_7_2.Enabled = False
        Me.gb181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_2.Location = New System.Drawing.Point(10, 252)
        Me.gb181_5_7_2.Name = "gb181_5_7_2"
        Me.gb181_5_7_2.Size = New System.Drawing.Size(167, 40)
        Me.gb181_5_7_2.TabIndex = 42
        Me.gb181_5_7_2.TabStop = False
        '
        'btnHelp_181_5_7_2
        '
        Me.btnHelp_181_5_7_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_2.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_5_7_2.Name = "btnHelp_181_5_7_2"
        Me.btnHelp_181_5_7_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_2.TabIndex = 21
        Me.btnHelp_181_5_7_2.TabStop = False
        '
        'chk181_5_7_2
        '
        Me.chk181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_2.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_2.Name = "chk181_5_7_2"
        Me.chk181_5_7_2.Size = New System.Drawing.Size(107, 20)
        Me.chk181_5_7_2.TabIndex = 13
        Me.chk181_5_7_2.Text = " пункт 5.7.2"
        '
        'gb181_5_7_1
        '
        Me.gb181_5_7_1.Controls.Add(Me.btnHelp_181_5_7_1)
        Me.gb181_5_7_1.Controls.Add(Me.chk181_5_7_1)
        Me.gb181_5_7_1.Enabled = False
        Me.gb181_5_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_1.Location = New System.Drawing.Point(10, 212)
        Me.gb181_5_7_1.Name = "gb181_5_7_1"
        Me.gb181_5_7_1.Size = New System.Drawing.Size(167, 40)
        Me.gb181_5_7_1.TabIndex = 41
        Me.gb181_5_7_1.TabStop = False
        '
        'btnHelp_181_5_7_1
        '
        Me.btnHelp_181_5_7_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_1.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_5_7_1.Name = "btnHelp_181_5_7_1"
        Me.btnHelp_181_5_7_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_1.TabIndex = 21
        Me.btnHelp_181_5_7_1.TabStop = False
        '
        'chk181_5_7_1
        '
        Me.chk181_5_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_1.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_1.Name = "chk181_5_7_1"
        Me.chk181_5_7_1.Size = New System.Drawing.Size(119, 20)
        Me.chk181_5_7_1.TabIndex = 13
        Me.chk181_5_7_1.Text = " пункт 5.7.1"
        '
        'gb181_2_20
        '
        Me.gb181_2_20.Controls.Add(Me.btnHelp_181_2_20)
        Me.gb181_2_20.Controls.Add(Me.chk181_2_20)
        Me.gb181_2_20.Enabled = False
        Me.gb181_2_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_2_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_2_20.Location = New System.Drawing.Point(10, 52)
        Me.gb181_2_20.Name = "gb181_2_20"
        Me.gb181_2_20.Size = New System.Drawing.Size(167, 40)
        Me.gb181_2_20.TabIndex = 40
        Me.gb181_2_20.TabStop = False
        '
        'btnHelp_181_2_20
        '
        Me.btnHelp_181_2_20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_20.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_20.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_2_20.Name = "btnHelp_181_2_20"
        Me.btnHelp_181_2_20.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_20.TabIndex = 21
        Me.btnHelp_181_2_20.TabStop = False
        '
        'chk181_2_20
        '
        Me.chk181_2_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_20.Location = New System.Drawing.Point(8, 13)
        Me.chk181_2_20.Name = "chk181_2_20"
        Me.chk181_2_20.Size = New System.Drawing.Size(119, 20)
        Me.chk181_2_20.TabIndex = 13
        Me.chk181_2_20.Text = " пункт 2.20"
        '
        'gb181_2_1
        '
        Me.gb181_2_1.Controls.Add(Me.btnHelp_181_2_1)
        Me.gb181_2_1.Controls.Add(Me.chk181_2_1)
        Me.gb181_2_1.Enabled = False
        Me.gb181_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_2_1.Location = New System.Drawing.Point(10, 13)
        Me.gb181_2_1.Name = "gb181_2_1"
        Me.gb181_2_1.Size = New System.Drawing.Size(167, 40)
        Me.gb181_2_1.TabIndex = 39
        Me.gb181_2_1.TabStop = False
        '
        'btnHelp_181_2_1
        '
        Me.btnHelp_181_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_2_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_2_1.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_2_1.Name = "btnHelp_181_2_1"
        Me.btnHelp_181_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_2_1.TabIndex = 21
        Me.btnHelp_181_2_1.TabStop = False
        '
        'chk181_2_1
        '
        Me.chk181_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_2_1.Location = New System.Drawing.Point(8, 13)
        Me.chk181_2_1.Name = "chk181_2_1"
        Me.chk181_2_1.Size = New System.Drawing.Size(119, 20)
        Me.chk181_2_1.TabIndex = 13
        Me.chk181_2_1.Text = " пункт 2.1"
        '
        'gb181_10_4
        '
        Me.gb181_10_4.Controls.Add(Me.btnHelp_181_10_4)
        Me.gb181_10_4.Controls.Add(Me.chk181_10_4)
        Me.gb181_10_4.Enabled = False
        Me.gb181_10_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_10_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_10_4.Location = New System.Drawing.Point(10, 371)
        Me.gb181_10_4.Name = "gb181_10_4"
        Me.gb181_10_4.Size = New System.Drawing.Size(167, 40)
        Me.gb181_10_4.TabIndex = 28
        Me.gb181_10_4.TabStop = False
        '
        'btnHelp_181_10_4
        '
        Me.btnHelp_181_10_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_4.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_10_4.Name = "btnHelp_181_10_4"
        Me.btnHelp_181_10_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_4.TabIndex = 21
        Me.btnHelp_181_10_4.TabStop = False
        '
        'chk181_10_4
        '
        Me.chk181_10_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_4.Location = New System.Drawing.Point(8, 13)
        Me.chk181_10_4.Name = "chk181_10_4"
        Me.chk181_10_4.Size = New System.Drawing.Size(107, 20)
        Me.chk181_10_4.TabIndex = 13
        Me.chk181_10_4.Text = " пункт 10.4"
        '
        'gb181_5_7_3
        '
        Me.gb181_5_7_3.Controls.Add(Me.btnHelp_181_5_7_3)
        Me.gb181_5_7_3.Controls.Add(Me.chk181_5_7_3)
        Me.gb181_5_7_3.Enabled = False
        Me.gb181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_3.Location = New System.Drawing.Point(10, 291)
        Me.gb181_5_7_3.Name = "gb181_5_7_3"
        Me.gb181_5_7_3.Size = New System.Drawing.Size(167, 40)
        Me.gb181_5_7_3.TabIndex = 0
        Me.gb181_5_7_3.TabStop = False
        '
        'btnHelp_181_5_7_3
        '
        Me.btnHelp_181_5_7_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_3.Location = New System.Drawing.Point(133, 13)
        Me.btnHelp_181_5_7_3.Name = "btnHelp_181_5_7_3"
        Me.btnHelp_181_5_7_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_3.TabIndex = 21
        Me.btnHelp_181_5_7_3.TabStop = False
        '
        'chk181_5_7_3
        '
        Me.chk181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_3.Location = New System.Drawing.Point(8, 17)
        Me.chk181_5_7_3.Name = "chk181_5_7_3"
        Me.chk181_5_7_3.Size = New System.Drawing.Size(119, 18)
        Me.chk181_5_7_3.TabIndex = 0
        Me.chk181_5_7_3.Text = " пункт 5.7.3"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gb79_2)
        Me.GroupBox3.Controls.Add(Me.gb79_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(15, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(279, 105)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Указы Президента РФ"
        '
        'gb79_2
        '
        Me.gb79_2.Controls.Add(Me.btnHelp_79_2)
        Me.gb79_2.Controls.Add(Me.chk79_2)
        Me.gb79_2.Enabled = False
        Me.gb79_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb79_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb79_2.Location = New System.Drawing.Point(10, 52)
        Me.gb79_2.Name = "gb79_2"
        Me.gb79_2.Size = New System.Drawing.Size(263, 40)
        Me.gb79_2.TabIndex = 40
        Me.gb79_2.TabStop = False
        '
        'btnHelp_79_2
        '
        Me.btnHelp_79_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_79_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_79_2.Location = New System.Drawing.Point(228, 13)
        Me.btnHelp_79_2.Name = "btnHelp_79_2"
        Me.btnHelp_79_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_79_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_79_2.TabIndex = 21
        Me.btnHelp_79_2.TabStop = False
        '
        'chk79_2
        '
        Me.chk79_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk79_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk79_2.Location = New System.Drawing.Point(8, 13)
        Me.chk79_2.Name = "chk79_2"
        Me.chk79_2.Size = New System.Drawing.Size(181, 20)
        Me.chk79_2.TabIndex = 13
        Me.chk79_2.Text = "№ 79 пункт 2"
        '
        'gb79_1
        '
        Me.gb79_1.Controls.Add(Me.btnHelp_79_1)
        Me.gb79_1.Controls.Add(Me.chk79_1)
        Me.gb79_1.Enabled = False
        Me.gb79_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb79_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb79_1.Location = New System.Drawing.Point(10, 13)
        Me.gb79_1.Name = "gb79_1"
        Me.gb79_1.Size = New System.Drawing.Size(263, 40)
        Me.gb79_1.TabIndex = 39
        Me.gb79_1.TabStop = False
        '
        'btnHelp_79_1
        '
        Me.btnHelp_79_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_79_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_79_1.Location = New System.Drawing.Point(228, 13)
        Me.btnHelp_79_1.Name = "btnHelp_79_1"
        Me.btnHelp_79_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_79_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_79_1.TabIndex = 21
        Me.btnHelp_79_1.TabStop = False
        '
        'chk79_1
        '
        Me.chk79_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk79_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk79_1.Location = New System.Drawing.Point(8, 13)
        Me.chk79_1.Name = "chk79_1"
        Me.chk79_1.Size = New System.Drawing.Size(168, 20)
        Me.chk79_1.TabIndex = 13
        Me.chk79_1.Text = "№ 79 пункт 1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gb1681_1_B)
        Me.GroupBox4.Controls.Add(Me.gb2433_4_A)
        Me.GroupBox4.Controls.Add(Me.gb2433_3_V)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(15, 148)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(279, 148)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Постановления Правительства РФ"
        '
        'gb1681_1_B
        '
        Me.gb1681_1_B.Controls.Add(Me.btnHelp_1681_1_B)
        Me.gb1681_1_B.Controls.Add(Me.chk1681_1_B)
        Me.gb1681_1_B.Enabled = False
        Me.gb1681_1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb1681_1_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb1681_1_B.Location = New System.Drawing.Point(10, 92)
        Me.gb1681_1_B.Name = "gb1681_1_B"
        Me.gb1681_1_B.Size = New System.Drawing.Size(263, 40)
        Me.gb1681_1_B.TabIndex = 41
        Me.gb1681_1_B.TabStop = False
        '
        'btnHelp_1681_1_B
        '
        Me.btnHelp_1681_1_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_1681_1_B.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_1681_1_B.Location = New System.Drawing.Point(228, 13)
        Me.btnHelp_1681_1_B.Name = "btnHelp_1681_1_B"
        Me.btnHelp_1681_1_B.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_1681_1_B.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_1681_1_B.TabIndex = 21
        Me.btnHelp_1681_1_B.TabStop = False
        '
        'chk1681_1_B
        '
        Me.chk1681_1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk1681_1_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk1681_1_B.Location = New System.Drawing.Point(8, 13)
        Me.chk1681_1_B.Name = "chk1681_1_B"
        Me.chk1681_1_B.Size = New System.Drawing.Size(214, 20)
        Me.chk1681_1_B.TabIndex = 13
        Me.chk1681_1_B.Text = "N 1681 подпункт ""б"" пункта 1"
        '
        'gb2433_4_A
        '
        Me.gb2433_4_A.Controls.Add(Me.btnHelp_2433_4_A)
        Me.gb2433_4_A.Controls.Add(Me.chk2433_4_A)
        Me.gb2433_4_A.Enabled = False
        Me.gb2433_4_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb2433_4_A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb2433_4_A.Location = New System.Drawing.Point(10, 52)
        Me.gb2433_4_A.Name = "gb2433_4_A"
        Me.gb2433_4_A.Size = New System.Drawing.Size(263, 40)
        Me.gb2433_4_A.TabIndex = 40
        Me.gb2433_4_A.TabStop = False
        '
        'btnHelp_2433_4_A
        '
        Me.btnHelp_2433_4_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_2433_4_A.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_2433_4_A.Location = New System.Drawing.Point(228, 13)
        Me.btnHelp_2433_4_A.Name = "btnHelp_2433_4_A"
        Me.btnHelp_2433_4_A.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_2433_4_A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_2433_4_A.TabIndex = 21
        Me.btnHelp_2433_4_A.TabStop = False
        '
        'chk2433_4_A
        '
        Me.chk2433_4_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk2433_4_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk2433_4_A.Location = New System.Drawing.Point(8, 13)
        Me.chk2433_4_A.Name = "chk2433_4_A"
        Me.chk2433_4_A.Size = New System.Drawing.Size(214, 20)
        Me.chk2433_4_A.TabIndex = 13
        Me.chk2433_4_A.Text = "N 2433 подпункт ""а"" пункта 4"
        '
        'gb2433_3_V
        '
        Me.gb2433_3_V.Controls.Add(Me.btnHelp_2433_3_V)
        Me.gb2433_3_V.Controls.Add(Me.chk2433_3_V)
        Me.gb2433_3_V.Enabled = False
        Me.gb2433_3_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb2433_3_V.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb2433_3_V.Location = New System.Drawing.Point(10, 13)
        Me.gb2433_3_V.Name = "gb2433_3_V"
        Me.gb2433_3_V.Size = New System.Drawing.Size(263, 40)
        Me.gb2433_3_V.TabIndex = 39
        Me.gb2433_3_V.TabStop = False
        '
        'btnHelp_2433_3_V
        '
        Me.btnHelp_2433_3_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_2433_3_V.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_2433_3_V.Location = New System.Drawing.Point(228, 13)
        Me.btnHelp_2433_3_V.Name = "btnHelp_2433_3_V"
        Me.btnHelp_2433_3_V.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_2433_3_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_2433_3_V.TabIndex = 21
        Me.btnHelp_2433_3_V.TabStop = False
        '
        'chk2433_3_V
        '
        Me.chk2433_3_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk2433_3_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk2433_3_V.Location = New System.Drawing.Point(8, 13)
        Me.chk2433_3_V.Name = "chk2433_3_V"
        Me.chk2433_3_V.Size = New System.Drawing.Size(208, 20)
        Me.chk2433_3_V.TabIndex = 13
        Me.chk2433_3_V.Text = "N 2433 подпункт ""в"" пункта 3"
        '
        'FrmListViolations_SVO_OPLATA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 678)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnNotInclude)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.btnInclude)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmListViolations_SVO_OPLATA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Нормы нормативных правовых актов, по которым выявлены нарушения"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb138_3_11.ResumeLayout(False)
        Me.gb138_3_11.PerformLayout()
        CType(Me.btnHelp_138_3_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_2_6.ResumeLayout(False)
        Me.gb138_2_6.PerformLayout()
        CType(Me.btnHelp_138_2_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_16_3.ResumeLayout(False)
        Me.gb138_16_3.PerformLayout()
        CType(Me.btnHelp_138_16_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_12_6.ResumeLayout(False)
        Me.gb138_12_6.PerformLayout()
        CType(Me.btnHelp_138_12_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_12_5.ResumeLayout(False)
        Me.gb138_12_5.PerformLayout()
        CType(Me.btnHelp_138_12_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_11_10.ResumeLayout(False)
        Me.gb138_11_10.PerformLayout()
        CType(Me.btnHelp_138_11_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_6_5_3.ResumeLayout(False)
        Me.gb138_6_5_3.PerformLayout()
        CType(Me.btnHelp_138_6_5_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_6_5_2.ResumeLayout(False)
        Me.gb138_6_5_2.PerformLayout()
        CType(Me.btnHelp_138_6_5_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_6_5_1.ResumeLayout(False)
        Me.gb138_6_5_1.PerformLayout()
        CType(Me.btnHelp_138_6_5_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_3_8.ResumeLayout(False)
        Me.gb138_3_8.PerformLayout()
        CType(Me.btnHelp_138_3_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_2_9.ResumeLayout(False)
        Me.gb138_2_9.PerformLayout()
        CType(Me.btnHelp_138_2_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_2_5.ResumeLayout(False)
        Me.gb138_2_5.PerformLayout()
        CType(Me.btnHelp_138_2_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_2_3.ResumeLayout(False)
        Me.gb138_2_3.PerformLayout()
        CType(Me.btnHelp_138_2_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_3_15.ResumeLayout(False)
        Me.gb138_3_15.PerformLayout()
        CType(Me.btnHelp_138_3_15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb138_3_10.ResumeLayout(False)
        Me.gb138_3_10.PerformLayout()
        CType(Me.btnHelp_138_3_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gb181_2_24.ResumeLayout(False)
        Me.gb181_2_24.PerformLayout()
        CType(Me.btnHelp_181_2_24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_2_23.ResumeLayout(False)
        Me.gb181_2_23.PerformLayout()
        CType(Me.btnHelp_181_2_23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_5_7_4.ResumeLayout(False)
        Me.gb181_5_7_4.PerformLayout()
        CType(Me.btnHelp_181_5_7_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_2_22.ResumeLayout(False)
        Me.gb181_2_22.PerformLayout()
        CType(Me.btnHelp_181_2_22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.gb181_14_2.ResumeLayout(False)
        Me.gb181_14_2.PerformLayout()
        CType(Me.btnHelp_181_14_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_10_13.ResumeLayout(False)
        Me.gb181_10_13.PerformLayout()
        CType(Me.btnHelp_181_10_13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_10_11.ResumeLayout(False)
        Me.gb181_10_11.PerformLayout()
        CType(Me.btnHelp_181_10_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_10_5.ResumeLayout(False)
        Me.gb181_10_5.PerformLayout()
        CType(Me.btnHelp_181_10_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_5_7_2.ResumeLayout(False)
        Me.gb181_5_7_2.PerformLayout()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_5_7_1.ResumeLayout(False)
        Me.gb181_5_7_1.PerformLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_2_20.ResumeLayout(False)
        Me.gb181_2_20.PerformLayout()
        CType(Me.btnHelp_181_2_20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_2_1.ResumeLayout(False)
        Me.gb181_2_1.PerformLayout()
        CType(Me.btnHelp_181_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_10_4.ResumeLayout(False)
        Me.gb181_10_4.PerformLayout()
        CType(Me.btnHelp_181_10_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb181_5_7_3.ResumeLayout(False)
        Me.gb181_5_7_3.PerformLayout()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.gb79_2.ResumeLayout(False)
        Me.gb79_2.PerformLayout()
        CType(Me.btnHelp_79_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb79_1.ResumeLayout(False)
        Me.gb79_1.PerformLayout()
        CType(Me.btnHelp_79_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.gb1681_1_B.ResumeLayout(False)
        Me.gb1681_1_B.PerformLayout()
        CType(Me.btnHelp_1681_1_B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb2433_4_A.ResumeLayout(False)
        Me.gb2433_4_A.PerformLayout()
        CType(Me.btnHelp_2433_4_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb2433_3_V.ResumeLayout(False)
        Me.gb2433_3_V.PerformLayout()
        CType(Me.btnHelp_2433_3_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
