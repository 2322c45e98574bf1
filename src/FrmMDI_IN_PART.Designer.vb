<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_IN_PART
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
        Dim ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GridInPart = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_AFFILIATED = New BCCAS.Data.GridViewImageColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OKPO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OGRNIP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OKATO_KOD_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Column9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK321P = New BCCAS.Data.GridViewImageColumn()
        Me.IN_PART_REGION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PUNKT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STREET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HOUSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KORPUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OFFICE = New BCCAS.Data.GridViewTextBoxColumn()
        ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridInPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "menuSeparator1"
        ToolStripSeparator2.Size = New System.Drawing.Size(281, 6)
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "menuSeparator2"
        ToolStripSeparator3.Size = New System.Drawing.Size(281, 6)
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "menuSeparator3"
        ToolStripSeparator1.Size = New System.Drawing.Size(281, 6)
        '
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "menuSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(281, 6)
        '
        'GridInPart
        '
        Me.GridInPart.AllowUserToAddRows = False
        Me.GridInPart.AllowUserToChooseRows = True
        Me.GridInPart.AllowUserToDeleteRows = False
        Me.GridInPart.AllowUserToOrderColumns = True
        Me.GridInPart.AllowUserToResizeRows = False
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.LightGray
        Me.GridInPart.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.GridInPart.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridInPart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridInPart.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridInPart.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.GridInPart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridInPart.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PARTNER_ID, Me.PR_CLOSE, Me.NAMEP, Me.NAME_TYPE, Me.KODS, Me.NAMES, Me.PRIZ_AFFILIATED, Me.INN, Me.KIO, Me.OKPO, Me.OGRNIP, Me.OKATO_KOD_NAME, Me.Column9, Me.CHECK321P, Me.IN_PART_REGION, Me.PUNKT, Me.STREET, Me.HOUSE, Me.KORPUS, Me.OFFICE})
        Me.GridInPart.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridInPart.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridInPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridInPart.Legend = Nothing
        Me.GridInPart.Location = New System.Drawing.Point(0, 0)
        Me.GridInPart.Name = "GridInPart"
        Me.GridInPart.ReadOnly = True
        Me.GridInPart.RowHeadersVisible = False
        Me.GridInPart.RowHeadersWidth = 45
        Me.GridInPart.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridInPart.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridInPart.RowTemplate.Height = 19
        Me.GridInPart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridInPart.Size = New System.Drawing.Size(978, 361)
        Me.GridInPart.TabIndex = 2
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, ToolStripSeparator2, Me.menuLock, ToolStripSeparator3, Me.menuMass, ToolStripSeparator1, Me.menuCopyValue, Me.menuSearch, ToolStripSeparator4, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(285, 204)
        '
        'menuAdd
        '
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(284, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'menuEdit
        '
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(284, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(284, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuLock
        '
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(284, 22)
        Me.menuLock.Text = "Открыть/закрыть для редактирования"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(284, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuMassUnlock
        '
        Me.menuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.menuMassUnlock.Name = "menuMassUnlock"
        Me.menuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnlock.Text = "Открыть для редактирования"
        '
        'menuMassLock
        '
        Me.menuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.menuMassLock.Name = "menuMassLock"
        Me.menuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassLock.Text = "Закрыть для редактирования"
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(284, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(284, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuLog
        '
        Me.menuLog.Name = "menuLog"
        Me.menuLog.Size = New System.Drawing.Size(284, 22)
        Me.menuLog.Text = "Журнал событий"
        '
        'Progress
        '
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Progress.Location = New System.Drawing.Point(0, 0)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 15
        Me.Progress.Visible = False
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle6
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle7
        Me.NAMEP.HeaderText = "Наименование"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.Width = 300
        '
        'NAME_TYPE
        '
        Me.NAME_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NAME_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_TYPE.DataPropertyName = "NAME_TYPE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAME_TYPE.HeaderText = "Тип Контрагента"
        Me.NAME_TYPE.Name = "NAME_TYPE"
        Me.NAME_TYPE.ReadOnly = True
        Me.NAME_TYPE.Width = 215
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle9
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 66
        '
        'NAMES
        '
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.Width = 189
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = Nothing
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle11
        Me.PRIZ_AFFILIATED.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.HeaderText = "Аффилированное лицо"
        Me.PRIZ_AFFILIATED.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        Me.PRIZ_AFFILIATED.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PRIZ_AFFILIATED.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_AFFILIATED.Width = 120
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle12
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Width = 96
        '
        'KIO
        '
        Me.KIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KIO.DataPropertyName = "KIO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KIO.DefaultCellStyle = DataGridViewCellStyle13
        Me.KIO.HeaderText = "КИО"
        Me.KIO.Name = "KIO"
        Me.KIO.ReadOnly = True
        Me.KIO.Width = 54
        '
        'OKPO
        '
        Me.OKPO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OKPO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OKPO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OKPO.DataPropertyName = "OKPO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OKPO.DefaultCellStyle = DataGridViewCellStyle14
        Me.OKPO.HeaderText = "ОКПО"
        Me.OKPO.Name = "OKPO"
        Me.OKPO.ReadOnly = True
        Me.OKPO.Width = 85
        '
        'OGRNIP
        '
        Me.OGRNIP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OGRNIP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OGRNIP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OGRNIP.DataPropertyName = "OGRNIP"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OGRNIP.DefaultCellStyle = DataGridViewCellStyle15
        Me.OGRNIP.HeaderText = "ОГРН"
        Me.OGRNIP.Name = "OGRNIP"
        Me.OGRNIP.ReadOnly = True
        Me.OGRNIP.Width = 147
        '
        'OKATO_KOD_NAME
        '
        Me.OKATO_KOD_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OKATO_KOD_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OKATO_KOD_NAME.DataPropertyName = "OKATO_KOD_NAME"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OKATO_KOD_NAME.DefaultCellStyle = DataGridViewCellStyle16
        Me.OKATO_KOD_NAME.HeaderText = "ОКАТО"
        Me.OKATO_KOD_NAME.Name = "OKATO_KOD_NAME"
        Me.OKATO_KOD_NAME.ReadOnly = True
        Me.OKATO_KOD_NAME.Width = 190
        '
        'Column9
        '
        Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.Column9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.Column9.DataPropertyName = "DGR"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column9.HeaderText = "Дата гос. регистрации"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 98
        '
        'CHECK321P
        '
        Me.CHECK321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHECK321P.DataPropertyName = "CHECK321P"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.NullValue = Nothing
        Me.CHECK321P.DefaultCellStyle = DataGridViewCellStyle18
        Me.CHECK321P.HeaderText = "Включать в 321-П"
        Me.CHECK321P.Image = My.Resources.Resources.img_Check_16x16
        Me.CHECK321P.Name = "CHECK321P"
        Me.CHECK321P.ReadOnly = True
        Me.CHECK321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CHECK321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CHECK321P.Width = 65
        '
        'IN_PART_REGION
        '
        Me.IN_PART_REGION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_REGION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_REGION.DataPropertyName = "REGION"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_REGION.DefaultCellStyle = DataGridViewCellStyle19
        Me.IN_PART_REGION.HeaderText = "Район"
        Me.IN_PART_REGION.Name = "IN_PART_REGION"
        Me.IN_PART_REGION.ReadOnly = True
        '
        'PUNKT
        '
        Me.PUNKT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PUNKT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PUNKT.DataPropertyName = "PUNKT"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PUNKT.DefaultCellStyle = DataGridViewCellStyle20
        Me.PUNKT.HeaderText = "Город"
        Me.PUNKT.Name = "PUNKT"
        Me.PUNKT.ReadOnly = True
        '
        'STREET
        '
        Me.STREET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STREET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STREET.DataPropertyName = "STREET"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STREET.DefaultCellStyle = DataGridViewCellStyle21
        Me.STREET.HeaderText = "Улица"
        Me.STREET.Name = "STREET"
        Me.STREET.ReadOnly = True
        '
        'HOUSE
        '
        Me.HOUSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HOUSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HOUSE.DataPropertyName = "HOUSE"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HOUSE.DefaultCellStyle = DataGridViewCellStyle22
        Me.HOUSE.HeaderText = "Номер дома (владение)"
        Me.HOUSE.Name = "HOUSE"
        Me.HOUSE.ReadOnly = True
        Me.HOUSE.Width = 110
        '
        'KORPUS
        '
        Me.KORPUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KORPUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KORPUS.DataPropertyName = "KORPUS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KORPUS.DefaultCellStyle = DataGridViewCellStyle23
        Me.KORPUS.HeaderText = "Корпус (строение)"
        Me.KORPUS.Name = "KORPUS"
        Me.KORPUS.ReadOnly = True
        '
        'OFFICE
        '
        Me.OFFICE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OFFICE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OFFICE.DataPropertyName = "OFFICE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OFFICE.DefaultCellStyle = DataGridViewCellStyle24
        Me.OFFICE.HeaderText = "Офис (квартира)"
        Me.OFFICE.Name = "OFFICE"
        Me.OFFICE.ReadOnly = True
        '
        'FrmMDI_IN_PART
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 361)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridInPart)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_InPart
        Me.Name = "FrmMDI_IN_PART"
        Me.Text = "Иностранные Контрагенты"
        CType(Me.GridInPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridInPart As BCCAS.Data.GridView
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PARTNER_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents NAMEP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_AFFILIATED As BCCAS.Data.GridViewImageColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OKPO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OGRNIP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OKATO_KOD_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CHECK321P As BCCAS.Data.GridViewImageColumn
    Friend WithEvents IN_PART_REGION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PUNKT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STREET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HOUSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KORPUS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OFFICE As BCCAS.Data.GridViewTextBoxColumn
End Class
