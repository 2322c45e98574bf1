<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm788P_ES_KVIT
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm788P_ES_KVIT))
        Me.btnSaveKvitok = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.btnUnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.CntMnu788P_KVIT = New System.Windows.Forms.ContextMenu()
        Me.MnuPrint = New System.Windows.Forms.MenuItem()
        Me.MnuSaveKvitok = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MnuColor = New System.Windows.Forms.MenuItem()
        Me.MnuShowLeg = New System.Windows.Forms.MenuItem()
        Me.MnuColorOff = New System.Windows.Forms.MenuItem()
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem()
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem()
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbKVITOK = New System.Windows.Forms.GroupBox()
        Me.TbPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.tbD_ES_END = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbD_ES_BEG = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tbD_REPLY_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_REPLY_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GbADDForce = New System.Windows.Forms.GroupBox()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.rbNoForce = New System.Windows.Forms.RadioButton()
        Me.rbDeleteKVIT = New System.Windows.Forms.RadioButton()
        Me.rbMoveKVIT = New System.Windows.Forms.RadioButton()
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnSaveKvitok.Location = New System.Drawing.Point(6, 529)
        Me.btnSaveKvitok.Name = "btnSaveKvitok"
        Me.btnSaveKvitok.Size = New System.Drawing.Size(317, 22)
        Me.btnSaveKvitok.TabIndex = 56
        Me.btnSaveKvitok.Text = "Осуществить приём квитанций"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(668, 529)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 22)
        Me.btnClose.TabIndex = 57
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.btnPrint)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Controls.Add(Me.btnUnSelectAll)
        Me.GbContent.Controls.Add(Me.btnSelectAll)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(7, 280)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(756, 237)
        Me.GbContent.TabIndex = 31
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список квитанций о принятии (непринятии) ЭС"
        '
        'btnPrint
        '
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = CType(My.Resources.Resources.img_FileXML_16x16, System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(8, 87)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(104, 23)
        Me.btnPrint.TabIndex = 56
        Me.btnPrint.Text = "Просмотреть"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть файл")
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(186, 213)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(560, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Enabled = False
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(8, 49)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(104, 23)
        Me.btnUnSelectAll.TabIndex = 55
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Enabled = False
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 20)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(104, 23)
        Me.btnSelectAll.TabIndex = 54
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(120, 213)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridDoc
        '
        Me.GridDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackColor = System.Drawing.Color.White
        Me.GridDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.ContextMenu = Me.CntMnu788P_KVIT
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(120, 21)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(626, 192)
        Me.GridDoc.TabIndex = 34
        Me.GridDoc.TabStop = False
        '
        'CntMnu788P_KVIT
        '
        Me.CntMnu788P_KVIT.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuPrint, Me.MnuSaveKvitok, Me.MenuItem4, Me.MnuColor, Me.MnuTunGrid})
        '
        'MnuPrint
        '
        Me.MnuPrint.Index = 0
        Me.MnuPrint.Text = "Просмотреть"
        '
        'MnuSaveKvitok
        '
        Me.MnuSaveKvitok.Index = 1
        Me.MnuSaveKvitok.Text = "Осуществить приём квитанций"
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
        Me.BtnFolderBrowser.Image = CType(My.Resources.Resources.img_Folder_16x16, System.Drawing.Image)
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(716, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь к каталогу с квитанциями о принятии/непринятии ЭС")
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
        Me.gbKVITOK.Text = "Каталог для квитанций о принятии (непринятии) ЭС"
        '
        'TbPath
        '
        Me.TbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbPath.Location = New System.Drawing.Point(127, 16)
        Me.TbPath.Name = "TbPath"
        Me.TbPath.ReadOnly = True
        Me.TbPath.Size = New System.Drawing.Size(583, 20)
        Me.TbPath.TabIndex = 8
        Me.TbPath.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.tbD_ES_END)
        Me.GbUslOtbora.Controls.Add(Me.Label5)
        Me.GbUslOtbora.Controls.Add(Me.tbD_ES_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label4)
        Me.GbUslOtbora.Controls.Add(Me.Label3)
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
        Me.GbUslOtbora.Size = New System.Drawing.Size(756, 91)
        Me.GbUslOtbora.TabIndex = 15
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора квитанций о принятии (непринятии) ЭС"
        '
        'tbD_ES_END
        '
        Me.tbD_ES_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_ES_END.Location = New System.Drawing.Point(411, 16)
        Me.tbD_ES_END.MaxLength = 10
        Me.tbD_ES_END.Name = "tbD_ES_END"
        Me.tbD_ES_END.Size = New System.Drawing.Size(90, 20)
        Me.tbD_ES_END.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(377, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "по"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ES_BEG
        '
        Me.tbD_ES_BEG.AcceptsReturn = True
        Me.tbD_ES_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_ES_BEG.Location = New System.Drawing.Point(271, 16)
        Me.tbD_ES_BEG.MaxLength = 10
        Me.tbD_ES_BEG.Name = "tbD_ES_BEG"
        Me.tbD_ES_BEG.Size = New System.Drawing.Size(90, 20)
        Me.tbD_ES_BEG.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(251, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 19)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "с"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 20)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Дата формирования ЭС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(569, 65)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(173, 21)
        Me.btnSelect.TabIndex = 21
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(391, 65)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(173, 21)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbD_REPLY_END
        '
        Me.tbD_REPLY_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_END.Location = New System.Drawing.Point(411, 42)
        Me.tbD_REPLY_END.MaxLength = 10
        Me.tbD_REPLY_END.Name = "tbD_REPLY_END"
        Me.tbD_REPLY_END.Size = New System.Drawing.Size(90, 20)
        Me.tbD_REPLY_END.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(377, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REPLY_BEG
        '
        Me.tbD_REPLY_BEG.AcceptsReturn = True
        Me.tbD_REPLY_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_BEG.Location = New System.Drawing.Point(271, 42)
        Me.tbD_REPLY_BEG.MaxLength = 10
        Me.tbD_REPLY_BEG.Name = "tbD_REPLY_BEG"
        Me.tbD_REPLY_BEG.Size = New System.Drawing.Size(90, 20)
        Me.tbD_REPLY_BEG.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(251, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 18)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(234, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования квитанции"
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
        Me.GbADDForce.Location = New System.Drawing.Point(7, 160)
        Me.GbADDForce.Name = "GbADDForce"
        Me.GbADDForce.Size = New System.Drawing.Size(756, 114)
        Me.GbADDForce.TabIndex = 58
        Me.GbADDForce.TabStop = False
        Me.GbADDForce.Text = "Дополнительные действия при приёме квитанций о принятии (непринятии) ЭС"
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(392, 21)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(350, 20)
        Me.tbNewDirectory.TabIndex = 26
        Me.tbNewDirectory.TabStop = False
        '
        'rbNoForce
        '
        Me.rbNoForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbNoForce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbNoForce.Location = New System.Drawing.Point(16, 69)
        Me.rbNoForce.Name = "rbNoForce"
        Me.rbNoForce.Size = New System.Drawing.Size(720, 20)
        Me.rbNoForce.TabIndex = 25
        Me.rbNoForce.Text = "   Не переносить и не удалять успешно принятые файлы"
        '
        'rbDeleteKVIT
        '
        Me.rbDeleteKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbDeleteKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDeleteKVIT.Location = New System.Drawing.Point(16, 45)
        Me.rbDeleteKVIT.Name = "rbDeleteKVIT"
        Me.rbDeleteKVIT.Size = New System.Drawing.Size(720, 20)
        Me.rbDeleteKVIT.TabIndex = 24
        Me.rbDeleteKVIT.Text = "   Удалить успешно принятые файлы"
        '
        'rbMoveKVIT
        '
        Me.rbMoveKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbMoveKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMoveKVIT.Location = New System.Drawing.Point(16, 21)
        Me.rbMoveKVIT.Name = "rbMoveKVIT"
        Me.rbMoveKVIT.Size = New System.Drawing.Size(368, 20)
        Me.rbMoveKVIT.TabIndex = 23
        Me.rbMoveKVIT.Text = "   Перенести успешно принятые файлы в новый каталог"
        '
        'Frm788P_ES_KVIT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(766, 554)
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
        Me.Name = "Frm788P_ES_KVIT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Приём квитанций о принятии (непринятии) ЭС"
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKVITOK.ResumeLayout(False)
        Me.gbKVITOK.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbADDForce.ResumeLayout(False)
        Me.GbADDForce.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSaveKvitok As System.Windows.Forms.Button
    Friend WithEvents tbD_ES_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_ES_BEG As System.Windows.Forms.TextBox
    Friend WithEvents tbD_REPLY_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_REPLY_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents CntMnu788P_KVIT As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLeg As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_User As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Default As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Mod As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSaveKvitok As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents rbMoveKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoForce As System.Windows.Forms.RadioButton
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents GbADDForce As System.Windows.Forms.GroupBox
End Class
