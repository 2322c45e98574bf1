<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_IN_PART_BANKS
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
        Dim groupBox1 As System.Windows.Forms.GroupBox
        Dim toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        groupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbInPart = New System.Windows.Forms.ComboBox()
        Me.GridInPartBanks = New BCCAS.Data.GridView()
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
        Me.IN_PART_BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BIK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SWIFT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        groupBox1.SuspendLayout()
        CType(Me.GridInPartBanks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        groupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        groupBox1.Controls.Add(Me.cmbInPart)
        groupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        groupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        groupBox1.Location = New System.Drawing.Point(0, 5)
        groupBox1.Name = "groupInPart"
        groupBox1.Size = New System.Drawing.Size(978, 48)
        groupBox1.TabIndex = 3
        groupBox1.TabStop = False
        groupBox1.Text = "Иностранный Контрагент"
        '
        'cmbInPart
        '
        Me.cmbInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInPart.DisplayMember = "NAMEP"
        Me.cmbInPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInPart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInPart.FormattingEnabled = True
        Me.cmbInPart.Location = New System.Drawing.Point(8, 19)
        Me.cmbInPart.Name = "cmbInPart"
        Me.cmbInPart.Size = New System.Drawing.Size(963, 21)
        Me.cmbInPart.TabIndex = 0
        Me.cmbInPart.ValueMember = "PARTNER_ID"
        '
        'toolStripSeparator1
        '
        toolStripSeparator1.Name = "menuSeparator1"
        toolStripSeparator1.Size = New System.Drawing.Size(281, 6)
        '
        'toolStripSeparator2
        '
        toolStripSeparator2.Name = "menuSeparator2"
        toolStripSeparator2.Size = New System.Drawing.Size(281, 6)
        '
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'menuSeparator3
        '
        menuSeparator3.Name = "menuSeparator3"
        menuSeparator3.Size = New System.Drawing.Size(281, 6)
        '
        'menuSeparator4
        '
        menuSeparator4.Name = "menuSeparator4"
        menuSeparator4.Size = New System.Drawing.Size(281, 6)
        '
        'GridInPartBanks
        '
        Me.GridInPartBanks.AllowUserToAddRows = False
        Me.GridInPartBanks.AllowUserToChooseRows = True
        Me.GridInPartBanks.AllowUserToDeleteRows = False
        Me.GridInPartBanks.AllowUserToOrderColumns = True
        Me.GridInPartBanks.AllowUserToResizeRows = False
        dataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGray
        Me.GridInPartBanks.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Me.GridInPartBanks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridInPartBanks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridInPartBanks.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridInPartBanks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridInPartBanks.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridInPartBanks.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GridInPartBanks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridInPartBanks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PARTNER_ID, Me.IN_PART_BANK_ID, Me.PR_CLOSE, Me.NAMEB, Me.BIK, Me.SWIFT, Me.HP, Me.KODS, Me.KODS_NAME})
        Me.GridInPartBanks.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridInPartBanks.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridInPartBanks.Legend = Nothing
        Me.GridInPartBanks.Location = New System.Drawing.Point(0, 60)
        Me.GridInPartBanks.Name = "GridInPartBanks"
        Me.GridInPartBanks.ReadOnly = True
        Me.GridInPartBanks.RowHeadersVisible = False
        Me.GridInPartBanks.RowHeadersWidth = 45
        Me.GridInPartBanks.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridInPartBanks.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.GridInPartBanks.RowTemplate.Height = 19
        Me.GridInPartBanks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridInPartBanks.Size = New System.Drawing.Size(978, 201)
        Me.GridInPartBanks.TabIndex = 6
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, toolStripSeparator1, Me.menuLock, toolStripSeparator2, Me.menuMass, menuSeparator3, Me.menuCopyValue, Me.menuSearch, menuSeparator4, Me.menuLog})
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
        Me.menuCopyValue.Text = "Копировать «%" & Global.Microsoft.VisualBasic.ChrW(59) & "VALUE%»"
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
        Me.Progress.TabIndex = 16
        Me.Progress.Visible = False
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle7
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle8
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle9
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Visible = False
        '
        'IN_PART_BANK_ID
        '
        Me.IN_PART_BANK_ID.AllowUserToSee = False
        Me.IN_PART_BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_BANK_ID.DataPropertyName = "IN_PART_BANK_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_BANK_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.IN_PART_BANK_ID.HeaderText = "IN_PART_BANK_ID"
        Me.IN_PART_BANK_ID.IsPrimaryKey = True
        Me.IN_PART_BANK_ID.Name = "IN_PART_BANK_ID"
        Me.IN_PART_BANK_ID.ReadOnly = True
        Me.IN_PART_BANK_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle3
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'NAMEB
        '
        Me.NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB.DataPropertyName = "NAMEB"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAMEB.HeaderText = "Наименование Банка"
        Me.NAMEB.Name = "NAMEB"
        Me.NAMEB.ReadOnly = True
        '
        'BIK
        '
        Me.BIK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.BIK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BIK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BIK.DataPropertyName = "BIK"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BIK.DefaultCellStyle = DataGridViewCellStyle11
        Me.BIK.HeaderText = "БИК"
        Me.BIK.Name = "BIK"
        Me.BIK.ReadOnly = True
        Me.BIK.Width = 86
        '
        'SWIFT
        '
        Me.SWIFT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SWIFT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SWIFT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SWIFT.DataPropertyName = "SWIFT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SWIFT.DefaultCellStyle = DataGridViewCellStyle12
        Me.SWIFT.HeaderText = "СВИФТ"
        Me.SWIFT.Name = "SWIFT"
        Me.SWIFT.ReadOnly = True
        Me.SWIFT.Width = 106
        '
        'HP
        '
        Me.HP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.HP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HP.DataPropertyName = "HP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP.DefaultCellStyle = DataGridViewCellStyle13
        Me.HP.HeaderText = "Код НР"
        Me.HP.Name = "HP"
        Me.HP.ReadOnly = True
        Me.HP.Width = 52
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle14
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 64
        '
        'KODS_NAME
        '
        Me.KODS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_NAME.DataPropertyName = "KODS_NAME"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODS_NAME.DefaultCellStyle = DataGridViewCellStyle15
        Me.KODS_NAME.HeaderText = "Наименование страны"
        Me.KODS_NAME.Name = "KODS_NAME"
        Me.KODS_NAME.ReadOnly = True
        '
        'FrmMDI_IN_PART_BANKS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 261)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridInPartBanks)
        Me.Controls.Add(groupBox1)
        Me.Icon = My.Resources.Resources.ico_InPartBank
        Me.Name = "FrmMDI_IN_PART_BANKS"
        Me.Text = "Банки Иностранных Контрагентов"
        groupBox1.ResumeLayout(False)
        CType(Me.GridInPartBanks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridInPartBanks As BCCAS.Data.GridView
    Friend WithEvents cmbInPart As System.Windows.Forms.ComboBox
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
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PARTNER_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents IN_PART_BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Friend WithEvents NAMEB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents BIK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SWIFT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_NAME As BCCAS.Data.GridViewTextBoxColumn
End Class
