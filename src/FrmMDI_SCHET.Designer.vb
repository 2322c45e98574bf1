<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_SCHET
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
        Dim menuSeparator11 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GridSchet = New BCCAS.Data.GridView()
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
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OPEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridSchet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator11
        '
        menuSeparator11.Name = "menuSeparator1"
        menuSeparator11.Size = New System.Drawing.Size(281, 6)
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator2"
        menuSeparator1.Size = New System.Drawing.Size(281, 6)
        '
        'menuSeparator2
        '
        menuSeparator2.Name = "menuMassSeparator1"
        menuSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'GridSchet
        '
        Me.GridSchet.AllowUserToAddRows = False
        Me.GridSchet.AllowUserToChooseRows = True
        Me.GridSchet.AllowUserToDeleteRows = False
        Me.GridSchet.AllowUserToOrderColumns = True
        Me.GridSchet.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGray
        Me.GridSchet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GridSchet.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridSchet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridSchet.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridSchet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GridSchet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSchet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.SCHET_ID, Me.PR_CLOSE, Me.N_SCHET, Me.NAME_TYPE, Me.KODV, Me.NAMEV, Me.D_OPEN, Me.PRIM})
        Me.GridSchet.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridSchet.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridSchet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSchet.Legend = Nothing
        Me.GridSchet.Location = New System.Drawing.Point(0, 0)
        Me.GridSchet.Name = "GridSchet"
        Me.GridSchet.ReadOnly = True
        Me.GridSchet.RowHeadersVisible = False
        Me.GridSchet.RowHeadersWidth = 45
        Me.GridSchet.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridSchet.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.GridSchet.RowTemplate.Height = 19
        Me.GridSchet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSchet.Size = New System.Drawing.Size(978, 261)
        Me.GridSchet.TabIndex = 1
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, menuSeparator11, Me.menuLock, menuSeparator1, Me.menuMass, Me.menuSeparator3, Me.menuCopyValue, Me.menuSearch, Me.menuSeparator4, Me.menuLog})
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
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, menuSeparator2, Me.menuMassUnlock, Me.menuMassLock})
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
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.IsPrimaryKey = True
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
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
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'N_SCHET
        '
        Me.N_SCHET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle9
        Me.N_SCHET.HeaderText = "Номер счета"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Width = 160
        '
        'NAME_TYPE
        '
        Me.NAME_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NAME_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_TYPE.DataPropertyName = "NAME_TYPE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAME_TYPE.HeaderText = "Вид счета"
        Me.NAME_TYPE.Name = "NAME_TYPE"
        Me.NAME_TYPE.ReadOnly = True
        Me.NAME_TYPE.Width = 160
        '
        'KODV
        '
        Me.KODV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODV.DataPropertyName = "KODV"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.DefaultCellStyle = DataGridViewCellStyle11
        Me.KODV.HeaderText = "Код валюты"
        Me.KODV.Name = "KODV"
        Me.KODV.ReadOnly = True
        Me.KODV.Width = 66
        '
        'NAMEV
        '
        Me.NAMEV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEV.DataPropertyName = "NAMEV"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEV.DefaultCellStyle = DataGridViewCellStyle12
        Me.NAMEV.HeaderText = "Наименование валюты"
        Me.NAMEV.Name = "NAMEV"
        Me.NAMEV.ReadOnly = True
        Me.NAMEV.Width = 161
        '
        'D_OPEN
        '
        Me.D_OPEN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OPEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OPEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OPEN.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFl1
        Me.D_OPEN.DataPropertyName = "D_OPEN"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Format = "dd.MM.yyyy"
        Me.D_OPEN.DefaultCellStyle = DataGridViewCellStyle40
        Me.D_OPEN.HeaderText = "Дата открытия счёта"
        Me.D_OPEN.Name = "D_OPEN"
        Me.D_OPEN.ReadOnly = True
        Me.D_OPEN.Width = 111
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle31
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 409
        '
        'FrmMDI_SCHET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 261)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridSchet)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_BankCard
        Me.Name = "FrmMDI_SCHET"
        Me.Text = "Счета в Уполномоченном Банке"
        CType(Me.GridSchet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridSchet As BCCAS.Data.GridView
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
    Friend WithEvents menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SCHET_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents N_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OPEN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
End Class
