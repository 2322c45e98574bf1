<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovePS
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
	  Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMovePS))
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
	  Me.gbFiltr = New System.Windows.Forms.GroupBox()
	  Me.dateSelectD_CLOSE_TO = New System.Windows.Forms.Button()
	  Me.dateSelectD_CLOSE_FROM = New System.Windows.Forms.Button()
	  Me.txtGroup = New System.Windows.Forms.Label()
	  Me.btnFindGroup = New System.Windows.Forms.Button()
	  Me.cmbGroup = New System.Windows.Forms.ComboBox()
	  Me.btnClearFiltr = New System.Windows.Forms.Button()
	  Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox()
	  Me.txtO_CLOSE = New System.Windows.Forms.Label()
	  Me.txtD_CLOSE_TO = New System.Windows.Forms.Label()
	  Me.btnFiltr = New System.Windows.Forms.Button()
	  Me.tbD_CLOSE_TO = New System.Windows.Forms.TextBox()
	  Me.txtD_CLOSE_FROM = New System.Windows.Forms.Label()
	  Me.tbD_CLOSE_FROM = New System.Windows.Forms.TextBox()
	  Me.txtD_CLOSE = New System.Windows.Forms.Label()
	  Me.txtResident = New System.Windows.Forms.Label()
	  Me.cmbResident = New System.Windows.Forms.ComboBox()
	  Me.btnFindResident = New System.Windows.Forms.Button()
	  Me.gvUK = New BCCAS.Data.GridView()
	  Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column5 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column7 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column6 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column11 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column2 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column3 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.Column4 = New BCCAS.Data.GridViewTextBoxColumn()
	  Me.btnMove = New System.Windows.Forms.Button()
	  Me.btnClose = New System.Windows.Forms.Button()
	  Me.dtD_OFORM_PEREVOD = New System.Windows.Forms.DateTimePicker()
	  Me.txtD_OFORM_PEREVOD = New System.Windows.Forms.Label()
	  Me.gbKBPr1 = New System.Windows.Forms.GroupBox()
	  Me.dtKBDate1 = New System.Windows.Forms.DateTimePicker()
	  Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
	  Me.cmbFilial = New System.Windows.Forms.ComboBox()
	  Me.txtFilial = New System.Windows.Forms.Label()
	  Me.btnOpenProtocol = New System.Windows.Forms.Button()
	  Me.pgMovePS = New System.Windows.Forms.ProgressBar()
	  Me.txtGrid = New System.Windows.Forms.Label()
	  Me.cbMoveSchet = New System.Windows.Forms.CheckBox()
	  Me.txtEqualResidents = New System.Windows.Forms.Label()
	  Me.cmbEqualResidents = New System.Windows.Forms.ComboBox()
	  Me.txtMoveSchet = New System.Windows.Forms.Label()
	  Me.panelFooter = New System.Windows.Forms.Panel()
	  Me.cbUseKBPr1 = New System.Windows.Forms.CheckBox()
	  Me.gbFiltr.SuspendLayout()
	  CType(Me.gvUK, System.ComponentModel.ISupportInitialize).BeginInit()
	  Me.gbKBPr1.SuspendLayout()
	  Me.SuspendLayout
	  '
	  'gbFiltr
	  '
	  Me.gbFiltr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.gbFiltr.Controls.Add(Me.dateSelectD_CLOSE_TO)
	  Me.gbFiltr.Controls.Add(Me.dateSelectD_CLOSE_FROM)
	  Me.gbFiltr.Controls.Add(Me.txtGroup)
	  Me.gbFiltr.Controls.Add(Me.btnFindGroup)
	  Me.gbFiltr.Controls.Add(Me.cmbGroup)
	  Me.gbFiltr.Controls.Add(Me.btnClearFiltr)
	  Me.gbFiltr.Controls.Add(Me.cmbO_CLOSE)
	  Me.gbFiltr.Controls.Add(Me.txtO_CLOSE)
	  Me.gbFiltr.Controls.Add(Me.txtD_CLOSE_TO)
	  Me.gbFiltr.Controls.Add(Me.btnFiltr)
	  Me.gbFiltr.Controls.Add(Me.tbD_CLOSE_TO)
	  Me.gbFiltr.Controls.Add(Me.txtD_CLOSE_FROM)
	  Me.gbFiltr.Controls.Add(Me.tbD_CLOSE_FROM)
	  Me.gbFiltr.Controls.Add(Me.txtD_CLOSE)
	  Me.gbFiltr.Controls.Add(Me.txtResident)
	  Me.gbFiltr.Controls.Add(Me.cmbResident)
	  Me.gbFiltr.Controls.Add(Me.btnFindResident)
	  Me.gbFiltr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.gbFiltr.Location = New System.Drawing.Point(12, 38)
	  Me.gbFiltr.Name = "gbFiltr"
	  Me.gbFiltr.Size = New System.Drawing.Size(746, 170)
	  Me.gbFiltr.TabIndex = 1
	  Me.gbFiltr.TabStop = false
	  Me.gbFiltr.Text = "Условия отбора информации "
	  '
	  'dateSelectD_CLOSE_TO
	  '
	  Me.dateSelectD_CLOSE_TO.Image = CType(resources.GetObject("dateSelectD_CLOSE_TO.Image"),System.Drawing.Image)
	  Me.dateSelectD_CLOSE_TO.Location = New System.Drawing.Point(455, 104)
	  Me.dateSelectD_CLOSE_TO.Name = "dateSelectD_CLOSE_TO"
	  Me.dateSelectD_CLOSE_TO.Size = New System.Drawing.Size(23, 22)
	  Me.dateSelectD_CLOSE_TO.TabIndex = 43
	  Me.dateSelectD_CLOSE_TO.TabStop = false
	  '
	  'dateSelectD_CLOSE_FROM
	  '
	  Me.dateSelectD_CLOSE_FROM.Image = CType(resources.GetObject("dateSelectD_CLOSE_FROM.Image"),System.Drawing.Image)
	  Me.dateSelectD_CLOSE_FROM.Location = New System.Drawing.Point(277, 104)
	  Me.dateSelectD_CLOSE_FROM.Name = "dateSelectD_CLOSE_FROM"
	  Me.dateSelectD_CLOSE_FROM.Size = New System.Drawing.Size(23, 22)
	  Me.dateSelectD_CLOSE_FROM.TabIndex = 42
	  Me.dateSelectD_CLOSE_FROM.TabStop = false
	  '
	  'txtGroup
	  '
	  Me.txtGroup.AutoSize = true
	  Me.txtGroup.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtGroup.Location = New System.Drawing.Point(6, 24)
	  Me.txtGroup.Name = "txtGroup"
	  Me.txtGroup.Size = New System.Drawing.Size(130, 13)
	  Me.txtGroup.TabIndex = 41
	  Me.txtGroup.Text = "Группа Клиентов Банка "
	  '
	  'btnFindGroup
	  '
	  Me.btnFindGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.btnFindGroup.Image = My.Resources.Resources.img_Find_16x16
	  Me.btnFindGroup.Location = New System.Drawing.Point(710, 20)
	  Me.btnFindGroup.Name = "btnFindGroup"
	  Me.btnFindGroup.Size = New System.Drawing.Size(30, 23)
	  Me.btnFindGroup.TabIndex = 40
	  Me.btnFindGroup.TabStop = false
	  '
	  'cmbGroup
	  '
	  Me.cmbGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cmbGroup.DisplayMember = "GROUP_NAME"
	  Me.cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cmbGroup.Location = New System.Drawing.Point(157, 21)
	  Me.cmbGroup.Name = "cmbGroup"
	  Me.cmbGroup.Size = New System.Drawing.Size(547, 21)
	  Me.cmbGroup.TabIndex = 1
	  Me.cmbGroup.ValueMember = "GROUP_ID"
	  '
	  'btnClearFiltr
	  '
	  Me.btnClearFiltr.ForeColor = System.Drawing.Color.Black
	  Me.btnClearFiltr.Location = New System.Drawing.Point(8, 141)
	  Me.btnClearFiltr.Name = "btnClearFiltr"
	  Me.btnClearFiltr.Size = New System.Drawing.Size(203, 23)
	  Me.btnClearFiltr.TabIndex = 11
	  Me.btnClearFiltr.Text = "Очистить условия отбора"
	  Me.btnClearFiltr.UseVisualStyleBackColor = true
	  '
	  'cmbO_CLOSE
	  '
	  Me.cmbO_CLOSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cmbO_CLOSE.Location = New System.Drawing.Point(157, 77)
	  Me.cmbO_CLOSE.MaxLength = 50
	  Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
	  Me.cmbO_CLOSE.Size = New System.Drawing.Size(320, 21)
	  Me.cmbO_CLOSE.TabIndex = 3
	  '
	  'txtO_CLOSE
	  '
	  Me.txtO_CLOSE.AutoSize = true
	  Me.txtO_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtO_CLOSE.Location = New System.Drawing.Point(6, 80)
	  Me.txtO_CLOSE.Name = "txtO_CLOSE"
	  Me.txtO_CLOSE.Size = New System.Drawing.Size(140, 13)
	  Me.txtO_CLOSE.TabIndex = 38
	  Me.txtO_CLOSE.Text = "Основание снятия с учета"
	  '
	  'txtD_CLOSE_TO
	  '
	  Me.txtD_CLOSE_TO.AutoSize = true
	  Me.txtD_CLOSE_TO.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtD_CLOSE_TO.Location = New System.Drawing.Point(327, 108)
	  Me.txtD_CLOSE_TO.Name = "txtD_CLOSE_TO"
	  Me.txtD_CLOSE_TO.Size = New System.Drawing.Size(19, 13)
	  Me.txtD_CLOSE_TO.TabIndex = 36
	  Me.txtD_CLOSE_TO.Text = "по"
	  '
	  'btnFiltr
	  '
	  Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.btnFiltr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.btnFiltr.Location = New System.Drawing.Point(537, 141)
	  Me.btnFiltr.Name = "btnFiltr"
	  Me.btnFiltr.Size = New System.Drawing.Size(203, 23)
	  Me.btnFiltr.TabIndex = 10
	  Me.btnFiltr.Text = "Применить условия отбора"
	  Me.btnFiltr.UseVisualStyleBackColor = true
	  '
	  'tbD_CLOSE_TO
	  '
	  Me.tbD_CLOSE_TO.Location = New System.Drawing.Point(352, 105)
	  Me.tbD_CLOSE_TO.Name = "tbD_CLOSE_TO"
	  Me.tbD_CLOSE_TO.Size = New System.Drawing.Size(100, 20)
	  Me.tbD_CLOSE_TO.TabIndex = 5
	  '
	  'txtD_CLOSE_FROM
	  '
	  Me.txtD_CLOSE_FROM.AutoSize = true
	  Me.txtD_CLOSE_FROM.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtD_CLOSE_FROM.Location = New System.Drawing.Point(155, 108)
	  Me.txtD_CLOSE_FROM.Name = "txtD_CLOSE_FROM"
	  Me.txtD_CLOSE_FROM.Size = New System.Drawing.Size(13, 13)
	  Me.txtD_CLOSE_FROM.TabIndex = 34
	  Me.txtD_CLOSE_FROM.Text = "с"
	  '
	  'tbD_CLOSE_FROM
	  '
	  Me.tbD_CLOSE_FROM.Location = New System.Drawing.Point(174, 105)
	  Me.tbD_CLOSE_FROM.Name = "tbD_CLOSE_FROM"
	  Me.tbD_CLOSE_FROM.Size = New System.Drawing.Size(100, 20)
	  Me.tbD_CLOSE_FROM.TabIndex = 4
	  '
	  'txtD_CLOSE
	  '
	  Me.txtD_CLOSE.AutoSize = true
	  Me.txtD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtD_CLOSE.Location = New System.Drawing.Point(6, 108)
	  Me.txtD_CLOSE.Name = "txtD_CLOSE"
	  Me.txtD_CLOSE.Size = New System.Drawing.Size(110, 13)
	  Me.txtD_CLOSE.TabIndex = 32
	  Me.txtD_CLOSE.Text = "Дата снятия с учета"
	  '
	  'txtResident
	  '
	  Me.txtResident.AutoSize = true
	  Me.txtResident.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtResident.Location = New System.Drawing.Point(6, 52)
	  Me.txtResident.Name = "txtResident"
	  Me.txtResident.Size = New System.Drawing.Size(80, 13)
	  Me.txtResident.TabIndex = 26
	  Me.txtResident.Text = "Клиент Банка "
	  '
	  'cmbResident
	  '
	  Me.cmbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cmbResident.DisplayMember = "NAMER"
	  Me.cmbResident.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cmbResident.Location = New System.Drawing.Point(157, 49)
	  Me.cmbResident.Name = "cmbResident"
	  Me.cmbResident.Size = New System.Drawing.Size(547, 21)
	  Me.cmbResident.TabIndex = 2
	  Me.cmbResident.ValueMember = "RESIDENT_ID"
	  '
	  'btnFindResident
	  '
	  Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
	  Me.btnFindResident.Location = New System.Drawing.Point(710, 48)
	  Me.btnFindResident.Name = "btnFindResident"
	  Me.btnFindResident.Size = New System.Drawing.Size(30, 23)
	  Me.btnFindResident.TabIndex = 2
	  Me.btnFindResident.TabStop = false
	  '
	  'gvUK
	  '
	  Me.gvUK.AllowUserToAddRows = false
	  Me.gvUK.AllowUserToChooseRows = true
	  Me.gvUK.AllowUserToDeleteRows = false
	  Me.gvUK.AllowUserToOrderColumns = true
	  Me.gvUK.AllowUserToResizeRows = false
	  DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
	  Me.gvUK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
	  Me.gvUK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
			  Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.gvUK.BackgroundColor = System.Drawing.Color.LightGray
	  DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
	  DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
	  DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
	  DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
	  DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
	  DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
	  Me.gvUK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
	  Me.gvUK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
	  Me.gvUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PS_ID, Me.N_PS, Me.Column5, Me.Column7, Me.Column6, Me.Column11, Me.Column2, Me.Column3, Me.Column4})
	  DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
	  DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
	  DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
	  DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
	  DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
	  DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
	  Me.gvUK.DefaultCellStyle = DataGridViewCellStyle3
	  Me.gvUK.Legend = Nothing
	  Me.gvUK.Location = New System.Drawing.Point(12, 238)
	  Me.gvUK.Name = "gvUK"
	  Me.gvUK.ReadOnly = true
	  DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
	  DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
	  DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
	  DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
	  DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
	  Me.gvUK.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
	  Me.gvUK.RowHeadersWidth = 45
	  Me.gvUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
	  DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
	  DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.gvUK.RowsDefaultCellStyle = DataGridViewCellStyle5
	  Me.gvUK.RowsNumbering = true
	  Me.gvUK.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.gvUK.RowTemplate.Height = 19
	  Me.gvUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
	  Me.gvUK.Size = New System.Drawing.Size(746, 225)
	  Me.gvUK.TabIndex = 7
	  '
	  'BANK_ID
	  '
	  Me.BANK_ID.AllowUserToSee = false
	  Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.BANK_ID.DataPropertyName = "BANK_ID"
	  DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle6
	  Me.BANK_ID.HeaderText = "BANK_ID"
	  Me.BANK_ID.IsPrimaryKey = true
	  Me.BANK_ID.Name = "BANK_ID"
	  Me.BANK_ID.ReadOnly = true
	  Me.BANK_ID.Visible = false
	  Me.BANK_ID.Width = 85
	  '
	  'RESIDENT_ID
	  '
	  Me.RESIDENT_ID.AllowUserToSee = false
	  Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
	  DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle7
	  Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
	  Me.RESIDENT_ID.IsPrimaryKey = true
	  Me.RESIDENT_ID.Name = "RESIDENT_ID"
	  Me.RESIDENT_ID.ReadOnly = true
	  Me.RESIDENT_ID.Visible = false
	  Me.RESIDENT_ID.Width = 115
	  '
	  'PS_ID
	  '
	  Me.PS_ID.AllowUserToSee = false
	  Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.PS_ID.DataPropertyName = "PS_ID"
	  DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle8
	  Me.PS_ID.HeaderText = "PS_ID"
	  Me.PS_ID.IsPrimaryKey = true
	  Me.PS_ID.Name = "PS_ID"
	  Me.PS_ID.ReadOnly = true
	  Me.PS_ID.Visible = false
	  Me.PS_ID.Width = 68
	  '
	  'N_PS
	  '
	  Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.N_PS.DataPropertyName = "N_PS"
	  DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.N_PS.DefaultCellStyle = DataGridViewCellStyle9
	  Me.N_PS.HeaderText = "Номер УК"
	  Me.N_PS.Name = "N_PS"
	  Me.N_PS.ReadOnly = true
	  Me.N_PS.Width = 144
	  '
	  'Column5
	  '
	  Me.Column5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column5.DataPropertyName = "D_PS"
	  DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  DataGridViewCellStyle10.Format = "dd.MM.yyyy"
	  Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
	  Me.Column5.HeaderText = "Дата УК"
	  Me.Column5.Name = "Column5"
	  Me.Column5.ReadOnly = true
	  Me.Column5.Width = 73
	  '
	  'Column7
	  '
	  Me.Column7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column7.DataPropertyName = "O_CLOSE"
	  DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column7.DefaultCellStyle = DataGridViewCellStyle11
	  Me.Column7.HeaderText = "Основание снятия с учета"
	  Me.Column7.Name = "Column7"
	  Me.Column7.ReadOnly = true
	  Me.Column7.Width = 73
	  '
	  'Column6
	  '
	  Me.Column6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column6.DataPropertyName = "D_CLOSE"
	  DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  DataGridViewCellStyle12.Format = "dd.MM.yyyy"
	  Me.Column6.DefaultCellStyle = DataGridViewCellStyle12
	  Me.Column6.HeaderText = "Дата снятия с учета"
	  Me.Column6.Name = "Column6"
	  Me.Column6.ReadOnly = true
	  Me.Column6.Width = 77
	  '
	  'Column11
	  '
	  Me.Column11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  Me.Column11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column11.DataPropertyName = "NAMER"
	  DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  Me.Column11.DefaultCellStyle = DataGridViewCellStyle13
	  Me.Column11.HeaderText = "Клиент Банка"
	  Me.Column11.Name = "Column11"
	  Me.Column11.ReadOnly = true
	  Me.Column11.Width = 234
	  '
	  'Column2
	  '
	  Me.Column2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  Me.Column2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column2.DataPropertyName = "N_KONTR"
	  DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
	  Me.Column2.DefaultCellStyle = DataGridViewCellStyle14
	  Me.Column2.HeaderText = "Номер контракта (договора)"
	  Me.Column2.Name = "Column2"
	  Me.Column2.ReadOnly = true
	  Me.Column2.Width = 124
	  '
	  'Column3
	  '
	  Me.Column3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column3.DataPropertyName = "KVALK"
	  DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
	  Me.Column3.DefaultCellStyle = DataGridViewCellStyle15
	  Me.Column3.HeaderText = "Код валюты контракта (договора)"
	  Me.Column3.Name = "Column3"
	  Me.Column3.ReadOnly = true
	  Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
	  Me.Column3.Width = 102
	  '
	  'Column4
	  '
	  Me.Column4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
	  Me.Column4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
	  Me.Column4.DataPropertyName = "SUMK"
	  DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
	  DataGridViewCellStyle16.Format = "N2"
	  Me.Column4.DefaultCellStyle = DataGridViewCellStyle16
	  Me.Column4.HeaderText = "Сумма  контракта (договора)"
	  Me.Column4.Name = "Column4"
	  Me.Column4.ReadOnly = true
	  Me.Column4.Width = 116
	  '
	  'btnMove
	  '
	  Me.btnMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.btnMove.Location = New System.Drawing.Point(11, 663)
	  Me.btnMove.Name = "btnMove"
	  Me.btnMove.Size = New System.Drawing.Size(325, 33)
	  Me.btnMove.TabIndex = 50
	  Me.btnMove.Text = "Принять выбранные контракты (договоры) на обслуживание"
	  '
	  'btnClose
	  '
	  Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
	  Me.btnClose.Location = New System.Drawing.Point(645, 663)
	  Me.btnClose.Name = "btnClose"
	  Me.btnClose.Size = New System.Drawing.Size(114, 33)
	  Me.btnClose.TabIndex = 55
	  Me.btnClose.Text = "Закрыть"
	  '
	  'dtD_OFORM_PEREVOD
	  '
	  Me.dtD_OFORM_PEREVOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.dtD_OFORM_PEREVOD.Location = New System.Drawing.Point(234, 479)
	  Me.dtD_OFORM_PEREVOD.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
	  Me.dtD_OFORM_PEREVOD.MinDate = New Date(2012, 10, 1, 0, 0, 0, 0)
	  Me.dtD_OFORM_PEREVOD.Name = "dtD_OFORM_PEREVOD"
	  Me.dtD_OFORM_PEREVOD.Size = New System.Drawing.Size(153, 20)
	  Me.dtD_OFORM_PEREVOD.TabIndex = 8
	  Me.dtD_OFORM_PEREVOD.Value = New Date(2012, 10, 1, 0, 0, 0, 0)
	  '
	  'txtD_OFORM_PEREVOD
	  '
	  Me.txtD_OFORM_PEREVOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.txtD_OFORM_PEREVOD.AutoSize = true
	  Me.txtD_OFORM_PEREVOD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.txtD_OFORM_PEREVOD.Location = New System.Drawing.Point(16, 482)
	  Me.txtD_OFORM_PEREVOD.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
	  Me.txtD_OFORM_PEREVOD.Name = "txtD_OFORM_PEREVOD"
	  Me.txtD_OFORM_PEREVOD.Size = New System.Drawing.Size(174, 13)
	  Me.txtD_OFORM_PEREVOD.TabIndex = 39
	  Me.txtD_OFORM_PEREVOD.Text = "Дата принятия на обслуживание"
	  '
	  'gbKBPr1
	  '
	  Me.gbKBPr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.gbKBPr1.Controls.Add(Me.dtKBDate1)
	  Me.gbKBPr1.Controls.Add(Me.cbKBPr1)
	  Me.gbKBPr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.gbKBPr1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.gbKBPr1.Location = New System.Drawing.Point(12, 507)
	  Me.gbKBPr1.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
	  Me.gbKBPr1.Name = "gbKBPr1"
	  Me.gbKBPr1.Size = New System.Drawing.Size(746, 50)
	  Me.gbKBPr1.TabIndex = 10
	  Me.gbKBPr1.TabStop = false
	  '
	  'dtKBDate1
	  '
	  Me.dtKBDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.dtKBDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.dtKBDate1.Location = New System.Drawing.Point(583, 21)
	  Me.dtKBDate1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
	  Me.dtKBDate1.MinDate = New Date(2012, 10, 1, 0, 0, 0, 0)
	  Me.dtKBDate1.Name = "dtKBDate1"
	  Me.dtKBDate1.Size = New System.Drawing.Size(153, 20)
	  Me.dtKBDate1.TabIndex = 12
	  Me.dtKBDate1.Value = New Date(2012, 10, 1, 0, 0, 0, 0)
	  '
	  'cbKBPr1
	  '
	  Me.cbKBPr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cbKBPr1.DisplayMember = "Key"
	  Me.cbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cbKBPr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.cbKBPr1.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.cbKBPr1.FormattingEnabled = true
	  Me.cbKBPr1.Items.AddRange(New Object() {"1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде"})
	  Me.cbKBPr1.Location = New System.Drawing.Point(8, 20)
	  Me.cbKBPr1.Name = "cbKBPr1"
	  Me.cbKBPr1.Size = New System.Drawing.Size(458, 21)
	  Me.cbKBPr1.TabIndex = 11
	  Me.cbKBPr1.ValueMember = "Value"
	  '
	  'cmbFilial
	  '
	  Me.cmbFilial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cmbFilial.DisplayMember = "REGNB_NAMEB"
	  Me.cmbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cmbFilial.Location = New System.Drawing.Point(169, 8)
	  Me.cmbFilial.Name = "cmbFilial"
	  Me.cmbFilial.Size = New System.Drawing.Size(589, 21)
	  Me.cmbFilial.TabIndex = 0
	  Me.cmbFilial.ValueMember = "BANK_ID"
	  '
	  'txtFilial
	  '
	  Me.txtFilial.AutoSize = true
	  Me.txtFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.txtFilial.ForeColor = System.Drawing.SystemColors.ControlText
	  Me.txtFilial.Location = New System.Drawing.Point(16, 11)
	  Me.txtFilial.Name = "txtFilial"
	  Me.txtFilial.Size = New System.Drawing.Size(94, 13)
	  Me.txtFilial.TabIndex = 41
	  Me.txtFilial.Text = "Филиал Банка"
	  '
	  'btnOpenProtocol
	  '
	  Me.btnOpenProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.btnOpenProtocol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.btnOpenProtocol.Location = New System.Drawing.Point(341, 663)
	  Me.btnOpenProtocol.Name = "btnOpenProtocol"
	  Me.btnOpenProtocol.Size = New System.Drawing.Size(176, 33)
	  Me.btnOpenProtocol.TabIndex = 52
	  Me.btnOpenProtocol.Text = "Открыть протокол приёма"
	  Me.btnOpenProtocol.Visible = false
	  '
	  'pgMovePS
	  '
	  Me.pgMovePS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.pgMovePS.Location = New System.Drawing.Point(12, 650)
	  Me.pgMovePS.Name = "pgMovePS"
	  Me.pgMovePS.Size = New System.Drawing.Size(746, 13)
	  Me.pgMovePS.TabIndex = 53
	  Me.pgMovePS.Visible = false
	  '
	  'txtGrid
	  '
	  Me.txtGrid.AutoSize = true
	  Me.txtGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
	  Me.txtGrid.Location = New System.Drawing.Point(12, 221)
	  Me.txtGrid.Name = "txtGrid"
	  Me.txtGrid.Size = New System.Drawing.Size(360, 13)
	  Me.txtGrid.TabIndex = 54
	  Me.txtGrid.Text = "Список снятых с учета контрактов (кредитных договоров):"
	  '
	  'cbMoveSchet
	  '
	  Me.cbMoveSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cbMoveSchet.AutoSize = true
	  Me.cbMoveSchet.BackColor = System.Drawing.Color.Transparent
	  Me.cbMoveSchet.Cursor = System.Windows.Forms.Cursors.Hand
	  Me.cbMoveSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.cbMoveSchet.Location = New System.Drawing.Point(383, 600)
	  Me.cbMoveSchet.Name = "cbMoveSchet"
	  Me.cbMoveSchet.Size = New System.Drawing.Size(15, 14)
	  Me.cbMoveSchet.TabIndex = 57
	  Me.cbMoveSchet.UseVisualStyleBackColor = false
	  '
	  'txtEqualResidents
	  '
	  Me.txtEqualResidents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.txtEqualResidents.AutoSize = true
	  Me.txtEqualResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.txtEqualResidents.Location = New System.Drawing.Point(16, 574)
	  Me.txtEqualResidents.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
	  Me.txtEqualResidents.Name = "txtEqualResidents"
	  Me.txtEqualResidents.Size = New System.Drawing.Size(326, 13)
	  Me.txtEqualResidents.TabIndex = 58
	  Me.txtEqualResidents.Text = "Сопоставлять одинаковых Клиентов в филиалах на основании"
	  '
	  'cmbEqualResidents
	  '
	  Me.cmbEqualResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cmbEqualResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	  Me.cmbEqualResidents.Items.AddRange(New Object() {"ИНН / КПП", "ИНН / КПП и ОГРН", "Базового идентификатора", "Всех реквизитов"})
	  Me.cmbEqualResidents.Location = New System.Drawing.Point(383, 571)
	  Me.cmbEqualResidents.MaxLength = 50
	  Me.cmbEqualResidents.Name = "cmbEqualResidents"
	  Me.cmbEqualResidents.Size = New System.Drawing.Size(375, 21)
	  Me.cmbEqualResidents.TabIndex = 59
	  '
	  'txtMoveSchet
	  '
	  Me.txtMoveSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	  Me.txtMoveSchet.AutoSize = true
	  Me.txtMoveSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.txtMoveSchet.Location = New System.Drawing.Point(16, 600)
	  Me.txtMoveSchet.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
	  Me.txtMoveSchet.Name = "txtMoveSchet"
	  Me.txtMoveSchet.Size = New System.Drawing.Size(338, 13)
	  Me.txtMoveSchet.TabIndex = 60
	  Me.txtMoveSchet.Text = "Переносить счета Клиентов, открытые в уполномоченном Банке"
	  '
	  'panelFooter
	  '
	  Me.panelFooter.BackColor = System.Drawing.Color.White
	  Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
	  Me.panelFooter.Location = New System.Drawing.Point(0, 650)
	  Me.panelFooter.Name = "panelFooter"
	  Me.panelFooter.Size = New System.Drawing.Size(770, 56)
	  Me.panelFooter.TabIndex = 61
	  '
	  'cbUseKBPr1
	  '
	  Me.cbUseKBPr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
			  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	  Me.cbUseKBPr1.AutoSize = true
	  Me.cbUseKBPr1.BackColor = System.Drawing.Color.Transparent
	  Me.cbUseKBPr1.Cursor = System.Windows.Forms.Cursors.Hand
	  Me.cbUseKBPr1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
	  Me.cbUseKBPr1.Location = New System.Drawing.Point(20, 507)
	  Me.cbUseKBPr1.Name = "cbUseKBPr1"
	  Me.cbUseKBPr1.Size = New System.Drawing.Size(578, 17)
	  Me.cbUseKBPr1.TabIndex = 21
	  Me.cbUseKBPr1.Text = "Способ и дата представления резидентом документов для принятия на обслуживание "& _ 
	  "контракта (договора)"
	  Me.cbUseKBPr1.UseVisualStyleBackColor = false
	  '
	  'FrmMovePS
	  '
	  Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
	  Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	  Me.ClientSize = New System.Drawing.Size(770, 706)
	  Me.Controls.Add(Me.cbUseKBPr1)
	  Me.Controls.Add(Me.txtMoveSchet)
	  Me.Controls.Add(Me.cmbEqualResidents)
	  Me.Controls.Add(Me.txtEqualResidents)
	  Me.Controls.Add(Me.cbMoveSchet)
	  Me.Controls.Add(Me.txtGrid)
	  Me.Controls.Add(Me.pgMovePS)
	  Me.Controls.Add(Me.gvUK)
	  Me.Controls.Add(Me.btnOpenProtocol)
	  Me.Controls.Add(Me.cmbFilial)
	  Me.Controls.Add(Me.txtFilial)
	  Me.Controls.Add(Me.gbKBPr1)
	  Me.Controls.Add(Me.dtD_OFORM_PEREVOD)
	  Me.Controls.Add(Me.btnClose)
	  Me.Controls.Add(Me.txtD_OFORM_PEREVOD)
	  Me.Controls.Add(Me.btnMove)
	  Me.Controls.Add(Me.gbFiltr)
	  Me.Controls.Add(Me.panelFooter)
	  Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
	  Me.MinimumSize = New System.Drawing.Size(786, 614)
	  Me.Name = "FrmMovePS"
	  Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
	  Me.Text = "Приём контрактов (кредитных договоров) на обслуживание из другого филиала Банка"& _ 
	  ""
	  Me.gbFiltr.ResumeLayout(false)
	  Me.gbFiltr.PerformLayout
	  CType(Me.gvUK,System.ComponentModel.ISupportInitialize).EndInit
	  Me.gbKBPr1.ResumeLayout(false)
	  Me.ResumeLayout(false)
	  Me.PerformLayout

