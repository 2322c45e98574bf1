<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListViolations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListViolations))
        Me.btnInclude = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gb117_3_15 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chk117_3_15 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_17 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chk258_2_17 = New System.Windows.Forms.CheckBox()
        Me.gb117_4_10 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk117_4_10 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_7 = New System.Windows.Forms.GroupBox()
        Me.chk258_2_7 = New System.Windows.Forms.CheckBox()
        Me.gb258_2_4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk258_2_4 = New System.Windows.Forms.CheckBox()
        Me.gb117_3_14 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk117_3_14 = New System.Windows.Forms.CheckBox()
        Me.gb117_1_3 = New System.Windows.Forms.GroupBox()
        Me.chk117_1_3 = New System.Windows.Forms.CheckBox()
        Me.gb117_2_4 = New System.Windows.Forms.GroupBox()
        Me.chk117_2_4 = New System.Windows.Forms.CheckBox()
        Me.btnNotInclude = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnHelp_117_1_3 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_117_2_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_258_2_4 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_117_4_10 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_117_3_15 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_117_3_14 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_258_2_7 = New System.Windows.Forms.PictureBox()
        Me.btnHelp_258_2_17 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.gb117_3_15.SuspendLayout()
        Me.gb258_2_17.SuspendLayout()
        Me.gb117_4_10.SuspendLayout()
        Me.gb258_2_7.SuspendLayout()
        Me.gb258_2_4.SuspendLayout()
        Me.gb117_3_14.SuspendLayout()
        Me.gb117_1_3.SuspendLayout()
        Me.gb117_2_4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.btnHelp_117_1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_117_2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_258_2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_117_4_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_117_3_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_117_3_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_258_2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp_258_2_17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInclude
        '
        Me.btnInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInclude.Location = New System.Drawing.Point(10, 520)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New System.Drawing.Size(196, 23)
        Me.btnInclude.TabIndex = 30
        Me.btnInclude.Text = "Включить в список нарушений"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(470, 520)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(93, 23)
        Me.BtnCancel.TabIndex = 32
        Me.BtnCancel.Text = "Отмена"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gb117_3_15)
        Me.GroupBox1.Controls.Add(Me.gb258_2_17)
        Me.GroupBox1.Controls.Add(Me.gb117_4_10)
        Me.GroupBox1.Controls.Add(Me.gb258_2_7)
        Me.GroupBox1.Controls.Add(Me.gb258_2_4)
        Me.GroupBox1.Controls.Add(Me.gb117_3_14)
        Me.GroupBox1.Controls.Add(Me.gb117_1_3)
        Me.GroupBox1.Controls.Add(Me.gb117_2_4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 504)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'gb117_3_15
        '
        Me.gb117_3_15.Controls.Add(Me.btnHelp_117_3_15)
        Me.gb117_3_15.Controls.Add(Me.Label6)
        Me.gb117_3_15.Controls.Add(Me.chk117_3_15)
        Me.gb117_3_15.Enabled = False
        Me.gb117_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_3_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_3_15.Location = New System.Drawing.Point(8, 180)
        Me.gb117_3_15.Name = "gb117_3_15"
        Me.gb117_3_15.Size = New System.Drawing.Size(534, 78)
        Me.gb117_3_15.TabIndex = 21
        Me.gb117_3_15.TabStop = False
        Me.gb117_3_15.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 3.15 '"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(464, 40)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Контроль производится на основе информации о переоформлениях ПС, информации Платежей, Справок о подтверждающих документах, Справок о валютных операциях и Справок о поступлении валюты РФ"
        '
        'chk117_3_15
        '
        Me.chk117_3_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_3_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_3_15.Location = New System.Drawing.Point(8, 16)
        Me.chk117_3_15.Name = "chk117_3_15"
        Me.chk117_3_15.Size = New System.Drawing.Size(496, 16)
        Me.chk117_3_15.TabIndex = 7
        Me.chk117_3_15.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb258_2_17
        '
        Me.gb258_2_17.Controls.Add(Me.btnHelp_258_2_17)
        Me.gb258_2_17.Controls.Add(Me.Label5)
        Me.gb258_2_17.Controls.Add(Me.chk258_2_17)
        Me.gb258_2_17.Enabled = False
        Me.gb258_2_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_17.Location = New System.Drawing.Point(8, 432)
        Me.gb258_2_17.Name = "gb258_2_17"
        Me.gb258_2_17.Size = New System.Drawing.Size(534, 64)
        Me.gb258_2_17.TabIndex = 20
        Me.gb258_2_17.TabStop = False
        Me.gb258_2_17.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.17"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(440, 28)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk258_2_17
        '
        Me.chk258_2_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_17.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_17.Name = "chk258_2_17"
        Me.chk258_2_17.Size = New System.Drawing.Size(496, 16)
        Me.chk258_2_17.TabIndex = 21
        Me.chk258_2_17.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb117_4_10
        '
        Me.gb117_4_10.Controls.Add(Me.btnHelp_117_4_10)
        Me.gb117_4_10.Controls.Add(Me.Label4)
        Me.gb117_4_10.Controls.Add(Me.chk117_4_10)
        Me.gb117_4_10.Enabled = False
        Me.gb117_4_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_4_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_4_10.Location = New System.Drawing.Point(8, 260)
        Me.gb117_4_10.Name = "gb117_4_10"
        Me.gb117_4_10.Size = New System.Drawing.Size(534, 56)
        Me.gb117_4_10.TabIndex = 9
        Me.gb117_4_10.TabStop = False
        Me.gb117_4_10.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 4.10"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(464, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Контроль производится на основе информации Паспортов сделок"
        '
        'chk117_4_10
        '
        Me.chk117_4_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_4_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_4_10.Location = New System.Drawing.Point(8, 16)
        Me.chk117_4_10.Name = "chk117_4_10"
        Me.chk117_4_10.Size = New System.Drawing.Size(496, 16)
        Me.chk117_4_10.TabIndex = 10
        Me.chk117_4_10.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb258_2_7
        '
        Me.gb258_2_7.Controls.Add(Me.btnHelp_258_2_7)
        Me.gb258_2_7.Controls.Add(Me.chk258_2_7)
        Me.gb258_2_7.Enabled = False
        Me.gb258_2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_7.Location = New System.Drawing.Point(8, 384)
        Me.gb258_2_7.Name = "gb258_2_7"
        Me.gb258_2_7.Size = New System.Drawing.Size(534, 44)
        Me.gb258_2_7.TabIndex = 15
        Me.gb258_2_7.TabStop = False
        Me.gb258_2_7.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.7"
        '
        'chk258_2_7
        '
        Me.chk258_2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_7.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_7.Name = "chk258_2_7"
        Me.chk258_2_7.Size = New System.Drawing.Size(488, 16)
        Me.chk258_2_7.TabIndex = 16
        Me.chk258_2_7.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb258_2_4
        '
        Me.gb258_2_4.Controls.Add(Me.btnHelp_258_2_4)
        Me.gb258_2_4.Controls.Add(Me.Label3)
        Me.gb258_2_4.Controls.Add(Me.chk258_2_4)
        Me.gb258_2_4.Enabled = False
        Me.gb258_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb258_2_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb258_2_4.Location = New System.Drawing.Point(8, 316)
        Me.gb258_2_4.Name = "gb258_2_4"
        Me.gb258_2_4.Size = New System.Drawing.Size(534, 64)
        Me.gb258_2_4.TabIndex = 12
        Me.gb258_2_4.TabStop = False
        Me.gb258_2_4.Text = "Положение Банка России № 258-П от 01.06.2004 пункт 2.4"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 28)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Контроль производится на основе информации  Справок о подтверждающих документах"
        '
        'chk258_2_4
        '
        Me.chk258_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk258_2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk258_2_4.Location = New System.Drawing.Point(8, 16)
        Me.chk258_2_4.Name = "chk258_2_4"
        Me.chk258_2_4.Size = New System.Drawing.Size(496, 16)
        Me.chk258_2_4.TabIndex = 13
        Me.chk258_2_4.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb117_3_14
        '
        Me.gb117_3_14.Controls.Add(Me.btnHelp_117_3_14)
        Me.gb117_3_14.Controls.Add(Me.Label2)
        Me.gb117_3_14.Controls.Add(Me.chk117_3_14)
        Me.gb117_3_14.Enabled = False
        Me.gb117_3_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_3_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_3_14.Location = New System.Drawing.Point(8, 100)
        Me.gb117_3_14.Name = "gb117_3_14"
        Me.gb117_3_14.Size = New System.Drawing.Size(534, 76)
        Me.gb117_3_14.TabIndex = 6
        Me.gb117_3_14.TabStop = False
        Me.gb117_3_14.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 3.14"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(464, 40)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Контроль производится на основе информации Паспортов сделок, Платежей, Справок о подтверждающих документах, Справок о валютных операциях и Справок о поступлении валюты РФ"
        '
        'chk117_3_14
        '
        Me.chk117_3_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_3_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_3_14.Location = New System.Drawing.Point(8, 16)
        Me.chk117_3_14.Name = "chk117_3_14"
        Me.chk117_3_14.Size = New System.Drawing.Size(496, 16)
        Me.chk117_3_14.TabIndex = 7
        Me.chk117_3_14.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb117_1_3
        '
        Me.gb117_1_3.Controls.Add(Me.btnHelp_117_1_3)
        Me.gb117_1_3.Controls.Add(Me.chk117_1_3)
        Me.gb117_1_3.Enabled = False
        Me.gb117_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_1_3.Location = New System.Drawing.Point(8, 6)
        Me.gb117_1_3.Name = "gb117_1_3"
        Me.gb117_1_3.Size = New System.Drawing.Size(534, 44)
        Me.gb117_1_3.TabIndex = 0
        Me.gb117_1_3.TabStop = False
        Me.gb117_1_3.Text = "Инструкция Банка России № 117-И от 15.06.2004 пункт 1.3"
        '
        'chk117_1_3
        '
        Me.chk117_1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_1_3.Location = New System.Drawing.Point(8, 16)
        Me.chk117_1_3.Name = "chk117_1_3"
        Me.chk117_1_3.Size = New System.Drawing.Size(488, 16)
        Me.chk117_1_3.TabIndex = 0
        Me.chk117_1_3.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'gb117_2_4
        '
        Me.gb117_2_4.Controls.Add(Me.btnHelp_117_2_4)
        Me.gb117_2_4.Controls.Add(Me.chk117_2_4)
        Me.gb117_2_4.Enabled = False
        Me.gb117_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb117_2_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb117_2_4.Location = New System.Drawing.Point(8, 52)
        Me.gb117_2_4.Name = "gb117_2_4"
        Me.gb117_2_4.Size = New System.Drawing.Size(534, 44)
        Me.gb117_2_4.TabIndex = 17
        Me.gb117_2_4.TabStop = False
        Me.gb117_2_4.Text = "Положение Банка России № 117-И от 15.06.2004 пункт 2.4"
        '
        'chk117_2_4
        '
        Me.chk117_2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk117_2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk117_2_4.Location = New System.Drawing.Point(8, 16)
        Me.chk117_2_4.Name = "chk117_2_4"
        Me.chk117_2_4.Size = New System.Drawing.Size(488, 16)
        Me.chk117_2_4.TabIndex = 18
        Me.chk117_2_4.Text = "Включить в список нарушений текущего отчетного периода"
        '
        'btnNotInclude
        '
        Me.btnNotInclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNotInclude.Location = New System.Drawing.Point(212, 520)
        Me.btnNotInclude.Name = "btnNotInclude"
        Me.btnNotInclude.Size = New System.Drawing.Size(212, 23)
        Me.btnNotInclude.TabIndex = 31
        Me.btnNotInclude.Text = "Не включать в список нарушений"
        '
        'Panel1
        '
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 512)
        Me.Panel1.TabIndex = 11
        '
        'btnHelp_117_1_3
        '
        Me.btnHelp_117_1_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_1_3.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_1_3.Location = New System.Drawing.Point(502, 16)
        Me.btnHelp_117_1_3.Name = "btnHelp_117_1_3"
        Me.btnHelp_117_1_3.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_1_3.TabIndex = 18
        Me.btnHelp_117_1_3.TabStop = False
        '
        'btnHelp_117_2_4
        '
        Me.btnHelp_117_2_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_2_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_2_4.Location = New System.Drawing.Point(502, 16)
        Me.btnHelp_117_2_4.Name = "btnHelp_117_2_4"
        Me.btnHelp_117_2_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_2_4.TabIndex = 19
        Me.btnHelp_117_2_4.TabStop = False
        '
        'btnHelp_258_2_4
        '
        Me.btnHelp_258_2_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_4.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_4.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_258_2_4.Name = "btnHelp_258_2_4"
        Me.btnHelp_258_2_4.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_4.TabIndex = 22
        Me.btnHelp_258_2_4.TabStop = False
        '
        'btnHelp_117_4_10
        '
        Me.btnHelp_117_4_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_4_10.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_4_10.Location = New System.Drawing.Point(502, 21)
        Me.btnHelp_117_4_10.Name = "btnHelp_117_4_10"
        Me.btnHelp_117_4_10.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_4_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_4_10.TabIndex = 23
        Me.btnHelp_117_4_10.TabStop = False
        '
        'btnHelp_117_3_15
        '
        Me.btnHelp_117_3_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_3_15.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_3_15.Location = New System.Drawing.Point(502, 31)
        Me.btnHelp_117_3_15.Name = "btnHelp_117_3_15"
        Me.btnHelp_117_3_15.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_3_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_3_15.TabIndex = 24
        Me.btnHelp_117_3_15.TabStop = False
        '
        'btnHelp_117_3_14
        '
        Me.btnHelp_117_3_14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_117_3_14.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_117_3_14.Location = New System.Drawing.Point(502, 31)
        Me.btnHelp_117_3_14.Name = "btnHelp_117_3_14"
        Me.btnHelp_117_3_14.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_117_3_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_117_3_14.TabIndex = 25
        Me.btnHelp_117_3_14.TabStop = False
        '
        'btnHelp_258_2_7
        '
        Me.btnHelp_258_2_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_7.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_7.Location = New System.Drawing.Point(502, 16)
        Me.btnHelp_258_2_7.Name = "btnHelp_258_2_7"
        Me.btnHelp_258_2_7.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_7.TabIndex = 20
        Me.btnHelp_258_2_7.TabStop = False
        '
        'btnHelp_258_2_17
        '
        Me.btnHelp_258_2_17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp_258_2_17.Image = My.Resources.Resources.img_Question_20x20
        Me.btnHelp_258_2_17.Location = New System.Drawing.Point(502, 26)
        Me.btnHelp_258_2_17.Name = "btnHelp_258_2_17"
        Me.btnHelp_258_2_17.Size = New System.Drawing.Size(20, 20)
        Me.btnHelp_258_2_17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp_258_2_17.TabIndex = 23
        Me.btnHelp_258_2_17.TabStop = False
        '
        'FrmListViolations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 548)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNotInclude)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.btnInclude)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmListViolations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Нормы нормативных правовых актов, по которым выявлены нарушения"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb117_3_15.ResumeLayout(False)
        Me.gb117_3_15.PerformLayout()
        Me.gb258_2_17.ResumeLayout(False)
        Me.gb258_2_17.PerformLayout()
        Me.gb117_4_10.ResumeLayout(False)
        Me.gb117_4_10.PerformLayout()
        Me.gb258_2_7.ResumeLayout(False)
        Me.gb258_2_7.PerformLayout()
        Me.gb258_2_4.ResumeLayout(False)
        Me.gb258_2_4.PerformLayout()
        Me.gb117_3_14.ResumeLayout(False)
        Me.gb117_3_14.PerformLayout()
        Me.gb117_1_3.ResumeLayout(False)
        Me.gb117_1_3.PerformLayout()
        Me.gb117_2_4.ResumeLayout(False)
        Me.gb117_2_4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnHelp_117_1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_117_2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_258_2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_117_4_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_117_3_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_117_3_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_258_2_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp_258_2_17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk117_1_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk117_3_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk258_2_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk258_2_7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chk117_2_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk117_4_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk258_2_17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chk117_3_15 As System.Windows.Forms.CheckBox
    Friend WithEvents gb117_3_15 As System.Windows.Forms.GroupBox
    Friend WithEvents gb258_2_17 As System.Windows.Forms.GroupBox
    Friend WithEvents gb117_4_10 As System.Windows.Forms.GroupBox
    Friend WithEvents gb258_2_7 As System.Windows.Forms.GroupBox
    Friend WithEvents gb258_2_4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb117_3_14 As System.Windows.Forms.GroupBox
    Friend WithEvents gb117_1_3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb117_2_4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInclude As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents btnHelp_117_3_15 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_258_2_17 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_117_4_10 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_258_2_7 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_258_2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_117_3_14 As System.Windows.Forms.PictureBox
    Private WithEvents btnHelp_117_1_3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp_117_2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnNotInclude As System.Windows.Forms.Button
End Class
