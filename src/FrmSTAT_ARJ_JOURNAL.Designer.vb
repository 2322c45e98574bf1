<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_ARJ_JOURNAL
    Inherits System.Windows.Forms.Form

    'Форма (Form) переопределяет метод Dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_ARJ_JOURNAL))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbListFiles = New System.Windows.Forms.GroupBox()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuKVITOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSecondSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMonth_DATE_O = New System.Windows.Forms.Button()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbSTATUS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button()
        Me.btnSecondSend = New System.Windows.Forms.Button()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DATE_F_END = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_F_BEG = New System.Windows.Forms.Button()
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
        Me.cmbSTATUS_USL = New System.Windows.Forms.ComboBox()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUM_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_O = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJFILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_KVITOK_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TEL_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_KVITOK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GbListFiles.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(677, 521)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "Закрыть"
        '
        'GbListFiles
        '
        Me.GbListFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListFiles.Controls.Add(Me.GridDoc)
        Me.GbListFiles.Controls.Add(Me.btnMonth_DATE_O)
        Me.GbListFiles.Controls.Add(Me.tbDATE_O)
        Me.GbListFiles.Controls.Add(Me.Label3)
        Me.GbListFiles.Controls.Add(Me.btnSave)
        Me.GbListFiles.Controls.Add(Me.Label11)
        Me.GbListFiles.Controls.Add(Me.cmbSTATUS)
        Me.GbListFiles.Controls.Add(Me.Label1)
        Me.GbListFiles.Controls.Add(Me.LbCount)
        Me.GbListFiles.Controls.Add(Me.tbPRIM)
        Me.GbListFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListFiles.Location = New System.Drawing.Point(8, 134)
        Me.GbListFiles.Name = "GbListFiles"
        Me.GbListFiles.Size = New System.Drawing.Size(762, 378)
        Me.GbListFiles.TabIndex = 10
        Me.GbListFiles.TabStop = False
        Me.GbListFiles.Text = "Список архивных файлов"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.FILE_ID, Me.NUM_F, Me.DATE_F, Me.DATE_O, Me.ARJFILENAME, Me.PR_KVITOK_NAME, Me.OPER, Me.TEL_OPER, Me.PRIM, Me.DKOR, Me.UID_NAME, Me.PR_KVITOK})
        Me.GridDoc.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(7, 90)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(743, 261)
        Me.GridDoc.TabIndex = 51
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuKVITOK, Me.MnuDel, Me.MnuSecondSend})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(323, 70)
        '
        'MnuKVITOK
        '
        Me.MnuKVITOK.Name = "MnuKVITOK"
        Me.MnuKVITOK.Size = New System.Drawing.Size(322, 22)
        Me.MnuKVITOK.Text = "Приём уведомлений"
        '
        'MnuDel
        '
        Me.MnuDel.Name = "MnuDel"
        Me.MnuDel.Size = New System.Drawing.Size(322, 22)
        Me.MnuDel.Text = "Удалить архивный файл"
        '
        'MnuSecondSend
        '
        Me.MnuSecondSend.Name = "MnuSecondSend"
        Me.MnuSecondSend.Size = New System.Drawing.Size(322, 22)
        Me.MnuSecondSend.Text = "Повторное формирование архивного файла"
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(429, 39)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_O.TabIndex = 49
        Me.btnMonth_DATE_O.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(292, 40)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(131, 20)
        Me.tbDATE_O.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(280, 20)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Дата отправки файла в ФТС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(658, 15)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(92, 23)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Установить "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(273, 20)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Примечание по архивному файлу"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSTATUS
        '
        Me.cmbSTATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSTATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSTATUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSTATUS.Location = New System.Drawing.Point(292, 16)
        Me.cmbSTATUS.Name = "cmbSTATUS"
        Me.cmbSTATUS.Size = New System.Drawing.Size(358, 21)
        Me.cmbSTATUS.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(280, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Статус архивного файла"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 354)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(743, 15)
        Me.LbCount.TabIndex = 29
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(292, 64)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbPRIM.Size = New System.Drawing.Size(458, 20)
        Me.tbPRIM.TabIndex = 13
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(200, 521)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(184, 23)
        Me.btnDel.TabIndex = 26
        Me.btnDel.Text = "Удалить архивный файл"
        Me.ToolTip_Comm.SetToolTip(Me.btnDel, "Удалить текущий архивный файл")
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnKVITOK
        '
        Me.btnKVITOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKVITOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKVITOK.Location = New System.Drawing.Point(8, 521)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(184, 23)
        Me.btnKVITOK.TabIndex = 27
        Me.btnKVITOK.Text = "Приём уведомлений"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём квитанций")
        '
        'btnSecondSend
        '
        Me.btnSecondSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSecondSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSecondSend.Location = New System.Drawing.Point(390, 521)
        Me.btnSecondSend.Name = "btnSecondSend"
        Me.btnSecondSend.Size = New System.Drawing.Size(264, 23)
        Me.btnSecondSend.TabIndex = 29
        Me.btnSecondSend.Text = "Повторное формирование архивного файла"
        Me.ToolTip_Comm.SetToolTip(Me.btnSecondSend, "Повторное формирование текущего архивного файла")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_END)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_BEG)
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
        Me.GbUslOtbora.Controls.Add(Me.cmbSTATUS_USL)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 5)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(761, 123)
        Me.GbUslOtbora.TabIndex = 0
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора архивных файлов"
        '
        'btnMonth_DATE_F_END
        '
        Me.btnMonth_DATE_F_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DATE_F_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_END.Location = New System.Drawing.Point(624, 42)
        Me.btnMonth_DATE_F_END.Name = "btnMonth_DATE_F_END"
        Me.btnMonth_DATE_F_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_END.TabIndex = 50
        Me.btnMonth_DATE_F_END.TabStop = False
        '
        'btnMonth_DATE_F_BEG
        '
        Me.btnMonth_DATE_F_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DATE_F_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_BEG.Location = New System.Drawing.Point(429, 42)
        Me.btnMonth_DATE_F_BEG.Name = "btnMonth_DATE_F_BEG"
        Me.btnMonth_DATE_F_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_BEG.TabIndex = 49
        Me.btnMonth_DATE_F_BEG.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(281, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Статус архивного файла"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(582, 95)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(169, 23)
        Me.btnSelect.TabIndex = 9
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(402, 95)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbNUM_F_END
        '
        Me.tbNUM_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_END.Location = New System.Drawing.Point(499, 18)
        Me.tbNUM_F_END.MaxLength = 3
        Me.tbNUM_F_END.Name = "tbNUM_F_END"
        Me.tbNUM_F_END.Size = New System.Drawing.Size(147, 20)
        Me.tbNUM_F_END.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(466, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "по"
        '
        'tbNUM_F_BEG
        '
        Me.tbNUM_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_BEG.Location = New System.Drawing.Point(306, 18)
        Me.tbNUM_F_BEG.MaxLength = 3
        Me.tbNUM_F_BEG.Name = "tbNUM_F_BEG"
        Me.tbNUM_F_BEG.Size = New System.Drawing.Size(146, 20)
        Me.tbNUM_F_BEG.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(289, 21)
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
        Me.Label14.Location = New System.Drawing.Point(7, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(281, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Порядковый номер архивного файла за день"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_F_END
        '
        Me.tbDATE_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_END.Location = New System.Drawing.Point(499, 43)
        Me.tbDATE_F_END.MaxLength = 10
        Me.tbDATE_F_END.Name = "tbDATE_F_END"
        Me.tbDATE_F_END.Size = New System.Drawing.Size(118, 20)
        Me.tbDATE_F_END.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(466, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbDATE_F_BEG
        '
        Me.tbDATE_F_BEG.AcceptsReturn = True
        Me.tbDATE_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_BEG.Location = New System.Drawing.Point(306, 43)
        Me.tbDATE_F_BEG.MaxLength = 10
        Me.tbDATE_F_BEG.Name = "tbDATE_F_BEG"
        Me.tbDATE_F_BEG.Size = New System.Drawing.Size(117, 20)
        Me.tbDATE_F_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(289, 46)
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
        Me.Label8.Location = New System.Drawing.Point(7, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(281, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования файла"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSTATUS_USL
        '
        Me.cmbSTATUS_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSTATUS_USL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSTATUS_USL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSTATUS_USL.Location = New System.Drawing.Point(306, 68)
        Me.cmbSTATUS_USL.Name = "cmbSTATUS_USL"
        Me.cmbSTATUS_USL.Size = New System.Drawing.Size(444, 21)
        Me.cmbSTATUS_USL.TabIndex = 5
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        Me.BANK_ID.Width = 85
        '
        'FILE_ID
        '
        Me.FILE_ID.AllowUserToSee = False
        Me.FILE_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_ID.DataPropertyName = "FILE_ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.FILE_ID.HeaderText = "FILE_ID"
        Me.FILE_ID.IsPrimaryKey = True
        Me.FILE_ID.Name = "FILE_ID"
        Me.FILE_ID.ReadOnly = True
        Me.FILE_ID.Visible = False
        Me.FILE_ID.Width = 75
        '
        'NUM_F
        '
        Me.NUM_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUM_F.DataPropertyName = "NUM_F"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUM_F.DefaultCellStyle = DataGridViewCellStyle14
        Me.NUM_F.HeaderText = "Номер файла за день"
        Me.NUM_F.Name = "NUM_F"
        Me.NUM_F.ReadOnly = True
        Me.NUM_F.Width = 80
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.DATE_O.DefaultCellStyle = DataGridViewCellStyle16
        Me.DATE_O.HeaderText = "Дата отправки файла в ФТС"
        Me.DATE_O.Name = "DATE_O"
        Me.DATE_O.ReadOnly = True
        '
        'ARJFILENAME
        '
        Me.ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJFILENAME.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle17
        Me.ARJFILENAME.HeaderText = "Имя архивного файла"
        Me.ARJFILENAME.Name = "ARJFILENAME"
        Me.ARJFILENAME.ReadOnly = True
        Me.ARJFILENAME.Width = 200
        '
        'PR_KVITOK_NAME
        '
        Me.PR_KVITOK_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_KVITOK_NAME.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.DefaultCellStyle = DataGridViewCellStyle18
        Me.PR_KVITOK_NAME.HeaderText = "Статус архивного файла"
        Me.PR_KVITOK_NAME.Name = "PR_KVITOK_NAME"
        Me.PR_KVITOK_NAME.ReadOnly = True
        Me.PR_KVITOK_NAME.Width = 80
        '
        'OPER
        '
        Me.OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPER.DataPropertyName = "OPER"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPER.DefaultCellStyle = DataGridViewCellStyle19
        Me.OPER.HeaderText = "Оператор"
        Me.OPER.Name = "OPER"
        Me.OPER.ReadOnly = True
        Me.OPER.Width = 110
        '
        'TEL_OPER
        '
        Me.TEL_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TEL_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TEL_OPER.DataPropertyName = "TEL_OPER"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TEL_OPER.DefaultCellStyle = DataGridViewCellStyle20
        Me.TEL_OPER.HeaderText = "Телефон оператора"
        Me.TEL_OPER.Name = "TEL_OPER"
        Me.TEL_OPER.ReadOnly = True
        Me.TEL_OPER.Width = 110
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle21
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "dd.MM.yyyy"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle22
        Me.DKOR.HeaderText = "Дата корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Width = 110
        '
        'UID_NAME
        '
        Me.UID_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID_NAME.DataPropertyName = "UID_NAME"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID_NAME.DefaultCellStyle = DataGridViewCellStyle23
        Me.UID_NAME.HeaderText = "Пользователь, выполнявший корректировку"
        Me.UID_NAME.Name = "UID_NAME"
        Me.UID_NAME.ReadOnly = True
        Me.UID_NAME.Width = 110
        '
        'PR_KVITOK
        '
        Me.PR_KVITOK.AllowUserToSee = False
        Me.PR_KVITOK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_KVITOK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_KVITOK.DataPropertyName = "PR_KVITOK"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_KVITOK.DefaultCellStyle = DataGridViewCellStyle24
        Me.PR_KVITOK.HeaderText = "PR_KVITOK"
        Me.PR_KVITOK.Name = "PR_KVITOK"
        Me.PR_KVITOK.ReadOnly = True
        Me.PR_KVITOK.Visible = False
        '
        'FrmSTAT_ARJ_JOURNAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(779, 548)
        Me.Controls.Add(Me.GbListFiles)
        Me.Controls.Add(Me.btnSecondSend)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmSTAT_ARJ_JOURNAL"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Журнал регистрации архивных файлов уполномоченного банка "
        Me.GbListFiles.ResumeLayout(False)
        Me.GbListFiles.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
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
    Friend WithEvents tbNUM_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents GbListFiles As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSTATUS As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmbSTATUS_USL As System.Windows.Forms.ComboBox
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSecondSend As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_O As System.Windows.Forms.Button
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuKVITOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSecondSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUM_F As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_F As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_O As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ARJFILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_KVITOK_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TEL_OPER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UID_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_KVITOK As BCCAS.Data.GridViewTextBoxColumn
End Class
