<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211PR_ARJ_DETAILS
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
        Dim dgvCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm211PR_ARJ_DETAILS))
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.tbDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_F = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbFileName = New System.Windows.Forms.TextBox()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GbListEM = New System.Windows.Forms.GroupBox()
        Me.btnShowReply = New System.Windows.Forms.Button()
        Me.gridDoc = New BCCAS.Data.GridView()
        Me.ES_YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_D_CREATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_REPLY_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_REPLY_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_N_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UVED_KOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_DOLGNOST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_TELEFON = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_REPLY = New BCCAS.Data.GridViewImageColumn()
        Me.LbNAMER = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.GbFile.SuspendLayout()
        Me.GbListEM.SuspendLayout()
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.tbDATE_F)
        Me.GbFile.Controls.Add(Me.tbNUM_F)
        Me.GbFile.Controls.Add(Me.Label4)
        Me.GbFile.Controls.Add(Me.Label3)
        Me.GbFile.Controls.Add(Me.Label6)
        Me.GbFile.Controls.Add(Me.tbFileName)
        Me.GbFile.Controls.Add(Me.tbFilePath)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(3, 12)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(690, 96)
        Me.GbFile.TabIndex = 1
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий электронные сообщения"
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(565, 15)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.ReadOnly = True
        Me.tbDATE_F.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_F.TabIndex = 0
        Me.tbDATE_F.TabStop = False
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(303, 15)
        Me.tbNUM_F.MaxLength = 5
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.ReadOnly = True
        Me.tbNUM_F.Size = New System.Drawing.Size(67, 20)
        Me.tbNUM_F.TabIndex = 0
        Me.tbNUM_F.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(380, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования файла"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(289, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Порядковый номер архивного файла за день"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(289, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя архивного файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFileName
        '
        Me.tbFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFileName.Location = New System.Drawing.Point(303, 40)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(377, 20)
        Me.tbFileName.TabIndex = 0
        Me.tbFileName.TabStop = False
        '
        'tbFilePath
        '
        Me.tbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePath.Location = New System.Drawing.Point(303, 65)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbFilePath.Size = New System.Drawing.Size(377, 20)
        Me.tbFilePath.TabIndex = 0
        Me.tbFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(289, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Путь к архивному файлу"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbListEM
        '
        Me.GbListEM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListEM.Controls.Add(Me.btnShowReply)
        Me.GbListEM.Controls.Add(Me.gridDoc)
        Me.GbListEM.Controls.Add(Me.LbNAMER)
        Me.GbListEM.Controls.Add(Me.LbCount)
        Me.GbListEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListEM.Location = New System.Drawing.Point(7, 114)
        Me.GbListEM.Name = "GbListEM"
        Me.GbListEM.Size = New System.Drawing.Size(690, 357)
        Me.GbListEM.TabIndex = 10
        Me.GbListEM.TabStop = False
        Me.GbListEM.Text = "Список ЭС, включённых в архивный файл"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowReply.ForeColor = System.Drawing.Color.Black
        Me.btnShowReply.Image = My.Resources.Resources.img_FileTXT_16x16
        Me.btnShowReply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowReply.Location = New System.Drawing.Point(479, 328)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(202, 23)
        Me.btnShowReply.TabIndex = 59
        Me.btnShowReply.Text = "Просмотр справки / квитанции"
        Me.btnShowReply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowReply.UseVisualStyleBackColor = True
        '
        'gridDoc
        '
        Me.gridDoc.AllowUserToAddRows = False
        Me.gridDoc.AllowUserToDeleteRows = False
        Me.gridDoc.AllowUserToOrderColumns = True
        Me.gridDoc.AllowUserToResizeRows = False
        dgvCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridDoc.AlternatingRowsDefaultCellStyle = dgvCellStyle1
        Me.gridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDoc.BackgroundColor = System.Drawing.Color.LightGray
        dgvCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvCellStyle2.BackColor = System.Drawing.SystemColors.Control
        dgvCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        dgvCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        dgvCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgvCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgvCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDoc.ColumnHeadersDefaultCellStyle = dgvCellStyle2
        Me.gridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ES_YEAR, Me.ES_ID, Me.ES_FILENAME, Me.ES_D_CREATE, Me.N_SCHET, Me.NAMER, Me.FNS_REPLY_TYPE, Me.FNS_REPLY_TYPE_NAME, Me.FNS_N_SPR, Me.FNS_D_DOC, Me.UVED_KOD, Me.FNS_FIO, Me.FNS_DOLGNOST, Me.FNS_TELEFON, Me.FNS_REPLY})
        dgvCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgvCellStyle3.BackColor = System.Drawing.SystemColors.Window
        dgvCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        dgvCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        dgvCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgvCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgvCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDoc.DefaultCellStyle = dgvCellStyle3
        Me.gridDoc.Legend = Nothing
        Me.gridDoc.Location = New System.Drawing.Point(8, 19)
        Me.gridDoc.Name = "gridDoc"
        Me.gridDoc.ReadOnly = True
        Me.gridDoc.RowHeadersVisible = False
        Me.gridDoc.RowHeadersWidth = 45
        Me.gridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dgvCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDoc.RowsDefaultCellStyle = dgvCellStyle4
        Me.gridDoc.RowTemplate.Height = 19
        Me.gridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDoc.Size = New System.Drawing.Size(672, 304)
        Me.gridDoc.TabIndex = 58
        '
        'ES_YEAR
        '
        Me.ES_YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_YEAR.DataPropertyName = "ES_YEAR"
        dgvCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.DefaultCellStyle = dgvCellStyle5
        Me.ES_YEAR.HeaderText = "Год ЭС"
        Me.ES_YEAR.IsPrimaryKey = True
        Me.ES_YEAR.Name = "ES_YEAR"
        Me.ES_YEAR.ReadOnly = True
        Me.ES_YEAR.Width = 53
        '
        'ES_ID
        '
        Me.ES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_ID.DataPropertyName = "ES_ID"
        dgvCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.DefaultCellStyle = dgvCellStyle6
        Me.ES_ID.HeaderText = "Порядковый номер ЭС за год"
        Me.ES_ID.IsPrimaryKey = True
        Me.ES_ID.Name = "ES_ID"
        Me.ES_ID.ReadOnly = True
        Me.ES_ID.Width = 138
        '
        'ES_FILENAME
        '
        Me.ES_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_FILENAME.DataPropertyName = "ES_FILENAME"
        dgvCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_FILENAME.DefaultCellStyle = dgvCellStyle7
        Me.ES_FILENAME.HeaderText = "Наименование файла"
        Me.ES_FILENAME.IsPrimaryKey = True
        Me.ES_FILENAME.Name = "ES_FILENAME"
        Me.ES_FILENAME.ReadOnly = True
        Me.ES_FILENAME.Width = 147
        '
        'ES_D_CREATE
        '
        Me.ES_D_CREATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_D_CREATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_D_CREATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.D
        Me.ES_D_CREATE.DataPropertyName = "ES_D_CREATE"
        dgvCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dgvCellStyle8.Format = "dd.MM.yyyy"
        Me.ES_D_CREATE.DefaultCellStyle = dgvCellStyle8
        Me.ES_D_CREATE.HeaderText = "Дата создания ЭС"
        Me.ES_D_CREATE.Name = "ES_D_CREATE"
        Me.ES_D_CREATE.ReadOnly = True
        Me.ES_D_CREATE.Width = 115
        '
        'N_SCHET
        '
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        dgvCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.DefaultCellStyle = dgvCellStyle9
        Me.N_SCHET.HeaderText = "Номер счёта"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Width = 99
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        dgvCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = dgvCellStyle10
        Me.NAMER.HeaderText = "Наименование клиента"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 157
        '
        'FNS_REPLY_TYPE
        '
        Me.FNS_REPLY_TYPE.AllowUserToSee = False
        Me.FNS_REPLY_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_REPLY_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_REPLY_TYPE.DataPropertyName = "FNS_REPLY_TYPE"
        dgvCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_REPLY_TYPE.DefaultCellStyle = dgvCellStyle11
        Me.FNS_REPLY_TYPE.HeaderText = "FNS_REPLY_TYPE"
        Me.FNS_REPLY_TYPE.Name = "FNS_REPLY_TYPE"
        Me.FNS_REPLY_TYPE.ReadOnly = True
        Me.FNS_REPLY_TYPE.Visible = False
        Me.FNS_REPLY_TYPE.Width = 142
        '
        'FNS_REPLY_TYPE_NAME
        '
        Me.FNS_REPLY_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_REPLY_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_REPLY_TYPE_NAME.DataPropertyName = "FNS_REPLY_TYPE_NAME"
        dgvCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_REPLY_TYPE_NAME.DefaultCellStyle = dgvCellStyle12
        Me.FNS_REPLY_TYPE_NAME.HeaderText = "Тип ответа из ФНС"
        Me.FNS_REPLY_TYPE_NAME.Name = "FNS_REPLY_TYPE_NAME"
        Me.FNS_REPLY_TYPE_NAME.ReadOnly = True
        Me.FNS_REPLY_TYPE_NAME.Width = 110
        '
        'FNS_N_SPR
        '
        Me.FNS_N_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_N_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_N_SPR.DataPropertyName = "FNS_N_SPR"
        dgvCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_N_SPR.DefaultCellStyle = dgvCellStyle13
        Me.FNS_N_SPR.HeaderText = "Номер справки"
        Me.FNS_N_SPR.Name = "FNS_N_SPR"
        Me.FNS_N_SPR.ReadOnly = True
        Me.FNS_N_SPR.Width = 114
        '
        'FNS_D_DOC
        '
        Me.FNS_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.D
        Me.FNS_D_DOC.DataPropertyName = "FNS_D_DOC"
        dgvCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dgvCellStyle14.Format = "dd.MM.yyyy"
        Me.FNS_D_DOC.DefaultCellStyle = dgvCellStyle14
        Me.FNS_D_DOC.HeaderText = "Дата справки / обработки"
        Me.FNS_D_DOC.Name = "FNS_D_DOC"
        Me.FNS_D_DOC.ReadOnly = True
        Me.FNS_D_DOC.Width = 118
        '
        'UVED_KOD
        '
        Me.UVED_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UVED_KOD.DataPropertyName = "UVED_KOD"
        dgvCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_KOD.DefaultCellStyle = dgvCellStyle15
        Me.UVED_KOD.HeaderText = "Код уведомления"
        Me.UVED_KOD.Name = "UVED_KOD"
        Me.UVED_KOD.ReadOnly = True
        Me.UVED_KOD.Width = 124
        '
        'FNS_FIO
        '
        Me.FNS_FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_FIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_FIO.DataPropertyName = "FNS_FIO"
        dgvCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_FIO.DefaultCellStyle = dgvCellStyle16
        Me.FNS_FIO.HeaderText = "Фамилия отправителя из ФНС"
        Me.FNS_FIO.Name = "FNS_FIO"
        Me.FNS_FIO.ReadOnly = True
        Me.FNS_FIO.Width = 172
        '
        'FNS_DOLGNOST
        '
        Me.FNS_DOLGNOST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_DOLGNOST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_DOLGNOST.DataPropertyName = "FNS_DOLGNOST"
        dgvCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_DOLGNOST.DefaultCellStyle = dgvCellStyle17
        Me.FNS_DOLGNOST.HeaderText = "Должность отправителя из ФНС"
        Me.FNS_DOLGNOST.Name = "FNS_DOLGNOST"
        Me.FNS_DOLGNOST.ReadOnly = True
        Me.FNS_DOLGNOST.Width = 166
        '
        'FNS_TELEFON
        '
        Me.FNS_TELEFON.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_TELEFON.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_TELEFON.DataPropertyName = "FNS_TELEFON"
        dgvCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_TELEFON.DefaultCellStyle = dgvCellStyle18
        Me.FNS_TELEFON.HeaderText = "Телефон отправителя из ФНС"
        Me.FNS_TELEFON.Name = "FNS_TELEFON"
        Me.FNS_TELEFON.ReadOnly = True
        Me.FNS_TELEFON.Width = 169
        '
        'FNS_REPLY
        '
        Me.FNS_REPLY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FNS_REPLY.DataPropertyName = "FNS_REPLY"
        dgvCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dgvCellStyle19.NullValue = Nothing
        Me.FNS_REPLY.DefaultCellStyle = dgvCellStyle19
        Me.FNS_REPLY.HeaderText = "FNS_REPLY"
        Me.FNS_REPLY.Name = "FNS_REPLY"
        Me.FNS_REPLY.ReadOnly = True
        Me.FNS_REPLY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FNS_REPLY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FNS_REPLY.Visible = False
        Me.FNS_REPLY.Width = 84
        '
        'LbNAMER
        '
        Me.LbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNAMER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNAMER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNAMER.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNAMER.Location = New System.Drawing.Point(78, 333)
        Me.LbNAMER.Name = "LbNAMER"
        Me.LbNAMER.Size = New System.Drawing.Size(395, 15)
        Me.LbNAMER.TabIndex = 31
        Me.LbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 333)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(70, 15)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm211PR_ARJ_DETAILS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 474)
        Me.Controls.Add(Me.GbListEM)
        Me.Controls.Add(Me.GbFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(721, 512)
        Me.Name = "Frm211PR_ARJ_DETAILS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Детализация архивного файла с ЭС"
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.GbListEM.ResumeLayout(False)
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GbListEM As System.Windows.Forms.GroupBox
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents gridDoc As BCCAS.Data.GridView
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents ES_YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_D_CREATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_REPLY_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_REPLY_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_N_SPR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UVED_KOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_DOLGNOST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_TELEFON As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_REPLY As BCCAS.Data.GridViewImageColumn
End Class
