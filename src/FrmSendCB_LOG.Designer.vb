<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSendCB_LOG
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSendCB_LOG))
        Me.grbConditions = New System.Windows.Forms.GroupBox()
        Me.cmbReportType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnClearConditions = New System.Windows.Forms.Button()
        Me.btnConditions = New System.Windows.Forms.Button()
        Me.cmbVBK_Type = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbD_SEND_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSelD_SEND_END = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnSelD_SEND_BEG = New System.Windows.Forms.Button()
        Me.tbD_SEND_END = New System.Windows.Forms.TextBox()
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.cmbPeriod = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grbLog = New System.Windows.Forms.GroupBox()
        Me.gridLOG = New BCCAS.Data.GridView()
        Me.ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MONTH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DEKADE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SEND = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cntMnuDel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteFromLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.grbConditions.SuspendLayout()
        Me.grbPeriod.SuspendLayout()
        Me.grbLog.SuspendLayout()
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuDel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbConditions
        '
        Me.grbConditions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbConditions.Controls.Add(Me.cmbReportType)
        Me.grbConditions.Controls.Add(Me.Label5)
        Me.grbConditions.Controls.Add(Me.btnClearConditions)
        Me.grbConditions.Controls.Add(Me.btnConditions)
        Me.grbConditions.Controls.Add(Me.cmbVBK_Type)
        Me.grbConditions.Controls.Add(Me.Label4)
        Me.grbConditions.Controls.Add(Me.Label3)
        Me.grbConditions.Controls.Add(Me.tbD_SEND_BEG)
        Me.grbConditions.Controls.Add(Me.Label9)
        Me.grbConditions.Controls.Add(Me.btnSelD_SEND_END)
        Me.grbConditions.Controls.Add(Me.Label10)
        Me.grbConditions.Controls.Add(Me.btnSelD_SEND_BEG)
        Me.grbConditions.Controls.Add(Me.tbD_SEND_END)
        Me.grbConditions.Controls.Add(Me.grbPeriod)
        Me.grbConditions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbConditions.Location = New System.Drawing.Point(8, 8)
        Me.grbConditions.Name = "grbConditions"
        Me.grbConditions.Size = New System.Drawing.Size(725, 184)
        Me.grbConditions.TabIndex = 0
        Me.grbConditions.TabStop = False
        Me.grbConditions.Text = "Условия отбора информации"
        '
        'cmbReportType
        '
        Me.cmbReportType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbReportType.FormattingEnabled = True
        Me.cmbReportType.Location = New System.Drawing.Point(180, 16)
        Me.cmbReportType.Name = "cmbReportType"
        Me.cmbReportType.Size = New System.Drawing.Size(539, 21)
        Me.cmbReportType.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Тип отчёта"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClearConditions
        '
        Me.btnClearConditions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearConditions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearConditions.Location = New System.Drawing.Point(379, 155)
        Me.btnClearConditions.Name = "btnClearConditions"
        Me.btnClearConditions.Size = New System.Drawing.Size(167, 23)
        Me.btnClearConditions.TabIndex = 18
        Me.btnClearConditions.TabStop = False
        Me.btnClearConditions.Text = "Очистить условия отбора"
        Me.btnClearConditions.UseVisualStyleBackColor = True
        '
        'btnConditions
        '
        Me.btnConditions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConditions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConditions.Location = New System.Drawing.Point(552, 155)
        Me.btnConditions.Name = "btnConditions"
        Me.btnConditions.Size = New System.Drawing.Size(167, 23)
        Me.btnConditions.TabIndex = 17
        Me.btnConditions.TabStop = False
        Me.btnConditions.Text = "Применить условия отбора"
        Me.btnConditions.UseVisualStyleBackColor = True
        '
        'cmbVBK_Type
        '
        Me.cmbVBK_Type.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVBK_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBK_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVBK_Type.FormattingEnabled = True
        Me.cmbVBK_Type.Location = New System.Drawing.Point(180, 44)
        Me.cmbVBK_Type.Name = "cmbVBK_Type"
        Me.cmbVBK_Type.Size = New System.Drawing.Size(539, 21)
        Me.cmbVBK_Type.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Тип ВБК"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Дата передачи ВБК"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SEND_BEG
        '
        Me.tbD_SEND_BEG.Location = New System.Drawing.Point(194, 122)
        Me.tbD_SEND_BEG.MaxLength = 10
        Me.tbD_SEND_BEG.Name = "tbD_SEND_BEG"
        Me.tbD_SEND_BEG.Size = New System.Drawing.Size(100, 20)
        Me.tbD_SEND_BEG.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(177, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "с"
        '
        'btnSelD_SEND_END
        '
        Me.btnSelD_SEND_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_SEND_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_SEND_END.Location = New System.Drawing.Point(473, 121)
        Me.btnSelD_SEND_END.Name = "btnSelD_SEND_END"
        Me.btnSelD_SEND_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_SEND_END.TabIndex = 14
        Me.btnSelD_SEND_END.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(329, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "по"
        '
        'btnSelD_SEND_BEG
        '
        Me.btnSelD_SEND_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_SEND_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_SEND_BEG.Location = New System.Drawing.Point(300, 121)
        Me.btnSelD_SEND_BEG.Name = "btnSelD_SEND_BEG"
        Me.btnSelD_SEND_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_SEND_BEG.TabIndex = 11
        Me.btnSelD_SEND_BEG.TabStop = False
        '
        'tbD_SEND_END
        '
        Me.tbD_SEND_END.Location = New System.Drawing.Point(359, 122)
        Me.tbD_SEND_END.MaxLength = 10
        Me.tbD_SEND_END.Name = "tbD_SEND_END"
        Me.tbD_SEND_END.Size = New System.Drawing.Size(108, 20)
        Me.tbD_SEND_END.TabIndex = 6
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.cmbPeriod)
        Me.grbPeriod.Controls.Add(Me.cmbMonth)
        Me.grbPeriod.Controls.Add(Me.cmbYear)
        Me.grbPeriod.Controls.Add(Me.Label2)
        Me.grbPeriod.Controls.Add(Me.Label1)
        Me.grbPeriod.Controls.Add(Me.Label7)
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(3, 68)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(716, 48)
        Me.grbPeriod.TabIndex = 1
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчетный период"
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.Location = New System.Drawing.Point(461, 18)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(249, 21)
        Me.cmbPeriod.TabIndex = 4
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(252, 18)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(139, 21)
        Me.cmbMonth.TabIndex = 3
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(66, 18)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(102, 21)
        Me.cmbYear.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(401, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Период"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(177, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Месяц"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Год"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbLog
        '
        Me.grbLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbLog.Controls.Add(Me.gridLOG)
        Me.grbLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbLog.Location = New System.Drawing.Point(8, 198)
        Me.grbLog.Name = "grbLog"
        Me.grbLog.Size = New System.Drawing.Size(725, 236)
        Me.grbLog.TabIndex = 1
        Me.grbLog.TabStop = False
        Me.grbLog.Text = "Список переданных ВБК"
        '
        'gridLOG
        '
        Me.gridLOG.AllowUserToAddRows = False
        Me.gridLOG.AllowUserToDeleteRows = False
        Me.gridLOG.AllowUserToOrderColumns = True
        Me.gridLOG.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridLOG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridLOG.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLOG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridLOG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLOG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.RESIDENT_ID, Me.PS_ID, Me.YEAR, Me.MONTH, Me.DEKADE, Me.D_SEND, Me.N_PS, Me.NAMER, Me.UID_NAME})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLOG.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridLOG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLOG.Legend = Nothing
        Me.gridLOG.Location = New System.Drawing.Point(3, 16)
        Me.gridLOG.Name = "gridLOG"
        Me.gridLOG.ReadOnly = True
        Me.gridLOG.RowHeadersWidth = 25
        Me.gridLOG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridLOG.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridLOG.RowsNumbering = True
        Me.gridLOG.RowTemplate.Height = 19
        Me.gridLOG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridLOG.Size = New System.Drawing.Size(719, 217)
        Me.gridLOG.TabIndex = 15
        '
        'ID
        '
        Me.ID.AllowUserToSee = False
        Me.ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.ID.HeaderText = "ID"
        Me.ID.IsPrimaryKey = True
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'YEAR
        '
        Me.YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.YEAR.DataPropertyName = "YEAR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.DefaultCellStyle = DataGridViewCellStyle8
        Me.YEAR.FillWeight = 30.0!
        Me.YEAR.HeaderText = "Год"
        Me.YEAR.Name = "YEAR"
        Me.YEAR.ReadOnly = True
        Me.YEAR.Width = 70
        '
        'MONTH
        '
        Me.MONTH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MONTH.DataPropertyName = "MONTH"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.DefaultCellStyle = DataGridViewCellStyle11
        Me.MONTH.FillWeight = 30.0!
        Me.MONTH.HeaderText = "Месяц"
        Me.MONTH.Name = "MONTH"
        Me.MONTH.ReadOnly = True
        '
        'DEKADE
        '
        Me.DEKADE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEKADE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DEKADE.DataPropertyName = "DEKADE_PERIOD"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEKADE.DefaultCellStyle = DataGridViewCellStyle14
        Me.DEKADE.FillWeight = 30.0!
        Me.DEKADE.HeaderText = "Период"
        Me.DEKADE.Name = "DEKADE"
        Me.DEKADE.ReadOnly = True
        Me.DEKADE.Width = 120
        '
        'D_SEND
        '
        Me.D_SEND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SEND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SEND.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_SEND.DataPropertyName = "D_SEND"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_SEND.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_SEND.FillWeight = 30.0!
        Me.D_SEND.HeaderText = "Дата передачи"
        Me.D_SEND.Name = "D_SEND"
        Me.D_SEND.ReadOnly = True
        Me.D_SEND.Width = 80
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle16
        Me.N_PS.FillWeight = 60.0!
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 140
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMER.FillWeight = 120.0!
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 230
        '
        'UID_NAME
        '
        Me.UID_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID_NAME.DataPropertyName = "UID_NAME"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.UID_NAME.FillWeight = 120.0!
        Me.UID_NAME.HeaderText = "Пользователь"
        Me.UID_NAME.Name = "UID_NAME"
        Me.UID_NAME.ReadOnly = True
        Me.UID_NAME.Width = 230
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(640, 440)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 21
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Закрыть"
        '
        'cntMnuDel
        '
        Me.cntMnuDel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteFromLog})
        Me.cntMnuDel.Name = "cntMnuDel"
        Me.cntMnuDel.Size = New System.Drawing.Size(264, 26)
        '
        'mnuDeleteFromLog
        '
        Me.mnuDeleteFromLog.Name = "mnuDeleteFromLog"
        Me.mnuDeleteFromLog.Size = New System.Drawing.Size(263, 22)
        Me.mnuDeleteFromLog.Text = "Удалить информацию из журнала"
        '
        'FrmSendCB_LOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 467)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grbLog)
        Me.Controls.Add(Me.grbConditions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSendCB_LOG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал регистрации ВБК, переданных в ЦБ РФ в рамках строк 13 и 141 Приложени" &
    "я 2 к 6406-У"
        Me.grbConditions.ResumeLayout(False)
        Me.grbConditions.PerformLayout()
        Me.grbPeriod.ResumeLayout(False)
        Me.grbLog.ResumeLayout(False)
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMnuDel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grbConditions As System.Windows.Forms.GroupBox
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbD_SEND_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSelD_SEND_END As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSelD_SEND_BEG As System.Windows.Forms.Button
    Friend WithEvents tbD_SEND_END As System.Windows.Forms.TextBox
    Friend WithEvents cmbVBK_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClearConditions As System.Windows.Forms.Button
    Friend WithEvents btnConditions As System.Windows.Forms.Button
    Friend WithEvents grbLog As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gridLOG As BCCAS.Data.GridView
    Friend WithEvents cmbReportType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cntMnuDel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteFromLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MONTH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DEKADE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SEND As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UID_NAME As BCCAS.Data.GridViewTextBoxColumn
End Class