End Sub
    Friend WithEvents gbFiltr As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResident As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents txtResident As System.Windows.Forms.Label
    Friend WithEvents txtD_CLOSE As System.Windows.Forms.Label
    Friend WithEvents txtD_CLOSE_TO As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_TO As System.Windows.Forms.TextBox
    Friend WithEvents txtD_CLOSE_FROM As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_FROM As System.Windows.Forms.TextBox
    Friend WithEvents gvUK As BCCAS.Data.GridView
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dtD_OFORM_PEREVOD As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtD_OFORM_PEREVOD As System.Windows.Forms.Label
    Friend WithEvents gbKBPr1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtKBDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbKBPr1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnFiltr As System.Windows.Forms.Button
    Friend WithEvents cmbO_CLOSE As System.Windows.Forms.ComboBox
    Friend WithEvents txtO_CLOSE As System.Windows.Forms.Label
    Friend WithEvents cmbFilial As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilial As System.Windows.Forms.Label
    Friend WithEvents btnClearFiltr As System.Windows.Forms.Button
    Friend WithEvents btnOpenProtocol As System.Windows.Forms.Button
    Friend WithEvents pgMovePS As System.Windows.Forms.ProgressBar
    Friend WithEvents txtGrid As System.Windows.Forms.Label
    Friend WithEvents cbMoveSchet As System.Windows.Forms.CheckBox
    Friend WithEvents txtEqualResidents As System.Windows.Forms.Label
    Friend WithEvents cmbEqualResidents As System.Windows.Forms.ComboBox
    Friend WithEvents txtMoveSchet As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents cbUseKBPr1 As System.Windows.Forms.CheckBox
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column5 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column6 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column11 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column3 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Column4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents txtGroup As System.Windows.Forms.Label
    Friend WithEvents btnFindGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents dateSelectD_CLOSE_TO As System.Windows.Forms.Button
    Friend WithEvents dateSelectD_CLOSE_FROM As System.Windows.Forms.Button
End Class
