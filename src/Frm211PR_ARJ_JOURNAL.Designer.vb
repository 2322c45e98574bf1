<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211PR_ARJ_JOURNAL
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm211PR_ARJ_JOURNAL))
        Me.btnKVITOK = New System.Windows.Forms.Button()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tbNUM_F_END = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbNUM_F_BEG = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbD_CREATE_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_CREATE_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GbListFiles = New System.Windows.Forms.GroupBox()
        Me.gridDoc = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_PATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_D_CREATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOLGNOST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TELEFON = New BCCAS.Data.GridViewTextBoxColumn()
        Me.USER_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.GbUslOtbora.SuspendLayout()
        Me.GbListFiles.SuspendLayout()
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnKVITOK
        '
        Me.btnKVITOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnKVITOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKVITOK.Location = New System.Drawing.Point(396, 422)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(144, 23)
        Me.btnKVITOK.TabIndex = 33
        Me.btnKVITOK.Text = "Приём квитанций"
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_END)
        Me.GbUslOtbora.Controls.Add(Me.Label12)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label13)
        Me.GbUslOtbora.Controls.Add(Me.Label14)
        Me.GbUslOtbora.Controls.Add(Me.tbD_CREATE_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbD_CREATE_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(13, 12)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(630, 99)
        Me.GbUslOtbora.TabIndex = 29
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора архивных файлов"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(463, 67)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(162, 23)
        Me.btnSelect.TabIndex = 9
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(305, 67)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(145, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbNUM_F_END
        '
        Me.tbNUM_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_END.Location = New System.Drawing.Point(497, 15)
        Me.tbNUM_F_END.MaxLength = 3
        Me.tbNUM_F_END.Name = "tbNUM_F_END"
        Me.tbNUM_F_END.Size = New System.Drawing.Size(127, 20)
        Me.tbNUM_F_END.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(464, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "по"
        '
        'tbNUM_F_BEG
        '
        Me.tbNUM_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_BEG.Location = New System.Drawing.Point(322, 15)
        Me.tbNUM_F_BEG.MaxLength = 3
        Me.tbNUM_F_BEG.Name = "tbNUM_F_BEG"
        Me.tbNUM_F_BEG.Size = New System.Drawing.Size(127, 20)
        Me.tbNUM_F_BEG.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(301, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 21)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "с"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(7, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(288, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Порядковый номер архивного файла за день"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CREATE_END
        '
        Me.tbD_CREATE_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CREATE_END.Location = New System.Drawing.Point(497, 40)
        Me.tbD_CREATE_END.MaxLength = 10
        Me.tbD_CREATE_END.Name = "tbD_CREATE_END"
        Me.tbD_CREATE_END.Size = New System.Drawing.Size(127, 20)
        Me.tbD_CREATE_END.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(464, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbD_CREATE_BEG
        '
        Me.tbD_CREATE_BEG.AcceptsReturn = True
        Me.tbD_CREATE_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CREATE_BEG.Location = New System.Drawing.Point(322, 40)
        Me.tbD_CREATE_BEG.MaxLength = 10
        Me.tbD_CREATE_BEG.Name = "tbD_CREATE_BEG"
        Me.tbD_CREATE_BEG.Size = New System.Drawing.Size(127, 20)
        Me.tbD_CREATE_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(301, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(288, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования файла"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbListFiles
        '
        Me.GbListFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListFiles.Controls.Add(Me.gridDoc)
        Me.GbListFiles.Controls.Add(Me.LbCount)
        Me.GbListFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListFiles.Location = New System.Drawing.Point(13, 117)
        Me.GbListFiles.Name = "GbListFiles"
        Me.GbListFiles.Size = New System.Drawing.Size(630, 299)
        Me.GbListFiles.TabIndex = 30
        Me.GbListFiles.TabStop = False
        Me.GbListFiles.Text = "Список архивных файлов"
        '
        'gridDoc
        '
        Me.gridDoc.AllowUserToAddRows = False
        Me.gridDoc.AllowUserToDeleteRows = False
        Me.gridDoc.AllowUserToOrderColumns = True
        Me.gridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        Me.gridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.ARJ_ID, Me.ARJ_FILENAME, Me.ARJ_PATH, Me.ARJ_D_CREATE, Me.ES_COUNT, Me.FIO, Me.DOLGNOST, Me.TELEFON, Me.USER_NAME})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDoc.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridDoc.Legend = Nothing
        Me.gridDoc.Location = New System.Drawing.Point(8, 19)
        Me.gridDoc.Name = "gridDoc"
        Me.gridDoc.ReadOnly = True
        Me.gridDoc.RowHeadersVisible = False
        Me.gridDoc.RowHeadersWidth = 45
        Me.gridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDoc.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.gridDoc.RowTemplate.Height = 19
        Me.gridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDoc.Size = New System.Drawing.Size(616, 253)
        Me.gridDoc.TabIndex = 45
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle1
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        Me.BANK_ID.Width = 85
        '
        'ARJ_ID
        '
        Me.ARJ_ID.AllowUserToSee = False
        Me.ARJ_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.ContentSpaceChar = ChrW(0)
        Me.ARJ_ID.DataPropertyName = "ARJ_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.ARJ_ID.HeaderText = "ARJ_ID"
        Me.ARJ_ID.IsPrimaryKey = True
        Me.ARJ_ID.Name = "ARJ_ID"
        Me.ARJ_ID.ReadOnly = True
        Me.ARJ_ID.Visible = False
        Me.ARJ_ID.Width = 75
        '
        'ARJ_FILENAME
        '
        Me.ARJ_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.ContentSpaceChar = ChrW(0)
        Me.ARJ_FILENAME.DataPropertyName = "ARJ_FILENAME"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.ARJ_FILENAME.HeaderText = "Наименование файла"
        Me.ARJ_FILENAME.Name = "ARJ_FILENAME"
        Me.ARJ_FILENAME.ReadOnly = True
        Me.ARJ_FILENAME.Width = 147
        '
        'ARJ_PATH
        '
        Me.ARJ_PATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJ_PATH.ContentSpaceChar = ChrW(0)
        Me.ARJ_PATH.DataPropertyName = "ARJ_PATH"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJ_PATH.DefaultCellStyle = DataGridViewCellStyle9
        Me.ARJ_PATH.HeaderText = "Каталог файла"
        Me.ARJ_PATH.Name = "ARJ_PATH"
        Me.ARJ_PATH.ReadOnly = True
        Me.ARJ_PATH.Width = 111
        '
        'ARJ_D_CREATE
        '
        Me.ARJ_D_CREATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_D_CREATE.ContentSpaceChar = ChrW(0)
        Me.ARJ_D_CREATE.DataPropertyName = "ARJ_D_CREATE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_D_CREATE.DefaultCellStyle = DataGridViewCellStyle11
        Me.ARJ_D_CREATE.HeaderText = "Дата создания архива"
        Me.ARJ_D_CREATE.Name = "ARJ_D_CREATE"
        Me.ARJ_D_CREATE.ReadOnly = True
        Me.ARJ_D_CREATE.Width = 152
        '
        'ES_COUNT
        '
        Me.ES_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_COUNT.ContentSpaceChar = ChrW(0)
        Me.ES_COUNT.DataPropertyName = "ES_COUNT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_COUNT.DefaultCellStyle = DataGridViewCellStyle12
        Me.ES_COUNT.HeaderText = "Кол-во ЭС"
        Me.ES_COUNT.Name = "ES_COUNT"
        Me.ES_COUNT.ReadOnly = True
        Me.ES_COUNT.Width = 85
        '
        'FIO
        '
        Me.FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.ContentSpaceChar = ChrW(0)
        Me.FIO.DataPropertyName = "FIO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.DefaultCellStyle = DataGridViewCellStyle13
        Me.FIO.HeaderText = "ФИО ответственного лица"
        Me.FIO.Name = "FIO"
        Me.FIO.ReadOnly = True
        Me.FIO.Width = 175
        '
        'DOLGNOST
        '
        Me.DOLGNOST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.ContentSpaceChar = ChrW(0)
        Me.DOLGNOST.DataPropertyName = "DOLGNOST"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.DefaultCellStyle = DataGridViewCellStyle14
        Me.DOLGNOST.HeaderText = "Должность ответственного лица"
        Me.DOLGNOST.Name = "DOLGNOST"
        Me.DOLGNOST.ReadOnly = True
        Me.DOLGNOST.Width = 183
        '
        'TELEFON
        '
        Me.TELEFON.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TELEFON.ContentSpaceChar = ChrW(0)
        Me.TELEFON.DataPropertyName = "TELEFON"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TELEFON.DefaultCellStyle = DataGridViewCellStyle15
        Me.TELEFON.HeaderText = "Телефон ответственного лица"
        Me.TELEFON.Name = "TELEFON"
        Me.TELEFON.ReadOnly = True
        Me.TELEFON.Width = 169
        '
        'USER_NAME
        '
        Me.USER_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.USER_NAME.ContentSpaceChar = ChrW(0)
        Me.USER_NAME.DataPropertyName = "NAME"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.USER_NAME.DefaultCellStyle = DataGridViewCellStyle16
        Me.USER_NAME.HeaderText = "Пользователь, сформировавший архив"
        Me.USER_NAME.Name = "USER_NAME"
        Me.USER_NAME.ReadOnly = True
        Me.USER_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.USER_NAME.Width = 212
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 275)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(616, 15)
        Me.LbCount.TabIndex = 29
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(550, 422)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 34
        Me.btnClose.Text = "Закрыть"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEdit.Location = New System.Drawing.Point(12, 422)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(184, 23)
        Me.btnEdit.TabIndex = 31
        Me.btnEdit.Text = "Детализация архивного файла"
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(204, 422)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(184, 23)
        Me.btnDel.TabIndex = 32
        Me.btnDel.Text = "Удалить архивный файл"
        '
        'Frm211PR_ARJ_JOURNAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 457)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbListFiles)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(671, 495)
        Me.Name = "Frm211PR_ARJ_JOURNAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал регистрации архивных файлов"
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbListFiles.ResumeLayout(False)
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents tbNUM_F_END As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbNUM_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbD_CREATE_END As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbD_CREATE_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GbListFiles As System.Windows.Forms.GroupBox
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents gridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_PATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_D_CREATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOLGNOST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEFON As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents USER_NAME As BCCAS.Data.GridViewTextBoxColumn
End Class
