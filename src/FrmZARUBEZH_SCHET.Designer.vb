Imports BCCAS.Data
Imports BCCAS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZARUBEZH_SCHET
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmZARUBEZH_SCHET))
        Me.gridZARUBEZH_SCHET = New BCCAS.Data.GridView()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODV_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OPEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SWIFT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HP_INFO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UVED_FNS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_STATUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        CType(Me.gridZARUBEZH_SCHET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridZARUBEZH_SCHET
        '
        Me.gridZARUBEZH_SCHET.AllowUserToAddRows = False
        Me.gridZARUBEZH_SCHET.AllowUserToDeleteRows = False
        Me.gridZARUBEZH_SCHET.AllowUserToOrderColumns = True
        Me.gridZARUBEZH_SCHET.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        Me.gridZARUBEZH_SCHET.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gridZARUBEZH_SCHET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridZARUBEZH_SCHET.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZARUBEZH_SCHET.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridZARUBEZH_SCHET.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZARUBEZH_SCHET.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SCHET_ID, Me.NAMEB, Me.KODS, Me.KODS_NAME, Me.N_SCHET, Me.KODV, Me.KODV_NAME, Me.D_OPEN, Me.SWIFT, Me.HP, Me.HP_INFO, Me.D_UVED_FNS, Me.FNS_STATUS, Me.DKOR, Me.ES_YEAR})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZARUBEZH_SCHET.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridZARUBEZH_SCHET.Legend = Nothing
        Me.gridZARUBEZH_SCHET.Location = New System.Drawing.Point(1, 0)
        Me.gridZARUBEZH_SCHET.Name = "gridZARUBEZH_SCHET"
        Me.gridZARUBEZH_SCHET.ReadOnly = True
        Me.gridZARUBEZH_SCHET.ResetSettinsOnVersion = "24.2"
        Me.gridZARUBEZH_SCHET.RowHeadersVisible = False
        Me.gridZARUBEZH_SCHET.RowHeadersWidth = 45
        Me.gridZARUBEZH_SCHET.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZARUBEZH_SCHET.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridZARUBEZH_SCHET.RowTemplate.Height = 19
        Me.gridZARUBEZH_SCHET.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZARUBEZH_SCHET.Size = New System.Drawing.Size(644, 255)
        Me.gridZARUBEZH_SCHET.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelete.Location = New System.Drawing.Point(88, 261)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(32, 23)
        Me.btnDelete.TabIndex = 54
        Me.btnDelete.TabStop = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(50, 261)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 55
        Me.btnEdit.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(12, 261)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 53
        Me.btnAdd.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(559, 260)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 56
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.IsPrimaryKey = True
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
        Me.SCHET_ID.Width = 93
        '
        'NAMEB
        '
        Me.NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB.DataPropertyName = "NAMEB"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.DefaultCellStyle = DataGridViewCellStyle5
        Me.NAMEB.FillWeight = 320.0!
        Me.NAMEB.HeaderText = "Наименование банка"
        Me.NAMEB.Name = "NAMEB"
        Me.NAMEB.ReadOnly = True
        Me.NAMEB.Width = 320
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle6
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODS_NAME.DefaultCellStyle = DataGridViewCellStyle7
        Me.KODS_NAME.FillWeight = 161.0!
        Me.KODS_NAME.HeaderText = "Наименование страны"
        Me.KODS_NAME.Name = "KODS_NAME"
        Me.KODS_NAME.ReadOnly = True
        Me.KODS_NAME.Visible = False
        Me.KODS_NAME.Width = 161
        '
        'N_SCHET
        '
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle8
        Me.N_SCHET.FillWeight = 220.0!
        Me.N_SCHET.HeaderText = "Номер счёта"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Width = 220
        '
        'KODV
        '
        Me.KODV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODV.DataPropertyName = "KODV"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.DefaultCellStyle = DataGridViewCellStyle9
        Me.KODV.HeaderText = "Код валюты"
        Me.KODV.Name = "KODV"
        Me.KODV.ReadOnly = True
        Me.KODV.Width = 66
        '
        'KODV_NAME
        '
        Me.KODV_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODV_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODV_NAME.DataPropertyName = "KODV_NAME"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODV_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.KODV_NAME.FillWeight = 161.0!
        Me.KODV_NAME.HeaderText = "Наименование валюты"
        Me.KODV_NAME.Name = "KODV_NAME"
        Me.KODV_NAME.ReadOnly = True
        Me.KODV_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KODV_NAME.Visible = False
        Me.KODV_NAME.Width = 161
        '
        'D_OPEN
        '
        Me.D_OPEN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OPEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OPEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OPEN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OPEN.DataPropertyName = "D_OPEN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_OPEN.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_OPEN.HeaderText = "Дата открытия счёта"
        Me.D_OPEN.Name = "D_OPEN"
        Me.D_OPEN.ReadOnly = True
        Me.D_OPEN.Width = 111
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
        Me.HP.HeaderText = "Код HP"
        Me.HP.Name = "HP"
        Me.HP.ReadOnly = True
        Me.HP.Width = 52
        '
        'HP_INFO
        '
        Me.HP_INFO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HP_INFO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HP_INFO.DataPropertyName = "HP_INFO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HP_INFO.DefaultCellStyle = DataGridViewCellStyle14
        Me.HP_INFO.FillWeight = 130.0!
        Me.HP_INFO.HeaderText = "Номер налогоплательщика"
        Me.HP_INFO.Name = "HP_INFO"
        Me.HP_INFO.ReadOnly = True
        Me.HP_INFO.Visible = False
        Me.HP_INFO.Width = 130
        '
        'D_UVED_FNS
        '
        Me.D_UVED_FNS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UVED_FNS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UVED_FNS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UVED_FNS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_UVED_FNS.DataPropertyName = "D_UVED_FNS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_UVED_FNS.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_UVED_FNS.HeaderText = "Дата уведомления ФНС клиентом"
        Me.D_UVED_FNS.Name = "D_UVED_FNS"
        Me.D_UVED_FNS.ReadOnly = True
        Me.D_UVED_FNS.Width = 135
        '
        'FNS_STATUS
        '
        Me.FNS_STATUS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FNS_STATUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_STATUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_STATUS.DataPropertyName = "FNS_STATUS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_STATUS.DefaultCellStyle = DataGridViewCellStyle16
        Me.FNS_STATUS.HeaderText = "Статус проверки в ФНС России"
        Me.FNS_STATUS.Name = "FNS_STATUS"
        Me.FNS_STATUS.ReadOnly = True
        Me.FNS_STATUS.Width = 180
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle17
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 165
        '
        'ES_YEAR
        '
        Me.ES_YEAR.AllowUserToSee = False
        Me.ES_YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_YEAR.DataPropertyName = "ES_YEAR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.DefaultCellStyle = DataGridViewCellStyle18
        Me.ES_YEAR.HeaderText = "ES_YEAR"
        Me.ES_YEAR.Name = "ES_YEAR"
        Me.ES_YEAR.ReadOnly = True
        Me.ES_YEAR.Visible = False
        '
        'FrmZARUBEZH_SCHET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 292)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gridZARUBEZH_SCHET)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmZARUBEZH_SCHET"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Счета (вклады) Клиента в банках-нерезидентах"
        CType(Me.gridZARUBEZH_SCHET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridZARUBEZH_SCHET As BCCAS.Data.GridView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SCHET_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODV_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OPEN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SWIFT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HP_INFO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_UVED_FNS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_STATUS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_YEAR As BCCAS.Data.GridViewTextBoxColumn
End Class
