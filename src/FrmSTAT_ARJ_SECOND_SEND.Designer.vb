<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_ARJ_SECOND_SEND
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_ARJ_SECOND_SEND))
        Me.btnMakeFile = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbContent = New System.Windows.Forms.GroupBox
        Me.GridDoc = New BCCAS.Data.GridView
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn
        Me.FileLastWriteTime = New BCCAS.Data.GridViewTextBoxColumn
        Me.FileLegth = New BCCAS.Data.GridViewTextBoxColumn
        Me.btnPrint = New System.Windows.Forms.Button
        Me.LbToolBar = New System.Windows.Forms.Label
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.GbFile = New System.Windows.Forms.GroupBox
        Me.chkSaveName = New System.Windows.Forms.CheckBox
        Me.tbDATE_F = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbNUM_F = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbDATE_O = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbNewDirectory = New System.Windows.Forms.TextBox
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbFileName = New System.Windows.Forms.TextBox
        Me.TbFilePath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFolderBrowserEM = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.gbEM = New System.Windows.Forms.GroupBox
        Me.chkCheckKA = New System.Windows.Forms.CheckBox
        Me.TbFilePathToKVIT = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GbOtv = New System.Windows.Forms.GroupBox
        Me.cmbFIO = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbTELEFON = New System.Windows.Forms.TextBox
        Me.gbFirstARJ = New System.Windows.Forms.GroupBox
        Me.btnFindARJ = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbFileName = New System.Windows.Forms.ComboBox
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbFile.SuspendLayout()
        Me.gbEM.SuspendLayout()
        Me.GbOtv.SuspendLayout()
        Me.gbFirstARJ.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMakeFile
        '
        Me.btnMakeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeFile.Enabled = False
        Me.btnMakeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeFile.Location = New System.Drawing.Point(8, 559)
        Me.btnMakeFile.Name = "btnMakeFile"
        Me.btnMakeFile.Size = New System.Drawing.Size(240, 23)
        Me.btnMakeFile.TabIndex = 35
        Me.btnMakeFile.Text = "Сформировать архивный файл"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(715, 559)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Controls.Add(Me.btnPrint)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 354)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(805, 197)
        Me.GbContent.TabIndex = 31
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список квитанций о принятии (непринятии) ЭС и квитанций о непринятии архивных фай" & _
            "лов ЭС ( снабжёнными КА )"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToChooseRows = True
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.FileCreationTime, Me.FileLastWriteTime, Me.FileLegth})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle15
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(8, 19)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(748, 150)
        Me.GridDoc.TabIndex = 60
        Me.GridDoc.TabStop = False
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle17
        Me.FileName.HeaderText = "Имя файла квитанции"
        Me.FileName.IsPrimaryKey = True
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 350
        '
        'FileCreationTime
        '
        Me.FileCreationTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileCreationTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileCreationTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTimeStyle
        Me.FileCreationTime.DataPropertyName = "FileCreationTime"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy HH:mm:ss"
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle18
        Me.FileCreationTime.HeaderText = "Дата и время создания файла квитанции"
        Me.FileCreationTime.Name = "FileCreationTime"
        Me.FileCreationTime.ReadOnly = True
        Me.FileCreationTime.Width = 120
        '
        'FileLastWriteTime
        '
        Me.FileLastWriteTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLastWriteTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLastWriteTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTimeStyle
        Me.FileLastWriteTime.DataPropertyName = "FileLastWriteTime"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.FileLastWriteTime.DefaultCellStyle = DataGridViewCellStyle19
        Me.FileLastWriteTime.HeaderText = "Дата и время изменения файла квитанции"
        Me.FileLastWriteTime.Name = "FileLastWriteTime"
        Me.FileLastWriteTime.ReadOnly = True
        Me.FileLastWriteTime.Width = 120
        '
        'FileLegth
        '
        Me.FileLegth.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLegth.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLegth.DataPropertyName = "FileLegth"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLegth.DefaultCellStyle = DataGridViewCellStyle20
        Me.FileLegth.HeaderText = "Размер файла квитанции"
        Me.FileLegth.Name = "FileLegth"
        Me.FileLegth.ReadOnly = True
        Me.FileLegth.Width = 120
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(771, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(26, 22)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть квитанцию")
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(8, 173)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(748, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(761, 96)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь к архивному файлу")
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.chkSaveName)
        Me.GbFile.Controls.Add(Me.tbDATE_F)
        Me.GbFile.Controls.Add(Me.Label4)
        Me.GbFile.Controls.Add(Me.tbNUM_F)
        Me.GbFile.Controls.Add(Me.Label3)
        Me.GbFile.Controls.Add(Me.tbDATE_O)
        Me.GbFile.Controls.Add(Me.Label8)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.Label6)
        Me.GbFile.Controls.Add(Me.tbFileName)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.TbFilePath)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(8, 53)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(805, 174)
        Me.GbFile.TabIndex = 2
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Повторный архивный файл уполномоченного банка (филиала уполномоченного банка)"
        '
        'chkSaveName
        '
        Me.chkSaveName.BackColor = System.Drawing.Color.Silver
        Me.chkSaveName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveName.Enabled = False
        Me.chkSaveName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSaveName.ForeColor = System.Drawing.Color.Black
        Me.chkSaveName.Location = New System.Drawing.Point(8, 19)
        Me.chkSaveName.Name = "chkSaveName"
        Me.chkSaveName.Size = New System.Drawing.Size(747, 20)
        Me.chkSaveName.TabIndex = 3
        Me.chkSaveName.Text = "Наименование повторного архивного файла идентично наименованию первоначального ар" & _
            "хивного файла"
        Me.chkSaveName.UseVisualStyleBackColor = False
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(520, 44)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_F.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(335, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(179, 20)
        Me.Label4.TabIndex = 131
        Me.Label4.Text = "Дата формирования файла"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(216, 44)
        Me.tbNUM_F.MaxLength = 3
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.Size = New System.Drawing.Size(112, 20)
        Me.tbNUM_F.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 20)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "№ п/п архивного файла за день"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_O
        '
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(335, 149)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(128, 20)
        Me.tbDATE_O.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(321, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Дата повторного отправления файла в ФТС"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(335, 123)
        Me.tbNewDirectory.MaxLength = 255
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(421, 20)
        Me.tbNewDirectory.TabIndex = 7
        Me.tbNewDirectory.TabStop = False
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(8, 123)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Size = New System.Drawing.Size(321, 20)
        Me.chkNewDirectory.TabIndex = 6
        Me.chkNewDirectory.Text = "Сформировать архивный файл в новом каталоге"
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(321, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя архивного файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFileName
        '
        Me.tbFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFileName.Location = New System.Drawing.Point(335, 70)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(420, 20)
        Me.tbFileName.TabIndex = 7
        Me.tbFileName.TabStop = False
        '
        'TbFilePath
        '
        Me.TbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePath.Location = New System.Drawing.Point(338, 97)
        Me.TbFilePath.Name = "TbFilePath"
        Me.TbFilePath.ReadOnly = True
        Me.TbFilePath.Size = New System.Drawing.Size(418, 20)
        Me.TbFilePath.TabIndex = 8
        Me.TbFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(321, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Каталог с архивными файлами"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'BtnFolderBrowserEM
        '
        Me.BtnFolderBrowserEM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserEM.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserEM.Location = New System.Drawing.Point(761, 15)
        Me.BtnFolderBrowserEM.Name = "BtnFolderBrowserEM"
        Me.BtnFolderBrowserEM.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserEM.TabIndex = 10
        Me.BtnFolderBrowserEM.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowserEM, "Выбрать путь к квитанциям")
        '
        'gbEM
        '
        Me.gbEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEM.Controls.Add(Me.chkCheckKA)
        Me.gbEM.Controls.Add(Me.BtnFolderBrowserEM)
        Me.gbEM.Controls.Add(Me.TbFilePathToKVIT)
        Me.gbEM.Controls.Add(Me.Label7)
        Me.gbEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbEM.Location = New System.Drawing.Point(8, 233)
        Me.gbEM.Name = "gbEM"
        Me.gbEM.Size = New System.Drawing.Size(805, 66)
        Me.gbEM.TabIndex = 8
        Me.gbEM.TabStop = False
        Me.gbEM.Text = "Каталог с квитанциями о принятии (непринятии) ЭС и квитанций о непринятии архивны" & _
            "х файлов ЭС ( снабжёнными КА )"
        '
        'chkCheckKA
        '
        Me.chkCheckKA.BackColor = System.Drawing.SystemColors.Control
        Me.chkCheckKA.Checked = True
        Me.chkCheckKA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckKA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCheckKA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCheckKA.Location = New System.Drawing.Point(217, 42)
        Me.chkCheckKA.Name = "chkCheckKA"
        Me.chkCheckKA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCheckKA.Size = New System.Drawing.Size(350, 20)
        Me.chkCheckKA.TabIndex = 39
        Me.chkCheckKA.Text = "Осуществлять проверку наличия КА в квитанциях "
        Me.chkCheckKA.UseVisualStyleBackColor = False
        '
        'TbFilePathToKVIT
        '
        Me.TbFilePathToKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePathToKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePathToKVIT.Location = New System.Drawing.Point(216, 16)
        Me.TbFilePathToKVIT.Name = "TbFilePathToKVIT"
        Me.TbFilePathToKVIT.ReadOnly = True
        Me.TbFilePathToKVIT.Size = New System.Drawing.Size(540, 20)
        Me.TbFilePathToKVIT.TabIndex = 8
        Me.TbFilePathToKVIT.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbOtv
        '
        Me.GbOtv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbOtv.Controls.Add(Me.cmbFIO)
        Me.GbOtv.Controls.Add(Me.Label19)
        Me.GbOtv.Controls.Add(Me.Label1)
        Me.GbOtv.Controls.Add(Me.tbTELEFON)
        Me.GbOtv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbOtv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbOtv.Location = New System.Drawing.Point(8, 305)
        Me.GbOtv.Name = "GbOtv"
        Me.GbOtv.Size = New System.Drawing.Size(805, 45)
        Me.GbOtv.TabIndex = 9
        Me.GbOtv.TabStop = False
        Me.GbOtv.Text = "Ответственное лицо, сформировавшее повторный архивный файл"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(217, 16)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(263, 21)
        Me.cmbFIO.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(486, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Контактный телефон"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Оператор"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTELEFON.Location = New System.Drawing.Point(630, 16)
        Me.tbTELEFON.MaxLength = 15
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(126, 20)
        Me.tbTELEFON.TabIndex = 11
        '
        'gbFirstARJ
        '
        Me.gbFirstARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFirstARJ.Controls.Add(Me.btnFindARJ)
        Me.gbFirstARJ.Controls.Add(Me.Label11)
        Me.gbFirstARJ.Controls.Add(Me.cmbFileName)
        Me.gbFirstARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbFirstARJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbFirstARJ.Location = New System.Drawing.Point(8, 1)
        Me.gbFirstARJ.Name = "gbFirstARJ"
        Me.gbFirstARJ.Size = New System.Drawing.Size(805, 49)
        Me.gbFirstARJ.TabIndex = 0
        Me.gbFirstARJ.TabStop = False
        Me.gbFirstARJ.Text = "Первоначальный архивный файл уполномоченного банка (филиала уполномоченного банка)"
        '
        'btnFindARJ
        '
        Me.btnFindARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindARJ.Enabled = False
        Me.btnFindARJ.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindARJ.Location = New System.Drawing.Point(761, 20)
        Me.btnFindARJ.Name = "btnFindARJ"
        Me.btnFindARJ.Size = New System.Drawing.Size(26, 23)
        Me.btnFindARJ.TabIndex = 126
        Me.btnFindARJ.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(321, 20)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Имя архивного файла"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFileName
        '
        Me.cmbFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFileName.Location = New System.Drawing.Point(335, 21)
        Me.cmbFileName.Name = "cmbFileName"
        Me.cmbFileName.Size = New System.Drawing.Size(420, 21)
        Me.cmbFileName.TabIndex = 1
        '
        'FrmSTAT_ARJ_SECOND_SEND
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(817, 586)
        Me.Controls.Add(Me.gbFirstARJ)
        Me.Controls.Add(Me.GbOtv)
        Me.Controls.Add(Me.gbEM)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeFile)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmSTAT_ARJ_SECOND_SEND"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Повторное формирование архивных файлов уполномоченного банка"
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.gbEM.ResumeLayout(False)
        Me.gbEM.PerformLayout()
        Me.GbOtv.ResumeLayout(False)
        Me.GbOtv.PerformLayout()
        Me.gbFirstARJ.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents gbFirstARJ As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindARJ As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbFileName As System.Windows.Forms.ComboBox
    Friend WithEvents chkSaveName As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkCheckKA As System.Windows.Forms.CheckBox
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLegth As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnMakeFile As System.Windows.Forms.Button
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents TbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbEM As System.Windows.Forms.GroupBox
    Friend WithEvents TbFilePathToKVIT As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowserEM As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
End Class
