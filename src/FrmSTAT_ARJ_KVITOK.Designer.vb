<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_ARJ_KVITOK
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnMonth_D_REPLY_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_REPLY_BEG As System.Windows.Forms.Button
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STATUS_CHECK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSaveKvitok As System.Windows.Forms.ToolStripMenuItem

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_ARJ_KVITOK))
        Me.btnSaveKvitok = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbContent = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GridDoc = New BCCAS.Data.GridView
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn
        Me.STATUS_CHECK = New BCCAS.Data.GridViewTextBoxColumn
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSaveKvitok = New System.Windows.Forms.ToolStripMenuItem
        Me.LbToolBar = New System.Windows.Forms.Label
        Me.CntMnu364P_KVITOK = New System.Windows.Forms.ContextMenu
        Me.MnuPrint_ = New System.Windows.Forms.MenuItem
        Me.MnuSaveKvitok_ = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MnuColor = New System.Windows.Forms.MenuItem
        Me.MnuShowLeg = New System.Windows.Forms.MenuItem
        Me.MnuColorOff = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.gbKVITOK = New System.Windows.Forms.GroupBox
        Me.TbPath = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.btnMonth_D_REPLY_END = New System.Windows.Forms.Button
        Me.btnMonth_D_REPLY_BEG = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.tbD_REPLY_END = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbD_REPLY_BEG = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GbADDForce = New System.Windows.Forms.GroupBox
        Me.tbNewDirectory = New System.Windows.Forms.TextBox
        Me.rbNoForce = New System.Windows.Forms.RadioButton
        Me.rbDeleteKVIT = New System.Windows.Forms.RadioButton
        Me.rbMoveKVIT = New System.Windows.Forms.RadioButton
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.gbKVITOK.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.GbADDForce.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveKvitok
        '
        Me.btnSaveKvitok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveKvitok.Enabled = False
        Me.btnSaveKvitok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveKvitok.Location = New System.Drawing.Point(8, 516)
        Me.btnSaveKvitok.Name = "btnSaveKvitok"
        Me.btnSaveKvitok.Size = New System.Drawing.Size(240, 22)
        Me.btnSaveKvitok.TabIndex = 56
        Me.btnSaveKvitok.TabStop = False
        Me.btnSaveKvitok.Text = "Осуществить приём уведомлений"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(666, 516)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 22)
        Me.btnClose.TabIndex = 57
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.btnPrint)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 241)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(756, 263)
        Me.GbContent.TabIndex = 31
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список уведомлений о принятии (непринятии) архивных файлов уполномоченного банка ("& _
            "филиала)"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = Global.ELSANOR.My.Resources.Resources.img_FileXML_16x16
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(720, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(26, 22)
        Me.btnPrint.TabIndex = 56
        Me.btnPrint.TabStop = False
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть уведомление")
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToChooseRows = True
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.GridDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.STATUS_CHECK, Me.FileCreationTime})
        Me.GridDoc.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(6, 19)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(708, 217)
        Me.GridDoc.TabIndex = 58
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle1
        Me.FileName.HeaderText = "Имя файла с уведомлением"
        Me.FileName.IsPrimaryKey = True
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 250
        '
        'STATUS_CHECK
        '
        Me.STATUS_CHECK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK.DataPropertyName = "STATUS_CHECK"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK.DefaultCellStyle = DataGridViewCellStyle2
        Me.STATUS_CHECK.HeaderText = "Статус архивного файла"
        Me.STATUS_CHECK.Name = "STATUS_CHECK"
        Me.STATUS_CHECK.ReadOnly = True
        Me.STATUS_CHECK.Width = 120
        '
        'FileCreationTime
        '
        Me.FileCreationTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileCreationTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileCreationTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateDMYHms
        Me.FileCreationTime.DataPropertyName = "FileCreationTime"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "dd.MM.yyyy HH:mm:ss"
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle3
        Me.FileCreationTime.HeaderText = "Дата и время создания файла с уведомлением"
        Me.FileCreationTime.Name = "FileCreationTime"
        Me.FileCreationTime.ReadOnly = True
        Me.FileCreationTime.Width = 120
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrint, Me.MnuSaveKvitok})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(264, 48)
        '
        'MnuPrint
        '
        Me.MnuPrint.Name = "MnuPrint"
        Me.MnuPrint.Size = New System.Drawing.Size(263, 22)
        Me.MnuPrint.Text = "Просмотреть"
        '
        'MnuSaveKvitok
        '
        Me.MnuSaveKvitok.Name = "MnuSaveKvitok"
        Me.MnuSaveKvitok.Size = New System.Drawing.Size(263, 22)
        Me.MnuSaveKvitok.Text = "Осуществить приём уведомлений"
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(6, 239)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(708, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CntMnu364P_KVITOK
        '
        Me.CntMnu364P_KVITOK.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuPrint_, Me.MnuSaveKvitok_, Me.MenuItem4, Me.MnuColor, Me.MnuTunGrid})
        '
        'MnuPrint_
        '
        Me.MnuPrint_.Index = 0
        Me.MnuPrint_.Text = "Просмотреть"
        '
        'MnuSaveKvitok_
        '
        Me.MnuSaveKvitok_.Index = 1
        Me.MnuSaveKvitok_.Text = "Осуществить приём уведомлений"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MnuColor
        '
        Me.MnuColor.Index = 3
        Me.MnuColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLeg, Me.MnuColorOff})
        Me.MnuColor.Text = "Цветовая поддержка"
        '
        'MnuShowLeg
        '
        Me.MnuShowLeg.Index = 0
        Me.MnuShowLeg.Text = "Условные обозначения"
        '
        'MnuColorOff
        '
        Me.MnuColorOff.Index = 1
        Me.MnuColorOff.Text = "Отключить"
        '
        'MnuTunGrid
        '
        Me.MnuTunGrid.Index = 4
        Me.MnuTunGrid.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGrid_User, Me.MnuTunGrid_Default, Me.MenuItem2, Me.MnuTunGrid_Mod})
        Me.MnuTunGrid.Text = "Настройка формы"
        Me.MnuTunGrid.Visible = False
        '
        'MnuTunGrid_User
        '
        Me.MnuTunGrid_User.Checked = True
        Me.MnuTunGrid_User.Index = 0
        Me.MnuTunGrid_User.Text = "Пользовательская"
        '
        'MnuTunGrid_Default
        '
        Me.MnuTunGrid_Default.Index = 1
        Me.MnuTunGrid_Default.Text = "По умолчанию"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MnuTunGrid_Mod
        '
        Me.MnuTunGrid_Mod.Index = 3
        Me.MnuTunGrid_Mod.Text = "Изменить пользовательскую настройку"
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(721, 18)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь к каталогу с уведомлениями о принятии/непринятии архивных файлов")
        '
        'gbKVITOK
        '
        Me.gbKVITOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKVITOK.Controls.Add(Me.BtnFolderBrowser)
        Me.gbKVITOK.Controls.Add(Me.TbPath)
        Me.gbKVITOK.Controls.Add(Me.Label7)
        Me.gbKVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKVITOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKVITOK.Location = New System.Drawing.Point(7, 7)
        Me.gbKVITOK.Name = "gbKVITOK"
        Me.gbKVITOK.Size = New System.Drawing.Size(756, 47)
        Me.gbKVITOK.TabIndex = 38
        Me.gbKVITOK.TabStop = False
        Me.gbKVITOK.Text = "Каталог с уведомлениями о принятии/непринятии архивных файлов"
        '
        'TbPath
        '
        Me.TbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbPath.Location = New System.Drawing.Point(226, 19)
        Me.TbPath.Name = "TbPath"
        Me.TbPath.ReadOnly = True
        Me.TbPath.Size = New System.Drawing.Size(489, 20)
        Me.TbPath.TabIndex = 8
        Me.TbPath.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(211, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_D_REPLY_END)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_D_REPLY_BEG)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.tbD_REPLY_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbD_REPLY_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(7, 64)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(757, 72)
        Me.GbUslOtbora.TabIndex = 0
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора уведомлений"
        '
        'btnMonth_D_REPLY_END
        '
        Me.btnMonth_D_REPLY_END.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_REPLY_END.Location = New System.Drawing.Point(551, 17)
        Me.btnMonth_D_REPLY_END.Name = "btnMonth_D_REPLY_END"
        Me.btnMonth_D_REPLY_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_REPLY_END.TabIndex = 50
        Me.btnMonth_D_REPLY_END.TabStop = False
        '
        'btnMonth_D_REPLY_BEG
        '
        Me.btnMonth_D_REPLY_BEG.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_REPLY_BEG.Location = New System.Drawing.Point(366, 17)
        Me.btnMonth_D_REPLY_BEG.Name = "btnMonth_D_REPLY_BEG"
        Me.btnMonth_D_REPLY_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_REPLY_BEG.TabIndex = 49
        Me.btnMonth_D_REPLY_BEG.TabStop = False
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(568, 46)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(179, 21)
        Me.btnSelect.TabIndex = 21
        Me.btnSelect.TabStop = False
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(390, 46)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(173, 21)
        Me.btnClear.TabIndex = 20
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbD_REPLY_END
        '
        Me.tbD_REPLY_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_END.Location = New System.Drawing.Point(429, 18)
        Me.tbD_REPLY_END.MaxLength = 10
        Me.tbD_REPLY_END.Name = "tbD_REPLY_END"
        Me.tbD_REPLY_END.Size = New System.Drawing.Size(116, 20)
        Me.tbD_REPLY_END.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(398, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbD_REPLY_BEG
        '
        Me.tbD_REPLY_BEG.AcceptsReturn = True
        Me.tbD_REPLY_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_BEG.Location = New System.Drawing.Point(244, 18)
        Me.tbD_REPLY_BEG.MaxLength = 10
        Me.tbD_REPLY_BEG.Name = "tbD_REPLY_BEG"
        Me.tbD_REPLY_BEG.Size = New System.Drawing.Size(116, 20)
        Me.tbD_REPLY_BEG.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(223, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 18)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 18)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата создания уведомления"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbADDForce
        '
        Me.GbADDForce.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbADDForce.Controls.Add(Me.tbNewDirectory)
        Me.GbADDForce.Controls.Add(Me.rbNoForce)
        Me.GbADDForce.Controls.Add(Me.rbDeleteKVIT)
        Me.GbADDForce.Controls.Add(Me.rbMoveKVIT)
        Me.GbADDForce.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbADDForce.Location = New System.Drawing.Point(8, 142)
        Me.GbADDForce.Name = "GbADDForce"
        Me.GbADDForce.Size = New System.Drawing.Size(756, 93)
        Me.GbADDForce.TabIndex = 3
        Me.GbADDForce.TabStop = False
        Me.GbADDForce.Text = "Дополнительные действия при приёме уведомлений"
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(360, 19)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(386, 20)
        Me.tbNewDirectory.TabIndex = 7
        Me.tbNewDirectory.TabStop = False
        '
        'rbNoForce
        '
        Me.rbNoForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbNoForce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbNoForce.Location = New System.Drawing.Point(10, 67)
        Me.rbNoForce.Name = "rbNoForce"
        Me.rbNoForce.Size = New System.Drawing.Size(720, 20)
        Me.rbNoForce.TabIndex = 6
        Me.rbNoForce.Text = "   Не переносить и не удалять успешно принятые уведомления"
        '
        'rbDeleteKVIT
        '
        Me.rbDeleteKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbDeleteKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDeleteKVIT.Location = New System.Drawing.Point(10, 43)
        Me.rbDeleteKVIT.Name = "rbDeleteKVIT"
        Me.rbDeleteKVIT.Size = New System.Drawing.Size(720, 20)
        Me.rbDeleteKVIT.TabIndex = 5
        Me.rbDeleteKVIT.Text = "   Удалить успешно принятые уведомления"
        '
        'rbMoveKVIT
        '
        Me.rbMoveKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbMoveKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMoveKVIT.Location = New System.Drawing.Point(10, 19)
        Me.rbMoveKVIT.Name = "rbMoveKVIT"
        Me.rbMoveKVIT.Size = New System.Drawing.Size(368, 20)
        Me.rbMoveKVIT.TabIndex = 4
        Me.rbMoveKVIT.Text = "   Перенести успешно принятые уведомления в новый каталог"
        '
        'FrmSTAT_ARJ_KVITOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(766, 541)
        Me.Controls.Add(Me.GbADDForce)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.gbKVITOK)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveKvitok)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmSTAT_ARJ_KVITOK"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Приём уведомлений о принятии (непринятии) архивных файлов уполномоченного банка "
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.gbKVITOK.ResumeLayout(False)
        Me.gbKVITOK.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbADDForce.ResumeLayout(False)
        Me.GbADDForce.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TbPath As System.Windows.Forms.TextBox
    Friend WithEvents gbKVITOK As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSaveKvitok As System.Windows.Forms.Button
    Friend WithEvents tbD_REPLY_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_REPLY_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents CntMnu364P_KVITOK As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLeg As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_User As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Default As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Mod As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSaveKvitok_ As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPrint_ As System.Windows.Forms.MenuItem
    Friend WithEvents rbMoveKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoForce As System.Windows.Forms.RadioButton
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents GbADDForce As System.Windows.Forms.GroupBox
End Class
