<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211PR_ARJ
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm211PR_ARJ))
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.TbFilePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gbEM = New System.Windows.Forms.GroupBox()
        Me.BtnFolderBrowserEM = New System.Windows.Forms.Button()
        Me.TbFilePathToEM = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnJournal = New System.Windows.Forms.Button()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.gridDoc = New BCCAS.Data.GridView()
        Me.ES_YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLastWriteTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnMakeFile = New System.Windows.Forms.Button()
        Me.fbdSelPathToARJ = New System.Windows.Forms.FolderBrowserDialog()
        Me.GbOtv = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.tbDolzh = New System.Windows.Forms.TextBox()
        Me.tbTelefon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GbFile.SuspendLayout()
        Me.gbEM.SuspendLayout()
        Me.GbContent.SuspendLayout()
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbOtv.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.tbDATE_O)
        Me.GbFile.Controls.Add(Me.Label8)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.TbFilePath)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(12, 12)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(677, 98)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий электронные сообщения с информацией о счетах"
        '
        'tbDATE_O
        '
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(335, 67)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(120, 20)
        Me.tbDATE_O.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(320, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Дата отправки файла в ФНС России"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(335, 43)
        Me.tbNewDirectory.MaxLength = 255
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(302, 20)
        Me.tbNewDirectory.TabIndex = 4
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(8, 43)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNewDirectory.Size = New System.Drawing.Size(320, 20)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.Text = "Сформировать архивный файл в новом каталоге"
        Me.chkNewDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(643, 18)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 2
        Me.BtnFolderBrowser.TabStop = False
        '
        'TbFilePath
        '
        Me.TbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePath.Location = New System.Drawing.Point(335, 19)
        Me.TbFilePath.Name = "TbFilePath"
        Me.TbFilePath.ReadOnly = True
        Me.TbFilePath.Size = New System.Drawing.Size(302, 20)
        Me.TbFilePath.TabIndex = 1
        Me.TbFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(320, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Каталог с архивными файлами"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbEM
        '
        Me.gbEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEM.Controls.Add(Me.BtnFolderBrowserEM)
        Me.gbEM.Controls.Add(Me.TbFilePathToEM)
        Me.gbEM.Controls.Add(Me.Label7)
        Me.gbEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbEM.Location = New System.Drawing.Point(12, 194)
        Me.gbEM.Name = "gbEM"
        Me.gbEM.Size = New System.Drawing.Size(677, 48)
        Me.gbEM.TabIndex = 10
        Me.gbEM.TabStop = False
        Me.gbEM.Text = "Каталог с электронными сообщениями, снабжёнными кодом аутентификации (КА)  и зашиф" & _
    "рованными"
        '
        'BtnFolderBrowserEM
        '
        Me.BtnFolderBrowserEM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowserEM.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserEM.Location = New System.Drawing.Point(643, 15)
        Me.BtnFolderBrowserEM.Name = "BtnFolderBrowserEM"
        Me.BtnFolderBrowserEM.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserEM.TabIndex = 12
        Me.BtnFolderBrowserEM.TabStop = False
        '
        'TbFilePathToEM
        '
        Me.TbFilePathToEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePathToEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePathToEM.Location = New System.Drawing.Point(208, 16)
        Me.TbFilePathToEM.Name = "TbFilePathToEM"
        Me.TbFilePathToEM.ReadOnly = True
        Me.TbFilePathToEM.Size = New System.Drawing.Size(429, 20)
        Me.TbFilePathToEM.TabIndex = 11
        Me.TbFilePathToEM.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnJournal.Location = New System.Drawing.Point(268, 458)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(240, 23)
        Me.btnJournal.TabIndex = 15
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.gridDoc)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(12, 248)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(677, 204)
        Me.GbContent.TabIndex = 13
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список электронных сообщений, снабжённых кодом аутентификации (КА)  и зашифрованн" & _
    "ых"
        '
        'gridDoc
        '
        Me.gridDoc.AllowUserToAddRows = False
        Me.gridDoc.AllowUserToChooseRows = True
        Me.gridDoc.AllowUserToDeleteRows = False
        Me.gridDoc.AllowUserToOrderColumns = True
        Me.gridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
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
        Me.gridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ES_YEAR, Me.ES_ID, Me.FileName, Me.FileCreationTime, Me.FileLastWriteTime})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridDoc.Legend = Nothing
        Me.gridDoc.Location = New System.Drawing.Point(7, 20)
        Me.gridDoc.Name = "gridDoc"
        Me.gridDoc.ReadOnly = True
        Me.gridDoc.RowHeadersVisible = False
        Me.gridDoc.RowHeadersWidth = 45
        Me.gridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDoc.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDoc.RowTemplate.Height = 19
        Me.gridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDoc.Size = New System.Drawing.Size(660, 152)
        Me.gridDoc.TabIndex = 31
        '
        'ES_YEAR
        '
        Me.ES_YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_YEAR.DataPropertyName = "ES_YEAR"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.DefaultCellStyle = DataGridViewCellStyle5
        Me.ES_YEAR.HeaderText = "Год ЭС"
        Me.ES_YEAR.Name = "ES_YEAR"
        Me.ES_YEAR.ReadOnly = True
        Me.ES_YEAR.Width = 53
        '
        'ES_ID
        '
        Me.ES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_ID.DataPropertyName = "ES_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.ES_ID.HeaderText = "Порядковый номер ЭС за год"
        Me.ES_ID.Name = "ES_ID"
        Me.ES_ID.ReadOnly = True
        Me.ES_ID.Width = 138
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle7
        Me.FileName.HeaderText = "Наименование файла"
        Me.FileName.IsPrimaryKey = True
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 147
        '
        'FileCreationTime
        '
        Me.FileCreationTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileCreationTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileCreationTime.DataPropertyName = "FileCreationTime"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "G"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle8
        Me.FileCreationTime.HeaderText = "Дата создания ЭС"
        Me.FileCreationTime.Name = "FileCreationTime"
        Me.FileCreationTime.ReadOnly = True
        Me.FileCreationTime.Width = 115
        '
        'FileLastWriteTime
        '
        Me.FileLastWriteTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLastWriteTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLastWriteTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.G
        Me.FileLastWriteTime.DataPropertyName = "FileLastWriteTime"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "G"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.FileLastWriteTime.DefaultCellStyle = DataGridViewCellStyle9
        Me.FileLastWriteTime.HeaderText = "Дата последнего изменения"
        Me.FileLastWriteTime.Name = "FileLastWriteTime"
        Me.FileLastWriteTime.ReadOnly = True
        Me.FileLastWriteTime.Width = 186
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(83, 180)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(584, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(11, 180)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(596, 458)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Закрыть"
        '
        'btnMakeFile
        '
        Me.btnMakeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeFile.Enabled = False
        Me.btnMakeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeFile.Location = New System.Drawing.Point(12, 458)
        Me.btnMakeFile.Name = "btnMakeFile"
        Me.btnMakeFile.Size = New System.Drawing.Size(240, 23)
        Me.btnMakeFile.TabIndex = 14
        Me.btnMakeFile.Text = "Сформировать архивный файл"
        '
        'GbOtv
        '
        Me.GbOtv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbOtv.Controls.Add(Me.cmbFIO)
        Me.GbOtv.Controls.Add(Me.tbDolzh)
        Me.GbOtv.Controls.Add(Me.tbTelefon)
        Me.GbOtv.Controls.Add(Me.Label3)
        Me.GbOtv.Controls.Add(Me.Label4)
        Me.GbOtv.Controls.Add(Me.Label35)
        Me.GbOtv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbOtv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbOtv.Location = New System.Drawing.Point(12, 116)
        Me.GbOtv.Name = "GbOtv"
        Me.GbOtv.Size = New System.Drawing.Size(677, 70)
        Me.GbOtv.TabIndex = 6
        Me.GbOtv.TabStop = False
        Me.GbOtv.Text = "Ответственное лицо, сформировавшее архивный файл"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(103, 15)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(566, 21)
        Me.cmbFIO.TabIndex = 7
        '
        'tbDolzh
        '
        Me.tbDolzh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDolzh.Location = New System.Drawing.Point(103, 42)
        Me.tbDolzh.Name = "tbDolzh"
        Me.tbDolzh.Size = New System.Drawing.Size(304, 20)
        Me.tbDolzh.TabIndex = 8
        '
        'tbTelefon
        '
        Me.tbTelefon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTelefon.Location = New System.Drawing.Point(509, 42)
        Me.tbTelefon.MaxLength = 100
        Me.tbTelefon.Name = "tbTelefon"
        Me.tbTelefon.Size = New System.Drawing.Size(160, 20)
        Me.tbTelefon.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(413, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Телефон "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Должность"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(8, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 20)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "ФИО"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm211PR_ARJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 493)
        Me.Controls.Add(Me.GbOtv)
        Me.Controls.Add(Me.btnJournal)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeFile)
        Me.Controls.Add(Me.gbEM)
        Me.Controls.Add(Me.GbFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(717, 531)
        Me.Name = "Frm211PR_ARJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование архивных файлов с ЭС"
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.gbEM.ResumeLayout(False)
        Me.gbEM.PerformLayout()
        Me.GbContent.ResumeLayout(False)
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbOtv.ResumeLayout(False)
        Me.GbOtv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents TbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gbEM As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowserEM As System.Windows.Forms.Button
    Friend WithEvents TbFilePathToEM As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnJournal As System.Windows.Forms.Button
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnMakeFile As System.Windows.Forms.Button
    Friend WithEvents fbdSelPathToARJ As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gridDoc As BCCAS.Data.GridView
    Friend WithEvents GbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents tbDolzh As System.Windows.Forms.TextBox
    Friend WithEvents tbTelefon As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ES_YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As BCCAS.Data.GridViewTextBoxColumn
End Class
