<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintImage))
        Dim DataGridViewCellStyle139 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.chkCreateES_PS = New System.Windows.Forms.CheckBox()
        Me.BtnPathEP_PS = New System.Windows.Forms.Button()
        Me.chkCurSetPS = New System.Windows.Forms.CheckBox()
        Me.NumLeftPS = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumTopPS = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkNoSignPS = New System.Windows.Forms.CheckBox()
        Me.tbPathEP_PS = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkEP_PS = New System.Windows.Forms.CheckBox()
        Me.tbPathLOGO_PS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnPathLOGO_PS = New System.Windows.Forms.Button()
        Me.chkLOGO_PS = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.gbVBK = New System.Windows.Forms.GroupBox()
        Me.chkCreateES_VBK = New System.Windows.Forms.CheckBox()
        Me.BtnPathEP_VBK = New System.Windows.Forms.Button()
        Me.chkCurSetVBK = New System.Windows.Forms.CheckBox()
        Me.NumLeftVBK = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumTopVBK = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkNoSignVBK = New System.Windows.Forms.CheckBox()
        Me.tbPathEP_VBK = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkEP_VBK = New System.Windows.Forms.CheckBox()
        Me.tbPathLOGO_VBK = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnPathLOGO_VBK = New System.Windows.Forms.Button()
        Me.chkLOGO_VBK = New System.Windows.Forms.CheckBox()
        Me.TabList = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabVBK = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabSPD = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.gbSPD = New System.Windows.Forms.GroupBox()
        Me.chkCreateES_SPD = New System.Windows.Forms.CheckBox()
        Me.BtnPathEP_SPD = New System.Windows.Forms.Button()
        Me.chkCurSetSPD = New System.Windows.Forms.CheckBox()
        Me.NumLeftSPD = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumTopSPD = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkNoSignSPD = New System.Windows.Forms.CheckBox()
        Me.tbPathEP_SPD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkLOGO_SPD = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkEP_SPD = New System.Windows.Forms.CheckBox()
        Me.tbPathLOGO_SPD = New System.Windows.Forms.TextBox()
        Me.BtnPathLOGO_SPD = New System.Windows.Forms.Button()
        Me.TabSVO = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.gbSVO = New System.Windows.Forms.GroupBox()
        Me.chkCreateES_SVO = New System.Windows.Forms.CheckBox()
        Me.BtnPathEP_SVO = New System.Windows.Forms.Button()
        Me.chkCurSetSVO = New System.Windows.Forms.CheckBox()
        Me.NumLeftSVO = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumTopSVO = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkNoSignSVO = New System.Windows.Forms.CheckBox()
        Me.tbPathEP_SVO = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkLOGO_SVO = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkEP_SVO = New System.Windows.Forms.CheckBox()
        Me.tbPathLOGO_SVO = New System.Windows.Forms.TextBox()
        Me.BtnPathLOGO_SVO = New System.Windows.Forms.Button()
        Me.TabPS = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TabESList = New System.Windows.Forms.TabPage()
        Me.grbStampElements = New System.Windows.Forms.GroupBox()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.bEdit = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.gridStampList = New BCCAS.Data.GridView()
        Me.ES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_STR_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_COLOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRINT_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRINT_SPD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRINT_SVO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRINT_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbPS.SuspendLayout()
        CType(Me.NumLeftPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTopPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVBK.SuspendLayout()
        CType(Me.NumLeftVBK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTopVBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabList.SuspendLayout()
        Me.TabVBK.SuspendLayout()
        Me.TabSPD.SuspendLayout()
        Me.gbSPD.SuspendLayout()
        CType(Me.NumLeftSPD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTopSPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSVO.SuspendLayout()
        Me.gbSVO.SuspendLayout()
        CType(Me.NumLeftSVO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTopSVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPS.SuspendLayout()
        Me.TabESList.SuspendLayout()
        Me.grbStampElements.SuspendLayout()
        CType(Me.gridStampList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbPS
        '
        Me.gbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS.Controls.Add(Me.chkCreateES_PS)
        Me.gbPS.Controls.Add(Me.BtnPathEP_PS)
        Me.gbPS.Controls.Add(Me.chkCurSetPS)
        Me.gbPS.Controls.Add(Me.NumLeftPS)
        Me.gbPS.Controls.Add(Me.Label7)
        Me.gbPS.Controls.Add(Me.Label6)
        Me.gbPS.Controls.Add(Me.NumTopPS)
        Me.gbPS.Controls.Add(Me.Label5)
        Me.gbPS.Controls.Add(Me.chkNoSignPS)
        Me.gbPS.Controls.Add(Me.tbPathEP_PS)
        Me.gbPS.Controls.Add(Me.Label1)
        Me.gbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPS.Location = New System.Drawing.Point(6, 168)
        Me.gbPS.Name = "gbPS"
        Me.gbPS.Size = New System.Drawing.Size(562, 178)
        Me.gbPS.TabIndex = 0
        Me.gbPS.TabStop = False
        '
        'chkCreateES_PS
        '
        Me.chkCreateES_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateES_PS.Location = New System.Drawing.Point(32, 40)
        Me.chkCreateES_PS.Name = "chkCreateES_PS"
        Me.chkCreateES_PS.Size = New System.Drawing.Size(427, 20)
        Me.chkCreateES_PS.TabIndex = 20
        Me.chkCreateES_PS.Text = "Динамически формировать штамп"
        '
        'BtnPathEP_PS
        '
        Me.BtnPathEP_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathEP_PS.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathEP_PS.Location = New System.Drawing.Point(532, 16)
        Me.BtnPathEP_PS.Name = "BtnPathEP_PS"
        Me.BtnPathEP_PS.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathEP_PS.TabIndex = 12
        Me.BtnPathEP_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCurSetPS
        '
        Me.chkCurSetPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCurSetPS.Location = New System.Drawing.Point(194, 67)
        Me.chkCurSetPS.Name = "chkCurSetPS"
        Me.chkCurSetPS.Size = New System.Drawing.Size(362, 20)
        Me.chkCurSetPS.TabIndex = 19
        Me.chkCurSetPS.Text = "использовать координаты по умолчанию"
        '
        'NumLeftPS
        '
        Me.NumLeftPS.Location = New System.Drawing.Point(194, 125)
        Me.NumLeftPS.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumLeftPS.Name = "NumLeftPS"
        Me.NumLeftPS.Size = New System.Drawing.Size(78, 20)
        Me.NumLeftPS.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(32, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(156, 20)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "отступ слева (пиксели)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "отступ сверху (пиксели)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumTopPS
        '
        Me.NumTopPS.Location = New System.Drawing.Point(194, 95)
        Me.NumTopPS.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.NumTopPS.Name = "NumTopPS"
        Me.NumTopPS.Size = New System.Drawing.Size(78, 20)
        Me.NumTopPS.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Координаты штампа:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNoSignPS
        '
        Me.chkNoSignPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSignPS.Location = New System.Drawing.Point(32, 150)
        Me.chkNoSignPS.Name = "chkNoSignPS"
        Me.chkNoSignPS.Size = New System.Drawing.Size(525, 20)
        Me.chkNoSignPS.TabIndex = 13
        Me.chkNoSignPS.Text = "Не отображать подписи уполномоченных лиц"
        '
        'tbPathEP_PS
        '
        Me.tbPathEP_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathEP_PS.Location = New System.Drawing.Point(194, 17)
        Me.tbPathEP_PS.MaxLength = 1000
        Me.tbPathEP_PS.Name = "tbPathEP_PS"
        Me.tbPathEP_PS.ReadOnly = True
        Me.tbPathEP_PS.Size = New System.Drawing.Size(334, 20)
        Me.tbPathEP_PS.TabIndex = 11
        Me.tbPathEP_PS.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Файл со штампом"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEP_PS
        '
        Me.chkEP_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEP_PS.Location = New System.Drawing.Point(18, 102)
        Me.chkEP_PS.Name = "chkEP_PS"
        Me.chkEP_PS.Size = New System.Drawing.Size(469, 20)
        Me.chkEP_PS.TabIndex = 9
        Me.chkEP_PS.Text = "Печатать штамп электронного документа "
        '
        'tbPathLOGO_PS
        '
        Me.tbPathLOGO_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathLOGO_PS.Enabled = False
        Me.tbPathLOGO_PS.Location = New System.Drawing.Point(200, 66)
        Me.tbPathLOGO_PS.MaxLength = 1000
        Me.tbPathLOGO_PS.Name = "tbPathLOGO_PS"
        Me.tbPathLOGO_PS.ReadOnly = True
        Me.tbPathLOGO_PS.Size = New System.Drawing.Size(334, 20)
        Me.tbPathLOGO_PS.TabIndex = 8
        Me.tbPathLOGO_PS.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(38, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Файл с логотипом"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPathLOGO_PS
        '
        Me.BtnPathLOGO_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathLOGO_PS.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathLOGO_PS.Location = New System.Drawing.Point(538, 65)
        Me.BtnPathLOGO_PS.Name = "BtnPathLOGO_PS"
        Me.BtnPathLOGO_PS.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathLOGO_PS.TabIndex = 4
        Me.BtnPathLOGO_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLOGO_PS
        '
        Me.chkLOGO_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLOGO_PS.Location = New System.Drawing.Point(18, 43)
        Me.chkLOGO_PS.Name = "chkLOGO_PS"
        Me.chkLOGO_PS.Size = New System.Drawing.Size(284, 20)
        Me.chkLOGO_PS.TabIndex = 0
        Me.chkLOGO_PS.Text = "Печатать логотип Банка"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(502, 392)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "Выход"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Location = New System.Drawing.Point(11, 392)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Сохранить"
        '
        'gbVBK
        '
        Me.gbVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVBK.Controls.Add(Me.chkCreateES_VBK)
        Me.gbVBK.Controls.Add(Me.BtnPathEP_VBK)
        Me.gbVBK.Controls.Add(Me.chkCurSetVBK)
        Me.gbVBK.Controls.Add(Me.NumLeftVBK)
        Me.gbVBK.Controls.Add(Me.Label8)
        Me.gbVBK.Controls.Add(Me.Label9)
        Me.gbVBK.Controls.Add(Me.NumTopVBK)
        Me.gbVBK.Controls.Add(Me.Label10)
        Me.gbVBK.Controls.Add(Me.chkNoSignVBK)
        Me.gbVBK.Controls.Add(Me.tbPathEP_VBK)
        Me.gbVBK.Controls.Add(Me.Label3)
        Me.gbVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbVBK.Location = New System.Drawing.Point(6, 168)
        Me.gbVBK.Name = "gbVBK"
        Me.gbVBK.Size = New System.Drawing.Size(562, 178)
        Me.gbVBK.TabIndex = 4
        Me.gbVBK.TabStop = False
        '
        'chkCreateES_VBK
        '
        Me.chkCreateES_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateES_VBK.Location = New System.Drawing.Point(32, 40)
        Me.chkCreateES_VBK.Name = "chkCreateES_VBK"
        Me.chkCreateES_VBK.Size = New System.Drawing.Size(427, 20)
        Me.chkCreateES_VBK.TabIndex = 27
        Me.chkCreateES_VBK.Text = "Динамически формировать штамп"
        '
        'BtnPathEP_VBK
        '
        Me.BtnPathEP_VBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathEP_VBK.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathEP_VBK.Location = New System.Drawing.Point(532, 16)
        Me.BtnPathEP_VBK.Name = "BtnPathEP_VBK"
        Me.BtnPathEP_VBK.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathEP_VBK.TabIndex = 12
        Me.BtnPathEP_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCurSetVBK
        '
        Me.chkCurSetVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCurSetVBK.Location = New System.Drawing.Point(194, 67)
        Me.chkCurSetVBK.Name = "chkCurSetVBK"
        Me.chkCurSetVBK.Size = New System.Drawing.Size(362, 20)
        Me.chkCurSetVBK.TabIndex = 26
        Me.chkCurSetVBK.Text = "использовать координаты по умолчанию"
        '
        'NumLeftVBK
        '
        Me.NumLeftVBK.Location = New System.Drawing.Point(194, 125)
        Me.NumLeftVBK.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumLeftVBK.Name = "NumLeftVBK"
        Me.NumLeftVBK.Size = New System.Drawing.Size(78, 20)
        Me.NumLeftVBK.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(32, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(156, 20)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "отступ слева (пиксели)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(32, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 20)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "отступ сверху (пиксели)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumTopVBK
        '
        Me.NumTopVBK.Location = New System.Drawing.Point(194, 95)
        Me.NumTopVBK.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.NumTopVBK.Name = "NumTopVBK"
        Me.NumTopVBK.Size = New System.Drawing.Size(78, 20)
        Me.NumTopVBK.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(32, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 20)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Координаты штампа:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNoSignVBK
        '
        Me.chkNoSignVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSignVBK.Location = New System.Drawing.Point(32, 150)
        Me.chkNoSignVBK.Name = "chkNoSignVBK"
        Me.chkNoSignVBK.Size = New System.Drawing.Size(524, 20)
        Me.chkNoSignVBK.TabIndex = 20
        Me.chkNoSignVBK.Text = "Не отображать подписи уполномоченных лиц"
        '
        'tbPathEP_VBK
        '
        Me.tbPathEP_VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathEP_VBK.Location = New System.Drawing.Point(194, 17)
        Me.tbPathEP_VBK.MaxLength = 1000
        Me.tbPathEP_VBK.Name = "tbPathEP_VBK"
        Me.tbPathEP_VBK.ReadOnly = True
        Me.tbPathEP_VBK.Size = New System.Drawing.Size(334, 20)
        Me.tbPathEP_VBK.TabIndex = 11
        Me.tbPathEP_VBK.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(32, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Файл со штампом"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEP_VBK
        '
        Me.chkEP_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEP_VBK.Location = New System.Drawing.Point(18, 71)
        Me.chkEP_VBK.Name = "chkEP_VBK"
        Me.chkEP_VBK.Size = New System.Drawing.Size(469, 20)
        Me.chkEP_VBK.TabIndex = 9
        Me.chkEP_VBK.Text = "Печатать штамп электронного документа "
        '
        'tbPathLOGO_VBK
        '
        Me.tbPathLOGO_VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathLOGO_VBK.Enabled = False
        Me.tbPathLOGO_VBK.Location = New System.Drawing.Point(200, 35)
        Me.tbPathLOGO_VBK.MaxLength = 1000
        Me.tbPathLOGO_VBK.Name = "tbPathLOGO_VBK"
        Me.tbPathLOGO_VBK.ReadOnly = True
        Me.tbPathLOGO_VBK.Size = New System.Drawing.Size(334, 20)
        Me.tbPathLOGO_VBK.TabIndex = 8
        Me.tbPathLOGO_VBK.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(38, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Файл с логотипом"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPathLOGO_VBK
        '
        Me.BtnPathLOGO_VBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathLOGO_VBK.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathLOGO_VBK.Location = New System.Drawing.Point(538, 34)
        Me.BtnPathLOGO_VBK.Name = "BtnPathLOGO_VBK"
        Me.BtnPathLOGO_VBK.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathLOGO_VBK.TabIndex = 4
        Me.BtnPathLOGO_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLOGO_VBK
        '
        Me.chkLOGO_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLOGO_VBK.Location = New System.Drawing.Point(18, 12)
        Me.chkLOGO_VBK.Name = "chkLOGO_VBK"
        Me.chkLOGO_VBK.Size = New System.Drawing.Size(284, 20)
        Me.chkLOGO_VBK.TabIndex = 0
        Me.chkLOGO_VBK.Text = "Печатать логотип Банка"
        '
        'TabList
        '
        Me.TabList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabList.Controls.Add(Me.TabNotVisible)
        Me.TabList.Controls.Add(Me.TabVBK)
        Me.TabList.Controls.Add(Me.TabSPD)
        Me.TabList.Controls.Add(Me.TabSVO)
        Me.TabList.Controls.Add(Me.TabPS)
        Me.TabList.Controls.Add(Me.TabESList)
        Me.TabList.HotTrack = True
        Me.TabList.Location = New System.Drawing.Point(2, 5)
        Me.TabList.Name = "TabList"
        Me.TabList.SelectedIndex = 0
        Me.TabList.Size = New System.Drawing.Size(594, 381)
        Me.TabList.TabIndex = 20
        Me.TabList.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(586, 355)
        Me.TabNotVisible.TabIndex = 0
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabVBK
        '
        Me.TabVBK.Controls.Add(Me.Label21)
        Me.TabVBK.Controls.Add(Me.gbVBK)
        Me.TabVBK.Controls.Add(Me.chkLOGO_VBK)
        Me.TabVBK.Controls.Add(Me.Label4)
        Me.TabVBK.Controls.Add(Me.chkEP_VBK)
        Me.TabVBK.Controls.Add(Me.tbPathLOGO_VBK)
        Me.TabVBK.Controls.Add(Me.BtnPathLOGO_VBK)
        Me.TabVBK.Location = New System.Drawing.Point(4, 22)
        Me.TabVBK.Name = "TabVBK"
        Me.TabVBK.Size = New System.Drawing.Size(586, 355)
        Me.TabVBK.TabIndex = 1
        Me.TabVBK.Text = "ВБК"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(38, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(530, 62)
        Me.Label21.TabIndex = 129
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'TabSPD
        '
        Me.TabSPD.BackColor = System.Drawing.SystemColors.Control
        Me.TabSPD.Controls.Add(Me.Label22)
        Me.TabSPD.Controls.Add(Me.gbSPD)
        Me.TabSPD.Controls.Add(Me.chkLOGO_SPD)
        Me.TabSPD.Controls.Add(Me.Label15)
        Me.TabSPD.Controls.Add(Me.chkEP_SPD)
        Me.TabSPD.Controls.Add(Me.tbPathLOGO_SPD)
        Me.TabSPD.Controls.Add(Me.BtnPathLOGO_SPD)
        Me.TabSPD.Location = New System.Drawing.Point(4, 22)
        Me.TabSPD.Name = "TabSPD"
        Me.TabSPD.Size = New System.Drawing.Size(586, 355)
        Me.TabSPD.TabIndex = 3
        Me.TabSPD.Text = "СПД"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(38, 91)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(530, 62)
        Me.Label22.TabIndex = 129
        Me.Label22.Text = resources.GetString("Label22.Text")
        '
        'gbSPD
        '
        Me.gbSPD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSPD.Controls.Add(Me.chkCreateES_SPD)
        Me.gbSPD.Controls.Add(Me.BtnPathEP_SPD)
        Me.gbSPD.Controls.Add(Me.chkCurSetSPD)
        Me.gbSPD.Controls.Add(Me.NumLeftSPD)
        Me.gbSPD.Controls.Add(Me.Label11)
        Me.gbSPD.Controls.Add(Me.Label12)
        Me.gbSPD.Controls.Add(Me.NumTopSPD)
        Me.gbSPD.Controls.Add(Me.Label13)
        Me.gbSPD.Controls.Add(Me.chkNoSignSPD)
        Me.gbSPD.Controls.Add(Me.tbPathEP_SPD)
        Me.gbSPD.Controls.Add(Me.Label14)
        Me.gbSPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSPD.Location = New System.Drawing.Point(6, 168)
        Me.gbSPD.Name = "gbSPD"
        Me.gbSPD.Size = New System.Drawing.Size(562, 178)
        Me.gbSPD.TabIndex = 12
        Me.gbSPD.TabStop = False
        '
        'chkCreateES_SPD
        '
        Me.chkCreateES_SPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateES_SPD.Location = New System.Drawing.Point(32, 40)
        Me.chkCreateES_SPD.Name = "chkCreateES_SPD"
        Me.chkCreateES_SPD.Size = New System.Drawing.Size(427, 20)
        Me.chkCreateES_SPD.TabIndex = 28
        Me.chkCreateES_SPD.Text = "Динамически формировать штамп"
        '
        'BtnPathEP_SPD
        '
        Me.BtnPathEP_SPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathEP_SPD.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathEP_SPD.Location = New System.Drawing.Point(532, 16)
        Me.BtnPathEP_SPD.Name = "BtnPathEP_SPD"
        Me.BtnPathEP_SPD.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathEP_SPD.TabIndex = 12
        Me.BtnPathEP_SPD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCurSetSPD
        '
        Me.chkCurSetSPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCurSetSPD.Location = New System.Drawing.Point(194, 67)
        Me.chkCurSetSPD.Name = "chkCurSetSPD"
        Me.chkCurSetSPD.Size = New System.Drawing.Size(362, 20)
        Me.chkCurSetSPD.TabIndex = 26
        Me.chkCurSetSPD.Text = "использовать координаты по умолчанию"
        '
        'NumLeftSPD
        '
        Me.NumLeftSPD.Location = New System.Drawing.Point(194, 125)
        Me.NumLeftSPD.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumLeftSPD.Name = "NumLeftSPD"
        Me.NumLeftSPD.Size = New System.Drawing.Size(78, 20)
        Me.NumLeftSPD.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(32, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 20)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "отступ слева (пиксели)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(32, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "отступ сверху (пиксели)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumTopSPD
        '
        Me.NumTopSPD.Location = New System.Drawing.Point(194, 95)
        Me.NumTopSPD.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumTopSPD.Name = "NumTopSPD"
        Me.NumTopSPD.Size = New System.Drawing.Size(78, 20)
        Me.NumTopSPD.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(32, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(156, 20)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Координаты штампа:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNoSignSPD
        '
        Me.chkNoSignSPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSignSPD.Location = New System.Drawing.Point(32, 150)
        Me.chkNoSignSPD.Name = "chkNoSignSPD"
        Me.chkNoSignSPD.Size = New System.Drawing.Size(524, 20)
        Me.chkNoSignSPD.TabIndex = 20
        Me.chkNoSignSPD.Text = "Не отображать подписи уполномоченных лиц"
        '
        'tbPathEP_SPD
        '
        Me.tbPathEP_SPD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathEP_SPD.Location = New System.Drawing.Point(194, 17)
        Me.tbPathEP_SPD.MaxLength = 1000
        Me.tbPathEP_SPD.Name = "tbPathEP_SPD"
        Me.tbPathEP_SPD.ReadOnly = True
        Me.tbPathEP_SPD.Size = New System.Drawing.Size(334, 20)
        Me.tbPathEP_SPD.TabIndex = 11
        Me.tbPathEP_SPD.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(32, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(156, 20)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Файл со штампом"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLOGO_SPD
        '
        Me.chkLOGO_SPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLOGO_SPD.Location = New System.Drawing.Point(18, 12)
        Me.chkLOGO_SPD.Name = "chkLOGO_SPD"
        Me.chkLOGO_SPD.Size = New System.Drawing.Size(284, 20)
        Me.chkLOGO_SPD.TabIndex = 10
        Me.chkLOGO_SPD.Text = "Печатать логотип Банка"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(38, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 20)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Файл с логотипом"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEP_SPD
        '
        Me.chkEP_SPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEP_SPD.Location = New System.Drawing.Point(18, 71)
        Me.chkEP_SPD.Name = "chkEP_SPD"
        Me.chkEP_SPD.Size = New System.Drawing.Size(469, 20)
        Me.chkEP_SPD.TabIndex = 15
        Me.chkEP_SPD.Text = "Печатать штамп электронного документа "
        '
        'tbPathLOGO_SPD
        '
        Me.tbPathLOGO_SPD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathLOGO_SPD.Enabled = False
        Me.tbPathLOGO_SPD.Location = New System.Drawing.Point(200, 35)
        Me.tbPathLOGO_SPD.MaxLength = 1000
        Me.tbPathLOGO_SPD.Name = "tbPathLOGO_SPD"
        Me.tbPathLOGO_SPD.ReadOnly = True
        Me.tbPathLOGO_SPD.Size = New System.Drawing.Size(334, 20)
        Me.tbPathLOGO_SPD.TabIndex = 14
        Me.tbPathLOGO_SPD.TabStop = False
        '
        'BtnPathLOGO_SPD
        '
        Me.BtnPathLOGO_SPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathLOGO_SPD.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathLOGO_SPD.Location = New System.Drawing.Point(538, 34)
        Me.BtnPathLOGO_SPD.Name = "BtnPathLOGO_SPD"
        Me.BtnPathLOGO_SPD.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathLOGO_SPD.TabIndex = 11
        Me.BtnPathLOGO_SPD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabSVO
        '
        Me.TabSVO.BackColor = System.Drawing.SystemColors.Control
        Me.TabSVO.Controls.Add(Me.Label23)
        Me.TabSVO.Controls.Add(Me.gbSVO)
        Me.TabSVO.Controls.Add(Me.chkLOGO_SVO)
        Me.TabSVO.Controls.Add(Me.Label20)
        Me.TabSVO.Controls.Add(Me.chkEP_SVO)
        Me.TabSVO.Controls.Add(Me.tbPathLOGO_SVO)
        Me.TabSVO.Controls.Add(Me.BtnPathLOGO_SVO)
        Me.TabSVO.Location = New System.Drawing.Point(4, 22)
        Me.TabSVO.Name = "TabSVO"
        Me.TabSVO.Size = New System.Drawing.Size(586, 355)
        Me.TabSVO.TabIndex = 4
        Me.TabSVO.Text = "СВО"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(38, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(530, 62)
        Me.Label23.TabIndex = 129
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'gbSVO
        '
        Me.gbSVO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSVO.Controls.Add(Me.chkCreateES_SVO)
        Me.gbSVO.Controls.Add(Me.BtnPathEP_SVO)
        Me.gbSVO.Controls.Add(Me.chkCurSetSVO)
        Me.gbSVO.Controls.Add(Me.NumLeftSVO)
        Me.gbSVO.Controls.Add(Me.Label16)
        Me.gbSVO.Controls.Add(Me.Label17)
        Me.gbSVO.Controls.Add(Me.NumTopSVO)
        Me.gbSVO.Controls.Add(Me.Label18)
        Me.gbSVO.Controls.Add(Me.chkNoSignSVO)
        Me.gbSVO.Controls.Add(Me.tbPathEP_SVO)
        Me.gbSVO.Controls.Add(Me.Label19)
        Me.gbSVO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSVO.Location = New System.Drawing.Point(6, 168)
        Me.gbSVO.Name = "gbSVO"
        Me.gbSVO.Size = New System.Drawing.Size(562, 178)
        Me.gbSVO.TabIndex = 18
        Me.gbSVO.TabStop = False
        '
        'chkCreateES_SVO
        '
        Me.chkCreateES_SVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateES_SVO.Location = New System.Drawing.Point(32, 40)
        Me.chkCreateES_SVO.Name = "chkCreateES_SVO"
        Me.chkCreateES_SVO.Size = New System.Drawing.Size(427, 20)
        Me.chkCreateES_SVO.TabIndex = 29
        Me.chkCreateES_SVO.Text = "Динамически формировать штамп"
        '
        'BtnPathEP_SVO
        '
        Me.BtnPathEP_SVO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathEP_SVO.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathEP_SVO.Location = New System.Drawing.Point(532, 16)
        Me.BtnPathEP_SVO.Name = "BtnPathEP_SVO"
        Me.BtnPathEP_SVO.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathEP_SVO.TabIndex = 12
        Me.BtnPathEP_SVO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCurSetSVO
        '
        Me.chkCurSetSVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCurSetSVO.Location = New System.Drawing.Point(194, 67)
        Me.chkCurSetSVO.Name = "chkCurSetSVO"
        Me.chkCurSetSVO.Size = New System.Drawing.Size(362, 20)
        Me.chkCurSetSVO.TabIndex = 26
        Me.chkCurSetSVO.Text = "использовать координаты по умолчанию"
        '
        'NumLeftSVO
        '
        Me.NumLeftSVO.Location = New System.Drawing.Point(194, 125)
        Me.NumLeftSVO.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumLeftSVO.Name = "NumLeftSVO"
        Me.NumLeftSVO.Size = New System.Drawing.Size(78, 20)
        Me.NumLeftSVO.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(32, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(156, 20)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "отступ слева (пиксели)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(32, 95)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(156, 20)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "отступ сверху (пиксели)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumTopSVO
        '
        Me.NumTopSVO.Location = New System.Drawing.Point(194, 95)
        Me.NumTopSVO.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumTopSVO.Name = "NumTopSVO"
        Me.NumTopSVO.Size = New System.Drawing.Size(78, 20)
        Me.NumTopSVO.TabIndex = 22
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(32, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(156, 20)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Координаты штампа:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNoSignSVO
        '
        Me.chkNoSignSVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSignSVO.Location = New System.Drawing.Point(32, 150)
        Me.chkNoSignSVO.Name = "chkNoSignSVO"
        Me.chkNoSignSVO.Size = New System.Drawing.Size(524, 20)
        Me.chkNoSignSVO.TabIndex = 20
        Me.chkNoSignSVO.Text = "Не отображать подписи уполномоченных лиц"
        '
        'tbPathEP_SVO
        '
        Me.tbPathEP_SVO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathEP_SVO.Location = New System.Drawing.Point(194, 17)
        Me.tbPathEP_SVO.MaxLength = 1000
        Me.tbPathEP_SVO.Name = "tbPathEP_SVO"
        Me.tbPathEP_SVO.ReadOnly = True
        Me.tbPathEP_SVO.Size = New System.Drawing.Size(334, 20)
        Me.tbPathEP_SVO.TabIndex = 11
        Me.tbPathEP_SVO.TabStop = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(32, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(156, 20)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Файл со штампом"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLOGO_SVO
        '
        Me.chkLOGO_SVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLOGO_SVO.Location = New System.Drawing.Point(18, 12)
        Me.chkLOGO_SVO.Name = "chkLOGO_SVO"
        Me.chkLOGO_SVO.Size = New System.Drawing.Size(284, 20)
        Me.chkLOGO_SVO.TabIndex = 16
        Me.chkLOGO_SVO.Text = "Печатать логотип Банка"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(38, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(156, 20)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Файл с логотипом"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEP_SVO
        '
        Me.chkEP_SVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEP_SVO.Location = New System.Drawing.Point(18, 71)
        Me.chkEP_SVO.Name = "chkEP_SVO"
        Me.chkEP_SVO.Size = New System.Drawing.Size(469, 20)
        Me.chkEP_SVO.TabIndex = 21
        Me.chkEP_SVO.Text = "Печатать штамп электронного документа "
        '
        'tbPathLOGO_SVO
        '
        Me.tbPathLOGO_SVO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathLOGO_SVO.Enabled = False
        Me.tbPathLOGO_SVO.Location = New System.Drawing.Point(200, 35)
        Me.tbPathLOGO_SVO.MaxLength = 1000
        Me.tbPathLOGO_SVO.Name = "tbPathLOGO_SVO"
        Me.tbPathLOGO_SVO.ReadOnly = True
        Me.tbPathLOGO_SVO.Size = New System.Drawing.Size(334, 20)
        Me.tbPathLOGO_SVO.TabIndex = 20
        Me.tbPathLOGO_SVO.TabStop = False
        '
        'BtnPathLOGO_SVO
        '
        Me.BtnPathLOGO_SVO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathLOGO_SVO.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnPathLOGO_SVO.Location = New System.Drawing.Point(538, 34)
        Me.BtnPathLOGO_SVO.Name = "BtnPathLOGO_SVO"
        Me.BtnPathLOGO_SVO.Size = New System.Drawing.Size(26, 22)
        Me.BtnPathLOGO_SVO.TabIndex = 17
        Me.BtnPathLOGO_SVO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPS
        '
        Me.TabPS.Controls.Add(Me.Label24)
        Me.TabPS.Controls.Add(Me.Label40)
        Me.TabPS.Controls.Add(Me.gbPS)
        Me.TabPS.Controls.Add(Me.chkLOGO_PS)
        Me.TabPS.Controls.Add(Me.Label2)
        Me.TabPS.Controls.Add(Me.chkEP_PS)
        Me.TabPS.Controls.Add(Me.tbPathLOGO_PS)
        Me.TabPS.Controls.Add(Me.BtnPathLOGO_PS)
        Me.TabPS.Location = New System.Drawing.Point(4, 22)
        Me.TabPS.Name = "TabPS"
        Me.TabPS.Size = New System.Drawing.Size(586, 355)
        Me.TabPS.TabIndex = 2
        Me.TabPS.Text = "ПС"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(14, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(536, 26)
        Me.Label24.TabIndex = 129
        Me.Label24.Text = "Настройка используется при формировании печатных форм ПС, оформленных по 138-И" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "и закрытых до 1 марта 2018 года"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(38, 122)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(530, 46)
        Me.Label40.TabIndex = 128
        Me.Label40.Text = resources.GetString("Label40.Text")
        '
        'TabESList
        '
        Me.TabESList.BackColor = System.Drawing.SystemColors.Control
        Me.TabESList.Controls.Add(Me.grbStampElements)
        Me.TabESList.Location = New System.Drawing.Point(4, 22)
        Me.TabESList.Name = "TabESList"
        Me.TabESList.Size = New System.Drawing.Size(586, 355)
        Me.TabESList.TabIndex = 5
        Me.TabESList.Text = "Динамически формируемые штампы"
        '
        'grbStampElements
        '
        Me.grbStampElements.Controls.Add(Me.bAdd)
        Me.grbStampElements.Controls.Add(Me.bEdit)
        Me.grbStampElements.Controls.Add(Me.bRemove)
        Me.grbStampElements.Controls.Add(Me.gridStampList)
        Me.grbStampElements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbStampElements.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbStampElements.Location = New System.Drawing.Point(0, 0)
        Me.grbStampElements.Name = "grbStampElements"
        Me.grbStampElements.Size = New System.Drawing.Size(586, 355)
        Me.grbStampElements.TabIndex = 2
        Me.grbStampElements.TabStop = False
        Me.grbStampElements.Text = "Список штампов электронных документов"
        '
        'bAdd
        '
        Me.bAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.ForeColor = System.Drawing.Color.Black
        Me.bAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd.Location = New System.Drawing.Point(543, 19)
        Me.bAdd.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(32, 23)
        Me.bAdd.TabIndex = 12
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'bEdit
        '
        Me.bEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit.BackColor = System.Drawing.Color.Transparent
        Me.bEdit.Enabled = False
        Me.bEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit.ForeColor = System.Drawing.Color.Black
        Me.bEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit.Location = New System.Drawing.Point(543, 48)
        Me.bEdit.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(32, 23)
        Me.bEdit.TabIndex = 13
        Me.bEdit.UseVisualStyleBackColor = False
        '
        'bRemove
        '
        Me.bRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove.Enabled = False
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.ForeColor = System.Drawing.Color.Black
        Me.bRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove.Location = New System.Drawing.Point(543, 77)
        Me.bRemove.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(32, 23)
        Me.bRemove.TabIndex = 14
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'gridStampList
        '
        Me.gridStampList.AllowUserToAddRows = False
        Me.gridStampList.AllowUserToDeleteRows = False
        Me.gridStampList.AllowUserToOrderColumns = True
        Me.gridStampList.AllowUserToResizeRows = False
        DataGridViewCellStyle139.BackColor = System.Drawing.Color.LightGray
        Me.gridStampList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle139
        Me.gridStampList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridStampList.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStampList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        Me.gridStampList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStampList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ES_ID, Me.ES_NAME, Me.ES_STR_COUNT, Me.ES_COLOR, Me.PRINT_VBK, Me.PRINT_SPD, Me.PRINT_SVO, Me.PRINT_PS})
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridStampList.DefaultCellStyle = DataGridViewCellStyle81
        Me.gridStampList.Legend = Nothing
        Me.gridStampList.Location = New System.Drawing.Point(6, 19)
        Me.gridStampList.Name = "gridStampList"
        Me.gridStampList.ReadOnly = True
        Me.gridStampList.RowHeadersWidth = 50
        Me.gridStampList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridStampList.RowsDefaultCellStyle = DataGridViewCellStyle82
        Me.gridStampList.RowsNumbering = True
        Me.gridStampList.RowTemplate.Height = 19
        Me.gridStampList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStampList.Size = New System.Drawing.Size(530, 330)
        Me.gridStampList.TabIndex = 1
        '
        'ES_ID
        '
        Me.ES_ID.AllowUserToSee = False
        Me.ES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_ID.DataPropertyName = "ES_ID"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.DefaultCellStyle = DataGridViewCellStyle83
        Me.ES_ID.HeaderText = "ES_ID"
        Me.ES_ID.IsPrimaryKey = True
        Me.ES_ID.Name = "ES_ID"
        Me.ES_ID.ReadOnly = True
        Me.ES_ID.Visible = False
        '
        'ES_NAME
        '
        Me.ES_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_NAME.DataPropertyName = "ES_NAME"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_NAME.DefaultCellStyle = DataGridViewCellStyle84
        Me.ES_NAME.HeaderText = "Наименование штампа"
        Me.ES_NAME.Name = "ES_NAME"
        Me.ES_NAME.ReadOnly = True
        Me.ES_NAME.Width = 150
        '
        'ES_STR_COUNT
        '
        Me.ES_STR_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_STR_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_STR_COUNT.DataPropertyName = "ES_STR_COUNT"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_STR_COUNT.DefaultCellStyle = DataGridViewCellStyle85
        Me.ES_STR_COUNT.HeaderText = "Количество строк"
        Me.ES_STR_COUNT.Name = "ES_STR_COUNT"
        Me.ES_STR_COUNT.ReadOnly = True
        Me.ES_STR_COUNT.Width = 75
        '
        'ES_COLOR
        '
        Me.ES_COLOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_COLOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_COLOR.DataPropertyName = "ES_COLOR"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_COLOR.DefaultCellStyle = DataGridViewCellStyle86
        Me.ES_COLOR.HeaderText = "Цвет штампа"
        Me.ES_COLOR.Name = "ES_COLOR"
        Me.ES_COLOR.ReadOnly = True
        Me.ES_COLOR.Visible = False
        Me.ES_COLOR.Width = 70
        '
        'PRINT_VBK
        '
        Me.PRINT_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRINT_VBK.DataPropertyName = "PRINT_VBK"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_VBK.DefaultCellStyle = DataGridViewCellStyle87
        Me.PRINT_VBK.HeaderText = "Печать ВБК"
        Me.PRINT_VBK.Name = "PRINT_VBK"
        Me.PRINT_VBK.ReadOnly = True
        Me.PRINT_VBK.Width = 60
        '
        'PRINT_SPD
        '
        Me.PRINT_SPD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_SPD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRINT_SPD.DataPropertyName = "PRINT_SPD"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_SPD.DefaultCellStyle = DataGridViewCellStyle88
        Me.PRINT_SPD.HeaderText = "Печать СПД"
        Me.PRINT_SPD.Name = "PRINT_SPD"
        Me.PRINT_SPD.ReadOnly = True
        Me.PRINT_SPD.Width = 60
        '
        'PRINT_SVO
        '
        Me.PRINT_SVO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_SVO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRINT_SVO.DataPropertyName = "PRINT_SVO"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_SVO.DefaultCellStyle = DataGridViewCellStyle89
        Me.PRINT_SVO.HeaderText = "Печать СВО"
        Me.PRINT_SVO.Name = "PRINT_SVO"
        Me.PRINT_SVO.ReadOnly = True
        Me.PRINT_SVO.Width = 60
        '
        'PRINT_PS
        '
        Me.PRINT_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRINT_PS.DataPropertyName = "PRINT_PS"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRINT_PS.DefaultCellStyle = DataGridViewCellStyle90
        Me.PRINT_PS.HeaderText = "Печать ПС"
        Me.PRINT_PS.Name = "PRINT_PS"
        Me.PRINT_PS.ReadOnly = True
        Me.PRINT_PS.Width = 60
        '
        'FrmPrintImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(603, 420)
        Me.Controls.Add(Me.TabList)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrintImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPrintImage"
        Me.Text = "Печать логотипа Банка и штампа электронного документа "
        Me.gbPS.ResumeLayout(False)
        Me.gbPS.PerformLayout()
        CType(Me.NumLeftPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTopPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVBK.ResumeLayout(False)
        Me.gbVBK.PerformLayout()
        CType(Me.NumLeftVBK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTopVBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabList.ResumeLayout(False)
        Me.TabVBK.ResumeLayout(False)
        Me.TabVBK.PerformLayout()
        Me.TabSPD.ResumeLayout(False)
        Me.TabSPD.PerformLayout()
        Me.gbSPD.ResumeLayout(False)
        Me.gbSPD.PerformLayout()
        CType(Me.NumLeftSPD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTopSPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSVO.ResumeLayout(False)
        Me.TabSVO.PerformLayout()
        Me.gbSVO.ResumeLayout(False)
        Me.gbSVO.PerformLayout()
        CType(Me.NumLeftSVO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTopSVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPS.ResumeLayout(False)
        Me.TabPS.PerformLayout()
        Me.TabESList.ResumeLayout(False)
        Me.grbStampElements.ResumeLayout(False)
        CType(Me.gridStampList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPS As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents chkLOGO_PS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbPathLOGO_PS As System.Windows.Forms.TextBox
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnPathEP_PS As System.Windows.Forms.Button
    Friend WithEvents tbPathEP_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkEP_PS As System.Windows.Forms.CheckBox
    Friend WithEvents gbVBK As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPathEP_VBK As System.Windows.Forms.Button
    Friend WithEvents tbPathEP_VBK As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkEP_VBK As System.Windows.Forms.CheckBox
    Friend WithEvents tbPathLOGO_VBK As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnPathLOGO_VBK As System.Windows.Forms.Button
    Friend WithEvents chkLOGO_VBK As System.Windows.Forms.CheckBox
    Friend WithEvents TabList As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabVBK As System.Windows.Forms.TabPage
    Friend WithEvents TabPS As System.Windows.Forms.TabPage
    Friend WithEvents chkCurSetPS As System.Windows.Forms.CheckBox
    Friend WithEvents NumLeftPS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumTopPS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkNoSignPS As System.Windows.Forms.CheckBox
    Friend WithEvents chkCurSetVBK As System.Windows.Forms.CheckBox
    Friend WithEvents NumLeftVBK As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumTopVBK As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkNoSignVBK As System.Windows.Forms.CheckBox
    Friend WithEvents TabSPD As System.Windows.Forms.TabPage
    Friend WithEvents gbSPD As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPathEP_SPD As System.Windows.Forms.Button
    Friend WithEvents chkCurSetSPD As System.Windows.Forms.CheckBox
    Friend WithEvents NumLeftSPD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumTopSPD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkNoSignSPD As System.Windows.Forms.CheckBox
    Friend WithEvents tbPathEP_SPD As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkLOGO_SPD As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkEP_SPD As System.Windows.Forms.CheckBox
    Friend WithEvents tbPathLOGO_SPD As System.Windows.Forms.TextBox
    Friend WithEvents BtnPathLOGO_SPD As System.Windows.Forms.Button
    Friend WithEvents TabSVO As System.Windows.Forms.TabPage
    Friend WithEvents gbSVO As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPathEP_SVO As System.Windows.Forms.Button
    Friend WithEvents chkCurSetSVO As System.Windows.Forms.CheckBox
    Friend WithEvents NumLeftSVO As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents NumTopSVO As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkNoSignSVO As System.Windows.Forms.CheckBox
    Friend WithEvents tbPathEP_SVO As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkLOGO_SVO As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkEP_SVO As System.Windows.Forms.CheckBox
    Friend WithEvents tbPathLOGO_SVO As System.Windows.Forms.TextBox
    Friend WithEvents BtnPathLOGO_SVO As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkCreateES_PS As System.Windows.Forms.CheckBox
    Friend WithEvents TabESList As System.Windows.Forms.TabPage
    Friend WithEvents grbStampElements As System.Windows.Forms.GroupBox
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents gridStampList As BCCAS.Data.GridView
    Friend WithEvents chkCreateES_VBK As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateES_SPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateES_SVO As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_STR_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_COLOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRINT_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRINT_SPD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRINT_SVO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRINT_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents BtnPathLOGO_PS As System.Windows.Forms.Button
End Class
