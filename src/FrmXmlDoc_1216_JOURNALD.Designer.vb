<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_1216_JOURNALD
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXmlDoc_1216_JOURNALD))
        Me.gbARJ = New System.Windows.Forms.GroupBox()
        Me.btnKVIT_ARJ = New System.Windows.Forms.Button()
        Me.tbArjStatus = New System.Windows.Forms.TextBox()
        Me.txtArjStatus = New System.Windows.Forms.Label()
        Me.txtVBK_PATH = New System.Windows.Forms.Label()
        Me.tbVBK_PATH = New System.Windows.Forms.TextBox()
        Me.txtARJ_FILEPATH = New System.Windows.Forms.Label()
        Me.tbARJ_FILEPATH = New System.Windows.Forms.TextBox()
        Me.txtARJ_FILENAME = New System.Windows.Forms.Label()
        Me.tbARJ_FILENAME = New System.Windows.Forms.TextBox()
        Me.dateDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_ARJ = New System.Windows.Forms.TextBox()
        Me.txtDATE_F = New System.Windows.Forms.Label()
        Me.txtNUM_ARJ = New System.Windows.Forms.Label()
        Me.txtVBK = New System.Windows.Forms.Label()
        Me.gridVBK = New BCCAS.Data.GridView()
        Me.VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_D_MAKE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VBK_D_LASTWRITE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILENAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KVIT_FILEPATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_CONTACT_INFO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txtN_PS = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.Label()
        Me.panelWhite = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnKVIT_VBK = New System.Windows.Forms.Button()
        Me.gbARJ.SuspendLayout()
        CType(Me.gridVBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelWhite.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbARJ
        '
        Me.gbARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbARJ.Controls.Add(Me.btnKVIT_ARJ)
        Me.gbARJ.Controls.Add(Me.tbArjStatus)
        Me.gbARJ.Controls.Add(Me.txtArjStatus)
        Me.gbARJ.Controls.Add(Me.txtVBK_PATH)
        Me.gbARJ.Controls.Add(Me.tbVBK_PATH)
        Me.gbARJ.Controls.Add(Me.txtARJ_FILEPATH)
        Me.gbARJ.Controls.Add(Me.tbARJ_FILEPATH)
        Me.gbARJ.Controls.Add(Me.txtARJ_FILENAME)
        Me.gbARJ.Controls.Add(Me.tbARJ_FILENAME)
        Me.gbARJ.Controls.Add(Me.dateDATE_F)
        Me.gbARJ.Controls.Add(Me.tbNUM_ARJ)
        Me.gbARJ.Controls.Add(Me.txtDATE_F)
        Me.gbARJ.Controls.Add(Me.txtNUM_ARJ)
        Me.gbARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbARJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbARJ.Location = New System.Drawing.Point(8, 5)
        Me.gbARJ.Name = "gbARJ"
        Me.gbARJ.Size = New System.Drawing.Size(748, 152)
        Me.gbARJ.TabIndex = 0
        Me.gbARJ.TabStop = False
        Me.gbARJ.Text = "Архивный файл, содержащий ведомости банковского контроля"
        '
        'btnKVIT_ARJ
        '
        Me.btnKVIT_ARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKVIT_ARJ.Enabled = False
        Me.btnKVIT_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnKVIT_ARJ.ForeColor = System.Drawing.Color.Black
        Me.btnKVIT_ARJ.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnKVIT_ARJ.Location = New System.Drawing.Point(338, 122)
        Me.btnKVIT_ARJ.Name = "btnKVIT_ARJ"
        Me.btnKVIT_ARJ.Size = New System.Drawing.Size(405, 22)
        Me.btnKVIT_ARJ.TabIndex = 80
        Me.btnKVIT_ARJ.Text = "  Просмотр ЭС о непринятии архивного файла"
        Me.btnKVIT_ARJ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKVIT_ARJ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKVIT_ARJ.UseVisualStyleBackColor = True
        Me.btnKVIT_ARJ.Visible = False
        '
        'tbArjStatus
        '
        Me.tbArjStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbArjStatus.Location = New System.Drawing.Point(218, 123)
        Me.tbArjStatus.MaxLength = 100
        Me.tbArjStatus.Name = "tbArjStatus"
        Me.tbArjStatus.ReadOnly = True
        Me.tbArjStatus.Size = New System.Drawing.Size(115, 20)
        Me.tbArjStatus.TabIndex = 79
        Me.tbArjStatus.TabStop = False
        '
        'txtArjStatus
        '
        Me.txtArjStatus.BackColor = System.Drawing.Color.Silver
        Me.txtArjStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtArjStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtArjStatus.Location = New System.Drawing.Point(8, 123)
        Me.txtArjStatus.Name = "txtArjStatus"
        Me.txtArjStatus.Size = New System.Drawing.Size(204, 20)
        Me.txtArjStatus.TabIndex = 78
        Me.txtArjStatus.Text = "Статус архивного файла"
        Me.txtArjStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVBK_PATH
        '
        Me.txtVBK_PATH.BackColor = System.Drawing.Color.Silver
        Me.txtVBK_PATH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVBK_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVBK_PATH.Location = New System.Drawing.Point(8, 98)
        Me.txtVBK_PATH.Name = "txtVBK_PATH"
        Me.txtVBK_PATH.Size = New System.Drawing.Size(204, 20)
        Me.txtVBK_PATH.TabIndex = 77
        Me.txtVBK_PATH.Text = "Путь к каталогу с ВБК"
        Me.txtVBK_PATH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVBK_PATH
        '
        Me.tbVBK_PATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVBK_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbVBK_PATH.Location = New System.Drawing.Point(218, 98)
        Me.tbVBK_PATH.MaxLength = 100
        Me.tbVBK_PATH.Name = "tbVBK_PATH"
        Me.tbVBK_PATH.ReadOnly = True
        Me.tbVBK_PATH.Size = New System.Drawing.Size(524, 20)
        Me.tbVBK_PATH.TabIndex = 5
        Me.tbVBK_PATH.TabStop = False
        '
        'txtARJ_FILEPATH
        '
        Me.txtARJ_FILEPATH.BackColor = System.Drawing.Color.Silver
        Me.txtARJ_FILEPATH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtARJ_FILEPATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtARJ_FILEPATH.Location = New System.Drawing.Point(8, 73)
        Me.txtARJ_FILEPATH.Name = "txtARJ_FILEPATH"
        Me.txtARJ_FILEPATH.Size = New System.Drawing.Size(204, 20)
        Me.txtARJ_FILEPATH.TabIndex = 75
        Me.txtARJ_FILEPATH.Text = "Путь к архивному файлу"
        Me.txtARJ_FILEPATH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbARJ_FILEPATH
        '
        Me.tbARJ_FILEPATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbARJ_FILEPATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbARJ_FILEPATH.Location = New System.Drawing.Point(218, 73)
        Me.tbARJ_FILEPATH.MaxLength = 100
        Me.tbARJ_FILEPATH.Name = "tbARJ_FILEPATH"
        Me.tbARJ_FILEPATH.ReadOnly = True
        Me.tbARJ_FILEPATH.Size = New System.Drawing.Size(524, 20)
        Me.tbARJ_FILEPATH.TabIndex = 4
        Me.tbARJ_FILEPATH.TabStop = False
        '
        'txtARJ_FILENAME
        '
        Me.txtARJ_FILENAME.BackColor = System.Drawing.Color.Silver
        Me.txtARJ_FILENAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtARJ_FILENAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtARJ_FILENAME.Location = New System.Drawing.Point(8, 48)
        Me.txtARJ_FILENAME.Name = "txtARJ_FILENAME"
        Me.txtARJ_FILENAME.Size = New System.Drawing.Size(204, 20)
        Me.txtARJ_FILENAME.TabIndex = 73
        Me.txtARJ_FILENAME.Text = "Имя архивного файла"
        Me.txtARJ_FILENAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbARJ_FILENAME
        '
        Me.tbARJ_FILENAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbARJ_FILENAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbARJ_FILENAME.Location = New System.Drawing.Point(218, 48)
        Me.tbARJ_FILENAME.MaxLength = 100
        Me.tbARJ_FILENAME.Name = "tbARJ_FILENAME"
        Me.tbARJ_FILENAME.ReadOnly = True
        Me.tbARJ_FILENAME.Size = New System.Drawing.Size(524, 20)
        Me.tbARJ_FILENAME.TabIndex = 3
        Me.tbARJ_FILENAME.TabStop = False
        '
        'dateDATE_F
        '
        Me.dateDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateDATE_F.Location = New System.Drawing.Point(218, 23)
        Me.dateDATE_F.MaxLength = 10
        Me.dateDATE_F.Name = "dateDATE_F"
        Me.dateDATE_F.ReadOnly = True
        Me.dateDATE_F.Size = New System.Drawing.Size(115, 20)
        Me.dateDATE_F.TabIndex = 1
        Me.dateDATE_F.TabStop = False
        '
        'tbNUM_ARJ
        '
        Me.tbNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_ARJ.Location = New System.Drawing.Point(549, 23)
        Me.tbNUM_ARJ.MaxLength = 3
        Me.tbNUM_ARJ.Name = "tbNUM_ARJ"
        Me.tbNUM_ARJ.ReadOnly = True
        Me.tbNUM_ARJ.Size = New System.Drawing.Size(115, 20)
        Me.tbNUM_ARJ.TabIndex = 2
        Me.tbNUM_ARJ.TabStop = False
        '
        'txtDATE_F
        '
        Me.txtDATE_F.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDATE_F.Location = New System.Drawing.Point(8, 23)
        Me.txtDATE_F.Name = "txtDATE_F"
        Me.txtDATE_F.Size = New System.Drawing.Size(204, 20)
        Me.txtDATE_F.TabIndex = 71
        Me.txtDATE_F.Text = "Дата формирования файла"
        Me.txtDATE_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_ARJ
        '
        Me.txtNUM_ARJ.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNUM_ARJ.Location = New System.Drawing.Point(339, 23)
        Me.txtNUM_ARJ.Name = "txtNUM_ARJ"
        Me.txtNUM_ARJ.Size = New System.Drawing.Size(204, 20)
        Me.txtNUM_ARJ.TabIndex = 70
        Me.txtNUM_ARJ.Text = "№ п/п архивного файла за день"
        Me.txtNUM_ARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVBK
        '
        Me.txtVBK.AutoSize = True
        Me.txtVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVBK.Location = New System.Drawing.Point(6, 176)
        Me.txtVBK.Name = "txtVBK"
        Me.txtVBK.Size = New System.Drawing.Size(268, 13)
        Me.txtVBK.TabIndex = 49
        Me.txtVBK.Text = "Список ведомостей банковского контроля:"
        '
        'gridVBK
        '
        Me.gridVBK.AllowUserToAddRows = False
        Me.gridVBK.AllowUserToDeleteRows = False
        Me.gridVBK.AllowUserToOrderColumns = True
        Me.gridVBK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridVBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridVBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.gridVBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VBK_ID, Me.VBK_FILENAME, Me.VBK_N_PS, Me.KVIT_REZ_ES, Me.KVIT_REZ_ES_NAME, Me.VBK_D_MAKE, Me.VBK_SIZE, Me.VBK_D_LASTWRITE, Me.KVIT, Me.KVIT_FILENAME, Me.KVIT_FILEPATH, Me.KVIT_DATE, Me.KVIT_OPER, Me.KVIT_CONTACT_INFO})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVBK.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridVBK.Legend = Nothing
        Me.gridVBK.Location = New System.Drawing.Point(8, 195)
        Me.gridVBK.Name = "gridVBK"
        Me.gridVBK.ReadOnly = True
        Me.gridVBK.RowHeadersVisible = False
        Me.gridVBK.RowHeadersWidth = 45
        Me.gridVBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridVBK.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridVBK.RowTemplate.Height = 19
        Me.gridVBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVBK.Size = New System.Drawing.Size(748, 253)
        Me.gridVBK.TabIndex = 10
        Me.gridVBK.TabStop = False
        '
        'VBK_ID
        '
        Me.VBK_ID.AllowUserToSee = False
        Me.VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_ID.DataPropertyName = "VBK_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.VBK_ID.HeaderText = "VBK_ID"
        Me.VBK_ID.IsPrimaryKey = True
        Me.VBK_ID.Name = "VBK_ID"
        Me.VBK_ID.ReadOnly = True
        Me.VBK_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VBK_ID.Visible = False
        '
        'VBK_FILENAME
        '
        Me.VBK_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_FILENAME.DataPropertyName = "VBK_FILENAME"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_FILENAME.DefaultCellStyle = DataGridViewCellStyle5
        Me.VBK_FILENAME.HeaderText = "Имя файла ВБК"
        Me.VBK_FILENAME.Name = "VBK_FILENAME"
        Me.VBK_FILENAME.ReadOnly = True
        Me.VBK_FILENAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VBK_FILENAME.Width = 251
        '
        'VBK_N_PS
        '
        Me.VBK_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_N_PS.DataPropertyName = "VBK_N_PS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_N_PS.DefaultCellStyle = DataGridViewCellStyle13
        Me.VBK_N_PS.HeaderText = "Номер ПС"
        Me.VBK_N_PS.Name = "VBK_N_PS"
        Me.VBK_N_PS.ReadOnly = True
        Me.VBK_N_PS.Width = 151
        '
        'KVIT_REZ_ES
        '
        Me.KVIT_REZ_ES.AllowUserToSee = False
        Me.KVIT_REZ_ES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES.DataPropertyName = "KVIT_REZ_ES"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES.DefaultCellStyle = DataGridViewCellStyle7
        Me.KVIT_REZ_ES.HeaderText = "KVIT_REZ_ES"
        Me.KVIT_REZ_ES.Name = "KVIT_REZ_ES"
        Me.KVIT_REZ_ES.ReadOnly = True
        Me.KVIT_REZ_ES.Visible = False
        '
        'KVIT_REZ_ES_NAME
        '
        Me.KVIT_REZ_ES_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ES_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES_NAME.DataPropertyName = "KVIT_REZ_ES_NAME"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ES_NAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.KVIT_REZ_ES_NAME.HeaderText = "Результат проверки"
        Me.KVIT_REZ_ES_NAME.Name = "KVIT_REZ_ES_NAME"
        Me.KVIT_REZ_ES_NAME.ReadOnly = True
        Me.KVIT_REZ_ES_NAME.Width = 200
        '
        'VBK_D_MAKE
        '
        Me.VBK_D_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_D_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_D_MAKE.DataPropertyName = "VBK_D_MAKE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy HH:mm:ss"
        Me.VBK_D_MAKE.DefaultCellStyle = DataGridViewCellStyle9
        Me.VBK_D_MAKE.HeaderText = "Дата формирования ВБК"
        Me.VBK_D_MAKE.Name = "VBK_D_MAKE"
        Me.VBK_D_MAKE.ReadOnly = True
        Me.VBK_D_MAKE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VBK_D_MAKE.Width = 135
        '
        'VBK_SIZE
        '
        Me.VBK_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VBK_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_SIZE.DataPropertyName = "VBK_SIZE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.VBK_SIZE.DefaultCellStyle = DataGridViewCellStyle10
        Me.VBK_SIZE.HeaderText = "Размер файла ВБК (в байтах)"
        Me.VBK_SIZE.Name = "VBK_SIZE"
        Me.VBK_SIZE.ReadOnly = True
        Me.VBK_SIZE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'VBK_D_LASTWRITE
        '
        Me.VBK_D_LASTWRITE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VBK_D_LASTWRITE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VBK_D_LASTWRITE.DataPropertyName = "VBK_D_LASTWRITE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy HH:mm:ss"
        Me.VBK_D_LASTWRITE.DefaultCellStyle = DataGridViewCellStyle11
        Me.VBK_D_LASTWRITE.HeaderText = "Дата создания файла ВБК"
        Me.VBK_D_LASTWRITE.Name = "VBK_D_LASTWRITE"
        Me.VBK_D_LASTWRITE.ReadOnly = True
        Me.VBK_D_LASTWRITE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VBK_D_LASTWRITE.Visible = False
        Me.VBK_D_LASTWRITE.Width = 135
        '
        'KVIT
        '
        Me.KVIT.AllowUserToSee = False
        Me.KVIT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT.DataPropertyName = "KVIT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT.DefaultCellStyle = DataGridViewCellStyle12
        Me.KVIT.HeaderText = "KVIT"
        Me.KVIT.Name = "KVIT"
        Me.KVIT.ReadOnly = True
        Me.KVIT.Visible = False
        '
        'KVIT_FILENAME
        '
        Me.KVIT_FILENAME.DataPropertyName = "KVIT_FILENAME"
        Me.KVIT_FILENAME.HeaderText = "Имя файла заключения"
        Me.KVIT_FILENAME.Name = "KVIT_FILENAME"
        Me.KVIT_FILENAME.ReadOnly = True
        Me.KVIT_FILENAME.Width = 260
        '
        'KVIT_FILEPATH
        '
        Me.KVIT_FILEPATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILEPATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILEPATH.DataPropertyName = "KVIT_FILEPATH"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILEPATH.DefaultCellStyle = DataGridViewCellStyle15
        Me.KVIT_FILEPATH.HeaderText = "Каталог файла заключения"
        Me.KVIT_FILEPATH.Name = "KVIT_FILEPATH"
        Me.KVIT_FILEPATH.ReadOnly = True
        Me.KVIT_FILEPATH.Visible = False
        Me.KVIT_FILEPATH.Width = 300
        '
        'KVIT_DATE
        '
        Me.KVIT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_DATE.DataPropertyName = "KVIT_DATE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_DATE.DefaultCellStyle = DataGridViewCellStyle14
        Me.KVIT_DATE.HeaderText = "Дата формирования заключения"
        Me.KVIT_DATE.Name = "KVIT_DATE"
        Me.KVIT_DATE.ReadOnly = True
        Me.KVIT_DATE.Width = 135
        '
        'KVIT_OPER
        '
        Me.KVIT_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_OPER.DataPropertyName = "KVIT_OPER"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_OPER.DefaultCellStyle = DataGridViewCellStyle16
        Me.KVIT_OPER.HeaderText = "Идентификатор оператора"
        Me.KVIT_OPER.Name = "KVIT_OPER"
        Me.KVIT_OPER.ReadOnly = True
        Me.KVIT_OPER.Width = 150
        '
        'KVIT_CONTACT_INFO
        '
        Me.KVIT_CONTACT_INFO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_CONTACT_INFO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_CONTACT_INFO.DataPropertyName = "KVIT_CONTACT_INFO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_CONTACT_INFO.DefaultCellStyle = DataGridViewCellStyle17
        Me.KVIT_CONTACT_INFO.HeaderText = "Контактная информация оператора"
        Me.KVIT_CONTACT_INFO.Name = "KVIT_CONTACT_INFO"
        Me.KVIT_CONTACT_INFO.ReadOnly = True
        Me.KVIT_CONTACT_INFO.Width = 150
        '
        'txtN_PS
        '
        Me.txtN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtN_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtN_PS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtN_PS.Location = New System.Drawing.Point(134, 449)
        Me.txtN_PS.Name = "txtN_PS"
        Me.txtN_PS.Size = New System.Drawing.Size(623, 16)
        Me.txtN_PS.TabIndex = 81
        Me.txtN_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.txtCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCount.Location = New System.Drawing.Point(8, 449)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(126, 16)
        Me.txtCount.TabIndex = 80
        Me.txtCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelWhite
        '
        Me.panelWhite.BackColor = System.Drawing.Color.White
        Me.panelWhite.Controls.Add(Me.btnClose)
        Me.panelWhite.Controls.Add(Me.btnKVIT_VBK)
        Me.panelWhite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelWhite.Location = New System.Drawing.Point(0, 469)
        Me.panelWhite.Name = "panelWhite"
        Me.panelWhite.Size = New System.Drawing.Size(764, 59)
        Me.panelWhite.TabIndex = 10
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(648, 15)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 32)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnKVIT_VBK
        '
        Me.btnKVIT_VBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKVIT_VBK.BackColor = System.Drawing.SystemColors.Control
        Me.btnKVIT_VBK.Enabled = False
        Me.btnKVIT_VBK.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnKVIT_VBK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKVIT_VBK.Location = New System.Drawing.Point(7, 15)
        Me.btnKVIT_VBK.Name = "btnKVIT_VBK"
        Me.btnKVIT_VBK.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.btnKVIT_VBK.Size = New System.Drawing.Size(195, 32)
        Me.btnKVIT_VBK.TabIndex = 20
        Me.btnKVIT_VBK.Text = "Просмотр заключения"
        Me.btnKVIT_VBK.UseVisualStyleBackColor = False
        '
        'FrmXmlDoc_1216_JOURNALD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(764, 528)
        Me.Controls.Add(Me.panelWhite)
        Me.Controls.Add(Me.txtN_PS)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.gridVBK)
        Me.Controls.Add(Me.txtVBK)
        Me.Controls.Add(Me.gbARJ)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(702, 430)
        Me.Name = "FrmXmlDoc_1216_JOURNALD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Детализация архивного файла"
        Me.gbARJ.ResumeLayout(False)
        Me.gbARJ.PerformLayout()
        CType(Me.gridVBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelWhite.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbARJ As System.Windows.Forms.GroupBox
    Friend WithEvents dateDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_ARJ As System.Windows.Forms.TextBox
    Friend WithEvents txtDATE_F As System.Windows.Forms.Label
    Friend WithEvents txtNUM_ARJ As System.Windows.Forms.Label
    Friend WithEvents txtARJ_FILENAME As System.Windows.Forms.Label
    Friend WithEvents tbARJ_FILENAME As System.Windows.Forms.TextBox
    Friend WithEvents txtARJ_FILEPATH As System.Windows.Forms.Label
    Friend WithEvents tbARJ_FILEPATH As System.Windows.Forms.TextBox
    Friend WithEvents txtVBK_PATH As System.Windows.Forms.Label
    Friend WithEvents tbVBK_PATH As System.Windows.Forms.TextBox
    Friend WithEvents txtVBK As System.Windows.Forms.Label
    Friend WithEvents gridVBK As BCCAS.Data.GridView
    Friend WithEvents txtN_PS As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.Label
    Friend WithEvents panelWhite As System.Windows.Forms.Panel
    Friend WithEvents btnKVIT_VBK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbArjStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtArjStatus As System.Windows.Forms.Label
    Friend WithEvents btnKVIT_ARJ As System.Windows.Forms.Button
    Friend WithEvents VBK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_D_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_SIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VBK_D_LASTWRITE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILENAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KVIT_FILEPATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_CONTACT_INFO As BCCAS.Data.GridViewTextBoxColumn
End Class
