<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetPRIZ_FIXAllPS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSetPRIZ_FIXAllPS))
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkWithoutClosePS = New System.Windows.Forms.CheckBox()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.grbPS_OPEN = New System.Windows.Forms.GroupBox()
        Me.gridPS = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.pbPRIZ_FIX = New System.Windows.Forms.ProgressBar()
        Me.btnSetPRIZ_FIX = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.cmbPRIZ_FIX = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GbResidents.SuspendLayout()
        Me.grbPS_OPEN.SuspendLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindG)
        Me.GbResidents.Controls.Add(Me.cmbGroups)
        Me.GbResidents.Controls.Add(Me.Label29)
        Me.GbResidents.Controls.Add(Me.chkWithoutClosePS)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Controls.Add(Me.Label6)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(12, 12)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(715, 93)
        Me.GbResidents.TabIndex = 0
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Условия отбора информации "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(683, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 67
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(183, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(494, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(169, 21)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkWithoutClosePS
        '
        Me.chkWithoutClosePS.AutoSize = True
        Me.chkWithoutClosePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWithoutClosePS.Location = New System.Drawing.Point(8, 71)
        Me.chkWithoutClosePS.Name = "chkWithoutClosePS"
        Me.chkWithoutClosePS.Size = New System.Drawing.Size(271, 17)
        Me.chkWithoutClosePS.TabIndex = 4
        Me.chkWithoutClosePS.Text = "Исключить из отбора снятые с учета контракты"
        Me.chkWithoutClosePS.UseVisualStyleBackColor = True
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(183, 46)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(494, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 21)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(683, 46)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.TabStop = False
        '
        'grbPS_OPEN
        '
        Me.grbPS_OPEN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPS_OPEN.Controls.Add(Me.gridPS)
        Me.grbPS_OPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPS_OPEN.Location = New System.Drawing.Point(12, 140)
        Me.grbPS_OPEN.Name = "grbPS_OPEN"
        Me.grbPS_OPEN.Size = New System.Drawing.Size(715, 283)
        Me.grbPS_OPEN.TabIndex = 7
        Me.grbPS_OPEN.TabStop = False
        Me.grbPS_OPEN.Text = "Список УК, условиями которых предусмотрены периодические фиксированные платежи (п" & _
            ". 8.5 Инструкции Банка России № 181-И)"
        '
        'gridPS
        '
        Me.gridPS.AllowUserToAddRows = False
        Me.gridPS.AllowUserToChooseRows = True
        Me.gridPS.AllowUserToDeleteRows = False
        Me.gridPS.AllowUserToOrderColumns = True
        Me.gridPS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PS_ID, Me.N_PS, Me.N_KONTR, Me.D_KONTR, Me.KVALK, Me.SUMK, Me.NAMER})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPS.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPS.Legend = Nothing
        Me.gridPS.Location = New System.Drawing.Point(3, 16)
        Me.gridPS.Name = "gridPS"
        Me.gridPS.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPS.RowHeadersVisible = False
        Me.gridPS.RowHeadersWidth = 25
        Me.gridPS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPS.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridPS.RowTemplate.Height = 19
        Me.gridPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPS.Size = New System.Drawing.Size(709, 264)
        Me.gridPS.TabIndex = 8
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
        Me.RESIDENT_ID.Width = 115
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle8
        Me.N_PS.HeaderText = "Уникальный номер"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 85
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle9
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 124
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle10
        Me.D_KONTR.HeaderText = "Дата подписания контракта"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 183
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle11
        Me.KVALK.HeaderText = "Код валюты цены контракта"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Width = 129
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle12
        Me.SUMK.HeaderText = "Сумма контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 124
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle13
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Width = 161
        '
        'pbPRIZ_FIX
        '
        Me.pbPRIZ_FIX.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbPRIZ_FIX.Location = New System.Drawing.Point(0, 465)
        Me.pbPRIZ_FIX.Name = "pbPRIZ_FIX"
        Me.pbPRIZ_FIX.Size = New System.Drawing.Size(739, 23)
        Me.pbPRIZ_FIX.TabIndex = 11
        '
        'btnSetPRIZ_FIX
        '
        Me.btnSetPRIZ_FIX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetPRIZ_FIX.Location = New System.Drawing.Point(522, 433)
        Me.btnSetPRIZ_FIX.Name = "btnSetPRIZ_FIX"
        Me.btnSetPRIZ_FIX.Size = New System.Drawing.Size(100, 23)
        Me.btnSetPRIZ_FIX.TabIndex = 9
        Me.btnSetPRIZ_FIX.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(628, 433)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 23)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "Закрыть"
        '
        'cmbPRIZ_FIX
        '
        Me.cmbPRIZ_FIX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIZ_FIX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_FIX.Location = New System.Drawing.Point(195, 111)
        Me.cmbPRIZ_FIX.Name = "cmbPRIZ_FIX"
        Me.cmbPRIZ_FIX.Size = New System.Drawing.Size(532, 21)
        Me.cmbPRIZ_FIX.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Действие"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSetPRIZ_FIXAllPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(739, 488)
        Me.Controls.Add(Me.cmbPRIZ_FIX)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSetPRIZ_FIX)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.pbPRIZ_FIX)
        Me.Controls.Add(Me.grbPS_OPEN)
        Me.Controls.Add(Me.GbResidents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(674, 496)
        Me.Name = "FrmSetPRIZ_FIXAllPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Массовая установка/снятие признака периодического фиксированного платежа"
        Me.GbResidents.ResumeLayout(False)
        Me.GbResidents.PerformLayout()
        Me.grbPS_OPEN.ResumeLayout(False)
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents grbPS_OPEN As System.Windows.Forms.GroupBox
    Friend WithEvents gridPS As BCCAS.Data.GridView
    Friend WithEvents pbPRIZ_FIX As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSetPRIZ_FIX As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents cmbPRIZ_FIX As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkWithoutClosePS As System.Windows.Forms.CheckBox
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
