<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_ARJ
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnJournal As System.Windows.Forms.Button
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_ARJ))
        Me.btnMakeFile = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLastWriteTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLegth = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DATE_O = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_F = New System.Windows.Forms.Button()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_F = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbFileName = New System.Windows.Forms.TextBox()
        Me.TbFilePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFolderBrowserEM = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnJournal = New System.Windows.Forms.Button()
        Me.gbEM = New System.Windows.Forms.GroupBox()
        Me.cmbNewDirToKvit = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkNewDirToKvit = New System.Windows.Forms.CheckBox()
        Me.chkCheckKA = New System.Windows.Forms.CheckBox()
        Me.TbFilePathToKVIT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GbOtv = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbTELEFON = New System.Windows.Forms.TextBox()
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbFile.SuspendLayout()
        Me.gbEM.SuspendLayout()
        Me.GbOtv.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMakeFile
        '
        Me.btnMakeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeFile.Enabled = False
        Me.btnMakeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeFile.Location = New System.Drawing.Point(7, 572)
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
        Me.btnClose.Location = New System.Drawing.Point(769, 572)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Controls.Add(Me.btnRefresh)
        Me.GbContent.Controls.Add(Me.btnPrint)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 305)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(859, 259)
        Me.GbContent.TabIndex = 31
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список квитанций о принятии (непринятии) ЭС и квитанций о непринятии архивных фай" & _
    "лов ЭС ( снабжённых КА )"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToChooseRows = True
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.FileCreationTime, Me.FileLastWriteTime, Me.FileLegth})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(8, 19)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(809, 213)
        Me.GridDoc.TabIndex = 59
        Me.GridDoc.TabStop = False
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle18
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
        Me.FileCreationTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.FileCreationTime.DataPropertyName = "FileCreationTime"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy HH:mm:ss"
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle19
        Me.FileCreationTime.HeaderText = "Дата и время создания файла квитанции"
        Me.FileCreationTime.Name = "FileCreationTime"
        Me.FileCreationTime.ReadOnly = True
        Me.FileCreationTime.Width = 120
        '
        'FileLastWriteTime
        '
        Me.FileLastWriteTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLastWriteTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLastWriteTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.FileLastWriteTime.DataPropertyName = "FileLastWriteTime"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.FileLastWriteTime.DefaultCellStyle = DataGridViewCellStyle20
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLegth.DefaultCellStyle = DataGridViewCellStyle21
        Me.FileLegth.HeaderText = "Размер файла квитанции"
        Me.FileLegth.Name = "FileLegth"
        Me.FileLegth.ReadOnly = True
        Me.FileLegth.Width = 120
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.BackgroundImage = My.Resources.Resources.img_actionREFRESH_24x24
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.Location = New System.Drawing.Point(823, 47)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(26, 22)
        Me.btnRefresh.TabIndex = 38
        Me.btnRefresh.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnRefresh, "Обновить информацию в списочной форме")
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(823, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(26, 22)
        Me.btnPrint.TabIndex = 35
        Me.btnPrint.TabStop = False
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
        Me.LbToolBar.Location = New System.Drawing.Point(8, 235)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(809, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(823, 66)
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
        Me.GbFile.Controls.Add(Me.btnMonth_DATE_O)
        Me.GbFile.Controls.Add(Me.btnMonth_DATE_F)
        Me.GbFile.Controls.Add(Me.tbDATE_O)
        Me.GbFile.Controls.Add(Me.Label8)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.tbDATE_F)
        Me.GbFile.Controls.Add(Me.tbNUM_F)
        Me.GbFile.Controls.Add(Me.Label4)
        Me.GbFile.Controls.Add(Me.Label3)
        Me.GbFile.Controls.Add(Me.Label6)
        Me.GbFile.Controls.Add(Me.tbFileName)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.TbFilePath)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(8, 5)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(859, 144)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл уполномоченного банка (филиала уполномоченного банка), содержащий к" & _
    "витации"
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(335, 114)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_O.TabIndex = 51
        Me.btnMonth_DATE_O.TabStop = False
        '
        'btnMonth_DATE_F
        '
        Me.btnMonth_DATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_F.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F.Location = New System.Drawing.Point(672, 18)
        Me.btnMonth_DATE_F.Name = "btnMonth_DATE_F"
        Me.btnMonth_DATE_F.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_F.TabIndex = 50
        Me.btnMonth_DATE_F.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(216, 115)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(113, 20)
        Me.tbDATE_O.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(203, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Дата отправки файла в ФТС"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(336, 91)
        Me.tbNewDirectory.MaxLength = 255
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(481, 20)
        Me.tbNewDirectory.TabIndex = 4
        Me.tbNewDirectory.TabStop = False
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(8, 91)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Size = New System.Drawing.Size(321, 20)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.Text = "Сформировать архивный файл в новом каталоге"
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(574, 19)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_F.TabIndex = 2
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(217, 19)
        Me.tbNUM_F.MaxLength = 3
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.Size = New System.Drawing.Size(166, 20)
        Me.tbNUM_F.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(389, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(179, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования файла"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "№ п/п архивного файла за день"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя архивного файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFileName
        '
        Me.tbFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFileName.Location = New System.Drawing.Point(217, 43)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(600, 20)
        Me.tbFileName.TabIndex = 7
        Me.tbFileName.TabStop = False
        '
        'TbFilePath
        '
        Me.TbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePath.Location = New System.Drawing.Point(217, 67)
        Me.TbFilePath.Name = "TbFilePath"
        Me.TbFilePath.ReadOnly = True
        Me.TbFilePath.Size = New System.Drawing.Size(600, 20)
        Me.TbFilePath.TabIndex = 8
        Me.TbFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(203, 20)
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
        Me.BtnFolderBrowserEM.Location = New System.Drawing.Point(823, 15)
        Me.BtnFolderBrowserEM.Name = "BtnFolderBrowserEM"
        Me.BtnFolderBrowserEM.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserEM.TabIndex = 10
        Me.BtnFolderBrowserEM.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowserEM, "Выбрать путь к квитанциям")
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnJournal.Location = New System.Drawing.Point(253, 572)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(240, 23)
        Me.btnJournal.TabIndex = 36
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        '
        'gbEM
        '
        Me.gbEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEM.Controls.Add(Me.cmbNewDirToKvit)
        Me.gbEM.Controls.Add(Me.Label12)
        Me.gbEM.Controls.Add(Me.chkNewDirToKvit)
        Me.gbEM.Controls.Add(Me.chkCheckKA)
        Me.gbEM.Controls.Add(Me.BtnFolderBrowserEM)
        Me.gbEM.Controls.Add(Me.TbFilePathToKVIT)
        Me.gbEM.Controls.Add(Me.Label7)
        Me.gbEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbEM.Location = New System.Drawing.Point(8, 155)
        Me.gbEM.Name = "gbEM"
        Me.gbEM.Size = New System.Drawing.Size(859, 94)
        Me.gbEM.TabIndex = 38
        Me.gbEM.TabStop = False
        Me.gbEM.Text = "Каталог с квитанциями  о принятии (непринятии) ЭС и квитанциями о непринятии архи" & _
    "вных файлов ЭС ( снабжёнными КА )"
        '
        'cmbNewDirToKvit
        '
        Me.cmbNewDirToKvit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNewDirToKvit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNewDirToKvit.Enabled = False
        Me.cmbNewDirToKvit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNewDirToKvit.Location = New System.Drawing.Point(569, 42)
        Me.cmbNewDirToKvit.Name = "cmbNewDirToKvit"
        Me.cmbNewDirToKvit.Size = New System.Drawing.Size(248, 21)
        Me.cmbNewDirToKvit.TabIndex = 144
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(412, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 20)
        Me.Label12.TabIndex = 143
        Me.Label12.Text = "Формат имени каталога:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNewDirToKvit
        '
        Me.chkNewDirToKvit.BackColor = System.Drawing.SystemColors.Control
        Me.chkNewDirToKvit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNewDirToKvit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirToKvit.Location = New System.Drawing.Point(216, 42)
        Me.chkNewDirToKvit.Name = "chkNewDirToKvit"
        Me.chkNewDirToKvit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewDirToKvit.Size = New System.Drawing.Size(185, 20)
        Me.chkNewDirToKvit.TabIndex = 11
        Me.chkNewDirToKvit.TabStop = False
        Me.chkNewDirToKvit.Text = "Включать в путь текущую дату"
        Me.chkNewDirToKvit.UseVisualStyleBackColor = False
        '
        'chkCheckKA
        '
        Me.chkCheckKA.BackColor = System.Drawing.SystemColors.Control
        Me.chkCheckKA.Checked = True
        Me.chkCheckKA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckKA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCheckKA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCheckKA.Location = New System.Drawing.Point(216, 66)
        Me.chkCheckKA.Name = "chkCheckKA"
        Me.chkCheckKA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCheckKA.Size = New System.Drawing.Size(350, 20)
        Me.chkCheckKA.TabIndex = 38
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
        Me.TbFilePathToKVIT.Size = New System.Drawing.Size(601, 20)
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
        Me.GbOtv.Location = New System.Drawing.Point(8, 255)
        Me.GbOtv.Name = "GbOtv"
        Me.GbOtv.Size = New System.Drawing.Size(859, 45)
        Me.GbOtv.TabIndex = 6
        Me.GbOtv.TabStop = False
        Me.GbOtv.Text = "Ответственное лицо, сформировавшее архивный файл"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(150, 16)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(384, 21)
        Me.cmbFIO.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(540, 16)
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
        Me.Label1.Size = New System.Drawing.Size(136, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Оператор"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTELEFON.Location = New System.Drawing.Point(684, 16)
        Me.tbTELEFON.MaxLength = 15
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(133, 20)
        Me.tbTELEFON.TabIndex = 7
        '
        'FrmSTAT_ARJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(871, 599)
        Me.Controls.Add(Me.GbOtv)
        Me.Controls.Add(Me.gbEM)
        Me.Controls.Add(Me.btnJournal)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeFile)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmSTAT_ARJ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Формирование архивных файлов с квитанциями о принятии (непринятии) ЭС и (или) кв" & _
    "итанций о непринятии архивных файлов ЭС"
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.gbEM.ResumeLayout(False)
        Me.gbEM.PerformLayout()
        Me.GbOtv.ResumeLayout(False)
        Me.GbOtv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_O As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F As System.Windows.Forms.Button
    Friend WithEvents chkCheckKA As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewDirToKvit As System.Windows.Forms.CheckBox
    Friend WithEvents cmbNewDirToKvit As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLegth As BCCAS.Data.GridViewTextBoxColumn
End Class
