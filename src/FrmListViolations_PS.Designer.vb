<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListViolations_PS
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListViolations_PS))
        Me.btnInclude = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gb138_8_8 = New System.Windows.Forms.GroupBox()
        Me.chk138_8_8 = New System.Windows.Forms.CheckBox()
        Me.gb138_8_4 = New System.Windows.Forms.GroupBox()
        Me.chk138_8_4 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_12_4 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_12_4 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_12_1 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_12_1 = New System.Windows.Forms.CheckBox()
        Me.gb138_14_2 = New System.Windows.Forms.GroupBox()
        Me.chk138_14_2 = New System.Windows.Forms.CheckBox()
        Me.btnNotInclude = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gb181_5_7_2 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_2 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_1 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_1 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_3 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_3 = New System.Windows.Forms.CheckBox()
        Me.gb181_10_2_5 = New System.Windows.Forms.GroupBox()
        Me.chk181_10_2_5 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_7 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_7 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_8 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_8 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_6 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_6 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_5 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_5 = New System.Windows.Forms.CheckBox()
        Me.gb181_7_9 = New System.Windows.Forms.GroupBox()
        Me.chk181_7_9 = New System.Windows.Forms.CheckBox()
        Me.gb181_7_8 = New System.Windows.Forms.GroupBox()
        Me.chk181_7_8 = New System.Windows.Forms.CheckBox()
        Me.gb181_7_4 = New System.Windows.Forms.GroupBox()
        Me.chk181_7_4 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_10 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_10 = New System.Windows.Forms.CheckBox()
        Me.gb181_12_1 = New System.Windows.Forms.GroupBox()
        Me.chk181_12_1 = New System.Windows.Forms.CheckBox()
        Me.lbAtten = New System.Windows.Forms.Label()
        Me.btnHelp_181_5_7_1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_2 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_3 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_5 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_6 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_8 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_10 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_7_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_7_8 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_7_9 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_10_2_5 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_12_1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_12_1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_12_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_8_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_8_8 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_14_2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.gb138_8_8.SuspendLayout()
        Me.gb138_8_4.SuspendLayout()
        Me.gb138_6_12_4.SuspendLayout()
        Me.gb138_6_12_1.SuspendLayout()
        Me.gb138_14_2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb181_5_7_2.SuspendLayout()
        Me.gb181_5_7_1.SuspendLayout()
        Me.gb181_5_7_3.SuspendLayout()
        Me.gb181_10_2_5.SuspendLayout()
        Me.gb181_5_7_7.SuspendLayout()
        Me.gb181_5_7_8.SuspendLayout()
        Me.gb181_5_7_6.SuspendLayout()
        Me.gb181_5_7_5.SuspendLayout()
        Me.gb181_7_9.SuspendLayout()
        Me.gb181_7_8.SuspendLayout()
        Me.gb181_7_4.SuspendLayout()
        Me.gb181_5_10.SuspendLayout()
        Me.gb181_12_1.SuspendLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_7_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_7_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_10_2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_12_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_8_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_8_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInclude
        '
        Me.btnInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInclude.Location = New System.Drawing.Point(12, 599)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New System.Drawing.Size(196, 23)
        Me.btnInclude.TabIndex = 30
        Me.btnInclude.Text = "Включить в список нарушений"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(591, 599)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(93, 23)
        Me.BtnCancel.TabIndex = 32
        Me.BtnCancel.Text = "Отмена"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gb138_8_8)
        Me.GroupBox1.Controls.Add(Me.gb138_8_4)
        Me.GroupBox1.Controls.Add(Me.gb138_6_12_4)
        Me.GroupBox1.Controls.Add(Me.gb138_6_12_1)
        Me.GroupBox1.Controls.Add(Me.gb138_14_2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(349, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 221)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Инструкция Банка России № 138-И от 04.06.2012 "
        '
        'gb138_8_8
        '
        Me.gb138_8_8.Controls.Add(Me.btnHelp_138_8_8)
        Me.gb138_8_8.Controls.Add(Me.chk138_8_8)
        Me.gb138_8_8.Enabled = False
        Me.gb138_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_8_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_8_8.Location = New System.Drawing.Point(8, 132)
        Me.gb138_8_8.Name = "gb138_8_8"
        Me.gb138_8_8.Size = New System.Drawing.Size(310, 40)
        Me.gb138_8_8.TabIndex = 42
        Me.gb138_8_8.TabStop = False
        '
        'chk138_8_8
        '
        Me.chk138_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_8_8.Location = New System.Drawing.Point(8, 13)
        Me.chk138_8_8.Name = "chk138_8_8"
        Me.chk138_8_8.Size = New System.Drawing.Size(236, 20)
        Me.chk138_8_8.TabIndex = 13
        Me.chk138_8_8.Text = " пункт 8.8"
        '
        'gb138_8_4
        '
        Me.gb138_8_4.Controls.Add(Me.btnHelp_138_8_4)
        Me.gb138_8_4.Controls.Add(Me.chk138_8_4)
        Me.gb138_8_4.Enabled = False
        Me.gb138_8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_8_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_8_4.Location = New System.Drawing.Point(8, 92)
        Me.gb138_8_4.Name = "gb138_8_4"
        Me.gb138_8_4.Size = New System.Drawing.Size(310, 40)
        Me.gb138_8_4.TabIndex = 41
        Me.gb138_8_4.TabStop = False
        '
        'chk138_8_4
        '
        Me.chk138_8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_8_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_8_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_8_4.Name = "chk138_8_4"
        Me.chk138_8_4.Size = New System.Drawing.Size(236, 20)
        Me.chk138_8_4.TabIndex = 13
        Me.chk138_8_4.Text = " пункт 8.4"
        '
        'gb138_6_12_4
        '
        Me.gb138_6_12_4.Controls.Add(Me.btnHelp_138_6_12_4)
        Me.gb138_6_12_4.Controls.Add(Me.chk138_6_12_4)
        Me.gb138_6_12_4.Enabled = False
        Me.gb138_6_12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_12_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_6_12_4.Location = New System.Drawing.Point(8, 52)
        Me.gb138_6_12_4.Name = "gb138_6_12_4"
        Me.gb138_6_12_4.Size = New System.Drawing.Size(310, 40)
        Me.gb138_6_12_4.TabIndex = 40
        Me.gb138_6_12_4.TabStop = False
        '
        'chk138_6_12_4
        '
        Me.chk138_6_12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_12_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_12_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_12_4.Name = "chk138_6_12_4"
        Me.chk138_6_12_4.Size = New System.Drawing.Size(236, 20)
        Me.chk138_6_12_4.TabIndex = 13
        Me.chk138_6_12_4.Text = " пункт 6.12.4"
        '
        'gb138_6_12_1
        '
        Me.gb138_6_12_1.Controls.Add(Me.btnHelp_138_6_12_1)
        Me.gb138_6_12_1.Controls.Add(Me.chk138_6_12_1)
        Me.gb138_6_12_1.Enabled = False
        Me.gb138_6_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_12_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_6_12_1.Location = New System.Drawing.Point(8, 13)
        Me.gb138_6_12_1.Name = "gb138_6_12_1"
        Me.gb138_6_12_1.Size = New System.Drawing.Size(310, 40)
        Me.gb138_6_12_1.TabIndex = 39
        Me.gb138_6_12_1.TabStop = False
        '
        'chk138_6_12_1
        '
        Me.chk138_6_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_12_1.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_12_1.Name = "chk138_6_12_1"
        Me.chk138_6_12_1.Size = New System.Drawing.Size(236, 20)
        Me.chk138_6_12_1.TabIndex = 13
        Me.chk138_6_12_1.Text = " пункт 6.12.1"
        '
        'gb138_14_2
        '
        Me.gb138_14_2.Controls.Add(Me.btnHelp_138_14_2)
        Me.gb138_14_2.Controls.Add(Me.chk138_14_2)
        Me.gb138_14_2.Enabled = False
        Me.gb138_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_14_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb138_14_2.Location = New System.Drawing.Point(8, 171)
        Me.gb138_14_2.Name = "gb138_14_2"
        Me.gb138_14_2.Size = New System.Drawing.Size(310, 40)
        Me.gb138_14_2.TabIndex = 0
        Me.gb138_14_2.TabStop = False
        '
        'chk138_14_2
        '
        Me.chk138_14_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_14_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_14_2.Location = New System.Drawing.Point(8, 17)
        Me.chk138_14_2.Name = "chk138_14_2"
        Me.chk138_14_2.Size = New System.Drawing.Size(228, 18)
        Me.chk138_14_2.TabIndex = 0
        Me.chk138_14_2.Text = "пункт 14.2"
        '
        'btnNotInclude
        '
        Me.btnNotInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNotInclude.Location = New System.Drawing.Point(224, 599)
        Me.btnNotInclude.Name = "btnNotInclude"
        Me.btnNotInclude.Size = New System.Drawing.Size(212, 23)
        Me.btnNotInclude.TabIndex = 31
        Me.btnNotInclude.Text = "Не включать в список нарушений"
        '
        'Panel1
        '
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 557)
        Me.Panel1.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_2)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_1)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_3)
        Me.GroupBox2.Controls.Add(Me.gb181_10_2_5)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_7)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_8)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_6)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_5)
        Me.GroupBox2.Controls.Add(Me.gb181_7_9)
        Me.GroupBox2.Controls.Add(Me.gb181_7_8)
        Me.GroupBox2.Controls.Add(Me.gb181_7_4)
        Me.GroupBox2.Controls.Add(Me.gb181_5_10)
        Me.GroupBox2.Controls.Add(Me.gb181_12_1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(326, 549)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Инструкция Банка России № 181-И от 16.08.2017"
        '
        'gb181_5_7_2
        '
        Me.gb181_5_7_2.Controls.Add(Me.btnHelp_181_5_7_2)
        Me.gb181_5_7_2.Controls.Add(Me.chk181_5_7_2)
        Me.gb181_5_7_2.Enabled = False
        Me.gb181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_2.Location = New System.Drawing.Point(8, 53)
        Me.gb181_5_7_2.Name = "gb181_5_7_2"
        Me.gb181_5_7_2.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_2.TabIndex = 59
        Me.gb181_5_7_2.TabStop = False
        '
        'chk181_5_7_2
        '
        Me.chk181_5_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_2.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_2.Name = "chk181_5_7_2"
        Me.chk181_5_7_2.Size = New System.Drawing.Size(159, 20)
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
        Me.gb181_5_7_1.Location = New System.Drawing.Point(8, 13)
        Me.gb181_5_7_1.Name = "gb181_5_7_1"
        Me.gb181_5_7_1.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_1.TabIndex = 58
        Me.gb181_5_7_1.TabStop = False
        '
        'chk181_5_7_1
        '
        Me.chk181_5_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_1.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_1.Name = "chk181_5_7_1"
        Me.chk181_5_7_1.Size = New System.Drawing.Size(159, 20)
        Me.chk181_5_7_1.TabIndex = 13
        Me.chk181_5_7_1.Text = " пункт 5.7.1"
        '
        'gb181_5_7_3
        '
        Me.gb181_5_7_3.Controls.Add(Me.btnHelp_181_5_7_3)
        Me.gb181_5_7_3.Controls.Add(Me.chk181_5_7_3)
        Me.gb181_5_7_3.Enabled = False
        Me.gb181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_3.Location = New System.Drawing.Point(8, 92)
        Me.gb181_5_7_3.Name = "gb181_5_7_3"
        Me.gb181_5_7_3.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_3.TabIndex = 57
        Me.gb181_5_7_3.TabStop = False
        '
        'chk181_5_7_3
        '
        Me.chk181_5_7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_3.Location = New System.Drawing.Point(8, 17)
        Me.chk181_5_7_3.Name = "chk181_5_7_3"
        Me.chk181_5_7_3.Size = New System.Drawing.Size(130, 18)
        Me.chk181_5_7_3.TabIndex = 0
        Me.chk181_5_7_3.Text = " пункт 5.7.3"
        '
        'gb181_10_2_5
        '
        Me.gb181_10_2_5.Controls.Add(Me.btnHelp_181_10_2_5)
        Me.gb181_10_2_5.Controls.Add(Me.chk181_10_2_5)
        Me.gb181_10_2_5.Enabled = False
        Me.gb181_10_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_10_2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_10_2_5.Location = New System.Drawing.Point(8, 451)
        Me.gb181_10_2_5.Name = "gb181_10_2_5"
        Me.gb181_10_2_5.Size = New System.Drawing.Size(310, 40)
        Me.gb181_10_2_5.TabIndex = 56
        Me.gb181_10_2_5.TabStop = False
        '
        'chk181_10_2_5
        '
        Me.chk181_10_2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_10_2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_10_2_5.Location = New System.Drawing.Point(8, 17)
        Me.chk181_10_2_5.Name = "chk181_10_2_5"
        Me.chk181_10_2_5.Size = New System.Drawing.Size(228, 18)
        Me.chk181_10_2_5.TabIndex = 0
        Me.chk181_10_2_5.Text = "пункт 10.2 абзац 5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'gb181_5_7_7
        '
        Me.gb181_5_7_7.Controls.Add(Me.btnHelp_181_5_7_7)
        Me.gb181_5_7_7.Controls.Add(Me.chk181_5_7_7)
        Me.gb181_5_7_7.Enabled = False
        Me.gb181_5_7_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_7.Location = New System.Drawing.Point(8, 211)
        Me.gb181_5_7_7.Name = "gb181_5_7_7"
        Me.gb181_5_7_7.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_7.TabIndex = 55
        Me.gb181_5_7_7.TabStop = False
        '
        'chk181_5_7_7
        '
        Me.chk181_5_7_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_7.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_7.Name = "chk181_5_7_7"
        Me.chk181_5_7_7.Size = New System.Drawing.Size(186, 20)
        Me.chk181_5_7_7.TabIndex = 13
        Me.chk181_5_7_7.Text = " пункт 5.7.7"
        '
        'gb181_5_7_8
        '
        Me.gb181_5_7_8.Controls.Add(Me.btnHelp_181_5_7_8)
        Me.gb181_5_7_8.Controls.Add(Me.chk181_5_7_8)
        Me.gb181_5_7_8.Enabled = False
        Me.gb181_5_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_8.Location = New System.Drawing.Point(8, 251)
        Me.gb181_5_7_8.Name = "gb181_5_7_8"
        Me.gb181_5_7_8.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_8.TabIndex = 54
        Me.gb181_5_7_8.TabStop = False
        '
        'chk181_5_7_8
        '
        Me.chk181_5_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_8.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_8.Name = "chk181_5_7_8"
        Me.chk181_5_7_8.Size = New System.Drawing.Size(159, 20)
        Me.chk181_5_7_8.TabIndex = 13
        Me.chk181_5_7_8.Text = " пункт 5.7.8"
        '
        'gb181_5_7_6
        '
        Me.gb181_5_7_6.Controls.Add(Me.btnHelp_181_5_7_6)
        Me.gb181_5_7_6.Controls.Add(Me.chk181_5_7_6)
        Me.gb181_5_7_6.Enabled = False
        Me.gb181_5_7_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_6.Location = New System.Drawing.Point(8, 171)
        Me.gb181_5_7_6.Name = "gb181_5_7_6"
        Me.gb181_5_7_6.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_6.TabIndex = 53
        Me.gb181_5_7_6.TabStop = False
        '
        'chk181_5_7_6
        '
        Me.chk181_5_7_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_6.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_6.Name = "chk181_5_7_6"
        Me.chk181_5_7_6.Size = New System.Drawing.Size(251, 20)
        Me.chk181_5_7_6.TabIndex = 13
        Me.chk181_5_7_6.Text = " пункт 5.7.6"
        '
        'gb181_5_7_5
        '
        Me.gb181_5_7_5.Controls.Add(Me.btnHelp_181_5_7_5)
        Me.gb181_5_7_5.Controls.Add(Me.chk181_5_7_5)
        Me.gb181_5_7_5.Enabled = False
        Me.gb181_5_7_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_7_5.Location = New System.Drawing.Point(8, 132)
        Me.gb181_5_7_5.Name = "gb181_5_7_5"
        Me.gb181_5_7_5.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_5.TabIndex = 52
        Me.gb181_5_7_5.TabStop = False
        '
        'chk181_5_7_5
        '
        Me.chk181_5_7_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_7_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_7_5.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_7_5.Name = "chk181_5_7_5"
        Me.chk181_5_7_5.Size = New System.Drawing.Size(251, 20)
        Me.chk181_5_7_5.TabIndex = 13
        Me.chk181_5_7_5.Text = " пункт 5.7.5"
        '
        'gb181_7_9
        '
        Me.gb181_7_9.Controls.Add(Me.btnHelp_181_7_9)
        Me.gb181_7_9.Controls.Add(Me.chk181_7_9)
        Me.gb181_7_9.Enabled = False
        Me.gb181_7_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_7_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_7_9.Location = New System.Drawing.Point(8, 411)
        Me.gb181_7_9.Name = "gb181_7_9"
        Me.gb181_7_9.Size = New System.Drawing.Size(310, 40)
        Me.gb181_7_9.TabIndex = 42
        Me.gb181_7_9.TabStop = False
        '
        'chk181_7_9
        '
        Me.chk181_7_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_7_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_7_9.Location = New System.Drawing.Point(8, 13)
        Me.chk181_7_9.Name = "chk181_7_9"
        Me.chk181_7_9.Size = New System.Drawing.Size(236, 20)
        Me.chk181_7_9.TabIndex = 13
        Me.chk181_7_9.Text = " пункт 7.9"
        '
        'gb181_7_8
        '
        Me.gb181_7_8.Controls.Add(Me.btnHelp_181_7_8)
        Me.gb181_7_8.Controls.Add(Me.chk181_7_8)
        Me.gb181_7_8.Enabled = False
        Me.gb181_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_7_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_7_8.Location = New System.Drawing.Point(8, 371)
        Me.gb181_7_8.Name = "gb181_7_8"
        Me.gb181_7_8.Size = New System.Drawing.Size(310, 40)
        Me.gb181_7_8.TabIndex = 41
        Me.gb181_7_8.TabStop = False
        '
        'chk181_7_8
        '
        Me.chk181_7_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_7_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_7_8.Location = New System.Drawing.Point(8, 13)
        Me.chk181_7_8.Name = "chk181_7_8"
        Me.chk181_7_8.Size = New System.Drawing.Size(236, 20)
        Me.chk181_7_8.TabIndex = 13
        Me.chk181_7_8.Text = " пункт 7.8"
        '
        'gb181_7_4
        '
        Me.gb181_7_4.Controls.Add(Me.btnHelp_181_7_4)
        Me.gb181_7_4.Controls.Add(Me.chk181_7_4)
        Me.gb181_7_4.Enabled = False
        Me.gb181_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_7_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_7_4.Location = New System.Drawing.Point(8, 331)
        Me.gb181_7_4.Name = "gb181_7_4"
        Me.gb181_7_4.Size = New System.Drawing.Size(310, 40)
        Me.gb181_7_4.TabIndex = 40
        Me.gb181_7_4.TabStop = False
        '
        'chk181_7_4
        '
        Me.chk181_7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_7_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_7_4.Location = New System.Drawing.Point(8, 13)
        Me.chk181_7_4.Name = "chk181_7_4"
        Me.chk181_7_4.Size = New System.Drawing.Size(236, 20)
        Me.chk181_7_4.TabIndex = 13
        Me.chk181_7_4.Text = " пункт 7.4"
        '
        'gb181_5_10
        '
        Me.gb181_5_10.Controls.Add(Me.btnHelp_181_5_10)
        Me.gb181_5_10.Controls.Add(Me.chk181_5_10)
        Me.gb181_5_10.Enabled = False
        Me.gb181_5_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_5_10.Location = New System.Drawing.Point(8, 290)
        Me.gb181_5_10.Name = "gb181_5_10"
        Me.gb181_5_10.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_10.TabIndex = 39
        Me.gb181_5_10.TabStop = False
        '
        'chk181_5_10
        '
        Me.chk181_5_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_5_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_5_10.Location = New System.Drawing.Point(8, 13)
        Me.chk181_5_10.Name = "chk181_5_10"
        Me.chk181_5_10.Size = New System.Drawing.Size(236, 20)
        Me.chk181_5_10.TabIndex = 13
        Me.chk181_5_10.Text = " пункт 5.10"
        '
        'gb181_12_1
        '
        Me.gb181_12_1.Controls.Add(Me.btnHelp_181_12_1)
        Me.gb181_12_1.Controls.Add(Me.chk181_12_1)
        Me.gb181_12_1.Enabled = False
        Me.gb181_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_12_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb181_12_1.Location = New System.Drawing.Point(8, 491)
        Me.gb181_12_1.Name = "gb181_12_1"
        Me.gb181_12_1.Size = New System.Drawing.Size(310, 40)
        Me.gb181_12_1.TabIndex = 0
        Me.gb181_12_1.TabStop = False
        '
        'chk181_12_1
        '
        Me.chk181_12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_12_1.Location = New System.Drawing.Point(8, 17)
        Me.chk181_12_1.Name = "chk181_12_1"
        Me.chk181_12_1.Size = New System.Drawing.Size(228, 18)
        Me.chk181_12_1.TabIndex = 0
        Me.chk181_12_1.Text = "пункт 12.1"
        '
        'lbAtten
        '
        Me.lbAtten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbAtten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbAtten.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbAtten.Location = New System.Drawing.Point(12, 564)
        Me.lbAtten.Name = "lbAtten"
        Me.lbAtten.Size = New System.Drawing.Size(556, 31)
        Me.lbAtten.TabIndex = 63
        Me.lbAtten.TabStop = True
        Me.lbAtten.Text = "(*) Информация о нарушении(ях) будет добавлена в процессе сохранения УК"
        Me.lbAtten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHelp_181_5_7_1
        '
        Me.btnHelp_181_5_7_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_1.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_1.Name = "btnHelp_181_5_7_1"
        Me.btnHelp_181_5_7_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_1.TabIndex = 19
        Me.btnHelp_181_5_7_1.TabStop = False
        '
        'btnHelp_181_5_7_2
        '
        Me.btnHelp_181_5_7_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_2.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_2.Name = "btnHelp_181_5_7_2"
        Me.btnHelp_181_5_7_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_2.TabIndex = 19
        Me.btnHelp_181_5_7_2.TabStop = False
        '
        'btnHelp_181_5_7_3
        '
        Me.btnHelp_181_5_7_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_3.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_3.Name = "btnHelp_181_5_7_3"
        Me.btnHelp_181_5_7_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_3.TabIndex = 19
        Me.btnHelp_181_5_7_3.TabStop = False
        '
        'btnHelp_181_5_7_5
        '
        Me.btnHelp_181_5_7_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_5.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_5.Name = "btnHelp_181_5_7_5"
        Me.btnHelp_181_5_7_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_5.TabIndex = 19
        Me.btnHelp_181_5_7_5.TabStop = False
        '
        'btnHelp_181_5_7_6
        '
        Me.btnHelp_181_5_7_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_6.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_6.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_6.Name = "btnHelp_181_5_7_6"
        Me.btnHelp_181_5_7_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_6.TabIndex = 19
        Me.btnHelp_181_5_7_6.TabStop = False
        '
        'btnHelp_181_5_7_7
        '
        Me.btnHelp_181_5_7_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_7.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_7.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_7.Name = "btnHelp_181_5_7_7"
        Me.btnHelp_181_5_7_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_7.TabIndex = 19
        Me.btnHelp_181_5_7_7.TabStop = False
        '
        'btnHelp_181_5_7_8
        '
        Me.btnHelp_181_5_7_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_8.Name = "btnHelp_181_5_7_8"
        Me.btnHelp_181_5_7_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_8.TabIndex = 19
        Me.btnHelp_181_5_7_8.TabStop = False
        '
        'btnHelp_181_5_10
        '
        Me.btnHelp_181_5_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_5_10.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_10.Name = "btnHelp_181_5_10"
        Me.btnHelp_181_5_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_10.TabIndex = 19
        Me.btnHelp_181_5_10.TabStop = False
        '
        'btnHelp_181_7_4
        '
        Me.btnHelp_181_7_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_7_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_7_4.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_7_4.Name = "btnHelp_181_7_4"
        Me.btnHelp_181_7_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_7_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_7_4.TabIndex = 19
        Me.btnHelp_181_7_4.TabStop = False
        '
        'btnHelp_181_7_8
        '
        Me.btnHelp_181_7_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_7_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_7_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_7_8.Name = "btnHelp_181_7_8"
        Me.btnHelp_181_7_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_7_8.TabIndex = 19
        Me.btnHelp_181_7_8.TabStop = False
        '
        'btnHelp_181_7_9
        '
        Me.btnHelp_181_7_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_7_9.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_7_9.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_7_9.Name = "btnHelp_181_7_9"
        Me.btnHelp_181_7_9.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_7_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_7_9.TabIndex = 19
        Me.btnHelp_181_7_9.TabStop = False
        '
        'btnHelp_181_10_2_5
        '
        Me.btnHelp_181_10_2_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_10_2_5.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_10_2_5.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_10_2_5.Name = "btnHelp_181_10_2_5"
        Me.btnHelp_181_10_2_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_10_2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_10_2_5.TabIndex = 19
        Me.btnHelp_181_10_2_5.TabStop = False
        '
        'btnHelp_181_12_1
        '
        Me.btnHelp_181_12_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_12_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_181_12_1.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_12_1.Name = "btnHelp_181_12_1"
        Me.btnHelp_181_12_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_12_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_12_1.TabIndex = 19
        Me.btnHelp_181_12_1.TabStop = False
        '
        'btnHelp_138_6_12_1
        '
        Me.btnHelp_138_6_12_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_12_1.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_12_1.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_12_1.Name = "btnHelp_138_6_12_1"
        Me.btnHelp_138_6_12_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_12_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_12_1.TabIndex = 19
        Me.btnHelp_138_6_12_1.TabStop = False
        '
        'btnHelp_138_6_12_4
        '
        Me.btnHelp_138_6_12_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_12_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_6_12_4.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_12_4.Name = "btnHelp_138_6_12_4"
        Me.btnHelp_138_6_12_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_12_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_12_4.TabIndex = 19
        Me.btnHelp_138_6_12_4.TabStop = False
        '
        'btnHelp_138_8_4
        '
        Me.btnHelp_138_8_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_8_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_8_4.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_8_4.Name = "btnHelp_138_8_4"
        Me.btnHelp_138_8_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_8_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_8_4.TabIndex = 19
        Me.btnHelp_138_8_4.TabStop = False
        '
        'btnHelp_138_8_8
        '
        Me.btnHelp_138_8_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_8_8.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_8_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_8_8.Name = "btnHelp_138_8_8"
        Me.btnHelp_138_8_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_8_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_8_8.TabIndex = 19
        Me.btnHelp_138_8_8.TabStop = False
        '
        'btnHelp_138_14_2
        '
        Me.btnHelp_138_14_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_14_2.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_138_14_2.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_14_2.Name = "btnHelp_138_14_2"
        Me.btnHelp_138_14_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_14_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_14_2.TabIndex = 19
        Me.btnHelp_138_14_2.TabStop = False
        '
        'FrmListViolations_PS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 627)
        Me.Controls.Add(Me.lbAtten)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNotInclude)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.btnInclude)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmListViolations_PS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Нормы нормативных правовых актов, по которым выявлены нарушения*"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb138_8_8.ResumeLayout(False)
        Me.gb138_8_8.PerformLayout()
        Me.gb138_8_4.ResumeLayout(False)
        Me.gb138_8_4.PerformLayout()
        Me.gb138_6_12_4.ResumeLayout(False)
        Me.gb138_6_12_4.PerformLayout()
        Me.gb138_6_12_1.ResumeLayout(False)
        Me.gb138_6_12_1.PerformLayout()
        Me.gb138_14_2.ResumeLayout(False)
        Me.gb138_14_2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gb181_5_7_2.ResumeLayout(False)
        Me.gb181_5_7_2.PerformLayout()
        Me.gb181_5_7_1.ResumeLayout(False)
        Me.gb181_5_7_1.PerformLayout()
        Me.gb181_5_7_3.ResumeLayout(False)
        Me.gb181_5_7_3.PerformLayout()
        Me.gb181_10_2_5.ResumeLayout(False)
        Me.gb181_10_2_5.PerformLayout()
        Me.gb181_5_7_7.ResumeLayout(False)
        Me.gb181_5_7_7.PerformLayout()
        Me.gb181_5_7_8.ResumeLayout(False)
        Me.gb181_5_7_8.PerformLayout()
        Me.gb181_5_7_6.ResumeLayout(False)
        Me.gb181_5_7_6.PerformLayout()
        Me.gb181_5_7_5.ResumeLayout(False)
        Me.gb181_5_7_5.PerformLayout()
        Me.gb181_7_9.ResumeLayout(False)
        Me.gb181_7_9.PerformLayout()
        Me.gb181_7_8.ResumeLayout(False)
        Me.gb181_7_8.PerformLayout()
        Me.gb181_7_4.ResumeLayout(False)
        Me.gb181_7_4.PerformLayout()
        Me.gb181_5_10.ResumeLayout(False)
        Me.gb181_5_10.PerformLayout()
        Me.gb181_12_1.ResumeLayout(False)
        Me.gb181_12_1.PerformLayout()
        CType(Me.btnHelp_181_5_7_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_7_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_7_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_7_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_10_2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_12_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_12_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_12_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_8_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_8_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_14_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_14_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gb138_14_2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInclude As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents gb138_6_12_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_12_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_12_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_12_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_8_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_8_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_8_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_8_8 As System.Windows.Forms.CheckBox
    Friend WithEvents lbAtten As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb181_7_9 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_7_9 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_7_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_7_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_7_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_7_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_10 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_10 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_12_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_12_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_7 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_7 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_6 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_6 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_10_2_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_10_2_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_2 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_3 As System.Windows.Forms.CheckBox
    Private WithEvents btnHelp_138_8_8 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_138_8_4 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_138_6_12_4 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_138_6_12_1 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_138_14_2 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_2 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_1 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_3 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_10_2_5 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_7 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_8 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_6 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_7_5 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_7_9 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_7_8 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_7_4 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_5_10 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_181_12_1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnNotInclude As System.Windows.Forms.Button
End Class
