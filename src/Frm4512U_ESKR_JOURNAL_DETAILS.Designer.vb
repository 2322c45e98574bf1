Partial Class Frm4512U_ESKR_JOURNAL_DETAILS
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4512U_ESKR_JOURNAL_DETAILS))
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbListEM = New System.Windows.Forms.GroupBox
        Me.LbNAMER = New System.Windows.Forms.Label
        Me.LbCount = New System.Windows.Forms.Label
        Me.GridDoc = New System.Windows.Forms.DataGrid
        Me.CntMnu4512U_JOURNALD = New System.Windows.Forms.ContextMenu
        Me.MnuSaveStatusOK = New System.Windows.Forms.MenuItem
        Me.MnuSaveStatusERROR = New System.Windows.Forms.MenuItem
        Me.MnuSaveStatusNULL = New System.Windows.Forms.MenuItem
        Me.MnuKVITOK = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MnuFiltr = New System.Windows.Forms.MenuItem
        Me.MnuFiltrAllEM = New System.Windows.Forms.MenuItem
        Me.MnuFiltrEM_StatusOK = New System.Windows.Forms.MenuItem
        Me.MnuFiltrEM_StatusERROR = New System.Windows.Forms.MenuItem
        Me.MnuFiltrEM_StatusNULL = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MnuColor = New System.Windows.Forms.MenuItem
        Me.MnuShowLeg = New System.Windows.Forms.MenuItem
        Me.MnuColorOff = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem
        Me.TabFilter = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.TabCurEM = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbStatus_Check = New System.Windows.Forms.ComboBox
        Me.tbPrim = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.btnShowReply = New System.Windows.Forms.Button
        Me.btnDelReplyInDB = New System.Windows.Forms.Button
        Me.LblImageInDB = New System.Windows.Forms.Label
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.tbReplyFile = New System.Windows.Forms.TextBox
        Me.btnShowReplyInDB = New System.Windows.Forms.Button
        Me.tbD_REPLY = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPoisk = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnFindUp = New System.Windows.Forms.Button
        Me.btnFindDown = New System.Windows.Forms.Button
        Me.tbFindText = New System.Windows.Forms.TextBox
        Me.btnSaveStatusERROR = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button
        Me.GbFile = New System.Windows.Forms.GroupBox
        Me.tbDATE_F = New System.Windows.Forms.TextBox
        Me.tbNUM_F = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbFileName = New System.Windows.Forms.TextBox
        Me.tbFilePath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSaveStatusOK = New System.Windows.Forms.Button
        Me.btnSaveStatusNULL = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GbListEM.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFilter.SuspendLayout()
        Me.TabCurEM.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.TabPoisk.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        Me.GbListEM.Controls.Add(Me.LbNAMER)
        Me.GbListEM.Controls.Add(Me.LbCount)
        Me.GbListEM.Controls.Add(Me.GridDoc)
        Me.GbListEM.Controls.Add(Me.TabFilter)
        Me.GbListEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListEM.Location = New System.Drawing.Point(8, 96)
        Me.GbListEM.Name = "GbListEM"
        Me.GbListEM.Size = New System.Drawing.Size(690, 348)
        Me.GbListEM.TabIndex = 9
        Me.GbListEM.TabStop = False
        Me.GbListEM.Text = "Список ЭСКР, включённых в архивный файл"
        '
        'LbNAMER
        '
        Me.LbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNAMER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNAMER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNAMER.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNAMER.Location = New System.Drawing.Point(78, 324)
        Me.LbNAMER.Name = "LbNAMER"
        Me.LbNAMER.Size = New System.Drawing.Size(602, 15)
        Me.LbNAMER.TabIndex = 31
        Me.LbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 324)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(70, 15)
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
        Me.GridDoc.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.GridDoc.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.Firebrick
        Me.GridDoc.CaptionText = "Фильтр включён"
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.ContextMenu = Me.CntMnu4512U_JOURNALD
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(8, 203)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(672, 119)
        Me.GridDoc.TabIndex = 17
        Me.GridDoc.TabStop = False
        '
        'CntMnu4512U_JOURNALD
        '
        Me.CntMnu4512U_JOURNALD.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuSaveStatusOK, Me.MnuSaveStatusERROR, Me.MnuSaveStatusNULL, Me.MnuKVITOK, Me.MenuItem5, Me.MnuFiltr, Me.MenuItem13, Me.MnuColor, Me.MnuTunGrid})
        '
        'MnuSaveStatusOK
        '
        Me.MnuSaveStatusOK.Index = 0
        Me.MnuSaveStatusOK.Text = "Установить всем ЭСКР статус ""Получена квитанция о принятии"""
        '
        'MnuSaveStatusERROR
        '
        Me.MnuSaveStatusERROR.Index = 1
        Me.MnuSaveStatusERROR.Text = "Установить всем ЭСКР статус ""Получена квитанция о непринятии"""
        '
        'MnuSaveStatusNULL
        '
        Me.MnuSaveStatusNULL.Index = 2
        Me.MnuSaveStatusNULL.Text = "Установить всем ЭСКР статус ""Отправлено (ожидает квитанции о принятии/непринятии" & _
            ")"""
        '
        'MnuKVITOK
        '
        Me.MnuKVITOK.Index = 3
        Me.MnuKVITOK.Text = "Приём квитанций"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'MnuFiltr
        '
        Me.MnuFiltr.Index = 5
        Me.MnuFiltr.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuFiltrAllEM, Me.MnuFiltrEM_StatusOK, Me.MnuFiltrEM_StatusERROR, Me.MnuFiltrEM_StatusNULL})
        Me.MnuFiltr.Text = "Фильтр"
        '
        'MnuFiltrAllEM
        '
        Me.MnuFiltrAllEM.Index = 0
        Me.MnuFiltrAllEM.Text = "Все ЭСКР"
        '
        'MnuFiltrEM_StatusOK
        '
        Me.MnuFiltrEM_StatusOK.Index = 1
        Me.MnuFiltrEM_StatusOK.Text = "Получена квитанция о принятии ЭСКР"
        '
        'MnuFiltrEM_StatusERROR
        '
        Me.MnuFiltrEM_StatusERROR.Index = 2
        Me.MnuFiltrEM_StatusERROR.Text = "Получена квитанция о непринятии ЭСКР"
        '
        'MnuFiltrEM_StatusNULL
        '
        Me.MnuFiltrEM_StatusNULL.Index = 3
        Me.MnuFiltrEM_StatusNULL.Text = "ЭСКР отправлено (ожидает квитанции о принятии/непринятии)"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "-"
        '
        'MnuColor
        '
        Me.MnuColor.Index = 7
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
        Me.MnuTunGrid.Index = 8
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
        'TabFilter
        '
        Me.TabFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFilter.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabFilter.Controls.Add(Me.TabNotVisible)
        Me.TabFilter.Controls.Add(Me.TabCurEM)
        Me.TabFilter.Controls.Add(Me.TabPoisk)
        Me.TabFilter.HotTrack = True
        Me.TabFilter.Location = New System.Drawing.Point(8, 16)
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.SelectedIndex = 0
        Me.TabFilter.Size = New System.Drawing.Size(672, 187)
        Me.TabFilter.TabIndex = 9
        '
        'TabNotVisible
        '
        Me.TabNotVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 25)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(664, 158)
        Me.TabNotVisible.TabIndex = 2
        '
        'TabCurEM
        '
        Me.TabCurEM.Controls.Add(Me.Label10)
        Me.TabCurEM.Controls.Add(Me.cmbStatus_Check)
        Me.TabCurEM.Controls.Add(Me.tbPrim)
        Me.TabCurEM.Controls.Add(Me.Label11)
        Me.TabCurEM.Controls.Add(Me.GbUslOtbora)
        Me.TabCurEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabCurEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabCurEM.Location = New System.Drawing.Point(4, 25)
        Me.TabCurEM.Name = "TabCurEM"
        Me.TabCurEM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabCurEM.Size = New System.Drawing.Size(664, 158)
        Me.TabCurEM.TabIndex = 0
        Me.TabCurEM.Text = "Текущее ЭСКР"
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
        Me.Label10.Size = New System.Drawing.Size(204, 20)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Статус ЭСКР"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus_Check
        '
        Me.cmbStatus_Check.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus_Check.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus_Check.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbStatus_Check.Location = New System.Drawing.Point(220, 5)
        Me.cmbStatus_Check.Name = "cmbStatus_Check"
        Me.cmbStatus_Check.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbStatus_Check.Size = New System.Drawing.Size(434, 21)
        Me.cmbStatus_Check.TabIndex = 10
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPrim.Location = New System.Drawing.Point(220, 30)
        Me.tbPrim.MaxLength = 500
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbPrim.Size = New System.Drawing.Size(434, 20)
        Me.tbPrim.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(10, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(204, 20)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Примечание по ЭСКР"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.GbUslOtbora.Location = New System.Drawing.Point(0, 57)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(664, 96)
        Me.GbUslOtbora.TabIndex = 12
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Квитанция о принятии/непринятии электронного сообщения ( ЭСКР )"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReply.Location = New System.Drawing.Point(628, 14)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReply.TabIndex = 13
        Me.btnShowReply.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReply, "Посмотреть выбранную квитанцию")
        '
        'btnDelReplyInDB
        '
        Me.btnDelReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelReplyInDB.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelReplyInDB.Location = New System.Drawing.Point(628, 67)
        Me.btnDelReplyInDB.Name = "btnDelReplyInDB"
        Me.btnDelReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnDelReplyInDB.TabIndex = 16
        Me.btnDelReplyInDB.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnDelReplyInDB, "Удалить файл квитанции из базы данных  ")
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
        Me.LblImageInDB.Size = New System.Drawing.Size(584, 20)
        Me.LblImageInDB.TabIndex = 5
        Me.LblImageInDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(598, 14)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 12
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать файл квитанции")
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
        Me.tbReplyFile.Size = New System.Drawing.Size(372, 20)
        Me.tbReplyFile.TabIndex = 13
        Me.tbReplyFile.TabStop = False
        '
        'btnShowReplyInDB
        '
        Me.btnShowReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReplyInDB.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReplyInDB.Location = New System.Drawing.Point(598, 67)
        Me.btnShowReplyInDB.Name = "btnShowReplyInDB"
        Me.btnShowReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReplyInDB.TabIndex = 15
        Me.btnShowReplyInDB.TabStop = False
        Me.btnShowReplyInDB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReplyInDB, "Посмотреть файл квитанции, хранящийся в базе данных")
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
        Me.Label8.Text = "Дата формирования квитанции"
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
        Me.Label7.Text = "Файл квитанции"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPoisk
        '
        Me.TabPoisk.Controls.Add(Me.Label12)
        Me.TabPoisk.Controls.Add(Me.btnFindUp)
        Me.TabPoisk.Controls.Add(Me.btnFindDown)
        Me.TabPoisk.Controls.Add(Me.tbFindText)
        Me.TabPoisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPoisk.Location = New System.Drawing.Point(4, 25)
        Me.TabPoisk.Name = "TabPoisk"
        Me.TabPoisk.Size = New System.Drawing.Size(664, 158)
        Me.TabPoisk.TabIndex = 1
        Me.TabPoisk.Text = "Поиск УК"
        Me.TabPoisk.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 20)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Номер УК"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindUp
        '
        Me.btnFindUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindUp.Image = CType(resources.GetObject("btnFindUp.Image"), System.Drawing.Image)
        Me.btnFindUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindUp.Location = New System.Drawing.Point(535, 29)
        Me.btnFindUp.Name = "btnFindUp"
        Me.btnFindUp.Size = New System.Drawing.Size(120, 22)
        Me.btnFindUp.TabIndex = 16
        Me.btnFindUp.Text = "Найти выше"
        '
        'btnFindDown
        '
        Me.btnFindDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindDown.Image = CType(resources.GetObject("btnFindDown.Image"), System.Drawing.Image)
        Me.btnFindDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDown.Location = New System.Drawing.Point(535, 5)
        Me.btnFindDown.Name = "btnFindDown"
        Me.btnFindDown.Size = New System.Drawing.Size(120, 22)
        Me.btnFindDown.TabIndex = 15
        Me.btnFindDown.Text = "Найти ниже"
        '
        'tbFindText
        '
        Me.tbFindText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFindText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFindText.Location = New System.Drawing.Point(174, 6)
        Me.tbFindText.MaxLength = 22
        Me.tbFindText.Name = "tbFindText"
        Me.tbFindText.Size = New System.Drawing.Size(353, 20)
        Me.tbFindText.TabIndex = 13
        '
        'btnSaveStatusERROR
        '
        Me.btnSaveStatusERROR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStatusERROR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusERROR.Location = New System.Drawing.Point(16, 475)
        Me.btnSaveStatusERROR.Name = "btnSaveStatusERROR"
        Me.btnSaveStatusERROR.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusERROR.TabIndex = 19
        Me.btnSaveStatusERROR.Text = "Установить всем ЭСКР статус ""Получена квитанция о непринятии"""
        Me.btnSaveStatusERROR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(570, 450)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "Сохранить"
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
        Me.btnKVITOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKVITOK.Location = New System.Drawing.Point(570, 475)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(120, 23)
        Me.btnKVITOK.TabIndex = 23
        Me.btnKVITOK.Text = "Приём квитанций"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём квитанций")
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
        Me.GbFile.Location = New System.Drawing.Point(8, 0)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(690, 96)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий электронные сообщения ( ЭСКР )"
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(600, 15)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.ReadOnly = True
        Me.tbDATE_F.Size = New System.Drawing.Size(80, 20)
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
        Me.btnSaveStatusOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusOK.Location = New System.Drawing.Point(16, 450)
        Me.btnSaveStatusOK.Name = "btnSaveStatusOK"
        Me.btnSaveStatusOK.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusOK.TabIndex = 18
        Me.btnSaveStatusOK.Text = "Установить всем ЭСКР статус ""Получена квитанция о принятии"""
        Me.btnSaveStatusOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveStatusNULL
        '
        Me.btnSaveStatusNULL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStatusNULL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveStatusNULL.Location = New System.Drawing.Point(16, 501)
        Me.btnSaveStatusNULL.Name = "btnSaveStatusNULL"
        Me.btnSaveStatusNULL.Size = New System.Drawing.Size(516, 23)
        Me.btnSaveStatusNULL.TabIndex = 20
        Me.btnSaveStatusNULL.Text = "Установить всем ЭСКР статус ""Отправлено (ожидает квитанции о принятии/непринятии" & _
            ")"""
        Me.btnSaveStatusNULL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm4512U_ESKR_JOURNAL_DETAILS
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
        Me.Name = "Frm4512U_ESKR_JOURNAL_DETAILS"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Детализация архивного файла"
        Me.GbListEM.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFilter.ResumeLayout(False)
        Me.TabCurEM.ResumeLayout(False)
        Me.TabCurEM.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.TabPoisk.ResumeLayout(False)
        Me.TabPoisk.PerformLayout()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus_Check As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveStatusERROR As System.Windows.Forms.Button
    Friend WithEvents btnSaveStatusOK As System.Windows.Forms.Button
    Friend WithEvents btnSaveStatusNULL As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabFilter As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents tbFindText As System.Windows.Forms.TextBox
    Friend WithEvents btnFindUp As System.Windows.Forms.Button
    Friend WithEvents btnFindDown As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnShowReplyInDB As System.Windows.Forms.Button
    Friend WithEvents btnDelReplyInDB As System.Windows.Forms.Button
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents TabPoisk As System.Windows.Forms.TabPage
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_User As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Default As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Mod As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSaveStatusERROR As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSaveStatusNULL As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLeg As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltr As System.Windows.Forms.MenuItem
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents TabCurEM As System.Windows.Forms.TabPage
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents tbD_REPLY As System.Windows.Forms.TextBox
    Friend WithEvents tbReplyFile As System.Windows.Forms.TextBox
    Friend WithEvents GbListEM As System.Windows.Forms.GroupBox
    Friend WithEvents MnuSaveStatusOK As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrAllEM As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrEM_StatusNULL As System.Windows.Forms.MenuItem
    Friend WithEvents CntMnu4512U_JOURNALD As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuFiltrEM_StatusOK As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFiltrEM_StatusERROR As System.Windows.Forms.MenuItem
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
    Friend WithEvents MnuKVITOK As System.Windows.Forms.MenuItem
End Class
