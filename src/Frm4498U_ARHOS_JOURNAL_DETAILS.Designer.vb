<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_ARHOS_JOURNAL_DETAILS
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_ARHOS_JOURNAL_DETAILS))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbListEM = New System.Windows.Forms.GroupBox()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MONTH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DECADE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REC_ID_FULL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REC_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUM_OS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_OS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OS_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OS_D_MAKE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OS_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES_DESCR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATIONS_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES_0_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ES_1_COUNT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILEPATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_TEL_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuSaveStatusOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSaveStatusERROR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSaveStatusNULL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuKVITOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuFiltr = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFiltrAllEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFiltrEM_StatusOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFiltrEM_StatusERROR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFiltrEM_StatusNULL = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabFilter = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabCurEM = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbStatus_Check = New System.Windows.Forms.ComboBox()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnShowReply = New System.Windows.Forms.Button()
        Me.btnDelReplyInDB = New System.Windows.Forms.Button()
        Me.LblImageInDB = New System.Windows.Forms.Label()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbReplyFile = New System.Windows.Forms.TextBox()
        Me.btnShowReplyInDB = New System.Windows.Forms.Button()
        Me.tbD_REPLY = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnSaveStatusERROR = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.tbDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_F = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbFileName = New System.Windows.Forms.TextBox()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSaveStatusOK = New System.Windows.Forms.Button()
        Me.btnSaveStatusNULL = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GbListEM.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.TabFilter.SuspendLayout()
        Me.TabCurEM.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(570, 501)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Закрыть"
        '
        'GbListEM
        '
        Me.GbListEM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListEM.Controls.Add(Me.GridDoc)
        Me.GbListEM.Controls.Add(Me.TabFilter)
        Me.GbListEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListEM.Location = New System.Drawing.Point(8, 99)
        Me.GbListEM.Name = "GbListEM"
        Me.GbListEM.Size = New System.Drawing.Size(690, 348)
        Me.GbListEM.TabIndex = 9
        Me.GbListEM.TabStop = False
        Me.GbListEM.Text = "Список ЭС, включённых в архивный файл"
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
        Me.GridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.ARJ_ID, Me.OS_ID, Me.RESIDENT_ID, Me.YEAR, Me.MONTH, Me.DECADE, Me.VIOLATION_ID, Me.VIOLATION_NPP, Me.KVIT_REZ_ES, Me.REC_ID_FULL, Me.REC_ID, Me.NUM_OS, Me.DATE_OS, Me.OS_FILENAME, Me.OS_D_MAKE, Me.OS_SIZE, Me.KVIT_REZ_ES_DESCR, Me.VIOLATIONS_COUNT, Me.KVIT_REZ_ES_0_COUNT, Me.KVIT_REZ_ES_1_COUNT, Me.KVIT_FILENAME, Me.KVIT_FILEPATH, Me.KVIT_DATE, Me.KVIT_OPER, Me.KVIT_TEL_OPER})
        Me.GridDoc.ContextMenuOnRows = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(12, 188)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(670, 154)
        Me.GridDoc.TabIndex = 51
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle18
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
        Me.ARJ_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_ID.DataPropertyName = "ARJ_ID"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.DefaultCellStyle = DataGridViewCellStyle19
        Me.ARJ_ID.HeaderText = "ARJ_ID"
        Me.ARJ_ID.IsPrimaryKey = True
        Me.ARJ_ID.Name = "ARJ_ID"
        Me.ARJ_ID.ReadOnly = True
        Me.ARJ_ID.Visible = False
        Me.ARJ_ID.Width = 75
        '
        'OS_ID
        '
        Me.OS_ID.AllowUserToSee = False
        Me.OS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OS_ID.DataPropertyName = "OS_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OS_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.OS_ID.HeaderText = "OS_ID"
        Me.OS_ID.IsPrimaryKey = True
        Me.OS_ID.Name = "OS_ID"
        Me.OS_ID.ReadOnly = True
        Me.OS_ID.Visible = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle21
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'YEAR
        '
        Me.YEAR.AllowUserToSee = False
        Me.YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.YEAR.DataPropertyName = "YEAR"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.DefaultCellStyle = DataGridViewCellStyle29
        Me.YEAR.HeaderText = "YEAR"
        Me.YEAR.Name = "YEAR"
        Me.YEAR.ReadOnly = True
        Me.YEAR.Visible = False
        '
        'MONTH
        '
        Me.MONTH.AllowUserToSee = False
        Me.MONTH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MONTH.DataPropertyName = "MONTH"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.DefaultCellStyle = DataGridViewCellStyle30
        Me.MONTH.HeaderText = "MONTH"
        Me.MONTH.Name = "MONTH"
        Me.MONTH.ReadOnly = True
        Me.MONTH.Visible = False
        '
        'DECADE
        '
        Me.DECADE.AllowUserToSee = False
        Me.DECADE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DECADE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DECADE.DataPropertyName = "DECADE"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DECADE.DefaultCellStyle = DataGridViewCellStyle31
        Me.DECADE.HeaderText = "DECADE"
        Me.DECADE.Name = "DECADE"
        Me.DECADE.ReadOnly = True
        Me.DECADE.Visible = False
        '
        'VIOLATION_ID
        '
        Me.VIOLATION_ID.AllowUserToSee = False
        Me.VIOLATION_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VIOLATION_ID.DataPropertyName = "VIOLATION_ID"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.DefaultCellStyle = DataGridViewCellStyle32
        Me.VIOLATION_ID.HeaderText = "VIOLATION_ID"
        Me.VIOLATION_ID.Name = "VIOLATION_ID"
        Me.VIOLATION_ID.ReadOnly = True
        Me.VIOLATION_ID.Visible = False
        '
        'VIOLATION_NPP
        '
        Me.VIOLATION_NPP.AllowUserToSee = False
        Me.VIOLATION_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VIOLATION_NPP.DataPropertyName = "VIOLATION_NPP"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.DefaultCellStyle = DataGridViewCellStyle33
        Me.VIOLATION_NPP.HeaderText = "VIOLATION_NPP"
        Me.VIOLATION_NPP.Name = "VIOLATION_NPP"
        Me.VIOLATION_NPP.ReadOnly = True
        Me.VIOLATION_NPP.Visible = False
        '
        'KVIT_REZ_ES
        '
        Me.KVIT_REZ_ES.AllowUserToSee = False
        Me.KVIT_REZ_ES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES.DataPropertyName = "KVIT_REZ_ES"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES.DefaultCellStyle = DataGridViewCellStyle34
        Me.KVIT_REZ_ES.HeaderText = "KVIT_REZ_ES"
        Me.KVIT_REZ_ES.Name = "KVIT_REZ_ES"
        Me.KVIT_REZ_ES.ReadOnly = True
        Me.KVIT_REZ_ES.Visible = False
        '
        'REC_ID_FULL
        '
        Me.REC_ID_FULL.AllowUserToSee = False
        Me.REC_ID_FULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_ID_FULL.DataPropertyName = "REC_ID_FULL"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL.DefaultCellStyle = DataGridViewCellStyle35
        Me.REC_ID_FULL.HeaderText = "REC_ID_FULL"
        Me.REC_ID_FULL.Name = "REC_ID_FULL"
        Me.REC_ID_FULL.ReadOnly = True
        Me.REC_ID_FULL.Visible = False
        '
        'REC_ID
        '
        Me.REC_ID.AllowUserToSee = False
        Me.REC_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_ID.DataPropertyName = "REC_ID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID.DefaultCellStyle = DataGridViewCellStyle36
        Me.REC_ID.HeaderText = "REC_ID"
        Me.REC_ID.Name = "REC_ID"
        Me.REC_ID.ReadOnly = True
        Me.REC_ID.Visible = False
        '
        'NUM_OS
        '
        Me.NUM_OS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_OS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUM_OS.DataPropertyName = "NUM_OS"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_OS.DefaultCellStyle = DataGridViewCellStyle37
        Me.NUM_OS.HeaderText = "Номер п/п"
        Me.NUM_OS.Name = "NUM_OS"
        Me.NUM_OS.ReadOnly = True
        Me.NUM_OS.Width = 60
        '
        'DATE_OS
        '
        Me.DATE_OS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_OS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_OS.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.DATE_OS.DataPropertyName = "DATE_OS"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.DATE_OS.DefaultCellStyle = DataGridViewCellStyle38
        Me.DATE_OS.HeaderText = "Дата ЭС"
        Me.DATE_OS.Name = "DATE_OS"
        Me.DATE_OS.ReadOnly = True
        Me.DATE_OS.Width = 80
        '
        'OS_FILENAME
        '
        Me.OS_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OS_FILENAME.DataPropertyName = "OS_FILENAME"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_FILENAME.DefaultCellStyle = DataGridViewCellStyle39
        Me.OS_FILENAME.HeaderText = "Имя файла ЭС"
        Me.OS_FILENAME.Name = "OS_FILENAME"
        Me.OS_FILENAME.ReadOnly = True
        Me.OS_FILENAME.Width = 240
        '
        'OS_D_MAKE
        '
        Me.OS_D_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OS_D_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OS_D_MAKE.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.OS_D_MAKE.DataPropertyName = "OS_D_MAKE"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.OS_D_MAKE.DefaultCellStyle = DataGridViewCellStyle40
        Me.OS_D_MAKE.HeaderText = "Дата и время формирования ЭС"
        Me.OS_D_MAKE.Name = "OS_D_MAKE"
        Me.OS_D_MAKE.ReadOnly = True
        Me.OS_D_MAKE.Width = 110
        '
        'OS_SIZE
        '
        Me.OS_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OS_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OS_SIZE.DataPropertyName = "OS_SIZE"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OS_SIZE.DefaultCellStyle = DataGridViewCellStyle41
        Me.OS_SIZE.HeaderText = "Размер в байтах ЭС"
        Me.OS_SIZE.Name = "OS_SIZE"
        Me.OS_SIZE.ReadOnly = True
        '
        'KVIT_REZ_ES_DESCR
        '
        Me.KVIT_REZ_ES_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ES_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES_DESCR.DataPropertyName = "KVIT_REZ_ES_DESCR"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ES_DESCR.DefaultCellStyle = DataGridViewCellStyle42
        Me.KVIT_REZ_ES_DESCR.HeaderText = "Статус ЭС"
        Me.KVIT_REZ_ES_DESCR.Name = "KVIT_REZ_ES_DESCR"
        Me.KVIT_REZ_ES_DESCR.ReadOnly = True
        Me.KVIT_REZ_ES_DESCR.Width = 330
        '
        'VIOLATIONS_COUNT
        '
        Me.VIOLATIONS_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATIONS_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VIOLATIONS_COUNT.DataPropertyName = "VIOLATIONS_COUNT"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATIONS_COUNT.DefaultCellStyle = DataGridViewCellStyle43
        Me.VIOLATIONS_COUNT.HeaderText = "Количество нарушений в ЭС"
        Me.VIOLATIONS_COUNT.Name = "VIOLATIONS_COUNT"
        Me.VIOLATIONS_COUNT.ReadOnly = True
        '
        'KVIT_REZ_ES_0_COUNT
        '
        Me.KVIT_REZ_ES_0_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES_0_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES_0_COUNT.DataPropertyName = "KVIT_REZ_ES_0_COUNT"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES_0_COUNT.DefaultCellStyle = DataGridViewCellStyle44
        Me.KVIT_REZ_ES_0_COUNT.HeaderText = "Количество принятых нарушений"
        Me.KVIT_REZ_ES_0_COUNT.Name = "KVIT_REZ_ES_0_COUNT"
        Me.KVIT_REZ_ES_0_COUNT.ReadOnly = True
        '
        'KVIT_REZ_ES_1_COUNT
        '
        Me.KVIT_REZ_ES_1_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES_1_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ES_1_COUNT.DataPropertyName = "KVIT_REZ_ES_1_COUNT"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ES_1_COUNT.DefaultCellStyle = DataGridViewCellStyle45
        Me.KVIT_REZ_ES_1_COUNT.HeaderText = "Количество непринятых нарушений"
        Me.KVIT_REZ_ES_1_COUNT.Name = "KVIT_REZ_ES_1_COUNT"
        Me.KVIT_REZ_ES_1_COUNT.ReadOnly = True
        '
        'KVIT_FILENAME
        '
        Me.KVIT_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILENAME.DataPropertyName = "KVIT_FILENAME"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.DefaultCellStyle = DataGridViewCellStyle46
        Me.KVIT_FILENAME.HeaderText = "Имя файла ИЭС"
        Me.KVIT_FILENAME.Name = "KVIT_FILENAME"
        Me.KVIT_FILENAME.ReadOnly = True
        Me.KVIT_FILENAME.Width = 240
        '
        'KVIT_FILEPATH
        '
        Me.KVIT_FILEPATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILEPATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILEPATH.DataPropertyName = "KVIT_FILEPATH"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILEPATH.DefaultCellStyle = DataGridViewCellStyle47
        Me.KVIT_FILEPATH.HeaderText = "Путь к файлу ИЭС"
        Me.KVIT_FILEPATH.Name = "KVIT_FILEPATH"
        Me.KVIT_FILEPATH.ReadOnly = True
        Me.KVIT_FILEPATH.Width = 240
        '
        'KVIT_DATE
        '
        Me.KVIT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_DATE.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.KVIT_DATE.DataPropertyName = "KVIT_DATE"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.Format = "dd.MM.yyyy "
        DataGridViewCellStyle48.NullValue = Nothing
        Me.KVIT_DATE.DefaultCellStyle = DataGridViewCellStyle48
        Me.KVIT_DATE.HeaderText = "Дата формирования ИЭС"
        Me.KVIT_DATE.Name = "KVIT_DATE"
        Me.KVIT_DATE.ReadOnly = True
        Me.KVIT_DATE.Width = 110
        '
        'KVIT_OPER
        '
        Me.KVIT_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_OPER.DataPropertyName = "KVIT_OPER"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_OPER.DefaultCellStyle = DataGridViewCellStyle49
        Me.KVIT_OPER.HeaderText = "Идентификатор оператора"
        Me.KVIT_OPER.Name = "KVIT_OPER"
        Me.KVIT_OPER.ReadOnly = True
        Me.KVIT_OPER.Width = 150
        '
        'KVIT_TEL_OPER
        '
        Me.KVIT_TEL_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_TEL_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_TEL_OPER.DataPropertyName = "KVIT_TEL_OPER"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_TEL_OPER.DefaultCellStyle = DataGridViewCellStyle50
        Me.KVIT_TEL_OPER.HeaderText = "Телефон оператора"
        Me.KVIT_TEL_OPER.Name = "KVIT_TEL_OPER"
        Me.KVIT_TEL_OPER.ReadOnly = True
        Me.KVIT_TEL_OPER.Width = 150
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSaveStatusOK, Me.MnuSaveStatusERROR, Me.MnuSaveStatusNULL, Me.MnuKVITOK, Me.ToolStripSeparator1, Me.MnuFiltr})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(570, 142)
        '
        'MnuSaveStatusOK
        '
        Me.MnuSaveStatusOK.Name = "MnuSaveStatusOK"
        Me.MnuSaveStatusOK.Size = New System.Drawing.Size(569, 22)
        Me.MnuSaveStatusOK.Text = "Установить всем ЭСВТ статус ""Получена квитанция о принятии"""
        Me.MnuSaveStatusOK.Visible = False
        '
        'MnuSaveStatusERROR
        '
        Me.MnuSaveStatusERROR.Name = "MnuSaveStatusERROR"
        Me.MnuSaveStatusERROR.Size = New System.Drawing.Size(569, 22)
        Me.MnuSaveStatusERROR.Text = "Установить всем ЭСВТ статус ""Получена квитанция о непринятии"""
        Me.MnuSaveStatusERROR.Visible = False
        '
        'MnuSaveStatusNULL
        '
        Me.MnuSaveStatusNULL.Name = "MnuSaveStatusNULL"
        Me.MnuSaveStatusNULL.Size = New System.Drawing.Size(569, 22)
        Me.MnuSaveStatusNULL.Text = "Установить всем ЭСВТ статус ""Отправлено (ожидает квитанции о принятии/непринятии)" & """"
        Me.MnuSaveStatusNULL.Visible = False
        '
        'MnuKVITOK
        '
        Me.MnuKVITOK.Name = "MnuKVITOK"
        Me.MnuKVITOK.Size = New System.Drawing.Size(569, 22)
        Me.MnuKVITOK.Text = "Приём ИЭС о принятии (об отказе в принятии) ЭС"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(566, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'MnuFiltr
        '
        Me.MnuFiltr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFiltrAllEM, Me.MnuFiltrEM_StatusOK, Me.MnuFiltrEM_StatusERROR, Me.MnuFiltrEM_StatusNULL})
        Me.MnuFiltr.Name = "MnuFiltr"
        Me.MnuFiltr.Size = New System.Drawing.Size(569, 22)
        Me.MnuFiltr.Text = "Фильтр"
        Me.MnuFiltr.Visible = False
        '
        'MnuFiltrAllEM
        '
        Me.MnuFiltrAllEM.Name = "MnuFiltrAllEM"
        Me.MnuFiltrAllEM.Size = New System.Drawing.Size(425, 22)
        Me.MnuFiltrAllEM.Text = "Все ЭСВТ"
        '
        'MnuFiltrEM_StatusOK
        '
        Me.MnuFiltrEM_StatusOK.Name = "MnuFiltrEM_StatusOK"
        Me.MnuFiltrEM_StatusOK.Size = New System.Drawing.Size(425, 22)
        Me.MnuFiltrEM_StatusOK.Text = "Получена квитанция о принятии ЭСВТ"
        '
        'MnuFiltrEM_StatusERROR
        '
        Me.MnuFiltrEM_StatusERROR.Name = "MnuFiltrEM_StatusERROR"
        Me.MnuFiltrEM_StatusERROR.Size = New System.Drawing.Size(425, 22)
        Me.MnuFiltrEM_StatusERROR.Text = "Получена квитанция о непринятии ЭСВТ"
        '
        'MnuFiltrEM_StatusNULL
        '
        Me.MnuFiltrEM_StatusNULL.Name = "MnuFiltrEM_StatusNULL"
        Me.MnuFiltrEM_StatusNULL.Size = New System.Drawing.Size(425, 22)
        Me.MnuFiltrEM_StatusNULL.Text = "ЭСВТ отправлено (ожидает квитанции о принятии/непринятии)"
        '
        'TabFilter
        '
        Me.TabFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFilter.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabFilter.Controls.Add(Me.TabNotVisible)
        Me.TabFilter.Controls.Add(Me.TabCurEM)
        Me.TabFilter.HotTrack = True
        Me.TabFilter.Location = New System.Drawing.Point(8, 16)
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.SelectedIndex = 0
        Me.TabFilter.Size = New System.Drawing.Size(672, 170)
        Me.TabFilter.TabIndex = 9
        '
        'TabNotVisible
        '
        Me.TabNotVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 25)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(664, 141)
        Me.TabNotVisible.TabIndex = 2
        '
        'TabCurEM
        '
        Me.TabCurEM.Controls.Add(Me.Label10)
        Me.TabCurEM.Controls.Add(Me.cmbStatus_Check)
        Me.TabCurEM.Controls.Add(Me.GbUslOtbora)
        Me.TabCurEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabCurEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabCurEM.Location = New System.Drawing.Point(4, 25)
        Me.TabCurEM.Name = "TabCurEM"
        Me.TabCurEM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabCurEM.Size = New System.Drawing.Size(664, 141)
        Me.TabCurEM.TabIndex = 0
        Me.TabCurEM.Text = "Текущее ЭС"
        Me.TabCurEM.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(10, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(217, 20)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Статус ЭС"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus_Check
        '
        Me.cmbStatus_Check.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus_Check.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus_Check.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbStatus_Check.Location = New System.Drawing.Point(233, 5)
        Me.cmbStatus_Check.Name = "cmbStatus_Check"
        Me.cmbStatus_Check.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbStatus_Check.Size = New System.Drawing.Size(421, 21)
        Me.cmbStatus_Check.TabIndex = 10
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnShowReply)
        Me.GbUslOtbora.Controls.Add(Me.btnDelReplyInDB)
        Me.GbUslOtbora.Controls.Add(Me.LblImageInDB)
        Me.GbUslOtbora.Controls.Add(Me.BtnFolderBrowser)
        Me.GbUslOtbora.Controls.Add(Me.tbReplyFile)
        Me.GbUslOtbora.Controls.Add(Me.btnShowReplyInDB)
        Me.GbUslOtbora.Controls.Add(Me.tbD_REPLY)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Controls.Add(Me.Label7)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(13, 32)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(641, 102)
        Me.GbUslOtbora.TabIndex = 12
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "ИЭС о принятии ( об отказе в принятии ) электронного сообщения ( ЭС )"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReply.Location = New System.Drawing.Point(599, 14)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReply.TabIndex = 13
        Me.btnShowReply.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReply, "Посмотреть выбранное ИЭС")
        '
        'btnDelReplyInDB
        '
        Me.btnDelReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelReplyInDB.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelReplyInDB.Location = New System.Drawing.Point(599, 67)
        Me.btnDelReplyInDB.Name = "btnDelReplyInDB"
        Me.btnDelReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnDelReplyInDB.TabIndex = 16
        Me.btnDelReplyInDB.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnDelReplyInDB, "Удалить информацию ИЭС из базы данных  ")
        '
        'LblImageInDB
        '
        Me.LblImageInDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblImageInDB.BackColor = System.Drawing.Color.Transparent
        Me.LblImageInDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblImageInDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblImageInDB.Location = New System.Drawing.Point(8, 68)
        Me.LblImageInDB.Name = "LblImageInDB"
        Me.LblImageInDB.Size = New System.Drawing.Size(553, 20)
        Me.LblImageInDB.TabIndex = 5
        Me.LblImageInDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(567, 14)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 12
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать файл ИЭС о принятии ( об отказе в принятии ) ЭС")
        '
        'tbReplyFile
        '
        Me.tbReplyFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbReplyFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbReplyFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbReplyFile.Location = New System.Drawing.Point(220, 15)
        Me.tbReplyFile.Name = "tbReplyFile"
        Me.tbReplyFile.ReadOnly = True
        Me.tbReplyFile.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbReplyFile.Size = New System.Drawing.Size(341, 20)
        Me.tbReplyFile.TabIndex = 13
        Me.tbReplyFile.TabStop = False
        '
        'btnShowReplyInDB
        '
        Me.btnShowReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReplyInDB.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReplyInDB.Location = New System.Drawing.Point(567, 67)
        Me.btnShowReplyInDB.Name = "btnShowReplyInDB"
        Me.btnShowReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReplyInDB.TabIndex = 15
        Me.btnShowReplyInDB.TabStop = False
        Me.btnShowReplyInDB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReplyInDB, "Посмотреть файл ИЭС, хранящийся в базе данных")
        '
        'tbD_REPLY
        '
        Me.tbD_REPLY.AcceptsReturn = True
        Me.tbD_REPLY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY.Location = New System.Drawing.Point(220, 40)
        Me.tbD_REPLY.MaxLength = 10
        Me.tbD_REPLY.Name = "tbD_REPLY"
        Me.tbD_REPLY.Size = New System.Drawing.Size(168, 20)
        Me.tbD_REPLY.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(206, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования ИЭС"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(206, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Наименование файла ИЭС"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveStatusERROR
        '
        Me.btnSaveStatusERROR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStatusERROR.Enabled = False
        Me.btnSaveStatusERROR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveStatusERROR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusERROR.Location = New System.Drawing.Point(16, 475)
        Me.btnSaveStatusERROR.Name = "btnSaveStatusERROR"
        Me.btnSaveStatusERROR.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusERROR.TabIndex = 19
        Me.btnSaveStatusERROR.Text = "Установить всем ЭС статус ""Получено ИЭС об отказе в принятии"""
        Me.btnSaveStatusERROR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveStatusERROR.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(570, 450)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.Visible = False
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnKVITOK
        '
        Me.btnKVITOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnKVITOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKVITOK.Location = New System.Drawing.Point(570, 475)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(120, 23)
        Me.btnKVITOK.TabIndex = 23
        Me.btnKVITOK.Text = "Приём ИЭС"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём ИЭС")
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
        Me.GbFile.Location = New System.Drawing.Point(8, 2)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(690, 96)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий электронные сообщения ( ЭС ) с информацией о нарушения" & "х"
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(599, 15)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.ReadOnly = True
        Me.tbDATE_F.Size = New System.Drawing.Size(81, 20)
        Me.tbDATE_F.TabIndex = 0
        Me.tbDATE_F.TabStop = False
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(327, 15)
        Me.tbNUM_F.MaxLength = 5
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.ReadOnly = True
        Me.tbNUM_F.Size = New System.Drawing.Size(80, 20)
        Me.tbNUM_F.TabIndex = 0
        Me.tbNUM_F.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(413, 15)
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
        Me.Label3.Size = New System.Drawing.Size(313, 20)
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
        Me.Label6.Size = New System.Drawing.Size(169, 20)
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
        Me.tbFileName.Location = New System.Drawing.Point(183, 40)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(497, 20)
        Me.tbFileName.TabIndex = 0
        Me.tbFileName.TabStop = False
        '
        'tbFilePath
        '
        Me.tbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePath.Location = New System.Drawing.Point(183, 65)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbFilePath.Size = New System.Drawing.Size(497, 20)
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
        Me.Label5.Size = New System.Drawing.Size(169, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Путь к архивному файлу"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveStatusOK
        '
        Me.btnSaveStatusOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStatusOK.Enabled = False
        Me.btnSaveStatusOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveStatusOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusOK.Location = New System.Drawing.Point(16, 450)
        Me.btnSaveStatusOK.Name = "btnSaveStatusOK"
        Me.btnSaveStatusOK.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusOK.TabIndex = 18
        Me.btnSaveStatusOK.Text = "Установить всем ЭС статус ""Получено ИЭС о принятии"""
        Me.btnSaveStatusOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveStatusOK.Visible = False
        '
        'btnSaveStatusNULL
        '
        Me.btnSaveStatusNULL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStatusNULL.Enabled = False
        Me.btnSaveStatusNULL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveStatusNULL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusNULL.Location = New System.Drawing.Point(16, 501)
        Me.btnSaveStatusNULL.Name = "btnSaveStatusNULL"
        Me.btnSaveStatusNULL.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusNULL.TabIndex = 20
        Me.btnSaveStatusNULL.Text = "Установить всем ЭС статус ""Отправлено (ожидаетИЭС о принятии ( об отказе в приняти" & "и )"""
        Me.btnSaveStatusNULL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveStatusNULL.Visible = False
        '
        'FolderBrowserDialog1
        '
        '
        'Frm4498U_ARHOS_JOURNAL_DETAILS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(703, 527)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.btnSaveStatusNULL)
        Me.Controls.Add(Me.btnSaveStatusOK)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbListEM)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnSaveStatusERROR)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm4498U_ARHOS_JOURNAL_DETAILS"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Детализация архивного файла"
        Me.GbListEM.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.TabFilter.ResumeLayout(False)
        Me.TabCurEM.ResumeLayout(False)
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MONTH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DECADE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VIOLATION_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VIOLATION_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REC_ID_FULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REC_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUM_OS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_OS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OS_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OS_D_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OS_SIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES_DESCR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VIOLATIONS_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES_0_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ES_1_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILEPATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_TEL_OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuSaveStatusOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSaveStatusERROR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSaveStatusNULL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuKVITOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuFiltr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuFiltrAllEM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuFiltrEM_StatusOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuFiltrEM_StatusERROR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuFiltrEM_StatusNULL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents LblImageInDB As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus_Check As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveStatusERROR As System.Windows.Forms.Button
    Friend WithEvents btnSaveStatusOK As System.Windows.Forms.Button
    Friend WithEvents btnSaveStatusNULL As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabFilter As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents btnShowReplyInDB As System.Windows.Forms.Button
    Friend WithEvents btnDelReplyInDB As System.Windows.Forms.Button
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents TabCurEM As System.Windows.Forms.TabPage
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents tbD_REPLY As System.Windows.Forms.TextBox
    Friend WithEvents tbReplyFile As System.Windows.Forms.TextBox
    Friend WithEvents GbListEM As System.Windows.Forms.GroupBox
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
End Class
