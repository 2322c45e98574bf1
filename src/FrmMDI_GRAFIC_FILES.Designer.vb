<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_GRAFIC_FILES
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
        Dim menuSeparator111 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator112 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator11 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator113 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator114 As System.Windows.Forms.ToolStripSeparator
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.GridGraficFiles = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.txtRequestDocumentName = New System.Windows.Forms.Label()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.REFERS_DOCUMENT_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NAME_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOCUMENT_NUMBER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOCUMENT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOCUMENT_PART_NUMBER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_SAVE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_PATH_URL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_SAVE = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator111 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator112 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator113 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator114 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridGraficFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator111
        '
        menuSeparator111.Name = "menuSeparator1"
        menuSeparator111.Size = New System.Drawing.Size(281, 6)
        '
        'menuSeparator112
        '
        menuSeparator112.Name = "menuSeparator2"
        menuSeparator112.Size = New System.Drawing.Size(281, 6)
        '
        'menuMassSeparator11
        '
        menuMassSeparator11.Name = "menuMassSeparator1"
        menuMassSeparator11.Size = New System.Drawing.Size(232, 6)
        '
        'menuSeparator113
        '
        menuSeparator113.Name = "menuSeparator3"
        menuSeparator113.Size = New System.Drawing.Size(281, 6)
        '
        'menuSeparator114
        '
        menuSeparator114.Name = "menuSeparator4"
        menuSeparator114.Size = New System.Drawing.Size(281, 6)
        '
        'GridGraficFiles
        '
        Me.GridGraficFiles.AllowUserToAddRows = False
        Me.GridGraficFiles.AllowUserToChooseRows = True
        Me.GridGraficFiles.AllowUserToDeleteRows = False
        Me.GridGraficFiles.AllowUserToOrderColumns = True
        Me.GridGraficFiles.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridGraficFiles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridGraficFiles.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridGraficFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridGraficFiles.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGraficFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridGraficFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGraficFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.FILES_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.REFERS_DOCUMENT_NAME, Me.NAME_DOC, Me.DOCUMENT_NUMBER, Me.DOCUMENT_DATE, Me.DOCUMENT_PART_NUMBER, Me.TYPE_SAVE_NAME, Me.NAME_PATH_URL, Me.PRIM, Me.DKOR, Me.D_LOAD, Me.U_ISB_ID, Me.TYPE_SAVE})
        Me.GridGraficFiles.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGraficFiles.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridGraficFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGraficFiles.Legend = Nothing
        Me.GridGraficFiles.Location = New System.Drawing.Point(0, 28)
        Me.GridGraficFiles.Name = "GridGraficFiles"
        Me.GridGraficFiles.ReadOnly = True
        Me.GridGraficFiles.RowHeadersVisible = False
        Me.GridGraficFiles.RowHeadersWidth = 45
        Me.GridGraficFiles.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridGraficFiles.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridGraficFiles.RowTemplate.Height = 19
        Me.GridGraficFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGraficFiles.Size = New System.Drawing.Size(978, 484)
        Me.GridGraficFiles.TabIndex = 2
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, menuSeparator111, Me.menuLock, menuSeparator112, Me.menuMass, menuSeparator113, Me.menuView, menuSeparator114, Me.menuCopyValue, Me.menuSearch, Me.menuSeparator5, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(285, 232)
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
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, menuMassSeparator11, Me.menuMassUnlock, Me.menuMassLock})
        Me.menuMass.Image = Global.ELSANOR.My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(284, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = Global.ELSANOR.My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuMassUnlock
        '
        Me.menuMassUnlock.Image = Global.ELSANOR.My.Resources.Resources.img_actionUNLOCK_24x24
        Me.menuMassUnlock.Name = "menuMassUnlock"
        Me.menuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnlock.Text = "Открыть для редактирования"
        '
        'menuMassLock
        '
        Me.menuMassLock.Image = Global.ELSANOR.My.Resources.Resources.img_actionLOCK_24x24
        Me.menuMassLock.Name = "menuMassLock"
        Me.menuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassLock.Text = "Закрыть для редактирования"
        '
        'menuView
        '
        Me.menuView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuView.Name = "menuView"
        Me.menuView.Size = New System.Drawing.Size(284, 22)
        Me.menuView.Text = "Просмотр"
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
        'menuSeparator5
        '
        Me.menuSeparator5.Name = "menuSeparator5"
        Me.menuSeparator5.Size = New System.Drawing.Size(281, 6)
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
        Me.Progress.Location = New System.Drawing.Point(0, 28)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 16
        Me.Progress.Visible = False
        '
        'txtRequestDocumentName
        '
        Me.txtRequestDocumentName.AutoSize = True
        Me.txtRequestDocumentName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRequestDocumentName.Location = New System.Drawing.Point(3, 8)
        Me.txtRequestDocumentName.Name = "txtRequestDocumentName"
        Me.txtRequestDocumentName.Size = New System.Drawing.Size(121, 13)
        Me.txtRequestDocumentName.TabIndex = 17
        Me.txtRequestDocumentName.Text = "ПД № 1 от 05.11.2019"
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'FILES_ID
        '
        Me.FILES_ID.AllowUserToSee = False
        Me.FILES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILES_ID.DataPropertyName = "FILES_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.FILES_ID.HeaderText = "FILES_ID"
        Me.FILES_ID.IsPrimaryKey = True
        Me.FILES_ID.Name = "FILES_ID"
        Me.FILES_ID.ReadOnly = True
        Me.FILES_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle8
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = Global.ELSANOR.My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'PR_LOAD
        '
        Me.PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_LOAD.ColumnHeaderVisible = False
        Me.PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle9
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = Global.ELSANOR.My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'REFERS_DOCUMENT_NAME
        '
        Me.REFERS_DOCUMENT_NAME.DataPropertyName = "REFERS_DOCUMENT_NAME"
        Me.REFERS_DOCUMENT_NAME.HeaderText = "Документ в АСВКБ"
        Me.REFERS_DOCUMENT_NAME.Name = "REFERS_DOCUMENT_NAME"
        Me.REFERS_DOCUMENT_NAME.ReadOnly = True
        Me.REFERS_DOCUMENT_NAME.Width = 300
        '
        'NAME_DOC
        '
        Me.NAME_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_DOC.DataPropertyName = "NAME_DOC"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAME_DOC.HeaderText = "Вид документа"
        Me.NAME_DOC.Name = "NAME_DOC"
        Me.NAME_DOC.ReadOnly = True
        Me.NAME_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAME_DOC.Width = 200
        '
        'DOCUMENT_NUMBER
        '
        Me.DOCUMENT_NUMBER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOCUMENT_NUMBER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOCUMENT_NUMBER.DataPropertyName = "DOCUMENT_NUMBER"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOCUMENT_NUMBER.DefaultCellStyle = DataGridViewCellStyle12
        Me.DOCUMENT_NUMBER.HeaderText = "Номер документа"
        Me.DOCUMENT_NUMBER.Name = "DOCUMENT_NUMBER"
        Me.DOCUMENT_NUMBER.ReadOnly = True
        Me.DOCUMENT_NUMBER.Width = 131
        '
        'DOCUMENT_DATE
        '
        Me.DOCUMENT_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOCUMENT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOCUMENT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOCUMENT_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DOCUMENT_DATE.DataPropertyName = "DOCUMENT_DATE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.DOCUMENT_DATE.DefaultCellStyle = DataGridViewCellStyle13
        Me.DOCUMENT_DATE.HeaderText = "Дата документа"
        Me.DOCUMENT_DATE.Name = "DOCUMENT_DATE"
        Me.DOCUMENT_DATE.ReadOnly = True
        Me.DOCUMENT_DATE.Width = 72
        '
        'DOCUMENT_PART_NUMBER
        '
        Me.DOCUMENT_PART_NUMBER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOCUMENT_PART_NUMBER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOCUMENT_PART_NUMBER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOCUMENT_PART_NUMBER.DataPropertyName = "DOCUMENT_PART_NUMBER"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOCUMENT_PART_NUMBER.DefaultCellStyle = DataGridViewCellStyle14
        Me.DOCUMENT_PART_NUMBER.HeaderText = "Порядковый номер части"
        Me.DOCUMENT_PART_NUMBER.Name = "DOCUMENT_PART_NUMBER"
        Me.DOCUMENT_PART_NUMBER.ReadOnly = True
        '
        'TYPE_SAVE_NAME
        '
        Me.TYPE_SAVE_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_SAVE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_SAVE_NAME.DataPropertyName = "TYPE_SAVE_NAME"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_NAME.DefaultCellStyle = DataGridViewCellStyle15
        Me.TYPE_SAVE_NAME.HeaderText = "Способ хранения документа"
        Me.TYPE_SAVE_NAME.Name = "TYPE_SAVE_NAME"
        Me.TYPE_SAVE_NAME.ReadOnly = True
        Me.TYPE_SAVE_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TYPE_SAVE_NAME.Width = 140
        '
        'NAME_PATH_URL
        '
        Me.NAME_PATH_URL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PATH_URL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_PATH_URL.DataPropertyName = "NAME_PATH_URL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PATH_URL.DefaultCellStyle = DataGridViewCellStyle16
        Me.NAME_PATH_URL.HeaderText = "Наименование документа (ссылка на документ)"
        Me.NAME_PATH_URL.Name = "NAME_PATH_URL"
        Me.NAME_PATH_URL.ReadOnly = True
        Me.NAME_PATH_URL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAME_PATH_URL.Width = 330
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle17
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 210
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle18
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 165
        '
        'D_LOAD
        '
        Me.D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle19
        Me.D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Visible = False
        Me.D_LOAD.Width = 108
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор ЭКД"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'TYPE_SAVE
        '
        Me.TYPE_SAVE.AllowUserToSee = False
        Me.TYPE_SAVE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_SAVE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_SAVE.DataPropertyName = "TYPE_SAVE"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_SAVE.DefaultCellStyle = DataGridViewCellStyle21
        Me.TYPE_SAVE.HeaderText = "TYPE_SAVE"
        Me.TYPE_SAVE.Name = "TYPE_SAVE"
        Me.TYPE_SAVE.ReadOnly = True
        Me.TYPE_SAVE.Visible = False
        '
        'FrmMDI_GRAFIC_FILES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.txtRequestDocumentName)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridGraficFiles)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_GraficFiles
        Me.Name = "FrmMDI_GRAFIC_FILES"
        Me.Padding = New System.Windows.Forms.Padding(0, 28, 0, 0)
        Me.Text = "Электронные копии документов"
        CType(Me.GridGraficFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridGraficFiles As BCCAS.Data.GridView
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtRequestDocumentName As System.Windows.Forms.Label
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_LOAD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents REFERS_DOCUMENT_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAME_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOCUMENT_NUMBER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOCUMENT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOCUMENT_PART_NUMBER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_SAVE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_PATH_URL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_SAVE As BCCAS.Data.GridViewTextBoxColumn
End Class
