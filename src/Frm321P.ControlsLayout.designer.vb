Partial Class Frm321P
    Inherits System.Windows.Forms.Form

    'Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm321P))
        Me.btnMakeFileZapros = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbDbfContent = New System.Windows.Forms.GroupBox
        Me.lbNamerNotSend = New System.Windows.Forms.Label
        Me.btnToExcel = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.LbCountNotSend = New System.Windows.Forms.Label
        Me.GridNotSend = New System.Windows.Forms.DataGrid
        Me.CntMnuNotSend = New System.Windows.Forms.ContextMenu
        Me.MnuAddNotSend = New System.Windows.Forms.MenuItem
        Me.MnuEditNotSend = New System.Windows.Forms.MenuItem
        Me.MnuDelNotSend = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MnuFiltrNotSend = New System.Windows.Forms.MenuItem
        Me.MnuAllOperNotSend = New System.Windows.Forms.MenuItem
        Me.MnuOperAddUser = New System.Windows.Forms.MenuItem
        Me.MnuOperAddSystem = New System.Windows.Forms.MenuItem
        Me.MnuOperNotCheck = New System.Windows.Forms.MenuItem
        Me.MnuOperCheck = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MnuColorNotSend = New System.Windows.Forms.MenuItem
        Me.MnuShowLegNotSend = New System.Windows.Forms.MenuItem
        Me.MnuColorOffNotSend = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MnuTunGridNotSend_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGridNotSend_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MnuTunGridNotSend_Mod = New System.Windows.Forms.MenuItem
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnRefreshFilter = New System.Windows.Forms.Button
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.TxtDATE_Z = New System.Windows.Forms.TextBox
        Me.TxtNUM_Z = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtFileName = New System.Windows.Forms.TextBox
        Me.TxtFilePath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.btnClearFilter = New System.Windows.Forms.Button
        Me.tbDATA_END = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbDATA_BEG = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.BtnRunMonitor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbTypeOper = New System.Windows.Forms.ComboBox
        Me.GbFIO = New System.Windows.Forms.GroupBox
        Me.cmbFIO = New System.Windows.Forms.ComboBox
        Me.tbKOD_TELEFON = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTELEFON = New System.Windows.Forms.TextBox
        Me.GbDbfFile = New System.Windows.Forms.GroupBox
        Me.TabOperations = New System.Windows.Forms.TabControl
        Me.TabNull = New System.Windows.Forms.TabPage
        Me.TabMonitor = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LbNamerMonitor = New System.Windows.Forms.Label
        Me.btnPerenosMonitor = New System.Windows.Forms.Button
        Me.btnDelAllMonitor = New System.Windows.Forms.Button
        Me.btnToExcelMonitor = New System.Windows.Forms.Button
        Me.btnDelMonitor = New System.Windows.Forms.Button
        Me.btnUnSelectAllMonitor = New System.Windows.Forms.Button
        Me.LbCountMonitor = New System.Windows.Forms.Label
        Me.GridMonitor = New System.Windows.Forms.DataGrid
        Me.CntMnuMonitor = New System.Windows.Forms.ContextMenu
        Me.MnuDel = New System.Windows.Forms.MenuItem
        Me.MnuDelAll = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuFiltrMonitor = New System.Windows.Forms.MenuItem
        Me.MnuAllMonitor = New System.Windows.Forms.MenuItem
        Me.MnuCriticalOper = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuColorMonitor = New System.Windows.Forms.MenuItem
        Me.MnuShowLegMonitor = New System.Windows.Forms.MenuItem
        Me.MnuColorOffMonitor = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem
        Me.btnSelectAllMonitor = New System.Windows.Forms.Button
        Me.TabNotSend = New System.Windows.Forms.TabPage
        Me.TabSend = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbText = New System.Windows.Forms.Label
        Me.lbNamerSend = New System.Windows.Forms.Label
        Me.btnMakeRepDBF = New System.Windows.Forms.Button
        Me.btnEditSend = New System.Windows.Forms.Button
        Me.btnPerenos = New System.Windows.Forms.Button
        Me.LbCountSend = New System.Windows.Forms.Label
        Me.GridSend = New System.Windows.Forms.DataGrid
        Me.CntMnuSend = New System.Windows.Forms.ContextMenu
        Me.MnuEditSend = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MnuFiltrSend = New System.Windows.Forms.MenuItem
        Me.MnuAllOperSend = New System.Windows.Forms.MenuItem
        Me.MnuOperSendToday = New System.Windows.Forms.MenuItem
        Me.MnuOperSendFirst = New System.Windows.Forms.MenuItem
        Me.MnuOperSendTerror = New System.Windows.Forms.MenuItem
        Me.MnuOperSendEdit = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MnuTunGridSend_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGridSend_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MnuTunGridSend_Mod = New System.Windows.Forms.MenuItem
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnTunerMonitor = New System.Windows.Forms.Button
        Me.GbDbfContent.SuspendLayout()
        CType(Me.GridNotSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbUslOtbora.SuspendLayout()
        Me.GbFIO.SuspendLayout()
        Me.GbDbfFile.SuspendLayout()
        Me.TabOperations.SuspendLayout()
        Me.TabMonitor.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNotSend.SuspendLayout()
        Me.TabSend.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnMakeFileZapros
        '
        Me.btnMakeFileZapros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeFileZapros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeFileZapros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeFileZapros.Location = New System.Drawing.Point(8, 166)
        Me.btnMakeFileZapros.Name = "btnMakeFileZapros"
        Me.btnMakeFileZapros.Size = New System.Drawing.Size(184, 23)
        Me.btnMakeFileZapros.TabIndex = 21
        Me.btnMakeFileZapros.Text = "Сформировать DBF-файл ОЭС"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(600, 568)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 31
        Me.btnClose.Text = "Закрыть"
        '
        'GbDbfContent
        '
        Me.GbDbfContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDbfContent.Controls.Add(Me.lbNamerNotSend)
        Me.GbDbfContent.Controls.Add(Me.btnToExcel)
        Me.GbDbfContent.Controls.Add(Me.btnDel)
        Me.GbDbfContent.Controls.Add(Me.btnEdit)
        Me.GbDbfContent.Controls.Add(Me.BtnAdd)
        Me.GbDbfContent.Controls.Add(Me.btnUnSelectAll)
        Me.GbDbfContent.Controls.Add(Me.LbCountNotSend)
        Me.GbDbfContent.Controls.Add(Me.GridNotSend)
        Me.GbDbfContent.Controls.Add(Me.btnSelectAll)
        Me.GbDbfContent.Controls.Add(Me.btnMakeFileZapros)
        Me.GbDbfContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDbfContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDbfContent.Location = New System.Drawing.Point(8, 5)
        Me.GbDbfContent.Name = "GbDbfContent"
        Me.GbDbfContent.Size = New System.Drawing.Size(680, 195)
        Me.GbDbfContent.TabIndex = 15
        Me.GbDbfContent.TabStop = False
        Me.GbDbfContent.Text = "Операции, введенные Пользователями и рекомендованные Системой"
        '
        'lbNamerNotSend
        '
        Me.lbNamerNotSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNamerNotSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbNamerNotSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbNamerNotSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbNamerNotSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNamerNotSend.Location = New System.Drawing.Point(72, 144)
        Me.lbNamerNotSend.Name = "lbNamerNotSend"
        Me.lbNamerNotSend.Size = New System.Drawing.Size(494, 16)
        Me.lbNamerNotSend.TabIndex = 32
        Me.lbNamerNotSend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnToExcel
        '
        Me.btnToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnToExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnToExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnToExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnToExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnToExcel.Location = New System.Drawing.Point(572, 166)
        Me.btnToExcel.Name = "btnToExcel"
        Me.btnToExcel.Size = New System.Drawing.Size(99, 23)
        Me.btnToExcel.TabIndex = 30
        Me.btnToExcel.Text = "Показать"
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(572, 136)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(99, 23)
        Me.btnDel.TabIndex = 20
        Me.btnDel.Text = "Удалить"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEdit.Location = New System.Drawing.Point(572, 104)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(99, 23)
        Me.btnEdit.TabIndex = 19
        Me.btnEdit.Text = "Изменить"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAdd.Location = New System.Drawing.Point(572, 75)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(99, 23)
        Me.BtnAdd.TabIndex = 18
        Me.BtnAdd.Text = "Добавить"
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(572, 46)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(99, 23)
        Me.btnUnSelectAll.TabIndex = 17
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'LbCountNotSend
        '
        Me.LbCountNotSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCountNotSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountNotSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountNotSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCountNotSend.Location = New System.Drawing.Point(8, 144)
        Me.LbCountNotSend.Name = "LbCountNotSend"
        Me.LbCountNotSend.Size = New System.Drawing.Size(64, 16)
        Me.LbCountNotSend.TabIndex = 29
        '
        'GridNotSend
        '
        Me.GridNotSend.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridNotSend.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridNotSend.BackColor = System.Drawing.Color.White
        Me.GridNotSend.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridNotSend.CaptionForeColor = System.Drawing.Color.White
        Me.GridNotSend.CaptionVisible = False
        Me.GridNotSend.ContextMenu = Me.CntMnuNotSend
        Me.GridNotSend.DataMember = ""
        Me.GridNotSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridNotSend.ForeColor = System.Drawing.Color.Black
        Me.GridNotSend.GridLineColor = System.Drawing.Color.Silver
        Me.GridNotSend.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridNotSend.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridNotSend.HeaderForeColor = System.Drawing.Color.Black
        Me.GridNotSend.LinkColor = System.Drawing.Color.Maroon
        Me.GridNotSend.Location = New System.Drawing.Point(8, 16)
        Me.GridNotSend.Name = "GridNotSend"
        Me.GridNotSend.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridNotSend.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridNotSend.PreferredRowHeight = 11
        Me.GridNotSend.ReadOnly = True
        Me.GridNotSend.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridNotSend.SelectionForeColor = System.Drawing.Color.White
        Me.GridNotSend.Size = New System.Drawing.Size(558, 128)
        Me.GridNotSend.TabIndex = 29
        Me.GridNotSend.TabStop = False
        '
        'CntMnuNotSend
        '
        Me.CntMnuNotSend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAddNotSend, Me.MnuEditNotSend, Me.MnuDelNotSend, Me.MenuItem5, Me.MnuFiltrNotSend, Me.MenuItem13, Me.MnuColorNotSend, Me.MenuItem14})
        '
        'MnuAddNotSend
        '
        Me.MnuAddNotSend.Index = 0
        Me.MnuAddNotSend.Text = "Добавить"
        '
        'MnuEditNotSend
        '
        Me.MnuEditNotSend.Index = 1
        Me.MnuEditNotSend.Text = "Изменить"
        '
        'MnuDelNotSend
        '
        Me.MnuDelNotSend.Index = 2
        Me.MnuDelNotSend.Text = "Удалить"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'MnuFiltrNotSend
        '
        Me.MnuFiltrNotSend.Index = 4
        Me.MnuFiltrNotSend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAllOperNotSend, Me.MnuOperAddUser, Me.MnuOperAddSystem, Me.MnuOperNotCheck, Me.MnuOperCheck})
        Me.MnuFiltrNotSend.Text = "Фильтр"
        '
        'MnuAllOperNotSend
        '
        Me.MnuAllOperNotSend.Index = 0
        Me.MnuAllOperNotSend.Text = "Все операции для выгрузки в файл"
        '
        'MnuOperAddUser
        '
        Me.MnuOperAddUser.Index = 1
        Me.MnuOperAddUser.Text = "Операции введенные Пользователем"
        '
        'MnuOperAddSystem
        '
        Me.MnuOperAddSystem.Index = 2
        Me.MnuOperAddSystem.Text = "Операции рекомендованные Системой"
        '
        'MnuOperNotCheck
        '
        Me.MnuOperNotCheck.Index = 3
        Me.MnuOperNotCheck.Text = "Операции обнаруженные на основе автоматических рекомендаций и непроверенные Польз" & _
            "ователем"
        '
        'MnuOperCheck
        '
        Me.MnuOperCheck.Index = 4
        Me.MnuOperCheck.Text = "Операции обнаруженные на основе автоматических рекомендаций и проверенные Пользов" & _
            "ателем"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 5
        Me.MenuItem13.Text = "-"
        '
        'MnuColorNotSend
        '
        Me.MnuColorNotSend.Index = 6
        Me.MnuColorNotSend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLegNotSend, Me.MnuColorOffNotSend})
        Me.MnuColorNotSend.Text = "Цветовая поддержка"
        '
        'MnuShowLegNotSend
        '
        Me.MnuShowLegNotSend.Index = 0
        Me.MnuShowLegNotSend.Text = "Условные обозначения"
        '
        'MnuColorOffNotSend
        '
        Me.MnuColorOffNotSend.Index = 1
        Me.MnuColorOffNotSend.Text = "Отключить"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 7
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGridNotSend_User, Me.MnuTunGridNotSend_Default, Me.MenuItem17, Me.MnuTunGridNotSend_Mod})
        Me.MenuItem14.Text = "Настройка формы"
        '
        'MnuTunGridNotSend_User
        '
        Me.MnuTunGridNotSend_User.Checked = True
        Me.MnuTunGridNotSend_User.Index = 0
        Me.MnuTunGridNotSend_User.Text = "Пользовательская"
        '
        'MnuTunGridNotSend_Default
        '
        Me.MnuTunGridNotSend_Default.Index = 1
        Me.MnuTunGridNotSend_Default.Text = "По умолчанию"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "-"
        '
        'MnuTunGridNotSend_Mod
        '
        Me.MnuTunGridNotSend_Mod.Index = 3
        Me.MnuTunGridNotSend_Mod.Text = "Изменить пользовательскую настройку"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(572, 16)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(99, 23)
        Me.btnSelectAll.TabIndex = 16
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'btnRefreshFilter
        '
        Me.btnRefreshFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRefreshFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefreshFilter.Location = New System.Drawing.Point(522, 72)
        Me.btnRefreshFilter.Name = "btnRefreshFilter"
        Me.btnRefreshFilter.Size = New System.Drawing.Size(176, 23)
        Me.btnRefreshFilter.TabIndex = 14
        Me.btnRefreshFilter.Text = "Применить условия отбора"
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(672, 89)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 9
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь для DBF-файла ОЭС ")
        '
        'TxtDATE_Z
        '
        Me.TxtDATE_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtDATE_Z.Location = New System.Drawing.Point(406, 40)
        Me.TxtDATE_Z.MaxLength = 10
        Me.TxtDATE_Z.Name = "TxtDATE_Z"
        Me.TxtDATE_Z.Size = New System.Drawing.Size(96, 20)
        Me.TxtDATE_Z.TabIndex = 7
        '
        'TxtNUM_Z
        '
        Me.TxtNUM_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtNUM_Z.Location = New System.Drawing.Point(192, 40)
        Me.TxtNUM_Z.MaxLength = 2
        Me.TxtNUM_Z.Name = "TxtNUM_Z"
        Me.TxtNUM_Z.Size = New System.Drawing.Size(64, 20)
        Me.TxtNUM_Z.TabIndex = 6
        Me.ToolTip_Comm.SetToolTip(Me.TxtNUM_Z, "Номер файла за текущий день")
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(264, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Номер файла за день"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFileName
        '
        Me.TxtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtFileName.Location = New System.Drawing.Point(192, 65)
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.ReadOnly = True
        Me.TxtFileName.Size = New System.Drawing.Size(474, 20)
        Me.TxtFileName.TabIndex = 7
        Me.TxtFileName.TabStop = False
        '
        'TxtFilePath
        '
        Me.TxtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtFilePath.Location = New System.Drawing.Point(192, 90)
        Me.TxtFilePath.Name = "TxtFilePath"
        Me.TxtFilePath.ReadOnly = True
        Me.TxtFilePath.Size = New System.Drawing.Size(474, 20)
        Me.TxtFilePath.TabIndex = 8
        Me.TxtFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Путь к файлу"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(672, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 12
        Me.btnFindResident.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnFindResident, "Поиск Клиента Банка")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnClearFilter)
        Me.GbUslOtbora.Controls.Add(Me.tbDATA_END)
        Me.GbUslOtbora.Controls.Add(Me.Label12)
        Me.GbUslOtbora.Controls.Add(Me.tbDATA_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label13)
        Me.GbUslOtbora.Controls.Add(Me.Label14)
        Me.GbUslOtbora.Controls.Add(Me.Label7)
        Me.GbUslOtbora.Controls.Add(Me.cmbResidents)
        Me.GbUslOtbora.Controls.Add(Me.btnFindResident)
        Me.GbUslOtbora.Controls.Add(Me.btnRefreshFilter)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 215)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(706, 105)
        Me.GbUslOtbora.TabIndex = 8
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора информации "
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClearFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearFilter.Location = New System.Drawing.Point(7, 72)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(176, 23)
        Me.btnClearFilter.TabIndex = 13
        Me.btnClearFilter.Text = "Очистить условия отбора"
        '
        'tbDATA_END
        '
        Me.tbDATA_END.Location = New System.Drawing.Point(448, 40)
        Me.tbDATA_END.MaxLength = 10
        Me.tbDATA_END.Name = "tbDATA_END"
        Me.tbDATA_END.Size = New System.Drawing.Size(192, 20)
        Me.tbDATA_END.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(416, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "по"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATA_BEG
        '
        Me.tbDATA_BEG.AcceptsReturn = True
        Me.tbDATA_BEG.Location = New System.Drawing.Point(216, 40)
        Me.tbDATA_BEG.MaxLength = 10
        Me.tbDATA_BEG.Name = "tbDATA_BEG"
        Me.tbDATA_BEG.Size = New System.Drawing.Size(184, 20)
        Me.tbDATA_BEG.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(192, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 20)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "с"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(176, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Дата операции"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Клиент Банка"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(192, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(474, 21)
        Me.cmbResidents.TabIndex = 9
        '
        'BtnRunMonitor
        '
        Me.BtnRunMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnRunMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRunMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnRunMonitor.Location = New System.Drawing.Point(8, 165)
        Me.BtnRunMonitor.Name = "BtnRunMonitor"
        Me.BtnRunMonitor.Size = New System.Drawing.Size(360, 23)
        Me.BtnRunMonitor.TabIndex = 21
        Me.BtnRunMonitor.Text = "Обнаружить операции на основе автоматических рекомендаций"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(248, 20)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Тип операции по передаче файла"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTypeOper
        '
        Me.cmbTypeOper.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTypeOper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeOper.Location = New System.Drawing.Point(264, 15)
        Me.cmbTypeOper.Name = "cmbTypeOper"
        Me.cmbTypeOper.Size = New System.Drawing.Size(402, 21)
        Me.cmbTypeOper.TabIndex = 5
        '
        'GbFIO
        '
        Me.GbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFIO.Controls.Add(Me.cmbFIO)
        Me.GbFIO.Controls.Add(Me.tbKOD_TELEFON)
        Me.GbFIO.Controls.Add(Me.Label2)
        Me.GbFIO.Controls.Add(Me.Label1)
        Me.GbFIO.Controls.Add(Me.txtTELEFON)
        Me.GbFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFIO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFIO.Location = New System.Drawing.Point(8, 5)
        Me.GbFIO.Name = "GbFIO"
        Me.GbFIO.Size = New System.Drawing.Size(706, 72)
        Me.GbFIO.TabIndex = 0
        Me.GbFIO.TabStop = False
        Me.GbFIO.Text = "Ответственное лицо, сформировавшее ОЭС"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(192, 16)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(506, 21)
        Me.cmbFIO.TabIndex = 1
        '
        'tbKOD_TELEFON
        '
        Me.tbKOD_TELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKOD_TELEFON.Location = New System.Drawing.Point(192, 40)
        Me.tbKOD_TELEFON.MaxLength = 6
        Me.tbKOD_TELEFON.Name = "tbKOD_TELEFON"
        Me.tbKOD_TELEFON.Size = New System.Drawing.Size(64, 20)
        Me.tbKOD_TELEFON.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Контактный телефон"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ФИО"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTELEFON
        '
        Me.txtTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTELEFON.Location = New System.Drawing.Point(264, 40)
        Me.txtTELEFON.MaxLength = 10
        Me.txtTELEFON.Name = "txtTELEFON"
        Me.txtTELEFON.Size = New System.Drawing.Size(224, 20)
        Me.txtTELEFON.TabIndex = 3
        '
        'GbDbfFile
        '
        Me.GbDbfFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDbfFile.BackColor = System.Drawing.SystemColors.Control
        Me.GbDbfFile.Controls.Add(Me.Label15)
        Me.GbDbfFile.Controls.Add(Me.cmbTypeOper)
        Me.GbDbfFile.Controls.Add(Me.Label3)
        Me.GbDbfFile.Controls.Add(Me.TxtNUM_Z)
        Me.GbDbfFile.Controls.Add(Me.Label4)
        Me.GbDbfFile.Controls.Add(Me.TxtDATE_Z)
        Me.GbDbfFile.Controls.Add(Me.Label6)
        Me.GbDbfFile.Controls.Add(Me.TxtFileName)
        Me.GbDbfFile.Controls.Add(Me.Label5)
        Me.GbDbfFile.Controls.Add(Me.TxtFilePath)
        Me.GbDbfFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbDbfFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDbfFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDbfFile.Location = New System.Drawing.Point(8, 85)
        Me.GbDbfFile.Name = "GbDbfFile"
        Me.GbDbfFile.Size = New System.Drawing.Size(706, 123)
        Me.GbDbfFile.TabIndex = 4
        Me.GbDbfFile.TabStop = False
        Me.GbDbfFile.Text = "DBF-файл ОЭС"
        '
        'TabOperations
        '
        Me.TabOperations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabOperations.Controls.Add(Me.TabNull)
        Me.TabOperations.Controls.Add(Me.TabMonitor)
        Me.TabOperations.Controls.Add(Me.TabNotSend)
        Me.TabOperations.Controls.Add(Me.TabSend)
        Me.TabOperations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabOperations.Location = New System.Drawing.Point(8, 328)
        Me.TabOperations.Name = "TabOperations"
        Me.TabOperations.SelectedIndex = 0
        Me.TabOperations.Size = New System.Drawing.Size(704, 232)
        Me.TabOperations.TabIndex = 24
        '
        'TabNull
        '
        Me.TabNull.Location = New System.Drawing.Point(4, 22)
        Me.TabNull.Name = "TabNull"
        Me.TabNull.Size = New System.Drawing.Size(696, 206)
        Me.TabNull.TabIndex = 2
        '
        'TabMonitor
        '
        Me.TabMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabMonitor.Controls.Add(Me.GroupBox2)
        Me.TabMonitor.Location = New System.Drawing.Point(4, 22)
        Me.TabMonitor.Name = "TabMonitor"
        Me.TabMonitor.Size = New System.Drawing.Size(696, 206)
        Me.TabMonitor.TabIndex = 3
        Me.TabMonitor.Text = "Список обнаруженных операций "
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LbNamerMonitor)
        Me.GroupBox2.Controls.Add(Me.btnPerenosMonitor)
        Me.GroupBox2.Controls.Add(Me.btnDelAllMonitor)
        Me.GroupBox2.Controls.Add(Me.btnToExcelMonitor)
        Me.GroupBox2.Controls.Add(Me.btnDelMonitor)
        Me.GroupBox2.Controls.Add(Me.btnUnSelectAllMonitor)
        Me.GroupBox2.Controls.Add(Me.LbCountMonitor)
        Me.GroupBox2.Controls.Add(Me.GridMonitor)
        Me.GroupBox2.Controls.Add(Me.btnSelectAllMonitor)
        Me.GroupBox2.Controls.Add(Me.BtnRunMonitor)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 195)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Операции, рекомендованные Системой"
        '
        'LbNamerMonitor
        '
        Me.LbNamerMonitor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNamerMonitor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNamerMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNamerMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNamerMonitor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNamerMonitor.Location = New System.Drawing.Point(72, 144)
        Me.LbNamerMonitor.Name = "LbNamerMonitor"
        Me.LbNamerMonitor.Size = New System.Drawing.Size(494, 16)
        Me.LbNamerMonitor.TabIndex = 31
        Me.LbNamerMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPerenosMonitor
        '
        Me.btnPerenosMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPerenosMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPerenosMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPerenosMonitor.Location = New System.Drawing.Point(376, 165)
        Me.btnPerenosMonitor.Name = "btnPerenosMonitor"
        Me.btnPerenosMonitor.Size = New System.Drawing.Size(296, 23)
        Me.btnPerenosMonitor.TabIndex = 22
        Me.btnPerenosMonitor.Text = "Перенести в список операций для выгрузки в файл"
        '
        'btnDelAllMonitor
        '
        Me.btnDelAllMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDelAllMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelAllMonitor.Location = New System.Drawing.Point(572, 105)
        Me.btnDelAllMonitor.Name = "btnDelAllMonitor"
        Me.btnDelAllMonitor.Size = New System.Drawing.Size(99, 23)
        Me.btnDelAllMonitor.TabIndex = 19
        Me.btnDelAllMonitor.Text = "Удалить все"
        '
        'btnToExcelMonitor
        '
        Me.btnToExcelMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnToExcelMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnToExcelMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnToExcelMonitor.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnToExcelMonitor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnToExcelMonitor.Location = New System.Drawing.Point(572, 135)
        Me.btnToExcelMonitor.Name = "btnToExcelMonitor"
        Me.btnToExcelMonitor.Size = New System.Drawing.Size(99, 23)
        Me.btnToExcelMonitor.TabIndex = 20
        Me.btnToExcelMonitor.Text = "Показать"
        '
        'btnDelMonitor
        '
        Me.btnDelMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDelMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelMonitor.Location = New System.Drawing.Point(572, 75)
        Me.btnDelMonitor.Name = "btnDelMonitor"
        Me.btnDelMonitor.Size = New System.Drawing.Size(99, 23)
        Me.btnDelMonitor.TabIndex = 18
        Me.btnDelMonitor.Text = "Удалить"
        '
        'btnUnSelectAllMonitor
        '
        Me.btnUnSelectAllMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAllMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAllMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAllMonitor.Location = New System.Drawing.Point(572, 46)
        Me.btnUnSelectAllMonitor.Name = "btnUnSelectAllMonitor"
        Me.btnUnSelectAllMonitor.Size = New System.Drawing.Size(99, 23)
        Me.btnUnSelectAllMonitor.TabIndex = 17
        Me.btnUnSelectAllMonitor.Text = "Отменить все"
        '
        'LbCountMonitor
        '
        Me.LbCountMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCountMonitor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCountMonitor.Location = New System.Drawing.Point(8, 144)
        Me.LbCountMonitor.Name = "LbCountMonitor"
        Me.LbCountMonitor.Size = New System.Drawing.Size(64, 16)
        Me.LbCountMonitor.TabIndex = 29
        '
        'GridMonitor
        '
        Me.GridMonitor.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridMonitor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridMonitor.BackColor = System.Drawing.Color.White
        Me.GridMonitor.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridMonitor.CaptionForeColor = System.Drawing.Color.White
        Me.GridMonitor.CaptionVisible = False
        Me.GridMonitor.ContextMenu = Me.CntMnuMonitor
        Me.GridMonitor.DataMember = ""
        Me.GridMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridMonitor.ForeColor = System.Drawing.Color.Black
        Me.GridMonitor.GridLineColor = System.Drawing.Color.Silver
        Me.GridMonitor.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridMonitor.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridMonitor.HeaderForeColor = System.Drawing.Color.Black
        Me.GridMonitor.LinkColor = System.Drawing.Color.Maroon
        Me.GridMonitor.Location = New System.Drawing.Point(8, 16)
        Me.GridMonitor.Name = "GridMonitor"
        Me.GridMonitor.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridMonitor.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridMonitor.PreferredRowHeight = 11
        Me.GridMonitor.ReadOnly = True
        Me.GridMonitor.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridMonitor.SelectionForeColor = System.Drawing.Color.White
        Me.GridMonitor.Size = New System.Drawing.Size(558, 128)
        Me.GridMonitor.TabIndex = 29
        Me.GridMonitor.TabStop = False
        '
        'CntMnuMonitor
        '
        Me.CntMnuMonitor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuDel, Me.MnuDelAll, Me.MenuItem1, Me.MnuFiltrMonitor, Me.MenuItem2, Me.MnuColorMonitor, Me.MnuTunGrid})
        '
        'MnuDel
        '
        Me.MnuDel.Index = 0
        Me.MnuDel.Text = "Удалить"
        '
        'MnuDelAll
        '
        Me.MnuDelAll.Index = 1
        Me.MnuDelAll.Text = "Удалить все"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'MnuFiltrMonitor
        '
        Me.MnuFiltrMonitor.Index = 3
        Me.MnuFiltrMonitor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAllMonitor, Me.MnuCriticalOper})
        Me.MnuFiltrMonitor.Text = "Фильтр"
        '
        'MnuAllMonitor
        '
        Me.MnuAllMonitor.Index = 0
        Me.MnuAllMonitor.Text = "Все обнаруженные операции"
        '
        'MnuCriticalOper
        '
        Me.MnuCriticalOper.Index = 1
        Me.MnuCriticalOper.Text = "Операции, рекомендованные для переноса в список операций для выгрузки в DBF файл"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'MnuColorMonitor
        '
        Me.MnuColorMonitor.Index = 5
        Me.MnuColorMonitor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLegMonitor, Me.MnuColorOffMonitor})
        Me.MnuColorMonitor.Text = "Цветовая поддержка"
        '
        'MnuShowLegMonitor
        '
        Me.MnuShowLegMonitor.Index = 0
        Me.MnuShowLegMonitor.Text = "Условные обозначения"
        '
        'MnuColorOffMonitor
        '
        Me.MnuColorOffMonitor.Index = 1
        Me.MnuColorOffMonitor.Text = "Отключить"
        '
        'MnuTunGrid
        '
        Me.MnuTunGrid.Index = 6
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
        'btnSelectAllMonitor
        '
        Me.btnSelectAllMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAllMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllMonitor.Location = New System.Drawing.Point(572, 16)
        Me.btnSelectAllMonitor.Name = "btnSelectAllMonitor"
        Me.btnSelectAllMonitor.Size = New System.Drawing.Size(99, 23)
        Me.btnSelectAllMonitor.TabIndex = 16
        Me.btnSelectAllMonitor.Text = "Выбрать все"
        '
        'TabNotSend
        '
        Me.TabNotSend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabNotSend.Controls.Add(Me.GbDbfContent)
        Me.TabNotSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabNotSend.Location = New System.Drawing.Point(4, 22)
        Me.TabNotSend.Name = "TabNotSend"
        Me.TabNotSend.Size = New System.Drawing.Size(696, 206)
        Me.TabNotSend.TabIndex = 0
        Me.TabNotSend.Text = "Список операций для выгрузки в файл"
        Me.TabNotSend.ToolTipText = "Список операций для выгрузки в файл"
        '
        'TabSend
        '
        Me.TabSend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSend.Controls.Add(Me.GroupBox1)
        Me.TabSend.Location = New System.Drawing.Point(4, 22)
        Me.TabSend.Name = "TabSend"
        Me.TabSend.Size = New System.Drawing.Size(696, 206)
        Me.TabSend.TabIndex = 1
        Me.TabSend.Text = "Список выгруженных операций"
        Me.TabSend.ToolTipText = "Список выгруженных операций"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lbText)
        Me.GroupBox1.Controls.Add(Me.lbNamerSend)
        Me.GroupBox1.Controls.Add(Me.btnMakeRepDBF)
        Me.GroupBox1.Controls.Add(Me.btnEditSend)
        Me.GroupBox1.Controls.Add(Me.btnPerenos)
        Me.GroupBox1.Controls.Add(Me.LbCountSend)
        Me.GroupBox1.Controls.Add(Me.GridSend)
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 197)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        '
        'lbText
        '
        Me.lbText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbText.Location = New System.Drawing.Point(240, 166)
        Me.lbText.Name = "lbText"
        Me.lbText.Size = New System.Drawing.Size(432, 26)
        Me.lbText.TabIndex = 37
        '
        'lbNamerSend
        '
        Me.lbNamerSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNamerSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbNamerSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbNamerSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbNamerSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNamerSend.Location = New System.Drawing.Point(72, 144)
        Me.lbNamerSend.Name = "lbNamerSend"
        Me.lbNamerSend.Size = New System.Drawing.Size(494, 16)
        Me.lbNamerSend.TabIndex = 35
        Me.lbNamerSend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMakeRepDBF
        '
        Me.btnMakeRepDBF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeRepDBF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeRepDBF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeRepDBF.Location = New System.Drawing.Point(8, 166)
        Me.btnMakeRepDBF.Name = "btnMakeRepDBF"
        Me.btnMakeRepDBF.Size = New System.Drawing.Size(192, 23)
        Me.btnMakeRepDBF.TabIndex = 34
        Me.btnMakeRepDBF.Text = "Сформировать DBF-файл ОЭС"
        '
        'btnEditSend
        '
        Me.btnEditSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEditSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditSend.Location = New System.Drawing.Point(580, 104)
        Me.btnEditSend.Name = "btnEditSend"
        Me.btnEditSend.Size = New System.Drawing.Size(93, 23)
        Me.btnEditSend.TabIndex = 33
        Me.btnEditSend.Text = "Изменить"
        '
        'btnPerenos
        '
        Me.btnPerenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPerenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPerenos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPerenos.Location = New System.Drawing.Point(580, 10)
        Me.btnPerenos.Name = "btnPerenos"
        Me.btnPerenos.Size = New System.Drawing.Size(93, 78)
        Me.btnPerenos.TabIndex = 32
        Me.btnPerenos.Text = "Перенести в список операций для выгрузки в файл"
        '
        'LbCountSend
        '
        Me.LbCountSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCountSend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCountSend.Location = New System.Drawing.Point(8, 144)
        Me.LbCountSend.Name = "LbCountSend"
        Me.LbCountSend.Size = New System.Drawing.Size(64, 16)
        Me.LbCountSend.TabIndex = 29
        '
        'GridSend
        '
        Me.GridSend.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridSend.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridSend.BackColor = System.Drawing.Color.White
        Me.GridSend.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridSend.CaptionForeColor = System.Drawing.Color.White
        Me.GridSend.CaptionVisible = False
        Me.GridSend.ContextMenu = Me.CntMnuSend
        Me.GridSend.DataMember = ""
        Me.GridSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridSend.ForeColor = System.Drawing.Color.Black
        Me.GridSend.GridLineColor = System.Drawing.Color.Silver
        Me.GridSend.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridSend.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridSend.HeaderForeColor = System.Drawing.Color.Black
        Me.GridSend.LinkColor = System.Drawing.Color.Maroon
        Me.GridSend.Location = New System.Drawing.Point(8, 10)
        Me.GridSend.Name = "GridSend"
        Me.GridSend.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridSend.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridSend.PreferredRowHeight = 11
        Me.GridSend.ReadOnly = True
        Me.GridSend.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridSend.SelectionForeColor = System.Drawing.Color.White
        Me.GridSend.Size = New System.Drawing.Size(558, 135)
        Me.GridSend.TabIndex = 29
        Me.GridSend.TabStop = False
        '
        'CntMnuSend
        '
        Me.CntMnuSend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuEditSend, Me.MenuItem16, Me.MnuFiltrSend, Me.MenuItem24, Me.MenuItem25})
        '
        'MnuEditSend
        '
        Me.MnuEditSend.Index = 0
        Me.MnuEditSend.Text = "Изменить"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "-"
        '
        'MnuFiltrSend
        '
        Me.MnuFiltrSend.Index = 2
        Me.MnuFiltrSend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAllOperSend, Me.MnuOperSendToday, Me.MnuOperSendFirst, Me.MnuOperSendTerror, Me.MnuOperSendEdit})
        Me.MnuFiltrSend.Text = "Фильтр"
        '
        'MnuAllOperSend
        '
        Me.MnuAllOperSend.Index = 0
        Me.MnuAllOperSend.Text = "Все выгруженные операции"
        '
        'MnuOperSendToday
        '
        Me.MnuOperSendToday.Index = 1
        Me.MnuOperSendToday.Text = "Операции, выгруженные в течение текущего дня"
        '
        'MnuOperSendFirst
        '
        Me.MnuOperSendFirst.Index = 2
        Me.MnuOperSendFirst.Text = "Первичная передача файла ОЭС"
        '
        'MnuOperSendTerror
        '
        Me.MnuOperSendTerror.Index = 3
        Me.MnuOperSendTerror.Text = "Передача файла с информацией, связанной с финансированием терроризма"
        '
        'MnuOperSendEdit
        '
        Me.MnuOperSendEdit.Index = 4
        Me.MnuOperSendEdit.Text = "Передача скорректированного файла"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 3
        Me.MenuItem24.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 4
        Me.MenuItem25.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGridSend_User, Me.MnuTunGridSend_Default, Me.MenuItem28, Me.MnuTunGridSend_Mod})
        Me.MenuItem25.Text = "Настройка формы"
        '
        'MnuTunGridSend_User
        '
        Me.MnuTunGridSend_User.Checked = True
        Me.MnuTunGridSend_User.Index = 0
        Me.MnuTunGridSend_User.Text = "Пользовательская"
        '
        'MnuTunGridSend_Default
        '
        Me.MnuTunGridSend_Default.Index = 1
        Me.MnuTunGridSend_Default.Text = "По умолчанию"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 2
        Me.MenuItem28.Text = "-"
        '
        'MnuTunGridSend_Mod
        '
        Me.MnuTunGridSend_Mod.Index = 3
        Me.MnuTunGridSend_Mod.Text = "Изменить пользовательскую настройку"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(32, 168)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(184, 23)
        Me.btnRefresh.TabIndex = 36
        Me.btnRefresh.Text = "Обновить информацию"
        Me.btnRefresh.Visible = False
        '
        'btnTunerMonitor
        '
        Me.btnTunerMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTunerMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTunerMonitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTunerMonitor.Location = New System.Drawing.Point(28, 568)
        Me.btnTunerMonitor.Name = "btnTunerMonitor"
        Me.btnTunerMonitor.Size = New System.Drawing.Size(360, 23)
        Me.btnTunerMonitor.TabIndex = 30
        Me.btnTunerMonitor.Text = "Настройка автоматических рекомендаций"
        '
        'Frm321P
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(720, 598)
        Me.Controls.Add(Me.TabOperations)
        Me.Controls.Add(Me.GbDbfFile)
        Me.Controls.Add(Me.GbFIO)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnTunerMonitor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm321P"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Информация о противодействии легализации (отмыванию) доходов, полученных престу" & _
            "пным путем, и финансированию терроризма (321-П)"
        Me.ToolTip_Comm.SetToolTip(Me, "Информация о противодействии легализации (отмыванию) доходов, полученных преступн" & _
                "ым путем, и финансированию терроризма")
        Me.GbDbfContent.ResumeLayout(False)
        CType(Me.GridNotSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbFIO.ResumeLayout(False)
        Me.GbFIO.PerformLayout()
        Me.GbDbfFile.ResumeLayout(False)
        Me.GbDbfFile.PerformLayout()
        Me.TabOperations.ResumeLayout(False)
        Me.TabMonitor.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNotSend.ResumeLayout(False)
        Me.TabSend.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
