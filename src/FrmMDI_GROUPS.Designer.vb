Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_GROUPS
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
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparatorCopyValue As System.Windows.Forms.ToolStripSeparator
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
        Me.GridGroups = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_DESCRIPTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_PUBLIC = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.RESIDENTS_COUNT_NSET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENTS_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_CREATOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_CONTROL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GROUP_RESIDENTS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparatorCopyValue = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator1"
        menuSeparator1.Size = New System.Drawing.Size(276, 6)
        '
        'menuSeparatorCopyValue
        '
        menuSeparatorCopyValue.Name = "menuSeparatorCopyValue"
        menuSeparatorCopyValue.Size = New System.Drawing.Size(276, 6)
        '
        'GridGroups
        '
        Me.GridGroups.AllowUserToAddRows = False
        Me.GridGroups.AllowUserToChooseRows = True
        Me.GridGroups.AllowUserToDeleteRows = False
        Me.GridGroups.AllowUserToOrderColumns = True
        Me.GridGroups.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridGroups.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridGroups.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridGroups.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridGroups.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGroups.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGroups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.GROUP_ID, Me.GROUP_NAME, Me.GROUP_DESCRIPTION, Me.GROUP_PUBLIC, Me.RESIDENTS_COUNT_NSET, Me.RESIDENTS_COUNT, Me.UID_CREATOR, Me.GROUP_CONTROL, Me.GROUP_RESIDENTS})
        Me.GridGroups.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGroups.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGroups.Legend = Nothing
        Me.GridGroups.Location = New System.Drawing.Point(0, 0)
        Me.GridGroups.Name = "GridGroups"
        Me.GridGroups.ReadOnly = True
        Me.GridGroups.RowHeadersVisible = False
        Me.GridGroups.RowHeadersWidth = 45
        Me.GridGroups.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridGroups.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridGroups.RowTemplate.Height = 19
        Me.GridGroups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGroups.Size = New System.Drawing.Size(978, 261)
        Me.GridGroups.TabIndex = 2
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
        'GROUP_ID
        '
        Me.GROUP_ID.AllowUserToSee = False
        Me.GROUP_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GROUP_ID.DataPropertyName = "GROUP_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.GROUP_ID.HeaderText = "GROUP_ID"
        Me.GROUP_ID.IsPrimaryKey = True
        Me.GROUP_ID.Name = "GROUP_ID"
        Me.GROUP_ID.ReadOnly = True
        Me.GROUP_ID.Visible = False
        '
        'GROUP_NAME
        '
        Me.GROUP_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GROUP_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GROUP_NAME.DataPropertyName = "GROUP_NAME"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GROUP_NAME.DefaultCellStyle = DataGridViewCellStyle7
        Me.GROUP_NAME.FillWeight = 250.0!
        Me.GROUP_NAME.HeaderText = "Наименование группы"
        Me.GROUP_NAME.Name = "GROUP_NAME"
        Me.GROUP_NAME.ReadOnly = True
        '
        'GROUP_DESCRIPTION
        '
        Me.GROUP_DESCRIPTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GROUP_DESCRIPTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GROUP_DESCRIPTION.DataPropertyName = "GROUP_DESCRIPTION"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GROUP_DESCRIPTION.DefaultCellStyle = DataGridViewCellStyle8
        Me.GROUP_DESCRIPTION.FillWeight = 450.0!
        Me.GROUP_DESCRIPTION.HeaderText = "Описание группы"
        Me.GROUP_DESCRIPTION.Name = "GROUP_DESCRIPTION"
        Me.GROUP_DESCRIPTION.ReadOnly = True
        '
        'GROUP_PUBLIC
        '
        Me.GROUP_PUBLIC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GROUP_PUBLIC.DataPropertyName = "GROUP_PUBLIC"
        Me.GROUP_PUBLIC.HeaderText = "Общая группа"
        Me.GROUP_PUBLIC.MinimumWidth = 25
        Me.GROUP_PUBLIC.Name = "GROUP_PUBLIC"
        Me.GROUP_PUBLIC.ReadOnly = True
        Me.GROUP_PUBLIC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GROUP_PUBLIC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GROUP_PUBLIC.Width = 55
        '
        'RESIDENTS_COUNT_NSET
        '
        Me.RESIDENTS_COUNT_NSET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RESIDENTS_COUNT_NSET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENTS_COUNT_NSET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENTS_COUNT_NSET.DataPropertyName = "RESIDENTS_COUNT_NSET"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENTS_COUNT_NSET.DefaultCellStyle = DataGridViewCellStyle9
        Me.RESIDENTS_COUNT_NSET.HeaderText = "Количество Клиентов в группе"
        Me.RESIDENTS_COUNT_NSET.Name = "RESIDENTS_COUNT_NSET"
        Me.RESIDENTS_COUNT_NSET.ReadOnly = True
        Me.RESIDENTS_COUNT_NSET.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RESIDENTS_COUNT_NSET.Width = 136
        '
        'RESIDENTS_COUNT
        '
        Me.RESIDENTS_COUNT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RESIDENTS_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENTS_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENTS_COUNT.DataPropertyName = "RESIDENTS_COUNT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENTS_COUNT.DefaultCellStyle = DataGridViewCellStyle10
        Me.RESIDENTS_COUNT.HeaderText = "Количество Клиентов в группе (доступно / всего)"
        Me.RESIDENTS_COUNT.Name = "RESIDENTS_COUNT"
        Me.RESIDENTS_COUNT.ReadOnly = True
        Me.RESIDENTS_COUNT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RESIDENTS_COUNT.Visible = False
        Me.RESIDENTS_COUNT.Width = 137
        '
        'UID_CREATOR
        '
        Me.UID_CREATOR.AllowUserToSee = False
        Me.UID_CREATOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID_CREATOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID_CREATOR.DataPropertyName = "UID_CREATOR"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID_CREATOR.DefaultCellStyle = DataGridViewCellStyle11
        Me.UID_CREATOR.HeaderText = "UID_CREATOR"
        Me.UID_CREATOR.Name = "UID_CREATOR"
        Me.UID_CREATOR.ReadOnly = True
        Me.UID_CREATOR.Visible = False
        '
        'GROUP_CONTROL
        '
        Me.GROUP_CONTROL.AllowUserToSee = False
        Me.GROUP_CONTROL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_CONTROL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GROUP_CONTROL.DataPropertyName = "GROUP_CONTROL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_CONTROL.DefaultCellStyle = DataGridViewCellStyle12
        Me.GROUP_CONTROL.HeaderText = "GROUP_CONTROL"
        Me.GROUP_CONTROL.Name = "GROUP_CONTROL"
        Me.GROUP_CONTROL.ReadOnly = True
        Me.GROUP_CONTROL.Visible = False
        '
        'GROUP_RESIDENTS
        '
        Me.GROUP_RESIDENTS.AllowUserToSee = False
        Me.GROUP_RESIDENTS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_RESIDENTS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GROUP_RESIDENTS.DataPropertyName = "GROUP_RESIDENTS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GROUP_RESIDENTS.DefaultCellStyle = DataGridViewCellStyle13
        Me.GROUP_RESIDENTS.HeaderText = "GROUP_RESIDENTS"
        Me.GROUP_RESIDENTS.Name = "GROUP_RESIDENTS"
        Me.GROUP_RESIDENTS.ReadOnly = True
        Me.GROUP_RESIDENTS.Visible = False
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, menuSeparator1, Me.menuMass, menuSeparatorCopyValue, Me.menuCopyValue, Me.menuSearch})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(280, 148)
        '
        'menuAdd
        '
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(279, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'menuEdit
        '
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(279, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(279, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete})
        Me.menuMass.Image = Global.ELSANOR.My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(279, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = Global.ELSANOR.My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(118, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(279, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(279, 22)
        Me.menuSearch.Text = "Поиск"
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
        'FrmMDI_GROUPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 261)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridGroups)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_ResidentGroups
        Me.Name = "FrmMDI_GROUPS"
        Me.Text = "Группы Клиентов Банка"
        CType(Me.GridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridGroups As GridView
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BANK_ID As GridViewTextBoxColumn
    Friend WithEvents GROUP_ID As GridViewTextBoxColumn
    Friend WithEvents GROUP_NAME As GridViewTextBoxColumn
    Friend WithEvents GROUP_DESCRIPTION As GridViewTextBoxColumn
    Friend WithEvents GROUP_PUBLIC As GridViewDisableCheckBoxColumn
    Friend WithEvents RESIDENTS_COUNT_NSET As GridViewTextBoxColumn
    Friend WithEvents RESIDENTS_COUNT As GridViewTextBoxColumn
    Friend WithEvents UID_CREATOR As GridViewTextBoxColumn
    Friend WithEvents GROUP_CONTROL As GridViewTextBoxColumn
    Friend WithEvents GROUP_RESIDENTS As GridViewTextBoxColumn
End Class
