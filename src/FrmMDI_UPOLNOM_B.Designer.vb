<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_UPOLNOM_B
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
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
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
        Me.GridUpolnomB = New BCCAS.Data.GridView
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterBlock = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterNotBlock = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem
        Me.Progress = New System.Windows.Forms.ProgressBar
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.UPOLNOMB_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn
        Me.FIO = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOL = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_PECH = New BCCAS.Data.GridViewTextBoxColumn
        Me.BLOCK = New BCCAS.Data.GridViewImageColumn
        Me.TEL = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_665 = New BCCAS.Data.GridViewImageColumn
        Me.PR_664 = New BCCAS.Data.GridViewImageColumn
        Me.PR_402 = New BCCAS.Data.GridViewImageColumn
        Me.PR_364 = New BCCAS.Data.GridViewImageColumn
        Me.PR_308 = New BCCAS.Data.GridViewImageColumn
        Me.PR_BDVO = New BCCAS.Data.GridViewImageColumn
        Me.PR_1459 = New BCCAS.Data.GridViewImageColumn
        Me.PR_PS = New BCCAS.Data.GridViewImageColumn
        Me.PR_SPR = New BCCAS.Data.GridViewImageColumn
        Me.PR_DFMVK_1216 = New BCCAS.Data.GridViewImageColumn
        Me.PR_211 = New BCCAS.Data.GridViewImageColumn
        Me.PR_321 = New BCCAS.Data.GridViewImageColumn
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.GridUpolnomB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.DocumentsContextMenuFilter.SuspendLayout()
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
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'GridUpolnomB
        '
        Me.GridUpolnomB.AllowUserToAddRows = False
        Me.GridUpolnomB.AllowUserToChooseRows = True
        Me.GridUpolnomB.AllowUserToDeleteRows = False
        Me.GridUpolnomB.AllowUserToOrderColumns = True
        Me.GridUpolnomB.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridUpolnomB.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridUpolnomB.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridUpolnomB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridUpolnomB.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridUpolnomB.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridUpolnomB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUpolnomB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, _
                Me.UPOLNOMB_ID, Me.PR_CLOSE, Me.FIO, Me.DOL, Me.N_PECH, Me.BLOCK, Me.TEL, Me.PRIM, _
                Me.PR_665, Me.PR_664, Me.PR_402, Me.PR_364, Me.PR_308, Me.PR_BDVO, Me.PR_1459, Me.PR_PS, _
                Me.PR_SPR, Me.PR_DFMVK_1216, Me.PR_211, Me.PR_321})
        Me.GridUpolnomB.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUpolnomB.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridUpolnomB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUpolnomB.Legend = Nothing
        Me.GridUpolnomB.Location = New System.Drawing.Point(0, 0)
        Me.GridUpolnomB.Name = "GridUpolnomB"
        Me.GridUpolnomB.ReadOnly = True
        Me.GridUpolnomB.RowHeadersVisible = False
        Me.GridUpolnomB.RowHeadersWidth = 45
        Me.GridUpolnomB.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUpolnomB.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridUpolnomB.RowTemplate.Height = 19
        Me.GridUpolnomB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUpolnomB.Size = New System.Drawing.Size(978, 261)
        Me.GridUpolnomB.TabIndex = 2
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, menuSeparator1, Me.menuLock, menuSeparator2, Me.menuMass, Me.menuSeparator3, Me.menuCopyValue, Me.menuSearch, Me.menuSeparator4, Me.menuFilter, Me.menuSeparator5, Me.menuLog})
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
        'menuSeparator3
        '
        Me.menuSeparator3.Name = "menuSeparator3"
        Me.menuSeparator3.Size = New System.Drawing.Size(281, 6)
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
        Me.menuSearch.Size = New System.Drawing.Size(284, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuSeparator4
        '
        Me.menuSeparator4.Name = "menuSeparator4"
        Me.menuSeparator4.Size = New System.Drawing.Size(281, 6)
        '
        'menuFilter
        '
        Me.menuFilter.DropDown = Me.DocumentsContextMenuFilter
        Me.menuFilter.Name = "menuFilter"
        Me.menuFilter.Size = New System.Drawing.Size(284, 22)
        Me.menuFilter.Text = "Фильтр"
        '
        'DocumentsContextMenuFilter
        '
        Me.DocumentsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, Me.menuFilterBlock, Me.menuFilterNotBlock})
        Me.DocumentsContextMenuFilter.Name = "ContextMenuFilter"
        Me.DocumentsContextMenuFilter.OwnerItem = Me.menuFilter
        Me.DocumentsContextMenuFilter.Size = New System.Drawing.Size(325, 70)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(324, 22)
        Me.menuFilterAll.Text = "Все уполномоченные лица"
        '
        'menuFilterBlock
        '
        Me.menuFilterBlock.Name = "menuFilterBlock"
        Me.menuFilterBlock.Size = New System.Drawing.Size(324, 22)
        Me.menuFilterBlock.Text = "Заблокированные уполномоченные лица"
        '
        'menuFilterNotBlock
        '
        Me.menuFilterNotBlock.Name = "menuFilterNotBlock"
        Me.menuFilterNotBlock.Size = New System.Drawing.Size(324, 22)
        Me.menuFilterNotBlock.Text = "Не заблокированные уполномоченные лица"
        '
        'menuSeparator5
        '
        Me.menuSeparator5.Name = "menuSeparator5"
        Me.menuSeparator5.Size = New System.Drawing.Size(281, 6)
        '
        'menuLog
        '
        Me.menuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.Progress.TabIndex = 13
        Me.Progress.Visible = False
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
        'UPOLNOMB_ID
        '
        Me.UPOLNOMB_ID.AllowUserToSee = False
        Me.UPOLNOMB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMB_ID.DataPropertyName = "UPOLNOMB_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.UPOLNOMB_ID.HeaderText = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.IsPrimaryKey = True
        Me.UPOLNOMB_ID.Name = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.ReadOnly = True
        Me.UPOLNOMB_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle7
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'FIO
        '
        Me.FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO.DataPropertyName = "FIO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.DefaultCellStyle = DataGridViewCellStyle8
        Me.FIO.HeaderText = "Ф.И.О."
        Me.FIO.Name = "FIO"
        Me.FIO.ReadOnly = True
        Me.FIO.Width = 200
        '
        'DOL
        '
        Me.DOL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOL.DataPropertyName = "DOL"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL.DefaultCellStyle = DataGridViewCellStyle9
        Me.DOL.HeaderText = "Должность"
        Me.DOL.Name = "DOL"
        Me.DOL.ReadOnly = True
        Me.DOL.Width = 200
        '
        'N_PECH
        '
        Me.N_PECH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PECH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PECH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PECH.DataPropertyName = "N_PECH"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PECH.DefaultCellStyle = DataGridViewCellStyle10
        Me.N_PECH.HeaderText = "Номер печати"
        Me.N_PECH.Name = "N_PECH"
        Me.N_PECH.ReadOnly = True
        Me.N_PECH.Width = 69
        '
        'BLOCK
        '
        Me.BLOCK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.BLOCK.DataPropertyName = "BLOCK"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = Nothing
        Me.BLOCK.DefaultCellStyle = DataGridViewCellStyle11
        Me.BLOCK.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BLOCK.HeaderText = "Признак блокирования"
        Me.BLOCK.Image = My.Resources.Resources.img_Check_16x16
        Me.BLOCK.Name = "BLOCK"
        Me.BLOCK.ReadOnly = True
        Me.BLOCK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BLOCK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BLOCK.Width = 93
        '
        'TEL
        '
        Me.TEL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TEL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TEL.DataPropertyName = "TEL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TEL.DefaultCellStyle = DataGridViewCellStyle12
        Me.TEL.HeaderText = "Телефон"
        Me.TEL.Name = "TEL"
        Me.TEL.ReadOnly = True
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle13
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 400
        '
        'PR_665
        '
        Me.PR_665.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_665.DataPropertyName = "PR_665"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = Nothing
        Me.PR_665.DefaultCellStyle = DataGridViewCellStyle14
        Me.PR_665.HeaderText = "Ответственный за формирование формы 0409665"
        Me.PR_665.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_665.Name = "PR_665"
        Me.PR_665.ReadOnly = True
        Me.PR_665.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_665.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_665.Width = 126
        '
        'PR_664
        '
        Me.PR_664.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_664.DataPropertyName = "PR_664"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.NullValue = Nothing
        Me.PR_664.DefaultCellStyle = DataGridViewCellStyle15
        Me.PR_664.HeaderText = "Ответственный за формирование формы 0409664"
        Me.PR_664.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_664.Name = "PR_664"
        Me.PR_664.ReadOnly = True
        Me.PR_664.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_664.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_664.Width = 127
        '
        'PR_402
        '
        Me.PR_402.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_402.DataPropertyName = "PR_402"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.NullValue = Nothing
        Me.PR_402.DefaultCellStyle = DataGridViewCellStyle16
        Me.PR_402.HeaderText = "Ответственный за формирование формы 0409402"
        Me.PR_402.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_402.Name = "PR_402"
        Me.PR_402.ReadOnly = True
        Me.PR_402.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_402.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_402.Width = 126
        '
        'PR_364
        '
        Me.PR_364.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_364.DataPropertyName = "PR_364"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.NullValue = Nothing
        Me.PR_364.DefaultCellStyle = DataGridViewCellStyle17
        Me.PR_364.HeaderText = "Ответственный за формирование ЭС в рамках ежедневного обмена с Банком России"
        Me.PR_364.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_364.Name = "PR_364"
        Me.PR_364.ReadOnly = True
        Me.PR_364.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_364.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_364.Width = 219
        '
        'PR_308
        '
        Me.PR_308.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_308.DataPropertyName = "PR_308"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.NullValue = Nothing
        Me.PR_308.DefaultCellStyle = DataGridViewCellStyle18
        Me.PR_308.HeaderText = "Ответственный за формирование ЭС с нарушениями валютного законодательства"
        Me.PR_308.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_308.Name = "PR_308"
        Me.PR_308.ReadOnly = True
        Me.PR_308.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_308.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_308.Width = 220
        '
        'PR_BDVO
        '
        Me.PR_BDVO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_BDVO.DataPropertyName = "PR_BDVO"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = Nothing
        Me.PR_BDVO.DefaultCellStyle = DataGridViewCellStyle19
        Me.PR_BDVO.HeaderText = "Ответственный за формирование БДВО"
        Me.PR_BDVO.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_BDVO.Name = "PR_BDVO"
        Me.PR_BDVO.ReadOnly = True
        Me.PR_BDVO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_BDVO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_BDVO.Width = 127
        '
        'PR_1459
        '
        Me.PR_1459.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_1459.DataPropertyName = "PR_1459"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.NullValue = Nothing
        Me.PR_1459.DefaultCellStyle = DataGridViewCellStyle20
        Me.PR_1459.HeaderText = "Ответственный за формирование квитанций и приём ЭС с информацией по ДТ из ФТС Рос" & _
            "сии"
        Me.PR_1459.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_1459.Name = "PR_1459"
        Me.PR_1459.ReadOnly = True
        Me.PR_1459.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_1459.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_1459.Width = 255
        '
        'PR_PS
        '
        Me.PR_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PS.DataPropertyName = "PR_PS"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.NullValue = Nothing
        Me.PR_PS.DefaultCellStyle = DataGridViewCellStyle21
        Me.PR_PS.HeaderText = "Ответственный за формирование ВБК ( ПС )"
        Me.PR_PS.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_PS.Name = "PR_PS"
        Me.PR_PS.ReadOnly = True
        Me.PR_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PS.Width = 130
        '
        'PR_SPR
        '
        Me.PR_SPR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_SPR.DataPropertyName = "PR_SPR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.NullValue = Nothing
        Me.PR_SPR.DefaultCellStyle = DataGridViewCellStyle22
        Me.PR_SPR.HeaderText = "Ответственный за формирование справок и ПД"
        Me.PR_SPR.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_SPR.Name = "PR_SPR"
        Me.PR_SPR.ReadOnly = True
        Me.PR_SPR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_SPR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_SPR.Width = 127
        '
        'PR_DFMVK_1216
        '
        Me.PR_DFMVK_1216.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_DFMVK_1216.DataPropertyName = "PR_DFMVK_1216"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.NullValue = Nothing
        Me.PR_DFMVK_1216.DefaultCellStyle = DataGridViewCellStyle23
        Me.PR_DFMVK_1216.HeaderText = "Ответственный за формирование запросов в Банк России ВБК по переводным УК"
        Me.PR_DFMVK_1216.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_DFMVK_1216.Name = "PR_DFMVK_1216"
        Me.PR_DFMVK_1216.ReadOnly = True
        Me.PR_DFMVK_1216.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_DFMVK_1216.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_DFMVK_1216.Width = 207
        '
        'PR_211
        '
        Me.PR_211.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_211.DataPropertyName = "PR_211"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.NullValue = Nothing
        Me.PR_211.DefaultCellStyle = DataGridViewCellStyle24
        Me.PR_211.HeaderText = "Ответственный за формирование запросов в ФНС России по зарубежным счетам"
        Me.PR_211.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_211.Name = "PR_211"
        Me.PR_211.ReadOnly = True
        Me.PR_211.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_211.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_211.Width = 205
        '
        'PR_321
        '
        Me.PR_321.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_321.DataPropertyName = "PR_321"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.NullValue = Nothing
        Me.PR_321.DefaultCellStyle = DataGridViewCellStyle25
        Me.PR_321.HeaderText = "Ответственный за формирование ОЭС с сомнительными операциями"
        Me.PR_321.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_321.Name = "PR_321"
        Me.PR_321.ReadOnly = True
        Me.PR_321.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_321.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_321.Width = 216
        '
        'FrmMDI_UPOLNOM_B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 261)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridUpolnomB)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = My.Resources.Resources.ico_AuthorizedPersons
        Me.Name = "FrmMDI_UPOLNOM_B"
        Me.Text = "Уполномоченные лица Банка"
        CType(Me.GridUpolnomB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridUpolnomB As BCCAS.Data.GridView
    Friend WithEvents DocumentsContextMenuFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuFilterAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterNotBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UPOLNOMB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PECH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents BLOCK As BCCAS.Data.GridViewImageColumn
    Friend WithEvents TEL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_665 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_664 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_402 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_364 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_308 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_BDVO As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_1459 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_PS As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_SPR As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_DFMVK_1216 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_211 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_321 As BCCAS.Data.GridViewImageColumn
End Class
