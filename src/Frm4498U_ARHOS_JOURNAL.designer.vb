<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_ARHOS_JOURNAL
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_ARHOS_JOURNAL))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbListFiles = New System.Windows.Forms.GroupBox()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MONTH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DECADE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUM_ARJ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_O = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ARH_DESCR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_OS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_V_ALL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_V_SEND = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_V_ACСEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.COUNT_V_ERROR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJ_FILEPATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOLGNOST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STATUS_CHECK_DESCR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVIT_REZ_ARH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuKvitok = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnShowReply = New System.Windows.Forms.Button()
        Me.btnDelReplyInDB = New System.Windows.Forms.Button()
        Me.LblImageInDB = New System.Windows.Forms.Label()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbReplyFile = New System.Windows.Forms.TextBox()
        Me.btnShowReplyInDB = New System.Windows.Forms.Button()
        Me.tbD_REPLY = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnMonth_DATE_O = New System.Windows.Forms.Button()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbPR_KVITOK = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DATE_F_END = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_F_BEG = New System.Windows.Forms.Button()
        Me.chkSTATUS_NULL = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tbNUM_F_END = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbNUM_F_BEG = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbDATE_F_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbDATE_F_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPR_KVITOK_USL = New System.Windows.Forms.ComboBox()
        Me.chkSTATUS_MINUS_CHECK = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GbListFiles.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(683, 654)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "Закрыть"
        '
        'GbListFiles
        '
        Me.GbListFiles.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GbListFiles.Controls.Add(Me.GridDoc)
        Me.GbListFiles.Controls.Add(Me.GroupBox1)
        Me.GbListFiles.Controls.Add(Me.btnMonth_DATE_O)
        Me.GbListFiles.Controls.Add(Me.tbDATE_O)
        Me.GbListFiles.Controls.Add(Me.Label3)
        Me.GbListFiles.Controls.Add(Me.btnSave)
        Me.GbListFiles.Controls.Add(Me.Label11)
        Me.GbListFiles.Controls.Add(Me.cmbPR_KVITOK)
        Me.GbListFiles.Controls.Add(Me.Label1)
        Me.GbListFiles.Controls.Add(Me.tbPRIM)
        Me.GbListFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListFiles.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GbListFiles.Location = New System.Drawing.Point(8, 184)
        Me.GbListFiles.Name = "GbListFiles"
        Me.GbListFiles.Size = New System.Drawing.Size(768, 461)
        Me.GbListFiles.TabIndex = 10
        Me.GbListFiles.TabStop = False
        Me.GbListFiles.Text = "Список архивных файлов ЭС"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDoc.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.ARJ_ID, Me.YEAR, Me.MONTH, Me.DECADE, Me.NUM_ARJ, Me.DATE_F, Me.DATE_O, Me.ARJ_FILENAME, Me.KVIT_REZ_ARH_DESCR, Me.COUNT_OS, Me.COUNT_V_ALL, Me.COUNT_V_SEND, Me.COUNT_V_ACСEPT, Me.COUNT_V_ERROR, Me.ARJ_FILEPATH, Me.FIO, Me.DOLGNOST, Me.STATUS_CHECK_DESCR, Me.PRIM, Me.KVIT_FILENAME, Me.KVIT_DATE, Me.KVIT_REZ_ARH})
        Me.GridDoc.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(8, 192)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(751, 263)
        Me.GridDoc.TabIndex = 50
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
        Me.BANK_ID.Width = 85
        '
        'ARJ_ID
        '
        Me.ARJ_ID.AllowUserToSee = False
        Me.ARJ_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_ID.DataPropertyName = "ARJ_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.ARJ_ID.HeaderText = "ARJ_ID"
        Me.ARJ_ID.IsPrimaryKey = True
        Me.ARJ_ID.Name = "ARJ_ID"
        Me.ARJ_ID.ReadOnly = True
        Me.ARJ_ID.Visible = False
        Me.ARJ_ID.Width = 75
        '
        'YEAR
        '
        Me.YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.YEAR.DataPropertyName = "YEAR"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.YEAR.DefaultCellStyle = DataGridViewCellStyle7
        Me.YEAR.HeaderText = "Отчётный год"
        Me.YEAR.Name = "YEAR"
        Me.YEAR.ReadOnly = True
        '
        'MONTH
        '
        Me.MONTH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MONTH.DataPropertyName = "MONTH"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MONTH.DefaultCellStyle = DataGridViewCellStyle8
        Me.MONTH.HeaderText = "Отчётный месяц"
        Me.MONTH.Name = "MONTH"
        Me.MONTH.ReadOnly = True
        '
        'DECADE
        '
        Me.DECADE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DECADE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DECADE.DataPropertyName = "DECADE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DECADE.DefaultCellStyle = DataGridViewCellStyle9
        Me.DECADE.HeaderText = "Отчётная декада"
        Me.DECADE.Name = "DECADE"
        Me.DECADE.ReadOnly = True
        '
        'NUM_ARJ
        '
        Me.NUM_ARJ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_ARJ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUM_ARJ.DataPropertyName = "NUM_ARJ"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_ARJ.DefaultCellStyle = DataGridViewCellStyle10
        Me.NUM_ARJ.HeaderText = "Номер файла за день"
        Me.NUM_ARJ.Name = "NUM_ARJ"
        Me.NUM_ARJ.ReadOnly = True
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle11
        Me.DATE_F.HeaderText = "Дата формирования файла"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        '
        'DATE_O
        '
        Me.DATE_O.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_O.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_O.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_O.DataPropertyName = "DATE_O"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.DATE_O.DefaultCellStyle = DataGridViewCellStyle12
        Me.DATE_O.HeaderText = "Дата отправки файла"
        Me.DATE_O.Name = "DATE_O"
        Me.DATE_O.ReadOnly = True
        '
        'ARJ_FILENAME
        '
        Me.ARJ_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_FILENAME.DataPropertyName = "ARJ_FILENAME"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ARJ_FILENAME.DefaultCellStyle = DataGridViewCellStyle13
        Me.ARJ_FILENAME.HeaderText = "Имя архивного файла"
        Me.ARJ_FILENAME.Name = "ARJ_FILENAME"
        Me.ARJ_FILENAME.ReadOnly = True
        Me.ARJ_FILENAME.Width = 147
        '
        'KVIT_REZ_ARH_DESCR
        '
        Me.KVIT_REZ_ARH_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ARH_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ARH_DESCR.DataPropertyName = "KVIT_REZ_ARH_DESCR"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_REZ_ARH_DESCR.DefaultCellStyle = DataGridViewCellStyle14
        Me.KVIT_REZ_ARH_DESCR.HeaderText = "Статус архивного файла"
        Me.KVIT_REZ_ARH_DESCR.Name = "KVIT_REZ_ARH_DESCR"
        Me.KVIT_REZ_ARH_DESCR.ReadOnly = True
        Me.KVIT_REZ_ARH_DESCR.Width = 80
        '
        'COUNT_OS
        '
        Me.COUNT_OS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_OS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_OS.DataPropertyName = "COUNT_OS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_OS.DefaultCellStyle = DataGridViewCellStyle15
        Me.COUNT_OS.HeaderText = "Всего ЭС в файле"
        Me.COUNT_OS.Name = "COUNT_OS"
        Me.COUNT_OS.ReadOnly = True
        Me.COUNT_OS.Width = 70
        '
        'COUNT_V_ALL
        '
        Me.COUNT_V_ALL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ALL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_V_ALL.DataPropertyName = "COUNT_V_ALL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ALL.DefaultCellStyle = DataGridViewCellStyle16
        Me.COUNT_V_ALL.HeaderText = "Всего нарушений в файле"
        Me.COUNT_V_ALL.Name = "COUNT_V_ALL"
        Me.COUNT_V_ALL.ReadOnly = True
        '
        'COUNT_V_SEND
        '
        Me.COUNT_V_SEND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_SEND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_V_SEND.DataPropertyName = "COUNT_V_SEND"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_SEND.DefaultCellStyle = DataGridViewCellStyle17
        Me.COUNT_V_SEND.HeaderText = "Всего нарушений в файле со статусом Отправлено"
        Me.COUNT_V_SEND.Name = "COUNT_V_SEND"
        Me.COUNT_V_SEND.ReadOnly = True
        '
        'COUNT_V_ACСEPT
        '
        Me.COUNT_V_ACСEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ACСEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_V_ACСEPT.DataPropertyName = "COUNT_V_ACСEPT"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ACСEPT.DefaultCellStyle = DataGridViewCellStyle18
        Me.COUNT_V_ACСEPT.HeaderText = "Всего нарушений в файле со статусом Принято"
        Me.COUNT_V_ACСEPT.Name = "COUNT_V_ACСEPT"
        Me.COUNT_V_ACСEPT.ReadOnly = True
        '
        'COUNT_V_ERROR
        '
        Me.COUNT_V_ERROR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ERROR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_V_ERROR.DataPropertyName = "COUNT_V_ERROR"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_V_ERROR.DefaultCellStyle = DataGridViewCellStyle19
        Me.COUNT_V_ERROR.HeaderText = "Всего нарушений в файле со статусом Не принято"
        Me.COUNT_V_ERROR.Name = "COUNT_V_ERROR"
        Me.COUNT_V_ERROR.ReadOnly = True
        '
        'ARJ_FILEPATH
        '
        Me.ARJ_FILEPATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJ_FILEPATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJ_FILEPATH.DataPropertyName = "ARJ_FILEPATH"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJ_FILEPATH.DefaultCellStyle = DataGridViewCellStyle20
        Me.ARJ_FILEPATH.HeaderText = "Путь к архивному файлу"
        Me.ARJ_FILEPATH.Name = "ARJ_FILEPATH"
        Me.ARJ_FILEPATH.ReadOnly = True
        '
        'FIO
        '
        Me.FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO.DataPropertyName = "FIO"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO.DefaultCellStyle = DataGridViewCellStyle21
        Me.FIO.HeaderText = "ФИО ответственного лица"
        Me.FIO.Name = "FIO"
        Me.FIO.ReadOnly = True
        Me.FIO.Width = 175
        '
        'DOLGNOST
        '
        Me.DOLGNOST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOLGNOST.DataPropertyName = "DOLGNOST"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOLGNOST.DefaultCellStyle = DataGridViewCellStyle22
        Me.DOLGNOST.HeaderText = "Должность ответственного лица"
        Me.DOLGNOST.Name = "DOLGNOST"
        Me.DOLGNOST.ReadOnly = True
        Me.DOLGNOST.Width = 183
        '
        'STATUS_CHECK_DESCR
        '
        Me.STATUS_CHECK_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STATUS_CHECK_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK_DESCR.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STATUS_CHECK_DESCR.DefaultCellStyle = DataGridViewCellStyle23
        Me.STATUS_CHECK_DESCR.HeaderText = "Наличие ИЭС о принятии (об отказе в принятии) ЭС"
        Me.STATUS_CHECK_DESCR.Name = "STATUS_CHECK_DESCR"
        Me.STATUS_CHECK_DESCR.ReadOnly = True
        Me.STATUS_CHECK_DESCR.Width = 150
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle24
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIM.Width = 212
        '
        'KVIT_FILENAME
        '
        Me.KVIT_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_FILENAME.DataPropertyName = "KVIT_FILENAME"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KVIT_FILENAME.DefaultCellStyle = DataGridViewCellStyle25
        Me.KVIT_FILENAME.HeaderText = "Имя файла ИЭС о принятии (об отказе в принятии) архивного файла"
        Me.KVIT_FILENAME.Name = "KVIT_FILENAME"
        Me.KVIT_FILENAME.ReadOnly = True
        Me.KVIT_FILENAME.Width = 300
        '
        'KVIT_DATE
        '
        Me.KVIT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.KVIT_DATE.DataPropertyName = "KVIT_DATE"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.KVIT_DATE.DefaultCellStyle = DataGridViewCellStyle26
        Me.KVIT_DATE.HeaderText = "Дата и время формирования ИЭС"
        Me.KVIT_DATE.Name = "KVIT_DATE"
        Me.KVIT_DATE.ReadOnly = True
        Me.KVIT_DATE.Width = 110
        '
        'KVIT_REZ_ARH
        '
        Me.KVIT_REZ_ARH.AllowUserToSee = False
        Me.KVIT_REZ_ARH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ARH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVIT_REZ_ARH.DataPropertyName = "KVIT_REZ_ARH"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVIT_REZ_ARH.DefaultCellStyle = DataGridViewCellStyle27
        Me.KVIT_REZ_ARH.HeaderText = "KVIT_REZ_ARH"
        Me.KVIT_REZ_ARH.Name = "KVIT_REZ_ARH"
        Me.KVIT_REZ_ARH.ReadOnly = True
        Me.KVIT_REZ_ARH.Visible = False
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEdit, Me.MnuDel, Me.MnuKvitok})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(352, 70)
        '
        'MnuEdit
        '
        Me.MnuEdit.Name = "MnuEdit"
        Me.MnuEdit.Size = New System.Drawing.Size(351, 22)
        Me.MnuEdit.Text = "Детализация архивного файла"
        '
        'MnuDel
        '
        Me.MnuDel.Name = "MnuDel"
        Me.MnuDel.Size = New System.Drawing.Size(351, 22)
        Me.MnuDel.Text = "Удалить архивный файл"
        '
        'MnuKvitok
        '
        Me.MnuKvitok.Name = "MnuKvitok"
        Me.MnuKvitok.Size = New System.Drawing.Size(351, 22)
        Me.MnuKvitok.Text = "Приём ИЭС о принятии (об отказе в принятии) ЭС"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.btnShowReply)
        Me.GroupBox1.Controls.Add(Me.btnDelReplyInDB)
        Me.GroupBox1.Controls.Add(Me.LblImageInDB)
        Me.GroupBox1.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox1.Controls.Add(Me.tbReplyFile)
        Me.GroupBox1.Controls.Add(Me.btnShowReplyInDB)
        Me.GroupBox1.Controls.Add(Me.tbD_REPLY)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(748, 96)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ИЭС о принятии (об отказе в принятии) архивного файла ЭС"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnShowReply.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReply.Location = New System.Drawing.Point(712, 14)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReply.TabIndex = 13
        Me.btnShowReply.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReply, "Посмотреть выбранное ИЭС")
        '
        'btnDelReplyInDB
        '
        Me.btnDelReplyInDB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnDelReplyInDB.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelReplyInDB.Location = New System.Drawing.Point(712, 67)
        Me.btnDelReplyInDB.Name = "btnDelReplyInDB"
        Me.btnDelReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnDelReplyInDB.TabIndex = 16
        Me.btnDelReplyInDB.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnDelReplyInDB, "Удалить информацию ИЭС из базы данных  ")
        '
        'LblImageInDB
        '
        Me.LblImageInDB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.LblImageInDB.BackColor = System.Drawing.Color.Transparent
        Me.LblImageInDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblImageInDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblImageInDB.Location = New System.Drawing.Point(8, 68)
        Me.LblImageInDB.Name = "LblImageInDB"
        Me.LblImageInDB.Size = New System.Drawing.Size(668, 20)
        Me.LblImageInDB.TabIndex = 5
        Me.LblImageInDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(682, 14)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 12
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать файл ИЭС ")
        '
        'tbReplyFile
        '
        Me.tbReplyFile.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbReplyFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbReplyFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbReplyFile.Location = New System.Drawing.Point(310, 15)
        Me.tbReplyFile.Name = "tbReplyFile"
        Me.tbReplyFile.ReadOnly = True
        Me.tbReplyFile.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbReplyFile.Size = New System.Drawing.Size(366, 20)
        Me.tbReplyFile.TabIndex = 13
        Me.tbReplyFile.TabStop = False
        '
        'btnShowReplyInDB
        '
        Me.btnShowReplyInDB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnShowReplyInDB.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReplyInDB.Location = New System.Drawing.Point(682, 67)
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
        Me.tbD_REPLY.Location = New System.Drawing.Point(310, 41)
        Me.tbD_REPLY.MaxLength = 10
        Me.tbD_REPLY.Name = "tbD_REPLY"
        Me.tbD_REPLY.Size = New System.Drawing.Size(95, 20)
        Me.tbD_REPLY.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 20)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Дата формирования ИЭС"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(296, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Файл ИЭС"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(419, 37)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_O.TabIndex = 49
        Me.btnMonth_DATE_O.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(318, 38)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(95, 20)
        Me.tbDATE_O.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 20)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Дата отправки архивного файла"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(588, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(167, 23)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Сохранить"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(304, 20)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Примечание по архивному файлу"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_KVITOK
        '
        Me.cmbPR_KVITOK.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbPR_KVITOK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_KVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_KVITOK.Location = New System.Drawing.Point(318, 13)
        Me.cmbPR_KVITOK.Name = "cmbPR_KVITOK"
        Me.cmbPR_KVITOK.Size = New System.Drawing.Size(258, 21)
        Me.cmbPR_KVITOK.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(304, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Статус архивного файла"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(318, 65)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbPRIM.Size = New System.Drawing.Size(437, 20)
        Me.tbPRIM.TabIndex = 13
        '
        'btnDel
        '
        Me.btnDel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnDel.Location = New System.Drawing.Point(200, 654)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(159, 23)
        Me.btnDel.TabIndex = 26
        Me.btnDel.Text = "Удалить архивный файл"
        Me.ToolTip_Comm.SetToolTip(Me.btnDel, "Удалить текущий архивный файл")
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnEdit.Location = New System.Drawing.Point(8, 654)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(184, 23)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Text = "Детализация архивного файла"
        Me.ToolTip_Comm.SetToolTip(Me.btnEdit, "Детализация архивного файла и полученные заключения")
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnKVITOK
        '
        Me.btnKVITOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnKVITOK.Location = New System.Drawing.Point(365, 654)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(312, 23)
        Me.btnKVITOK.TabIndex = 27
        Me.btnKVITOK.Text = "Приём ИЭС о принятии ( об отказе в принятии) ЭС"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём квитанций")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_END)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.chkSTATUS_NULL)
        Me.GbUslOtbora.Controls.Add(Me.Label2)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_END)
        Me.GbUslOtbora.Controls.Add(Me.Label12)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label13)
        Me.GbUslOtbora.Controls.Add(Me.Label14)
        Me.GbUslOtbora.Controls.Add(Me.tbDATE_F_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbDATE_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Controls.Add(Me.cmbPR_KVITOK_USL)
        Me.GbUslOtbora.Controls.Add(Me.chkSTATUS_MINUS_CHECK)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 5)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(767, 179)
        Me.GbUslOtbora.TabIndex = 0
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора архивных файлов"
        '
        'btnMonth_DATE_F_END
        '
        Me.btnMonth_DATE_F_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_END.Location = New System.Drawing.Point(605, 39)
        Me.btnMonth_DATE_F_END.Name = "btnMonth_DATE_F_END"
        Me.btnMonth_DATE_F_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_END.TabIndex = 50
        Me.btnMonth_DATE_F_END.TabStop = False
        '
        'btnMonth_DATE_F_BEG
        '
        Me.btnMonth_DATE_F_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_BEG.Location = New System.Drawing.Point(420, 39)
        Me.btnMonth_DATE_F_BEG.Name = "btnMonth_DATE_F_BEG"
        Me.btnMonth_DATE_F_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_BEG.TabIndex = 49
        Me.btnMonth_DATE_F_BEG.TabStop = False
        '
        'chkSTATUS_NULL
        '
        Me.chkSTATUS_NULL.BackColor = System.Drawing.Color.Silver
        Me.chkSTATUS_NULL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSTATUS_NULL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSTATUS_NULL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSTATUS_NULL.Location = New System.Drawing.Point(7, 115)
        Me.chkSTATUS_NULL.Name = "chkSTATUS_NULL"
        Me.chkSTATUS_NULL.Size = New System.Drawing.Size(748, 26)
        Me.chkSTATUS_NULL.TabIndex = 7
        Me.chkSTATUS_NULL.Text = "Только архивные файлы c ЭС со статусом: Отправлено, ожидает ИЭС о принятии (об отказе в принятии) ЭС"
        Me.chkSTATUS_NULL.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(284, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Статус архивного файла"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(588, 147)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(168, 23)
        Me.btnSelect.TabIndex = 9
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(408, 147)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbNUM_F_END
        '
        Me.tbNUM_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_END.Location = New System.Drawing.Point(503, 15)
        Me.tbNUM_F_END.MaxLength = 3
        Me.tbNUM_F_END.Name = "tbNUM_F_END"
        Me.tbNUM_F_END.Size = New System.Drawing.Size(124, 20)
        Me.tbNUM_F_END.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(459, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "по"
        '
        'tbNUM_F_BEG
        '
        Me.tbNUM_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_BEG.Location = New System.Drawing.Point(318, 15)
        Me.tbNUM_F_BEG.MaxLength = 3
        Me.tbNUM_F_BEG.Name = "tbNUM_F_BEG"
        Me.tbNUM_F_BEG.Size = New System.Drawing.Size(124, 20)
        Me.tbNUM_F_BEG.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(297, 18)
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
        Me.Label14.Size = New System.Drawing.Size(284, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Порядковый номер архивного файла за день"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_F_END
        '
        Me.tbDATE_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_END.Location = New System.Drawing.Point(503, 40)
        Me.tbDATE_F_END.MaxLength = 10
        Me.tbDATE_F_END.Name = "tbDATE_F_END"
        Me.tbDATE_F_END.Size = New System.Drawing.Size(95, 20)
        Me.tbDATE_F_END.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(459, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbDATE_F_BEG
        '
        Me.tbDATE_F_BEG.AcceptsReturn = True
        Me.tbDATE_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_BEG.Location = New System.Drawing.Point(318, 40)
        Me.tbDATE_F_BEG.MaxLength = 10
        Me.tbDATE_F_BEG.Name = "tbDATE_F_BEG"
        Me.tbDATE_F_BEG.Size = New System.Drawing.Size(95, 20)
        Me.tbDATE_F_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(297, 43)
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
        Me.Label8.Size = New System.Drawing.Size(284, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования архивного файла"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_KVITOK_USL
        '
        Me.cmbPR_KVITOK_USL.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbPR_KVITOK_USL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_KVITOK_USL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_KVITOK_USL.Location = New System.Drawing.Point(300, 65)
        Me.cmbPR_KVITOK_USL.Name = "cmbPR_KVITOK_USL"
        Me.cmbPR_KVITOK_USL.Size = New System.Drawing.Size(455, 21)
        Me.cmbPR_KVITOK_USL.TabIndex = 5
        '
        'chkSTATUS_MINUS_CHECK
        '
        Me.chkSTATUS_MINUS_CHECK.BackColor = System.Drawing.Color.Silver
        Me.chkSTATUS_MINUS_CHECK.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSTATUS_MINUS_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSTATUS_MINUS_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSTATUS_MINUS_CHECK.Location = New System.Drawing.Point(7, 90)
        Me.chkSTATUS_MINUS_CHECK.Name = "chkSTATUS_MINUS_CHECK"
        Me.chkSTATUS_MINUS_CHECK.Size = New System.Drawing.Size(748, 20)
        Me.chkSTATUS_MINUS_CHECK.TabIndex = 6
        Me.chkSTATUS_MINUS_CHECK.Text = "Только архивные файлы c ЭС, по которым получено(ы)  ИЭС об отказе в принятии ЭС"
        Me.chkSTATUS_MINUS_CHECK.UseVisualStyleBackColor = False
        '
        'Frm4498U_ARHOS_JOURNAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(785, 681)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbListFiles)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm4498U_ARHOS_JOURNAL"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Журнал регистрации архивных файлов ЭС"
        Me.GbListFiles.ResumeLayout(False)
        Me.GbListFiles.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents tbNUM_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents chkSTATUS_MINUS_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents GbListFiles As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPR_KVITOK As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmbPR_KVITOK_USL As System.Windows.Forms.ComboBox
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSTATUS_NULL As System.Windows.Forms.CheckBox
    Friend WithEvents btnMonth_DATE_O As Button
    Friend WithEvents btnMonth_DATE_F_END As Button
    Friend WithEvents btnMonth_DATE_F_BEG As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnShowReply As Button
    Friend WithEvents btnDelReplyInDB As Button
    Friend WithEvents LblImageInDB As Label
    Friend WithEvents BtnFolderBrowser As Button
    Friend WithEvents tbReplyFile As TextBox
    Friend WithEvents btnShowReplyInDB As Button
    Friend WithEvents tbD_REPLY As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MONTH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DECADE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUM_ARJ As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_F As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_O As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ARH_DESCR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_OS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_V_ALL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_V_SEND As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_V_ACСEPT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_V_ERROR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJ_FILEPATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOLGNOST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STATUS_CHECK_DESCR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVIT_REZ_ARH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DocumentsContextMenu As ContextMenuStrip
    Friend WithEvents MnuEdit As ToolStripMenuItem
    Friend WithEvents MnuDel As ToolStripMenuItem
    Friend WithEvents MnuKvitok As ToolStripMenuItem
End Class
