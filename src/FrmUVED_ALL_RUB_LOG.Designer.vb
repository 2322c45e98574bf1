<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUVED_ALL_RUB_LOG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUVED_ALL_RUB_LOG))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnMonth_DATE_MAKE_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_MAKE_C = New System.Windows.Forms.Button()
        Me.cmbTypeDoing = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUSER = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbDATE_MAKE_PO = New System.Windows.Forms.TextBox()
        Me.tbDATE_MAKE_C = New System.Windows.Forms.TextBox()
        Me.BtnFilter = New System.Windows.Forms.Button()
        Me.BtnClearAll = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDelAll = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.LbNAMER = New System.Windows.Forms.Label()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UVED_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_MAKE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_DOING = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DATE_MAKE_PO)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DATE_MAKE_C)
        Me.GroupBox1.Controls.Add(Me.cmbTypeDoing)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbUSER)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tbDATE_MAKE_PO)
        Me.GroupBox1.Controls.Add(Me.tbDATE_MAKE_C)
        Me.GroupBox1.Controls.Add(Me.BtnFilter)
        Me.GroupBox1.Controls.Add(Me.BtnClearAll)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(640, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации "
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(396, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 19)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = " по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DATE_MAKE_PO
        '
        Me.btnMonth_DATE_MAKE_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_MAKE_PO.Location = New System.Drawing.Point(608, 39)
        Me.btnMonth_DATE_MAKE_PO.Name = "btnMonth_DATE_MAKE_PO"
        Me.btnMonth_DATE_MAKE_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_MAKE_PO.TabIndex = 134
        Me.btnMonth_DATE_MAKE_PO.TabStop = False
        '
        'btnMonth_DATE_MAKE_C
        '
        Me.btnMonth_DATE_MAKE_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_MAKE_C.Location = New System.Drawing.Point(365, 39)
        Me.btnMonth_DATE_MAKE_C.Name = "btnMonth_DATE_MAKE_C"
        Me.btnMonth_DATE_MAKE_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_MAKE_C.TabIndex = 133
        Me.btnMonth_DATE_MAKE_C.TabStop = False
        '
        'cmbTypeDoing
        '
        Me.cmbTypeDoing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTypeDoing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeDoing.Location = New System.Drawing.Point(432, 90)
        Me.cmbTypeDoing.MaxLength = 30
        Me.cmbTypeDoing.Name = "cmbTypeDoing"
        Me.cmbTypeDoing.Size = New System.Drawing.Size(170, 21)
        Me.cmbTypeDoing.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(230, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "c"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 20)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Дата формирования уведомления"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(608, 14)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 25
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(231, 15)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(371, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(416, 21)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Действия, выполняемые при формировании уведомления"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUSER
        '
        Me.cmbUSER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUSER.Location = New System.Drawing.Point(231, 65)
        Me.cmbUSER.MaxLength = 30
        Me.cmbUSER.Name = "cmbUSER"
        Me.cmbUSER.Size = New System.Drawing.Size(371, 21)
        Me.cmbUSER.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Пользователь"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_MAKE_PO
        '
        Me.tbDATE_MAKE_PO.Location = New System.Drawing.Point(432, 40)
        Me.tbDATE_MAKE_PO.MaxLength = 10
        Me.tbDATE_MAKE_PO.Name = "tbDATE_MAKE_PO"
        Me.tbDATE_MAKE_PO.Size = New System.Drawing.Size(170, 20)
        Me.tbDATE_MAKE_PO.TabIndex = 3
        '
        'tbDATE_MAKE_C
        '
        Me.tbDATE_MAKE_C.Location = New System.Drawing.Point(246, 40)
        Me.tbDATE_MAKE_C.MaxLength = 10
        Me.tbDATE_MAKE_C.Name = "tbDATE_MAKE_C"
        Me.tbDATE_MAKE_C.Size = New System.Drawing.Size(113, 20)
        Me.tbDATE_MAKE_C.TabIndex = 2
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnFilter.Location = New System.Drawing.Point(474, 120)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(160, 23)
        Me.BtnFilter.TabIndex = 7
        Me.BtnFilter.Text = "Применить условия отбора"
        '
        'BtnClearAll
        '
        Me.BtnClearAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnClearAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClearAll.Location = New System.Drawing.Point(7, 120)
        Me.BtnClearAll.Name = "BtnClearAll"
        Me.BtnClearAll.Size = New System.Drawing.Size(160, 23)
        Me.BtnClearAll.TabIndex = 6
        Me.BtnClearAll.Text = "Очистить условия отбора"
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(8, 391)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(160, 23)
        Me.BtnDel.TabIndex = 13
        Me.BtnDel.Text = "Удалить текущую строку"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(480, 391)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(160, 23)
        Me.BtnExit.TabIndex = 16
        Me.BtnExit.Text = "Закрыть"
        '
        'BtnDelAll
        '
        Me.BtnDelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDelAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnDelAll.Location = New System.Drawing.Point(174, 391)
        Me.BtnDelAll.Name = "BtnDelAll"
        Me.BtnDelAll.Size = New System.Drawing.Size(160, 23)
        Me.BtnDelAll.TabIndex = 14
        Me.BtnDelAll.Text = "Удалить все строки"
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(304, 1000)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(120, 23)
        Me.BtnClear.TabIndex = 0
        Me.BtnClear.Text = "Очистить"
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 366)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 31
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbNAMER
        '
        Me.LbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNAMER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNAMER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNAMER.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNAMER.Location = New System.Drawing.Point(74, 366)
        Me.LbNAMER.Name = "LbNAMER"
        Me.LbNAMER.Size = New System.Drawing.Size(574, 16)
        Me.LbNAMER.TabIndex = 32
        Me.LbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridDoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridDoc.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.UVED_ID, Me.DATE_MAKE, Me.NAMER, Me.OPL_COUNT, Me.FILE_NAME, Me.UID_NAME, Me.TYPE_DOING})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(8, 166)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(640, 197)
        Me.GridDoc.TabIndex = 36
        Me.GridDoc.TabStop = False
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
        'UVED_ID
        '
        Me.UVED_ID.AllowUserToSee = False
        Me.UVED_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UVED_ID.DataPropertyName = "UVED_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.UVED_ID.HeaderText = "UVED_ID"
        Me.UVED_ID.IsPrimaryKey = True
        Me.UVED_ID.Name = "UVED_ID"
        Me.UVED_ID.ReadOnly = True
        Me.UVED_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UVED_ID.Visible = False
        '
        'DATE_MAKE
        '
        Me.DATE_MAKE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_MAKE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Datetime
        Me.DATE_MAKE.DataPropertyName = "DATE_MAKE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy HH:mm"
        Me.DATE_MAKE.DefaultCellStyle = DataGridViewCellStyle7
        Me.DATE_MAKE.HeaderText = "Дата формирования уведомлений"
        Me.DATE_MAKE.Name = "DATE_MAKE"
        Me.DATE_MAKE.ReadOnly = True
        Me.DATE_MAKE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DATE_MAKE.Width = 120
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Width = 240
        '
        'OPL_COUNT
        '
        Me.OPL_COUNT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_COUNT.DataPropertyName = "OPL_COUNT"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_COUNT.DefaultCellStyle = DataGridViewCellStyle9
        Me.OPL_COUNT.HeaderText = "Количество платежей"
        Me.OPL_COUNT.Name = "OPL_COUNT"
        Me.OPL_COUNT.ReadOnly = True
        Me.OPL_COUNT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FILE_NAME
        '
        Me.FILE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FILE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME.DataPropertyName = "FILE_NAME"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FILE_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.FILE_NAME.HeaderText = "Имя файла с уведомлением"
        Me.FILE_NAME.Name = "FILE_NAME"
        Me.FILE_NAME.ReadOnly = True
        Me.FILE_NAME.Width = 450
        '
        'UID_NAME
        '
        Me.UID_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UID_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID_NAME.DataPropertyName = "UID_NAME"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.DefaultCellStyle = DataGridViewCellStyle11
        Me.UID_NAME.HeaderText = "Пользователь"
        Me.UID_NAME.Name = "UID_NAME"
        Me.UID_NAME.ReadOnly = True
        Me.UID_NAME.Width = 130
        '
        'TYPE_DOING
        '
        Me.TYPE_DOING.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_DOING.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_DOING.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_DOING.DataPropertyName = "TYPE_DOING"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_DOING.DefaultCellStyle = DataGridViewCellStyle12
        Me.TYPE_DOING.HeaderText = "Действия, выполняемые при формировании уведомления"
        Me.TYPE_DOING.Name = "TYPE_DOING"
        Me.TYPE_DOING.ReadOnly = True
        Me.TYPE_DOING.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TYPE_DOING.Width = 230
        '
        'FrmUVED_ALL_RUB_LOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(652, 421)
        Me.Controls.Add(Me.GridDoc)
        Me.Controls.Add(Me.LbNAMER)
        Me.Controls.Add(Me.LbCount)
        Me.Controls.Add(Me.BtnDelAll)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FrmUVED_ALL_RUB_LOG"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал формирования уведомлений о поступлениях валюты РФ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMonth_DATE_MAKE_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_MAKE_PO As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UVED_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UID_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_DOING As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDelAll As System.Windows.Forms.Button
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUSER As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnClearAll As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_MAKE_PO As System.Windows.Forms.TextBox
    Friend WithEvents cmbTypeDoing As System.Windows.Forms.ComboBox
    Friend WithEvents tbDATE_MAKE_C As System.Windows.Forms.TextBox
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
End Class
