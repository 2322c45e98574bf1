<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_RESIDENTS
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
    Me.components = New System.ComponentModel.Container
    Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMDI_RESIDENTS))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem
    Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem
    Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem
    Me.menuDeleteAll = New System.Windows.Forms.ToolStripMenuItem
    Me.menuLock = New System.Windows.Forms.ToolStripMenuItem
    Me.menuMass = New System.Windows.Forms.ToolStripMenuItem
    Me.DocumentsContextMenuMass = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem
    Me.menuMassDeleteAll = New System.Windows.Forms.ToolStripMenuItem
    Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem
    Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem
    Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem
    Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
    Me.menuLog = New System.Windows.Forms.ToolStripMenuItem
    Me.Progress = New System.Windows.Forms.ProgressBar
    Me.GridResidents = New BCCAS.Data.GridView
    Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
    Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
    Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn
    Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn
    Me.NAMER_FOR_LIST = New BCCAS.Data.GridViewTextBoxColumn
    Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn
    Me.NAMER_S = New BCCAS.Data.GridViewTextBoxColumn
    Me.NAMER_B = New BCCAS.Data.GridViewTextBoxColumn
    Me.TYPE = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.PR_REZ = New BCCAS.Data.GridViewTextBoxColumn
    Me.INN = New BCCAS.Data.GridViewTextBoxColumn
    Me.KPP = New BCCAS.Data.GridViewTextBoxColumn
    Me.TEL = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.FAX = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.E_MAIL = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.KIO = New BCCAS.Data.GridViewTextBoxColumn
    Me.OKPOR = New BCCAS.Data.GridViewTextBoxColumn
    Me.KSTR_NAME = New BCCAS.Data.GridViewTextBoxColumn
    Me.KSTR = New BCCAS.Data.GridViewTextBoxColumn
    Me.DGREG = New BCCAS.Data.GridViewTextBoxColumn
    Me.OGRN = New BCCAS.Data.GridViewTextBoxColumn
    Me.DGR = New BCCAS.Data.GridViewTextBoxColumn
    Me.PR_LIST_U771 = New BCCAS.Data.GridViewImageColumn
    Me.CHECK321P = New BCCAS.Data.GridViewImageColumn
    Me.DREG_BANK = New BCCAS.Data.GridViewTextBoxColumn
    Me.NSET = New BCCAS.Data.GridViewTextBoxColumn
    Me.SERVICE_OFFICE = New BCCAS.Data.GridViewTextBoxColumn
    Me.FIO_OPER1 = New BCCAS.Data.GridViewTextBoxColumn
    Me.FIO_OPER2 = New BCCAS.Data.GridViewTextBoxColumn
    Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
    Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn
    Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn
    Me.TELEX = New BCCAS.Data.GridViewTextBoxColumn
    Me.PATH_TO_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn
    menuSeparator1 = New System.Windows.Forms.ToolStripSeparator
    menuSeparator2 = New System.Windows.Forms.ToolStripSeparator
    menuSeparator3 = New System.Windows.Forms.ToolStripSeparator
    menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator
    Me.DocumentsContextMenu.SuspendLayout()
    Me.DocumentsContextMenuMass.SuspendLayout()
    CType(Me.GridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'menuSeparator1
    '
    menuSeparator1.Name = "menuSeparator1"
    menuSeparator1.Size = New System.Drawing.Size(281, 6)
    '
    'menuSeparator2
    '
    menuSeparator2.Name = "menuSeparator2"
    menuSeparator2.Size = New System.Drawing.Size(281, 6)
    '
    'menuSeparator3
    '
    menuSeparator3.Name = "menuSeparator3"
    menuSeparator3.Size = New System.Drawing.Size(281, 6)
    '
    'menuMassSeparator1
    '
    menuMassSeparator1.Name = "menuMassSeparator1"
    menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
    '
    'DocumentsContextMenu
    '
    Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, Me.menuDeleteAll, menuSeparator1, Me.menuLock, menuSeparator2, Me.menuMass, menuSeparator3, Me.menuCopyValue, Me.menuSearch, Me.ToolStripSeparator3, Me.menuLog})
    Me.DocumentsContextMenu.Name = "ContextMenu"
    Me.DocumentsContextMenu.Size = New System.Drawing.Size(285, 226)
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
    'menuDeleteAll
    '
    Me.menuDeleteAll.Name = "menuDeleteAll"
    Me.menuDeleteAll.Size = New System.Drawing.Size(284, 22)
    Me.menuDeleteAll.Text = "Удалить досье"
    '
    'menuLock
    '
    Me.menuLock.Name = "menuLock"
    Me.menuLock.Size = New System.Drawing.Size(284, 22)
    Me.menuLock.Text = "Открыть/закрыть для редактирования"
    '
    'menuMass
    '
    Me.menuMass.DropDown = Me.DocumentsContextMenuMass
    Me.menuMass.Image = CType(resources.GetObject("menuMass.Image"), System.Drawing.Image)
    Me.menuMass.Name = "menuMass"
    Me.menuMass.Size = New System.Drawing.Size(284, 22)
    Me.menuMass.Text = "Операции с выбранными объектами"
    '
    'DocumentsContextMenuMass
    '
    Me.DocumentsContextMenuMass.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, Me.menuMassDeleteAll, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock})
    Me.DocumentsContextMenuMass.Name = "ContextMenu"
    Me.DocumentsContextMenuMass.OwnerItem = Me.menuMass
    Me.DocumentsContextMenuMass.Size = New System.Drawing.Size(236, 98)
    '
    'menuMassDelete
    '
    Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
    Me.menuMassDelete.Name = "menuMassDelete"
    Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
    Me.menuMassDelete.Text = "Удалить"
    '
    'menuMassDeleteAll
    '
    Me.menuMassDeleteAll.Image = My.Resources.Resources.img_actionDELETE_24x24
    Me.menuMassDeleteAll.Name = "menuMassDeleteAll"
    Me.menuMassDeleteAll.Size = New System.Drawing.Size(235, 22)
    Me.menuMassDeleteAll.Text = "Удалить досье"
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
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(281, 6)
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
    Me.Progress.TabIndex = 12
    Me.Progress.Visible = False
    '
    'GridResidents
    '
    Me.GridResidents.AllowUserToAddRows = False
    Me.GridResidents.AllowUserToChooseRows = True
    Me.GridResidents.AllowUserToDeleteRows = False
    Me.GridResidents.AllowUserToOrderColumns = True
    Me.GridResidents.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
    Me.GridResidents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.GridResidents.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
    Me.GridResidents.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.GridResidents.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridResidents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.GridResidents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.GridResidents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.NAMER_FOR_LIST, Me.NAMER, Me.NAMER_S, Me.NAMER_B, Me.TYPE, Me.PR_REZ, Me.INN, Me.KPP, Me.TEL, Me.FAX, Me.E_MAIL, Me.KIO, Me.OKPOR, Me.KSTR_NAME, Me.KSTR, Me.DGREG, Me.OGRN, Me.DGR, Me.PR_LIST_U771, Me.CHECK321P, Me.DREG_BANK, Me.NSET, Me.SERVICE_OFFICE, Me.FIO_OPER1, Me.FIO_OPER2, Me.PRIM, Me.DKOR, Me.D_LOAD, Me.TELEX, Me.PATH_TO_SELNEZO})
    Me.GridResidents.ContextMenuStrip = Me.DocumentsContextMenu
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridResidents.DefaultCellStyle = DataGridViewCellStyle3
    Me.GridResidents.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridResidents.Legend = Nothing
    Me.GridResidents.Location = New System.Drawing.Point(0, 0)
    Me.GridResidents.Name = "GridResidents"
    Me.GridResidents.ReadOnly = True
    Me.GridResidents.RowHeadersVisible = False
    Me.GridResidents.RowHeadersWidth = 45
    Me.GridResidents.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GridResidents.RowsDefaultCellStyle = DataGridViewCellStyle4
    Me.GridResidents.RowTemplate.Height = 19
    Me.GridResidents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridResidents.Size = New System.Drawing.Size(978, 512)
    Me.GridResidents.TabIndex = 11
    Me.GridResidents.TabStop = False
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
    Me.RESIDENT_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.RESIDENT_ID.Visible = False
    '
    'PR_CLOSE
    '
    Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.PR_CLOSE.ColumnHeaderVisible = False
    Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle7.NullValue = "System.Drawing.Bitmap"
    Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle7
    Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
    Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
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
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle8.NullValue = Nothing
    Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle8
    Me.PR_LOAD.HeaderText = "Загружен из АБС"
    Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
    Me.PR_LOAD.Name = "PR_LOAD"
    Me.PR_LOAD.ReadOnly = True
    Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.PR_LOAD.Width = 30
    '
    'NAMER_FOR_LIST
    '
    Me.NAMER_FOR_LIST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_FOR_LIST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.NAMER_FOR_LIST.DataPropertyName = "NAMER_FOR_LIST"
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_FOR_LIST.DefaultCellStyle = DataGridViewCellStyle9
    Me.NAMER_FOR_LIST.HeaderText = "Наименование"
    Me.NAMER_FOR_LIST.Name = "NAMER_FOR_LIST"
    Me.NAMER_FOR_LIST.ReadOnly = True
    Me.NAMER_FOR_LIST.Width = 240
    '
    'NAMER
    '
    Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.NAMER.DataPropertyName = "NAMER"
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER.DefaultCellStyle = DataGridViewCellStyle10
    Me.NAMER.HeaderText = "Полное наименование"
    Me.NAMER.Name = "NAMER"
    Me.NAMER.ReadOnly = True
    Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.NAMER.Visible = False
    Me.NAMER.Width = 355
    '
    'NAMER_S
    '
    Me.NAMER_S.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_S.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.NAMER_S.DataPropertyName = "NAMER_S"
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_S.DefaultCellStyle = DataGridViewCellStyle11
    Me.NAMER_S.HeaderText = "Сокращенное наименование"
    Me.NAMER_S.Name = "NAMER_S"
    Me.NAMER_S.ReadOnly = True
    Me.NAMER_S.Visible = False
    Me.NAMER_S.Width = 240
    '
    'NAMER_B
    '
    Me.NAMER_B.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_B.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.NAMER_B.DataPropertyName = "NAMER_B"
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.NAMER_B.DefaultCellStyle = DataGridViewCellStyle12
    Me.NAMER_B.HeaderText = "Фирменное наименование"
    Me.NAMER_B.Name = "NAMER_B"
    Me.NAMER_B.ReadOnly = True
    Me.NAMER_B.Visible = False
    Me.NAMER_B.Width = 240
    '
    'TYPE
    '
    Me.TYPE.DataPropertyName = "NAME_TYPE"
    Me.TYPE.HeaderText = "Тип клиента"
    Me.TYPE.Name = "TYPE"
    Me.TYPE.ReadOnly = True
    Me.TYPE.Width = 220
    '
    'PR_REZ
    '
    Me.PR_REZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.PR_REZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PR_REZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.PR_REZ.DataPropertyName = "NAME_PR_REZ"
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PR_REZ.DefaultCellStyle = DataGridViewCellStyle13
    Me.PR_REZ.HeaderText = "Статус"
    Me.PR_REZ.Name = "PR_REZ"
    Me.PR_REZ.ReadOnly = True
    Me.PR_REZ.Width = 79
    '
    'INN
    '
    Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.INN.DataPropertyName = "INN"
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.INN.DefaultCellStyle = DataGridViewCellStyle14
    Me.INN.HeaderText = "ИНН"
    Me.INN.Name = "INN"
    Me.INN.ReadOnly = True
    Me.INN.Width = 94
    '
    'KPP
    '
    Me.KPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.KPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.KPP.DataPropertyName = "KPP"
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KPP.DefaultCellStyle = DataGridViewCellStyle15
    Me.KPP.HeaderText = "КПП"
    Me.KPP.Name = "KPP"
    Me.KPP.ReadOnly = True
    Me.KPP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.KPP.Width = 77
    '
    'TEL
    '
    Me.TEL.DataPropertyName = "TEL"
    DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.TEL.DefaultCellStyle = DataGridViewCellStyle16
    Me.TEL.HeaderText = "Телефон"
    Me.TEL.Name = "TEL"
    Me.TEL.ReadOnly = True
    Me.TEL.Width = 130
    '
    'FAX
    '
    Me.FAX.DataPropertyName = "FAX"
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.FAX.DefaultCellStyle = DataGridViewCellStyle17
    Me.FAX.HeaderText = "Факс"
    Me.FAX.Name = "FAX"
    Me.FAX.ReadOnly = True
    Me.FAX.Visible = False
    Me.FAX.Width = 130
    '
    'E_MAIL
    '
    Me.E_MAIL.DataPropertyName = "E_MAIL"
    DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.E_MAIL.DefaultCellStyle = DataGridViewCellStyle18
    Me.E_MAIL.HeaderText = "Электронная почта"
    Me.E_MAIL.Name = "E_MAIL"
    Me.E_MAIL.ReadOnly = True
    Me.E_MAIL.Width = 160
    '
    'KIO
    '
    Me.KIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.KIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.KIO.DataPropertyName = "KIO"
    DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KIO.DefaultCellStyle = DataGridViewCellStyle19
    Me.KIO.HeaderText = "КИО"
    Me.KIO.Name = "KIO"
    Me.KIO.ReadOnly = True
    Me.KIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.KIO.Width = 55
    '
    'OKPOR
    '
    Me.OKPOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.OKPOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.OKPOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.OKPOR.DataPropertyName = "OKPOR"
    DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.OKPOR.DefaultCellStyle = DataGridViewCellStyle20
    Me.OKPOR.HeaderText = "ОКПО"
    Me.OKPOR.Name = "OKPOR"
    Me.OKPOR.ReadOnly = True
    Me.OKPOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.OKPOR.Width = 73
    '
    'KSTR_NAME
    '
    Me.KSTR_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.KSTR_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.KSTR_NAME.DataPropertyName = "NAME_KSTR"
    DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.KSTR_NAME.DefaultCellStyle = DataGridViewCellStyle21
    Me.KSTR_NAME.HeaderText = "Страна регистрации"
    Me.KSTR_NAME.Name = "KSTR_NAME"
    Me.KSTR_NAME.ReadOnly = True
    Me.KSTR_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.KSTR_NAME.Width = 150
    '
    'KSTR
    '
    Me.KSTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.KSTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KSTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.KSTR.DataPropertyName = "KSTR"
    DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.KSTR.DefaultCellStyle = DataGridViewCellStyle22
    Me.KSTR.HeaderText = "Код страны регистрации"
    Me.KSTR.Name = "KSTR"
    Me.KSTR.ReadOnly = True
    Me.KSTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.KSTR.Visible = False
    Me.KSTR.Width = 96
    '
    'DGREG
    '
    Me.DGREG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.DGREG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.DGREG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.DGREG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    Me.DGREG.DataPropertyName = "DGREG"
    DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle23.Format = "dd.MM.yyyy"
    Me.DGREG.DefaultCellStyle = DataGridViewCellStyle23
    Me.DGREG.HeaderText = "Дата гос. регистрации"
    Me.DGREG.Name = "DGREG"
    Me.DGREG.ReadOnly = True
    Me.DGREG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGREG.Visible = False
    '
    'OGRN
    '
    Me.OGRN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.OGRN.DataPropertyName = "OGRN"
    DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.OGRN.DefaultCellStyle = DataGridViewCellStyle24
    Me.OGRN.HeaderText = "ОГРН"
    Me.OGRN.Name = "OGRN"
    Me.OGRN.ReadOnly = True
    Me.OGRN.Width = 105
    '
    'DGR
    '
    Me.DGR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.DGR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.DGR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.DGR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    Me.DGR.DataPropertyName = "DGR"
    DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle25.Format = "dd.MM.yyyy"
    Me.DGR.DefaultCellStyle = DataGridViewCellStyle25
    Me.DGR.HeaderText = "Дата присвоения ОГРН"
    Me.DGR.Name = "DGR"
    Me.DGR.ReadOnly = True
    Me.DGR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGR.Width = 124
    '
    'PR_LIST_U771
    '
    Me.PR_LIST_U771.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.PR_LIST_U771.DataPropertyName = "PR_LIST_U771"
    DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.PR_LIST_U771.DefaultCellStyle = DataGridViewCellStyle26
    Me.PR_LIST_U771.HeaderText = "Включен в перечень по Указу N 771"
    Me.PR_LIST_U771.Image = My.Resources.Resources.img_Check_16x16
    Me.PR_LIST_U771.Name = "PR_LIST_U771"
    Me.PR_LIST_U771.ReadOnly = True
    Me.PR_LIST_U771.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.PR_LIST_U771.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.PR_LIST_U771.Width = 120
    '
    'CHECK321P
    '
    Me.CHECK321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.CHECK321P.DataPropertyName = "CHECK321P"
    DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle27.NullValue = Nothing
    Me.CHECK321P.DefaultCellStyle = DataGridViewCellStyle27
    Me.CHECK321P.HeaderText = "Включать в 321-П"
    Me.CHECK321P.Image = My.Resources.Resources.img_Check_16x16
    Me.CHECK321P.Name = "CHECK321P"
    Me.CHECK321P.ReadOnly = True
    Me.CHECK321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.CHECK321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.CHECK321P.Width = 65
    '
    'DREG_BANK
    '
    Me.DREG_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.DREG_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.DREG_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.DREG_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    Me.DREG_BANK.DataPropertyName = "DREG_BANK"
    DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle28.Format = "dd.MM.yyyy"
    Me.DREG_BANK.DefaultCellStyle = DataGridViewCellStyle28
    Me.DREG_BANK.HeaderText = "Дата регистрации в Банке"
    Me.DREG_BANK.Name = "DREG_BANK"
    Me.DREG_BANK.ReadOnly = True
    Me.DREG_BANK.Width = 128
    '
    'NSET
    '
    Me.NSET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.NSET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.NSET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.NSET.DataPropertyName = "NSET"
    DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.NSET.DefaultCellStyle = DataGridViewCellStyle29
    Me.NSET.HeaderText = "Сетевой номер Операциониста"
    Me.NSET.Name = "NSET"
    Me.NSET.ReadOnly = True
    Me.NSET.Width = 101
    '
    'SERVICE_OFFICE
    '
    Me.SERVICE_OFFICE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.SERVICE_OFFICE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.SERVICE_OFFICE.DataPropertyName = "SERVICE_OFFICE"
    DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.SERVICE_OFFICE.DefaultCellStyle = DataGridViewCellStyle30
    Me.SERVICE_OFFICE.HeaderText = "Обслуживающий офис Банка"
    Me.SERVICE_OFFICE.Name = "SERVICE_OFFICE"
    Me.SERVICE_OFFICE.ReadOnly = True
    Me.SERVICE_OFFICE.Width = 300
    '
    'FIO_OPER1
    '
    Me.FIO_OPER1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.FIO_OPER1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.FIO_OPER1.DataPropertyName = "FIO_OPER1"
    DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.FIO_OPER1.DefaultCellStyle = DataGridViewCellStyle31
    Me.FIO_OPER1.HeaderText = "ФИО Операциониста 1"
    Me.FIO_OPER1.Name = "FIO_OPER1"
    Me.FIO_OPER1.ReadOnly = True
    Me.FIO_OPER1.Width = 140
    '
    'FIO_OPER2
    '
    Me.FIO_OPER2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.FIO_OPER2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.FIO_OPER2.DataPropertyName = "FIO_OPER2"
    DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.FIO_OPER2.DefaultCellStyle = DataGridViewCellStyle32
    Me.FIO_OPER2.HeaderText = "ФИО Операциониста 2"
    Me.FIO_OPER2.Name = "FIO_OPER2"
    Me.FIO_OPER2.ReadOnly = True
    Me.FIO_OPER2.Visible = False
    Me.FIO_OPER2.Width = 140
    '
    'PRIM
    '
    Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.PRIM.DataPropertyName = "PRIM"
    DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PRIM.DefaultCellStyle = DataGridViewCellStyle33
    Me.PRIM.HeaderText = "Особые отметки"
    Me.PRIM.Name = "PRIM"
    Me.PRIM.ReadOnly = True
    Me.PRIM.Width = 250
    '
    'DKOR
    '
    Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.DKOR.DataPropertyName = "DKOR"
    DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle34.Format = "dd.MM.yyyy HH:mm"
    Me.DKOR.DefaultCellStyle = DataGridViewCellStyle34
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
    DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle35.Format = "dd.MM.yyyy"
    Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle35
    Me.D_LOAD.HeaderText = "Дата загрузки из АБС"
    Me.D_LOAD.Name = "D_LOAD"
    Me.D_LOAD.ReadOnly = True
    Me.D_LOAD.Visible = False
    Me.D_LOAD.Width = 108
    '
    'TELEX
    '
    Me.TELEX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.TELEX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.TELEX.DataPropertyName = "TELEX"
    DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.TELEX.DefaultCellStyle = DataGridViewCellStyle36
    Me.TELEX.HeaderText = "Базовый идентификатор"
    Me.TELEX.Name = "TELEX"
    Me.TELEX.ReadOnly = True
    Me.TELEX.Visible = False
    Me.TELEX.Width = 260
    '
    'PATH_TO_SELNEZO
    '
    Me.PATH_TO_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PATH_TO_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.PATH_TO_SELNEZO.DataPropertyName = "PATH_TO_SELNEZO"
    DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.PATH_TO_SELNEZO.DefaultCellStyle = DataGridViewCellStyle37
    Me.PATH_TO_SELNEZO.HeaderText = "Каталог для выгрузки ВК УВЭД"
    Me.PATH_TO_SELNEZO.Name = "PATH_TO_SELNEZO"
    Me.PATH_TO_SELNEZO.ReadOnly = True
    Me.PATH_TO_SELNEZO.Visible = False
    Me.PATH_TO_SELNEZO.Width = 250
    '
    'FrmMDI_RESIDENTS
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(978, 512)
    Me.Controls.Add(Me.Progress)
    Me.Controls.Add(Me.GridResidents)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Icon = My.Resources.Resources.ico_Resident
    Me.Name = "FrmMDI_RESIDENTS"
    Me.Tag = ""
    Me.Text = "Клиенты Банка"
    Me.DocumentsContextMenu.ResumeLayout(False)
    Me.DocumentsContextMenuMass.ResumeLayout(False)
    CType(Me.GridResidents, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GridResidents As BCCAS.Data.GridView
  Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents DocumentsContextMenuMass As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Progress As System.Windows.Forms.ProgressBar
  Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuMassDeleteAll As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents menuDeleteAll As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
  Friend WithEvents PR_LOAD As BCCAS.Data.GridViewImageColumn
  Friend WithEvents NAMER_FOR_LIST As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents NAMER_B As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents TYPE As DataGridViewTextBoxColumn
  Friend WithEvents PR_REZ As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents TEL As DataGridViewTextBoxColumn
  Friend WithEvents FAX As DataGridViewTextBoxColumn
  Friend WithEvents E_MAIL As DataGridViewTextBoxColumn
  Friend WithEvents KIO As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents OKPOR As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents KSTR_NAME As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents KSTR As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents DGREG As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents OGRN As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents DGR As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents PR_LIST_U771 As BCCAS.Data.GridViewImageColumn
  Friend WithEvents CHECK321P As BCCAS.Data.GridViewImageColumn
  Friend WithEvents DREG_BANK As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents NSET As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents FIO_OPER1 As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents FIO_OPER2 As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents D_LOAD As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents PATH_TO_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
End Class
