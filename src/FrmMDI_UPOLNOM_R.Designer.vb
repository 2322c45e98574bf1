<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMDI_UPOLNOM_R
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim AlternatingRowsDefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.GridUpolnomR = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterBlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNotBlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UPOLNOMR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BLOCK = New BCCAS.Data.GridViewImageColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridUpolnomR, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'GridUpolnomR
        '
        Me.GridUpolnomR.AllowUserToAddRows = False
        Me.GridUpolnomR.AllowUserToChooseRows = True
        Me.GridUpolnomR.AllowUserToDeleteRows = False
        Me.GridUpolnomR.AllowUserToOrderColumns = True
        Me.GridUpolnomR.AllowUserToResizeRows = False
        AlternatingRowsDefaultCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridUpolnomR.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle1
        Me.GridUpolnomR.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridUpolnomR.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridUpolnomR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridUpolnomR.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridUpolnomR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridUpolnomR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUpolnomR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.UPOLNOMR_ID, Me.PR_CLOSE, Me.FIO, Me.DOL, Me.BLOCK, Me.PRIM})
        Me.GridUpolnomR.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUpolnomR.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridUpolnomR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUpolnomR.Legend = Nothing
        Me.GridUpolnomR.Location = New System.Drawing.Point(0, 0)
        Me.GridUpolnomR.Name = "GridUpolnomR"
        Me.GridUpolnomR.ReadOnly = True
        Me.GridUpolnomR.RowHeadersVisible = False
        Me.GridUpolnomR.RowHeadersWidth = 45
        Me.GridUpolnomR.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUpolnomR.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridUpolnomR.RowTemplate.Height = 19
        Me.GridUpolnomR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUpolnomR.Size = New System.Drawing.Size(978, 261)
        Me.GridUpolnomR.TabIndex = 3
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
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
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
        Me.Progress.TabIndex = 14
        Me.Progress.Visible = False
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle4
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'UPOLNOMR_ID
        '
        Me.UPOLNOMR_ID.AllowUserToSee = False
        Me.UPOLNOMR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMR_ID.DataPropertyName = "UPOLNOMR_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMR_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.UPOLNOMR_ID.HeaderText = "UPOLNOMR_ID"
        Me.UPOLNOMR_ID.IsPrimaryKey = True
        Me.UPOLNOMR_ID.Name = "UPOLNOMR_ID"
        Me.UPOLNOMR_ID.ReadOnly = True
        Me.UPOLNOMR_ID.Visible = False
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
        '
        'BLOCK
        '
        Me.BLOCK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.BLOCK.DataPropertyName = "BLOCK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = Nothing
        Me.BLOCK.DefaultCellStyle = DataGridViewCellStyle10
        Me.BLOCK.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BLOCK.HeaderText = "Признак блокирования"
        Me.BLOCK.Image = My.Resources.Resources.img_Check_16x16
        Me.BLOCK.Name = "BLOCK"
        Me.BLOCK.ReadOnly = True
        Me.BLOCK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BLOCK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle11
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        '
        'FrmMDI_UPOLNOM_R
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 261)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridUpolnomR)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = My.Resources.Resources.ico_AuthorizedPersons
        Me.Name = "FrmMDI_UPOLNOM_R"
        Me.Text = "Уполномоченные лица Клиента Банка"
        CType(Me.GridUpolnomR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridUpolnomR As BCCAS.Data.GridView
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsContextMenuFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuFilterAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterNotBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UPOLNOMR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents BLOCK As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
End Class
