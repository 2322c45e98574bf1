Partial Class Frm664CalcAmountPrevMonth
	Inherits System.Windows.Forms.Form

	'Форма переопределяет dispose для очистки списка компонентов.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button

	'Является обязательной для конструктора форм Windows Forms
	Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnProtocol As System.Windows.Forms.Button

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelAll As System.Windows.Forms.Button
    Friend WithEvents MnuDel As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDelAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_User As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Default As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Mod As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLeg As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BtnCompare As System.Windows.Forms.Button
    Friend WithEvents lbAmoun As System.Windows.Forms.Label
    Friend WithEvents lbAmountMonth As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGrid
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents btnRefreshFilter As System.Windows.Forms.Button
    Friend WithEvents tbDateFix_PO As System.Windows.Forms.TextBox
    Friend WithEvents tbDateFix_C As System.Windows.Forms.TextBox
    Friend WithEvents cmbUsers As System.Windows.Forms.ComboBox
    Friend WithEvents CntMnuGrid As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuCompare As System.Windows.Forms.MenuItem
    Friend WithEvents MnuProtocol As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GridFIX As System.Windows.Forms.DataGrid
    Friend WithEvents btnMonth_DateFix_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DateFix_C As System.Windows.Forms.Button
    Friend WithEvents chkDelUsers As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664CalcAmountPrevMonth))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkDelUsers = New System.Windows.Forms.CheckBox
        Me.btnMonth_DateFix_PO = New System.Windows.Forms.Button
        Me.btnMonth_DateFix_C = New System.Windows.Forms.Button
        Me.btnRefreshFilter = New System.Windows.Forms.Button
        Me.btnClearFilter = New System.Windows.Forms.Button
        Me.cmbUsers = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbDateFix_PO = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbDateFix_C = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Grid = New System.Windows.Forms.DataGrid
        Me.CntMnuGrid = New System.Windows.Forms.ContextMenu
        Me.MnuCompare = New System.Windows.Forms.MenuItem
        Me.MnuProtocol = New System.Windows.Forms.MenuItem
        Me.MnuDel = New System.Windows.Forms.MenuItem
        Me.MnuDelAll = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuColor = New System.Windows.Forms.MenuItem
        Me.MnuShowLeg = New System.Windows.Forms.MenuItem
        Me.MnuColorOff = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnProtocol = New System.Windows.Forms.Button
        Me.BtnCompare = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnDelAll = New System.Windows.Forms.Button
        Me.lbAmoun = New System.Windows.Forms.Label
        Me.lbAmountMonth = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GridFIX = New System.Windows.Forms.DataGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridFIX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkDelUsers)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DateFix_PO)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DateFix_C)
        Me.GroupBox1.Controls.Add(Me.btnRefreshFilter)
        Me.GroupBox1.Controls.Add(Me.btnClearFilter)
        Me.GroupBox1.Controls.Add(Me.cmbUsers)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.tbDateFix_PO)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.tbDateFix_C)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(640, 131)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации в Журнале фиксации состояния отчётности"
        '
        'chkDelUsers
        '
        Me.chkDelUsers.BackColor = System.Drawing.Color.Silver
        Me.chkDelUsers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDelUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkDelUsers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelUsers.Location = New System.Drawing.Point(8, 70)
        Me.chkDelUsers.Name = "chkDelUsers"
        Me.chkDelUsers.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.chkDelUsers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDelUsers.Size = New System.Drawing.Size(618, 20)
        Me.chkDelUsers.TabIndex = 135
        Me.chkDelUsers.Text = "Отображать фиксацию состояния отчётности, в том числе удалённых пользователей"
        Me.chkDelUsers.UseVisualStyleBackColor = False
        '
        'btnMonth_DateFix_PO
        '
        Me.btnMonth_DateFix_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DateFix_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DateFix_PO.Location = New System.Drawing.Point(486, 19)
        Me.btnMonth_DateFix_PO.Name = "btnMonth_DateFix_PO"
        Me.btnMonth_DateFix_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DateFix_PO.TabIndex = 134
        Me.btnMonth_DateFix_PO.TabStop = False
        '
        'btnMonth_DateFix_C
        '
        Me.btnMonth_DateFix_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DateFix_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DateFix_C.Location = New System.Drawing.Point(315, 19)
        Me.btnMonth_DateFix_C.Name = "btnMonth_DateFix_C"
        Me.btnMonth_DateFix_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DateFix_C.TabIndex = 133
        Me.btnMonth_DateFix_C.TabStop = False
        '
        'btnRefreshFilter
        '
        Me.btnRefreshFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRefreshFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefreshFilter.Location = New System.Drawing.Point(458, 102)
        Me.btnRefreshFilter.Name = "btnRefreshFilter"
        Me.btnRefreshFilter.Size = New System.Drawing.Size(168, 23)
        Me.btnRefreshFilter.TabIndex = 11
        Me.btnRefreshFilter.Text = "Применить условия отбора"
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClearFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearFilter.Location = New System.Drawing.Point(284, 102)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(168, 23)
        Me.btnClearFilter.TabIndex = 10
        Me.btnClearFilter.Text = "Очистить условия отбора"
        '
        'cmbUsers
        '
        Me.cmbUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsers.DropDownWidth = 352
        Me.cmbUsers.Location = New System.Drawing.Point(210, 45)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(416, 21)
        Me.cmbUsers.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(176, 20)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Ф.И.О. Пользователя"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDateFix_PO
        '
        Me.tbDateFix_PO.Location = New System.Drawing.Point(381, 20)
        Me.tbDateFix_PO.MaxLength = 10
        Me.tbDateFix_PO.Name = "tbDateFix_PO"
        Me.tbDateFix_PO.Size = New System.Drawing.Size(99, 20)
        Me.tbDateFix_PO.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(349, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 16)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "по"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDateFix_C
        '
        Me.tbDateFix_C.Location = New System.Drawing.Point(210, 20)
        Me.tbDateFix_C.MaxLength = 10
        Me.tbDateFix_C.Name = "tbDateFix_C"
        Me.tbDateFix_C.Size = New System.Drawing.Size(99, 20)
        Me.tbDateFix_C.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(192, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 20)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "с"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(176, 20)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Дата фиксации"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grid
        '
        Me.Grid.AllowSorting = False
        Me.Grid.AlternatingBackColor = System.Drawing.Color.Silver
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.BackColor = System.Drawing.Color.White
        Me.Grid.CaptionBackColor = System.Drawing.Color.Navy
        Me.Grid.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Grid.CaptionForeColor = System.Drawing.Color.White
        Me.Grid.CaptionVisible = False
        Me.Grid.ContextMenu = Me.CntMnuGrid
        Me.Grid.DataMember = ""
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Grid.ForeColor = System.Drawing.Color.Black
        Me.Grid.GridLineColor = System.Drawing.Color.Silver
        Me.Grid.HeaderBackColor = System.Drawing.Color.Silver
        Me.Grid.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Grid.HeaderForeColor = System.Drawing.Color.Black
        Me.Grid.LinkColor = System.Drawing.Color.Maroon
        Me.Grid.Location = New System.Drawing.Point(8, 16)
        Me.Grid.Name = "Grid"
        Me.Grid.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.Grid.ParentRowsForeColor = System.Drawing.Color.Black
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionBackColor = System.Drawing.Color.Maroon
        Me.Grid.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.Size = New System.Drawing.Size(624, 301)
        Me.Grid.TabIndex = 13
        Me.Grid.TabStop = False
        '
        'CntMnuGrid
        '
        Me.CntMnuGrid.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuCompare, Me.MnuProtocol, Me.MnuDel, Me.MnuDelAll, Me.MenuItem1, Me.MenuItem2, Me.MnuColor, Me.MnuTunGrid})
        '
        'MnuCompare
        '
        Me.MnuCompare.Index = 0
        Me.MnuCompare.Text = "Сравнить"
        '
        'MnuProtocol
        '
        Me.MnuProtocol.Index = 1
        Me.MnuProtocol.Text = "Протокол"
        '
        'MnuDel
        '
        Me.MnuDel.Index = 2
        Me.MnuDel.Text = "Удалить"
        '
        'MnuDelAll
        '
        Me.MnuDelAll.Index = 3
        Me.MnuDelAll.Text = "Удалить все"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = False
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        Me.MenuItem2.Visible = False
        '
        'MnuColor
        '
        Me.MnuColor.Index = 6
        Me.MnuColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLeg, Me.MnuColorOff})
        Me.MnuColor.Text = "Цветовая поддержка"
        Me.MnuColor.Visible = False
        '
        'MnuShowLeg
        '
        Me.MnuShowLeg.Index = 0
        Me.MnuShowLeg.Text = "Условные обозначения"
        '
        'MnuColorOff
        '
        Me.MnuColorOff.Index = 1
        Me.MnuColorOff.Text = "Отключить"
        '
        'MnuTunGrid
        '
        Me.MnuTunGrid.Index = 7
        Me.MnuTunGrid.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGrid_User, Me.MnuTunGrid_Default, Me.MenuItem7, Me.MnuTunGrid_Mod})
        Me.MnuTunGrid.Text = "Настройка формы"
        '
        'MnuTunGrid_User
        '
        Me.MnuTunGrid_User.Checked = True
        Me.MnuTunGrid_User.Index = 0
        Me.MnuTunGrid_User.Text = "Пользовательская"
        '
        'MnuTunGrid_Default
        '
        Me.MnuTunGrid_Default.Index = 1
        Me.MnuTunGrid_Default.Text = "По умолчанию"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'MnuTunGrid_Mod
        '
        Me.MnuTunGrid_Mod.Index = 3
        Me.MnuTunGrid_Mod.Text = "Изменить пользовательскую настройку"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(555, 524)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 18
        Me.BtnExit.Text = "Закрыть"
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtocol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProtocol.Location = New System.Drawing.Point(107, 524)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(93, 23)
        Me.btnProtocol.TabIndex = 15
        Me.btnProtocol.Text = "Протокол"
        '
        'BtnCompare
        '
        Me.BtnCompare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCompare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnCompare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCompare.Location = New System.Drawing.Point(8, 524)
        Me.BtnCompare.Name = "BtnCompare"
        Me.BtnCompare.Size = New System.Drawing.Size(93, 23)
        Me.BtnCompare.TabIndex = 14
        Me.BtnCompare.Text = "Сравнить"
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDel.Location = New System.Drawing.Point(218, 524)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(93, 23)
        Me.btnDel.TabIndex = 16
        Me.btnDel.Text = "Удалить"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 553)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(656, 24)
        Me.StatusBar1.TabIndex = 29
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 639
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Grid)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(640, 325)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Журнал фиксации состояния отчётности"
        '
        'btnDelAll
        '
        Me.btnDelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDelAll.Location = New System.Drawing.Point(317, 524)
        Me.btnDelAll.Name = "btnDelAll"
        Me.btnDelAll.Size = New System.Drawing.Size(93, 23)
        Me.btnDelAll.TabIndex = 17
        Me.btnDelAll.Text = "Удалить все"
        '
        'lbAmoun
        '
        Me.lbAmoun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbAmoun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAmoun.Location = New System.Drawing.Point(8, 16)
        Me.lbAmoun.Name = "lbAmoun"
        Me.lbAmoun.Size = New System.Drawing.Size(515, 20)
        Me.lbAmoun.TabIndex = 31
        Me.lbAmoun.Text = "Рекомендованное количество отчётных периодов для повторного формирования отчётнос" & _
            "ти:"
        Me.lbAmoun.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAmountMonth
        '
        Me.lbAmountMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbAmountMonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbAmountMonth.Location = New System.Drawing.Point(576, 16)
        Me.lbAmountMonth.Name = "lbAmountMonth"
        Me.lbAmountMonth.Size = New System.Drawing.Size(52, 20)
        Me.lbAmountMonth.TabIndex = 32
        Me.lbAmountMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lbAmoun)
        Me.GroupBox2.Controls.Add(Me.lbAmountMonth)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 470)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(640, 48)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Результаты сравнения"
        '
        'GridFIX
        '
        Me.GridFIX.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridFIX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridFIX.BackColor = System.Drawing.Color.White
        Me.GridFIX.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridFIX.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridFIX.CaptionForeColor = System.Drawing.Color.White
        Me.GridFIX.CaptionVisible = False
        Me.GridFIX.ContextMenu = Me.CntMnuGrid
        Me.GridFIX.DataMember = ""
        Me.GridFIX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridFIX.ForeColor = System.Drawing.Color.Black
        Me.GridFIX.GridLineColor = System.Drawing.Color.Silver
        Me.GridFIX.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridFIX.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridFIX.HeaderForeColor = System.Drawing.Color.Black
        Me.GridFIX.LinkColor = System.Drawing.Color.Maroon
        Me.GridFIX.Location = New System.Drawing.Point(8, 16)
        Me.GridFIX.Name = "GridFIX"
        Me.GridFIX.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridFIX.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridFIX.ReadOnly = True
        Me.GridFIX.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridFIX.SelectionForeColor = System.Drawing.Color.White
        Me.GridFIX.Size = New System.Drawing.Size(624, 201)
        Me.GridFIX.TabIndex = 13
        Me.GridFIX.TabStop = False
        '
        'Frm664CalcAmountPrevMonth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(656, 577)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnProtocol)
        Me.Controls.Add(Me.btnDelAll)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnCompare)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm664CalcAmountPrevMonth"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Frm664CalcAmountPrevMonth "
        Me.Text = "Выявление предыдущих отчётных периодов, в которых произошли изменения"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridFIX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
