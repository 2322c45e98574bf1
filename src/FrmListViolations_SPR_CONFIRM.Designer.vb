<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListViolations_SPR_CONFIRM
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListViolations_SPR_CONFIRM))
        Me.btnInclude = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gb138_9_1_2 = New System.Windows.Forms.GroupBox()
        Me.chk138_9_1_2 = New System.Windows.Forms.CheckBox()
        Me.gb138_9_8 = New System.Windows.Forms.GroupBox()
        Me.chk138_9_8 = New System.Windows.Forms.CheckBox()
        Me.gb138_9_7 = New System.Windows.Forms.GroupBox()
        Me.chk138_9_7 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_7 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_5_7 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_6 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_5_6 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_5 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_5_5 = New System.Windows.Forms.CheckBox()
        Me.gb138_6_5_4 = New System.Windows.Forms.GroupBox()
        Me.chk138_6_5_4 = New System.Windows.Forms.CheckBox()
        Me.gb138_9_2_2 = New System.Windows.Forms.GroupBox()
        Me.chk138_9_2_2 = New System.Windows.Forms.CheckBox()
        Me.gb138_9_2_1 = New System.Windows.Forms.GroupBox()
        Me.chk138_9_2_1 = New System.Windows.Forms.CheckBox()
        Me.btnNotInclude = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gb181_5_7_7 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_7 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_8 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_8 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_6 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_6 = New System.Windows.Forms.CheckBox()
        Me.gb181_5_7_5 = New System.Windows.Forms.GroupBox()
        Me.chk181_5_7_5 = New System.Windows.Forms.CheckBox()
        Me.gb181_8_7 = New System.Windows.Forms.GroupBox()
        Me.chk181_8_7 = New System.Windows.Forms.CheckBox()
        Me.gb181_8_2_1 = New System.Windows.Forms.GroupBox()
        Me.chk181_8_2_1 = New System.Windows.Forms.CheckBox()
        Me.gb181_8_8 = New System.Windows.Forms.GroupBox()
        Me.chk181_8_8 = New System.Windows.Forms.CheckBox()
        Me.gb181_8_2_2 = New System.Windows.Forms.GroupBox()
        Me.chk181_8_2_2 = New System.Windows.Forms.CheckBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btnHelp_181_5_7_5 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_6 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_5_7_8 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_8_2_1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_8_2_2 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_8_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_181_8_8 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_5_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_5_5 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_5_6 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_6_5_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_9_1_2 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_9_2_1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_9_2_2 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_9_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_138_9_8 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.gb138_9_1_2.SuspendLayout()
        Me.gb138_9_8.SuspendLayout()
        Me.gb138_9_7.SuspendLayout()
        Me.gb138_6_5_7.SuspendLayout()
        Me.gb138_6_5_6.SuspendLayout()
        Me.gb138_6_5_5.SuspendLayout()
        Me.gb138_6_5_4.SuspendLayout()
        Me.gb138_9_2_2.SuspendLayout()
        Me.gb138_9_2_1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb181_5_7_7.SuspendLayout()
        Me.gb181_5_7_8.SuspendLayout()
        Me.gb181_5_7_6.SuspendLayout()
        Me.gb181_5_7_5.SuspendLayout()
        Me.gb181_8_7.SuspendLayout()
        Me.gb181_8_2_1.SuspendLayout()
        Me.gb181_8_8.SuspendLayout()
        Me.gb181_8_2_2.SuspendLayout()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_8_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_8_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_8_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_181_8_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_5_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_5_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_5_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_6_5_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_9_1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_9_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_9_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_9_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_138_9_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInclude
        '
        Me.btnInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInclude.Location = New System.Drawing.Point(12, 403)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New System.Drawing.Size(196, 23)
        Me.btnInclude.TabIndex = 30
        Me.btnInclude.Text = "Включить в список нарушений"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(577, 403)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(93, 23)
        Me.BtnCancel.TabIndex = 32
        Me.BtnCancel.Text = "Отмена"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gb138_9_1_2)
        Me.GroupBox1.Controls.Add(Me.gb138_9_8)
        Me.GroupBox1.Controls.Add(Me.gb138_9_7)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_7)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_6)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_5)
        Me.GroupBox1.Controls.Add(Me.gb138_6_5_4)
        Me.GroupBox1.Controls.Add(Me.gb138_9_2_2)
        Me.GroupBox1.Controls.Add(Me.gb138_9_2_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(341, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 386)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Инструкция Банка России № 138-И от 04.06.2012 "
        '
        'gb138_9_1_2
        '
        Me.gb138_9_1_2.Controls.Add(Me.btnHelp_138_9_1_2)
        Me.gb138_9_1_2.Controls.Add(Me.chk138_9_1_2)
        Me.gb138_9_1_2.Enabled = False
        Me.gb138_9_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_9_1_2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_9_1_2.Location = New System.Drawing.Point(8, 173)
        Me.gb138_9_1_2.Name = "gb138_9_1_2"
        Me.gb138_9_1_2.Size = New System.Drawing.Size(306, 40)
        Me.gb138_9_1_2.TabIndex = 54
        Me.gb138_9_1_2.TabStop = False
        '
        'chk138_9_1_2
        '
        Me.chk138_9_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_1_2.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_1_2.Name = "chk138_9_1_2"
        Me.chk138_9_1_2.Size = New System.Drawing.Size(213, 20)
        Me.chk138_9_1_2.TabIndex = 13
        Me.chk138_9_1_2.Text = " пункт 9.1.2"
        '
        'gb138_9_8
        '
        Me.gb138_9_8.Controls.Add(Me.btnHelp_138_9_8)
        Me.gb138_9_8.Controls.Add(Me.chk138_9_8)
        Me.gb138_9_8.Enabled = False
        Me.gb138_9_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_9_8.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_9_8.Location = New System.Drawing.Point(8, 336)
        Me.gb138_9_8.Name = "gb138_9_8"
        Me.gb138_9_8.Size = New System.Drawing.Size(306, 40)
        Me.gb138_9_8.TabIndex = 45
        Me.gb138_9_8.TabStop = False
        '
        'chk138_9_8
        '
        Me.chk138_9_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_8.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_8.Name = "chk138_9_8"
        Me.chk138_9_8.Size = New System.Drawing.Size(213, 20)
        Me.chk138_9_8.TabIndex = 13
        Me.chk138_9_8.Text = " пункт 9.8"
        '
        'gb138_9_7
        '
        Me.gb138_9_7.Controls.Add(Me.btnHelp_138_9_7)
        Me.gb138_9_7.Controls.Add(Me.chk138_9_7)
        Me.gb138_9_7.Enabled = False
        Me.gb138_9_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_9_7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_9_7.Location = New System.Drawing.Point(8, 295)
        Me.gb138_9_7.Name = "gb138_9_7"
        Me.gb138_9_7.Size = New System.Drawing.Size(306, 40)
        Me.gb138_9_7.TabIndex = 43
        Me.gb138_9_7.TabStop = False
        '
        'chk138_9_7
        '
        Me.chk138_9_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_7.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_7.Name = "chk138_9_7"
        Me.chk138_9_7.Size = New System.Drawing.Size(213, 20)
        Me.chk138_9_7.TabIndex = 13
        Me.chk138_9_7.Text = " пункт 9.7"
        '
        'gb138_6_5_7
        '
        Me.gb138_6_5_7.Controls.Add(Me.btnHelp_138_6_5_7)
        Me.gb138_6_5_7.Controls.Add(Me.chk138_6_5_7)
        Me.gb138_6_5_7.Enabled = False
        Me.gb138_6_5_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_6_5_7.Location = New System.Drawing.Point(8, 131)
        Me.gb138_6_5_7.Name = "gb138_6_5_7"
        Me.gb138_6_5_7.Size = New System.Drawing.Size(306, 40)
        Me.gb138_6_5_7.TabIndex = 42
        Me.gb138_6_5_7.TabStop = False
        '
        'chk138_6_5_7
        '
        Me.chk138_6_5_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_7.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_7.Name = "chk138_6_5_7"
        Me.chk138_6_5_7.Size = New System.Drawing.Size(213, 20)
        Me.chk138_6_5_7.TabIndex = 13
        Me.chk138_6_5_7.Text = " пункт 6.5.7"
        '
        'gb138_6_5_6
        '
        Me.gb138_6_5_6.Controls.Add(Me.btnHelp_138_6_5_6)
        Me.gb138_6_5_6.Controls.Add(Me.chk138_6_5_6)
        Me.gb138_6_5_6.Enabled = False
        Me.gb138_6_5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_6.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_6_5_6.Location = New System.Drawing.Point(8, 91)
        Me.gb138_6_5_6.Name = "gb138_6_5_6"
        Me.gb138_6_5_6.Size = New System.Drawing.Size(306, 40)
        Me.gb138_6_5_6.TabIndex = 41
        Me.gb138_6_5_6.TabStop = False
        '
        'chk138_6_5_6
        '
        Me.chk138_6_5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_6.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_6.Name = "chk138_6_5_6"
        Me.chk138_6_5_6.Size = New System.Drawing.Size(213, 20)
        Me.chk138_6_5_6.TabIndex = 13
        Me.chk138_6_5_6.Text = " пункт 6.5.6"
        '
        'gb138_6_5_5
        '
        Me.gb138_6_5_5.Controls.Add(Me.btnHelp_138_6_5_5)
        Me.gb138_6_5_5.Controls.Add(Me.chk138_6_5_5)
        Me.gb138_6_5_5.Enabled = False
        Me.gb138_6_5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_6_5_5.Location = New System.Drawing.Point(8, 52)
        Me.gb138_6_5_5.Name = "gb138_6_5_5"
        Me.gb138_6_5_5.Size = New System.Drawing.Size(306, 40)
        Me.gb138_6_5_5.TabIndex = 40
        Me.gb138_6_5_5.TabStop = False
        '
        'chk138_6_5_5
        '
        Me.chk138_6_5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_5.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_5.Name = "chk138_6_5_5"
        Me.chk138_6_5_5.Size = New System.Drawing.Size(213, 20)
        Me.chk138_6_5_5.TabIndex = 13
        Me.chk138_6_5_5.Text = " пункт 6.5.5"
        '
        'gb138_6_5_4
        '
        Me.gb138_6_5_4.Controls.Add(Me.btnHelp_138_6_5_4)
        Me.gb138_6_5_4.Controls.Add(Me.chk138_6_5_4)
        Me.gb138_6_5_4.Enabled = False
        Me.gb138_6_5_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_6_5_4.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_6_5_4.Location = New System.Drawing.Point(8, 13)
        Me.gb138_6_5_4.Name = "gb138_6_5_4"
        Me.gb138_6_5_4.Size = New System.Drawing.Size(306, 40)
        Me.gb138_6_5_4.TabIndex = 39
        Me.gb138_6_5_4.TabStop = False
        '
        'chk138_6_5_4
        '
        Me.chk138_6_5_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_6_5_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_6_5_4.Location = New System.Drawing.Point(8, 13)
        Me.chk138_6_5_4.Name = "chk138_6_5_4"
        Me.chk138_6_5_4.Size = New System.Drawing.Size(213, 20)
        Me.chk138_6_5_4.TabIndex = 13
        Me.chk138_6_5_4.Text = " пункт 6.5.4"
        '
        'gb138_9_2_2
        '
        Me.gb138_9_2_2.Controls.Add(Me.btnHelp_138_9_2_2)
        Me.gb138_9_2_2.Controls.Add(Me.chk138_9_2_2)
        Me.gb138_9_2_2.Enabled = False
        Me.gb138_9_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_9_2_2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_9_2_2.Location = New System.Drawing.Point(8, 254)
        Me.gb138_9_2_2.Name = "gb138_9_2_2"
        Me.gb138_9_2_2.Size = New System.Drawing.Size(306, 40)
        Me.gb138_9_2_2.TabIndex = 28
        Me.gb138_9_2_2.TabStop = False
        '
        'chk138_9_2_2
        '
        Me.chk138_9_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_2_2.Location = New System.Drawing.Point(8, 13)
        Me.chk138_9_2_2.Name = "chk138_9_2_2"
        Me.chk138_9_2_2.Size = New System.Drawing.Size(213, 20)
        Me.chk138_9_2_2.TabIndex = 13
        Me.chk138_9_2_2.Text = " пункт 9.2.2"
        '
        'gb138_9_2_1
        '
        Me.gb138_9_2_1.Controls.Add(Me.btnHelp_138_9_2_1)
        Me.gb138_9_2_1.Controls.Add(Me.chk138_9_2_1)
        Me.gb138_9_2_1.Enabled = False
        Me.gb138_9_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb138_9_2_1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb138_9_2_1.Location = New System.Drawing.Point(8, 215)
        Me.gb138_9_2_1.Name = "gb138_9_2_1"
        Me.gb138_9_2_1.Size = New System.Drawing.Size(306, 40)
        Me.gb138_9_2_1.TabIndex = 0
        Me.gb138_9_2_1.TabStop = False
        '
        'chk138_9_2_1
        '
        Me.chk138_9_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk138_9_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk138_9_2_1.Location = New System.Drawing.Point(8, 17)
        Me.chk138_9_2_1.Name = "chk138_9_2_1"
        Me.chk138_9_2_1.Size = New System.Drawing.Size(205, 20)
        Me.chk138_9_2_1.TabIndex = 0
        Me.chk138_9_2_1.Text = " пункт 9.2.1"
        '
        'btnNotInclude
        '
        Me.btnNotInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNotInclude.Location = New System.Drawing.Point(224, 403)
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
        Me.Panel1.Size = New System.Drawing.Size(695, 389)
        Me.Panel1.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_7)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_8)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_6)
        Me.GroupBox2.Controls.Add(Me.gb181_5_7_5)
        Me.GroupBox2.Controls.Add(Me.gb181_8_7)
        Me.GroupBox2.Controls.Add(Me.gb181_8_2_1)
        Me.GroupBox2.Controls.Add(Me.gb181_8_8)
        Me.GroupBox2.Controls.Add(Me.gb181_8_2_2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(326, 386)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Инструкция Банка России № 181-И от 16.08.2017"
        '
        'gb181_5_7_7
        '
        Me.gb181_5_7_7.Controls.Add(Me.btnHelp_181_5_7_7)
        Me.gb181_5_7_7.Controls.Add(Me.chk181_5_7_7)
        Me.gb181_5_7_7.Enabled = False
        Me.gb181_5_7_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_5_7_7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_5_7_7.Location = New System.Drawing.Point(6, 92)
        Me.gb181_5_7_7.Name = "gb181_5_7_7"
        Me.gb181_5_7_7.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_7.TabIndex = 59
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
        Me.gb181_5_7_8.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_5_7_8.Location = New System.Drawing.Point(6, 132)
        Me.gb181_5_7_8.Name = "gb181_5_7_8"
        Me.gb181_5_7_8.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_8.TabIndex = 58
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
        Me.gb181_5_7_6.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_5_7_6.Location = New System.Drawing.Point(6, 52)
        Me.gb181_5_7_6.Name = "gb181_5_7_6"
        Me.gb181_5_7_6.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_6.TabIndex = 57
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
        Me.gb181_5_7_5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_5_7_5.Location = New System.Drawing.Point(6, 13)
        Me.gb181_5_7_5.Name = "gb181_5_7_5"
        Me.gb181_5_7_5.Size = New System.Drawing.Size(310, 40)
        Me.gb181_5_7_5.TabIndex = 56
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
        'gb181_8_7
        '
        Me.gb181_8_7.Controls.Add(Me.btnHelp_181_8_7)
        Me.gb181_8_7.Controls.Add(Me.chk181_8_7)
        Me.gb181_8_7.Enabled = False
        Me.gb181_8_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_8_7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_8_7.Location = New System.Drawing.Point(6, 252)
        Me.gb181_8_7.Name = "gb181_8_7"
        Me.gb181_8_7.Size = New System.Drawing.Size(310, 40)
        Me.gb181_8_7.TabIndex = 52
        Me.gb181_8_7.TabStop = False
        '
        'chk181_8_7
        '
        Me.chk181_8_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_8_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_8_7.Location = New System.Drawing.Point(8, 17)
        Me.chk181_8_7.Name = "chk181_8_7"
        Me.chk181_8_7.Size = New System.Drawing.Size(159, 18)
        Me.chk181_8_7.TabIndex = 0
        Me.chk181_8_7.Text = " пункт 8.7"
        '
        'gb181_8_2_1
        '
        Me.gb181_8_2_1.Controls.Add(Me.btnHelp_181_8_2_1)
        Me.gb181_8_2_1.Controls.Add(Me.chk181_8_2_1)
        Me.gb181_8_2_1.Enabled = False
        Me.gb181_8_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_8_2_1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_8_2_1.Location = New System.Drawing.Point(6, 173)
        Me.gb181_8_2_1.Name = "gb181_8_2_1"
        Me.gb181_8_2_1.Size = New System.Drawing.Size(310, 40)
        Me.gb181_8_2_1.TabIndex = 42
        Me.gb181_8_2_1.TabStop = False
        '
        'chk181_8_2_1
        '
        Me.chk181_8_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_8_2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_8_2_1.Location = New System.Drawing.Point(8, 13)
        Me.chk181_8_2_1.Name = "chk181_8_2_1"
        Me.chk181_8_2_1.Size = New System.Drawing.Size(159, 20)
        Me.chk181_8_2_1.TabIndex = 13
        Me.chk181_8_2_1.Text = " пункт 8.2.1"
        '
        'gb181_8_8
        '
        Me.gb181_8_8.Controls.Add(Me.btnHelp_181_8_8)
        Me.gb181_8_8.Controls.Add(Me.chk181_8_8)
        Me.gb181_8_8.Enabled = False
        Me.gb181_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_8_8.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_8_8.Location = New System.Drawing.Point(6, 292)
        Me.gb181_8_8.Name = "gb181_8_8"
        Me.gb181_8_8.Size = New System.Drawing.Size(310, 40)
        Me.gb181_8_8.TabIndex = 28
        Me.gb181_8_8.TabStop = False
        '
        'chk181_8_8
        '
        Me.chk181_8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_8_8.Location = New System.Drawing.Point(8, 13)
        Me.chk181_8_8.Name = "chk181_8_8"
        Me.chk181_8_8.Size = New System.Drawing.Size(159, 20)
        Me.chk181_8_8.TabIndex = 13
        Me.chk181_8_8.Text = " пункт 8.8"
        '
        'gb181_8_2_2
        '
        Me.gb181_8_2_2.Controls.Add(Me.btnHelp_181_8_2_2)
        Me.gb181_8_2_2.Controls.Add(Me.chk181_8_2_2)
        Me.gb181_8_2_2.Enabled = False
        Me.gb181_8_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb181_8_2_2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb181_8_2_2.Location = New System.Drawing.Point(6, 212)
        Me.gb181_8_2_2.Name = "gb181_8_2_2"
        Me.gb181_8_2_2.Size = New System.Drawing.Size(310, 40)
        Me.gb181_8_2_2.TabIndex = 0
        Me.gb181_8_2_2.TabStop = False
        '
        'chk181_8_2_2
        '
        Me.chk181_8_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk181_8_2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk181_8_2_2.Location = New System.Drawing.Point(8, 17)
        Me.chk181_8_2_2.Name = "chk181_8_2_2"
        Me.chk181_8_2_2.Size = New System.Drawing.Size(130, 18)
        Me.chk181_8_2_2.TabIndex = 0
        Me.chk181_8_2_2.Text = " пункт 8.2.2"
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button10.Location = New System.Drawing.Point(270, 12)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(26, 23)
        Me.Button10.TabIndex = 14
        Me.Button10.TabStop = False
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.Visible = False
        '
        'btnHelp_181_5_7_5
        '
        Me.btnHelp_181_5_7_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_5.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_5.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_5.Name = "btnHelp_181_5_7_5"
        Me.btnHelp_181_5_7_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_5.TabIndex = 20
        Me.btnHelp_181_5_7_5.TabStop = False
        '
        'btnHelp_181_5_7_6
        '
        Me.btnHelp_181_5_7_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_6.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_6.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_6.Name = "btnHelp_181_5_7_6"
        Me.btnHelp_181_5_7_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_6.TabIndex = 20
        Me.btnHelp_181_5_7_6.TabStop = False
        '
        'btnHelp_181_5_7_7
        '
        Me.btnHelp_181_5_7_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_7.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_7.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_7.Name = "btnHelp_181_5_7_7"
        Me.btnHelp_181_5_7_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_7.TabIndex = 20
        Me.btnHelp_181_5_7_7.TabStop = False
        '
        'btnHelp_181_5_7_8
        '
        Me.btnHelp_181_5_7_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_5_7_8.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_5_7_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_5_7_8.Name = "btnHelp_181_5_7_8"
        Me.btnHelp_181_5_7_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_5_7_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_5_7_8.TabIndex = 20
        Me.btnHelp_181_5_7_8.TabStop = False
        '
        'btnHelp_181_8_2_1
        '
        Me.btnHelp_181_8_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_8_2_1.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_8_2_1.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_8_2_1.Name = "btnHelp_181_8_2_1"
        Me.btnHelp_181_8_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_8_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_8_2_1.TabIndex = 20
        Me.btnHelp_181_8_2_1.TabStop = False
        '
        'btnHelp_181_8_2_2
        '
        Me.btnHelp_181_8_2_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_8_2_2.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_8_2_2.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_8_2_2.Name = "btnHelp_181_8_2_2"
        Me.btnHelp_181_8_2_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_8_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_8_2_2.TabIndex = 20
        Me.btnHelp_181_8_2_2.TabStop = False
        '
        'btnHelp_181_8_7
        '
        Me.btnHelp_181_8_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_8_7.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_8_7.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_8_7.Name = "btnHelp_181_8_7"
        Me.btnHelp_181_8_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_8_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_8_7.TabIndex = 20
        Me.btnHelp_181_8_7.TabStop = False
        '
        'btnHelp_181_8_8
        '
        Me.btnHelp_181_8_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_181_8_8.Image = My.Resources.img_Question_20x20
        Me.btnHelp_181_8_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_181_8_8.Name = "btnHelp_181_8_8"
        Me.btnHelp_181_8_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_181_8_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_181_8_8.TabIndex = 20
        Me.btnHelp_181_8_8.TabStop = False
        '
        'btnHelp_138_6_5_4
        '
        Me.btnHelp_138_6_5_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_4.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_4.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_5_4.Name = "btnHelp_138_6_5_4"
        Me.btnHelp_138_6_5_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_4.TabIndex = 20
        Me.btnHelp_138_6_5_4.TabStop = False
        '
        'btnHelp_138_6_5_5
        '
        Me.btnHelp_138_6_5_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_5.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_5.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_5_5.Name = "btnHelp_138_6_5_5"
        Me.btnHelp_138_6_5_5.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_5.TabIndex = 20
        Me.btnHelp_138_6_5_5.TabStop = False
        '
        'btnHelp_138_6_5_6
        '
        Me.btnHelp_138_6_5_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_6.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_6.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_5_6.Name = "btnHelp_138_6_5_6"
        Me.btnHelp_138_6_5_6.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_6.TabIndex = 20
        Me.btnHelp_138_6_5_6.TabStop = False
        '
        'btnHelp_138_6_5_7
        '
        Me.btnHelp_138_6_5_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_6_5_7.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_6_5_7.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_6_5_7.Name = "btnHelp_138_6_5_7"
        Me.btnHelp_138_6_5_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_6_5_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_6_5_7.TabIndex = 20
        Me.btnHelp_138_6_5_7.TabStop = False
        '
        'btnHelp_138_9_1_2
        '
        Me.btnHelp_138_9_1_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_1_2.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_9_1_2.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_9_1_2.Name = "btnHelp_138_9_1_2"
        Me.btnHelp_138_9_1_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_1_2.TabIndex = 20
        Me.btnHelp_138_9_1_2.TabStop = False
        '
        'btnHelp_138_9_2_1
        '
        Me.btnHelp_138_9_2_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_2_1.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_9_2_1.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_9_2_1.Name = "btnHelp_138_9_2_1"
        Me.btnHelp_138_9_2_1.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_2_1.TabIndex = 20
        Me.btnHelp_138_9_2_1.TabStop = False
        '
        'btnHelp_138_9_2_2
        '
        Me.btnHelp_138_9_2_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_2_2.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_9_2_2.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_9_2_2.Name = "btnHelp_138_9_2_2"
        Me.btnHelp_138_9_2_2.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_2_2.TabIndex = 20
        Me.btnHelp_138_9_2_2.TabStop = False
        '
        'btnHelp_138_9_7
        '
        Me.btnHelp_138_9_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_7.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_9_7.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_9_7.Name = "btnHelp_138_9_7"
        Me.btnHelp_138_9_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_7.TabIndex = 20
        Me.btnHelp_138_9_7.TabStop = False
        '
        'btnHelp_138_9_8
        '
        Me.btnHelp_138_9_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_138_9_8.Image = My.Resources.img_Question_20x20
        Me.btnHelp_138_9_8.Location = New System.Drawing.Point(278, 13)
        Me.btnHelp_138_9_8.Name = "btnHelp_138_9_8"
        Me.btnHelp_138_9_8.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_138_9_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_138_9_8.TabIndex = 20
        Me.btnHelp_138_9_8.TabStop = False
        '
        'FrmListViolations_SPR_CONFIRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 431)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNotInclude)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.btnInclude)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmListViolations_SPR_CONFIRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Нормы нормативных правовых актов, по которым выявлены нарушения"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb138_9_1_2.ResumeLayout(False)
        Me.gb138_9_1_2.PerformLayout()
        Me.gb138_9_8.ResumeLayout(False)
        Me.gb138_9_8.PerformLayout()
        Me.gb138_9_7.ResumeLayout(False)
        Me.gb138_9_7.PerformLayout()
        Me.gb138_6_5_7.ResumeLayout(False)
        Me.gb138_6_5_7.PerformLayout()
        Me.gb138_6_5_6.ResumeLayout(False)
        Me.gb138_6_5_6.PerformLayout()
        Me.gb138_6_5_5.ResumeLayout(False)
        Me.gb138_6_5_5.PerformLayout()
        Me.gb138_6_5_4.ResumeLayout(False)
        Me.gb138_6_5_4.PerformLayout()
        Me.gb138_9_2_2.ResumeLayout(False)
        Me.gb138_9_2_2.PerformLayout()
        Me.gb138_9_2_1.ResumeLayout(False)
        Me.gb138_9_2_1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gb181_5_7_7.ResumeLayout(False)
        Me.gb181_5_7_7.PerformLayout()
        Me.gb181_5_7_8.ResumeLayout(False)
        Me.gb181_5_7_8.PerformLayout()
        Me.gb181_5_7_6.ResumeLayout(False)
        Me.gb181_5_7_6.PerformLayout()
        Me.gb181_5_7_5.ResumeLayout(False)
        Me.gb181_5_7_5.PerformLayout()
        Me.gb181_8_7.ResumeLayout(False)
        Me.gb181_8_7.PerformLayout()
        Me.gb181_8_2_1.ResumeLayout(False)
        Me.gb181_8_2_1.PerformLayout()
        Me.gb181_8_8.ResumeLayout(False)
        Me.gb181_8_8.PerformLayout()
        Me.gb181_8_2_2.ResumeLayout(False)
        Me.gb181_8_2_2.PerformLayout()
        CType(Me.btnHelp_181_5_7_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_5_7_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_8_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_8_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_8_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_181_8_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_5_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_5_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_5_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_6_5_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_9_1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_9_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_9_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_9_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_138_9_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_9_2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gb138_9_2_1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInclude As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents gb138_9_2_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_9_2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_4 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_5 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_6 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_6 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_6_5_7 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_6_5_7 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_9_7 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_9_7 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_9_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_9_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb138_9_1_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk138_9_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb181_8_7 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_8_7 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_8_2_1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_8_2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_8_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_8_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_8_2_2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_8_2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents gb181_5_7_7 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_7 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_8 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_8 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_6 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_6 As System.Windows.Forms.CheckBox
    Friend WithEvents gb181_5_7_5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk181_5_7_5 As System.Windows.Forms.CheckBox
    Private WithEvents btnHelp_138_9_1_2 As PictureBox
    Private WithEvents btnHelp_138_9_8 As PictureBox
    Private WithEvents btnHelp_138_9_7 As PictureBox
    Private WithEvents btnHelp_138_6_5_7 As PictureBox
    Private WithEvents btnHelp_138_6_5_6 As PictureBox
    Private WithEvents btnHelp_138_6_5_5 As PictureBox
    Private WithEvents btnHelp_138_6_5_4 As PictureBox
    Private WithEvents btnHelp_138_9_2_2 As PictureBox
    Private WithEvents btnHelp_138_9_2_1 As PictureBox
    Private WithEvents btnHelp_181_5_7_7 As PictureBox
    Private WithEvents btnHelp_181_5_7_8 As PictureBox
    Private WithEvents btnHelp_181_5_7_6 As PictureBox
    Private WithEvents btnHelp_181_5_7_5 As PictureBox
    Private WithEvents btnHelp_181_8_7 As PictureBox
    Private WithEvents btnHelp_181_8_2_1 As PictureBox
    Private WithEvents btnHelp_181_8_8 As PictureBox
    Private WithEvents btnHelp_181_8_2_2 As PictureBox
    Friend WithEvents btnNotInclude As System.Windows.Forms.Button
End Class
