Partial Class FrmGTD_ES
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGTD_ES))
        Me.btnSaveES = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbKvitES = New System.Windows.Forms.GroupBox()
        Me.GridDoc = New BCCAS.Data.GridView()
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLastWriteTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLegth = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tbNewDirectoryForES = New System.Windows.Forms.TextBox()
        Me.chkMoveES = New System.Windows.Forms.CheckBox()
        Me.BtnFolderBrowserEM = New System.Windows.Forms.Button()
        Me.tbPathToEM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.gbKvitARJ = New System.Windows.Forms.GroupBox()
        Me.btnPrimShow = New System.Windows.Forms.Button()
        Me.btnMakeErrKvitARJ = New System.Windows.Forms.Button()
        Me.BtnFileBrowserARJ = New System.Windows.Forms.Button()
        Me.cmbErrorARJ = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbARJName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFolderBrowserKVIT = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnGTD_ARJ = New System.Windows.Forms.Button()
        Me.gbKVIT = New System.Windows.Forms.GroupBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.tbPathToKVIT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GbOtv = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbTELEFON = New System.Windows.Forms.TextBox()
        Me.btnProt = New System.Windows.Forms.Button()
        Me.btnTuner = New System.Windows.Forms.Button()
        Me.gbKvitES.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKvitARJ.SuspendLayout()
        Me.gbKVIT.SuspendLayout()
        Me.GbOtv.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveES
        '
        Me.btnSaveES.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveES.Enabled = False
        Me.btnSaveES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveES.Location = New System.Drawing.Point(8, 568)
        Me.btnSaveES.Name = "btnSaveES"
        Me.btnSaveES.Size = New System.Drawing.Size(133, 23)
        Me.btnSaveES.TabIndex = 12
        Me.btnSaveES.Text = "Принять ЭС"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(671, 568)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Закрыть"
        '
        'gbKvitES
        '
        Me.gbKvitES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKvitES.Controls.Add(Me.GridDoc)
        Me.gbKvitES.Controls.Add(Me.tbNewDirectoryForES)
        Me.gbKvitES.Controls.Add(Me.chkMoveES)
        Me.gbKvitES.Controls.Add(Me.BtnFolderBrowserEM)
        Me.gbKvitES.Controls.Add(Me.tbPathToEM)
        Me.gbKvitES.Controls.Add(Me.Label1)
        Me.gbKvitES.Controls.Add(Me.btnPrint)
        Me.gbKvitES.Controls.Add(Me.LbToolBar)
        Me.gbKvitES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKvitES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKvitES.Location = New System.Drawing.Point(8, 266)
        Me.gbKvitES.Name = "gbKvitES"
        Me.gbKvitES.Size = New System.Drawing.Size(756, 296)
        Me.gbKvitES.TabIndex = 6
        Me.gbKvitES.TabStop = False
        Me.gbKvitES.Text = "Приём расшифрованных ЭС без КА и формирование квитанций о принятии (непринятии) Э" &
    "С"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToChooseRows = True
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
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.FileCreationTime, Me.FileLastWriteTime, Me.FileLegth, Me.NPP, Me.NES})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(11, 77)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(693, 192)
        Me.GridDoc.TabIndex = 58
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle5
        Me.FileName.HeaderText = "Имя файла ЭС"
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd.MM.yyyy HH:mm:ss"
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle6
        Me.FileCreationTime.HeaderText = "Дата и время создания файла ЭС"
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy HH:mm:ss"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.FileLastWriteTime.DefaultCellStyle = DataGridViewCellStyle7
        Me.FileLastWriteTime.HeaderText = "Дата и время изменения файла ЭС"
        Me.FileLastWriteTime.Name = "FileLastWriteTime"
        Me.FileLastWriteTime.ReadOnly = True
        Me.FileLastWriteTime.Width = 120
        '
        'FileLegth
        '
        Me.FileLegth.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLegth.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLegth.DataPropertyName = "FileLegth"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLegth.DefaultCellStyle = DataGridViewCellStyle8
        Me.FileLegth.HeaderText = "Размер файла ЭС"
        Me.FileLegth.Name = "FileLegth"
        Me.FileLegth.ReadOnly = True
        Me.FileLegth.Width = 120
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle9
        Me.NPP.HeaderText = "№ п/п ЭС за год"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        '
        'NES
        '
        Me.NES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NES.DataPropertyName = "NES"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NES.DefaultCellStyle = DataGridViewCellStyle10
        Me.NES.HeaderText = "№ ЭС"
        Me.NES.Name = "NES"
        Me.NES.ReadOnly = True
        Me.NES.Width = 120
        '
        'tbNewDirectoryForES
        '
        Me.tbNewDirectoryForES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectoryForES.Enabled = False
        Me.tbNewDirectoryForES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectoryForES.Location = New System.Drawing.Point(319, 41)
        Me.tbNewDirectoryForES.Name = "tbNewDirectoryForES"
        Me.tbNewDirectoryForES.Size = New System.Drawing.Size(385, 20)
        Me.tbNewDirectoryForES.TabIndex = 12
        Me.tbNewDirectoryForES.TabStop = False
        '
        'chkMoveES
        '
        Me.chkMoveES.BackColor = System.Drawing.Color.Silver
        Me.chkMoveES.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMoveES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkMoveES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveES.Location = New System.Drawing.Point(8, 41)
        Me.chkMoveES.Name = "chkMoveES"
        Me.chkMoveES.Size = New System.Drawing.Size(305, 20)
        Me.chkMoveES.TabIndex = 11
        Me.chkMoveES.Text = "Перенести обработанные ЭС в новый каталог"
        Me.chkMoveES.UseVisualStyleBackColor = False
        '
        'BtnFolderBrowserEM
        '
        Me.BtnFolderBrowserEM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowserEM.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserEM.Location = New System.Drawing.Point(712, 15)
        Me.BtnFolderBrowserEM.Name = "BtnFolderBrowserEM"
        Me.BtnFolderBrowserEM.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserEM.TabIndex = 10
        Me.BtnFolderBrowserEM.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowserEM, "Выбрать путь к электронным сообщениям")
        '
        'tbPathToEM
        '
        Me.tbPathToEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPathToEM.Location = New System.Drawing.Point(162, 16)
        Me.tbPathToEM.Name = "tbPathToEM"
        Me.tbPathToEM.ReadOnly = True
        Me.tbPathToEM.Size = New System.Drawing.Size(542, 20)
        Me.tbPathToEM.TabIndex = 8
        Me.tbPathToEM.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 20)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Путь к каталогу с ЭС"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(712, 77)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(26, 22)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть ЭС")
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(11, 272)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(693, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbKvitARJ
        '
        Me.gbKvitARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKvitARJ.Controls.Add(Me.btnPrimShow)
        Me.gbKvitARJ.Controls.Add(Me.btnMakeErrKvitARJ)
        Me.gbKvitARJ.Controls.Add(Me.BtnFileBrowserARJ)
        Me.gbKvitARJ.Controls.Add(Me.cmbErrorARJ)
        Me.gbKvitARJ.Controls.Add(Me.Label3)
        Me.gbKvitARJ.Controls.Add(Me.tbARJName)
        Me.gbKvitARJ.Controls.Add(Me.Label5)
        Me.gbKvitARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKvitARJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKvitARJ.Location = New System.Drawing.Point(8, 157)
        Me.gbKvitARJ.Name = "gbKvitARJ"
        Me.gbKvitARJ.Size = New System.Drawing.Size(756, 103)
        Me.gbKvitARJ.TabIndex = 3
        Me.gbKvitARJ.TabStop = False
        Me.gbKvitARJ.Text = "Формирование квитанции о непринятии архивного файла ЭС"
        '
        'btnPrimShow
        '
        Me.btnPrimShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrimShow.Enabled = False
        Me.btnPrimShow.Image = My.Resources.Resources.img_Zoom_16x16
        Me.btnPrimShow.Location = New System.Drawing.Point(712, 44)
        Me.btnPrimShow.Name = "btnPrimShow"
        Me.btnPrimShow.Size = New System.Drawing.Size(26, 22)
        Me.btnPrimShow.TabIndex = 41
        '
        'btnMakeErrKvitARJ
        '
        Me.btnMakeErrKvitARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMakeErrKvitARJ.Enabled = False
        Me.btnMakeErrKvitARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeErrKvitARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeErrKvitARJ.Location = New System.Drawing.Point(276, 72)
        Me.btnMakeErrKvitARJ.Name = "btnMakeErrKvitARJ"
        Me.btnMakeErrKvitARJ.Size = New System.Drawing.Size(430, 23)
        Me.btnMakeErrKvitARJ.TabIndex = 5
        Me.btnMakeErrKvitARJ.Text = "Сформировать квитанцию о непринятии архивного файла ЭС"
        '
        'BtnFileBrowserARJ
        '
        Me.BtnFileBrowserARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFileBrowserARJ.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFileBrowserARJ.Location = New System.Drawing.Point(712, 19)
        Me.BtnFileBrowserARJ.Name = "BtnFileBrowserARJ"
        Me.BtnFileBrowserARJ.Size = New System.Drawing.Size(26, 22)
        Me.BtnFileBrowserARJ.TabIndex = 40
        Me.BtnFileBrowserARJ.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFileBrowserARJ, "Выбрать путь к архивному файлу ЭС")
        '
        'cmbErrorARJ
        '
        Me.cmbErrorARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbErrorARJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErrorARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbErrorARJ.Location = New System.Drawing.Point(275, 45)
        Me.cmbErrorARJ.Name = "cmbErrorARJ"
        Me.cmbErrorARJ.Size = New System.Drawing.Size(431, 21)
        Me.cmbErrorARJ.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(261, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Причина непринятия архивного файла"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbARJName
        '
        Me.tbARJName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbARJName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbARJName.Location = New System.Drawing.Point(150, 20)
        Me.tbARJName.Name = "tbARJName"
        Me.tbARJName.ReadOnly = True
        Me.tbARJName.Size = New System.Drawing.Size(556, 20)
        Me.tbARJName.TabIndex = 8
        Me.tbARJName.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Архивный файл"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'BtnFolderBrowserKVIT
        '
        Me.BtnFolderBrowserKVIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserKVIT.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserKVIT.Location = New System.Drawing.Point(712, 18)
        Me.BtnFolderBrowserKVIT.Name = "BtnFolderBrowserKVIT"
        Me.BtnFolderBrowserKVIT.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserKVIT.TabIndex = 10
        Me.BtnFolderBrowserKVIT.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowserKVIT, "Выбрать путь к каталогу с квитанциями ")
        '
        'btnGTD_ARJ
        '
        Me.btnGTD_ARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGTD_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnGTD_ARJ.Location = New System.Drawing.Point(453, 568)
        Me.btnGTD_ARJ.Name = "btnGTD_ARJ"
        Me.btnGTD_ARJ.Size = New System.Drawing.Size(205, 23)
        Me.btnGTD_ARJ.TabIndex = 13
        Me.btnGTD_ARJ.Text = "Формирование архивных файлов"
        '
        'gbKVIT
        '
        Me.gbKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKVIT.Controls.Add(Me.chkNewDirectory)
        Me.gbKVIT.Controls.Add(Me.tbNewDirectory)
        Me.gbKVIT.Controls.Add(Me.BtnFolderBrowserKVIT)
        Me.gbKVIT.Controls.Add(Me.tbPathToKVIT)
        Me.gbKVIT.Controls.Add(Me.Label2)
        Me.gbKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKVIT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKVIT.Location = New System.Drawing.Point(8, 7)
        Me.gbKVIT.Name = "gbKVIT"
        Me.gbKVIT.Size = New System.Drawing.Size(756, 96)
        Me.gbKVIT.TabIndex = 42
        Me.gbKVIT.TabStop = False
        Me.gbKVIT.Text = "Каталог с квитанциями о принятии (непринятии) ЭС и квитанциями о непринятии архи" &
    "вных файлов ЭС"
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(150, 43)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Size = New System.Drawing.Size(386, 24)
        Me.chkNewDirectory.TabIndex = 0
        Me.chkNewDirectory.Text = "сформировать квитанции в новом каталоге"
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(150, 67)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(556, 20)
        Me.tbNewDirectory.TabIndex = 1
        Me.tbNewDirectory.TabStop = False
        '
        'tbPathToKVIT
        '
        Me.tbPathToKVIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPathToKVIT.Location = New System.Drawing.Point(150, 19)
        Me.tbPathToKVIT.Name = "tbPathToKVIT"
        Me.tbPathToKVIT.ReadOnly = True
        Me.tbPathToKVIT.Size = New System.Drawing.Size(556, 20)
        Me.tbPathToKVIT.TabIndex = 8
        Me.tbPathToKVIT.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Путь к каталогу"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbOtv
        '
        Me.GbOtv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbOtv.Controls.Add(Me.cmbFIO)
        Me.GbOtv.Controls.Add(Me.Label19)
        Me.GbOtv.Controls.Add(Me.Label6)
        Me.GbOtv.Controls.Add(Me.tbTELEFON)
        Me.GbOtv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbOtv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbOtv.Location = New System.Drawing.Point(8, 109)
        Me.GbOtv.Name = "GbOtv"
        Me.GbOtv.Size = New System.Drawing.Size(756, 45)
        Me.GbOtv.TabIndex = 38
        Me.GbOtv.TabStop = False
        Me.GbOtv.Text = "Ответственное лицо, сформировавшее квитанции"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(150, 20)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(281, 21)
        Me.cmbFIO.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(437, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Контактный телефон"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Оператор"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTELEFON.Location = New System.Drawing.Point(581, 20)
        Me.tbTELEFON.MaxLength = 15
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(125, 20)
        Me.tbTELEFON.TabIndex = 14
        '
        'btnProt
        '
        Me.btnProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProt.Enabled = False
        Me.btnProt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProt.Location = New System.Drawing.Point(158, 568)
        Me.btnProt.Name = "btnProt"
        Me.btnProt.Size = New System.Drawing.Size(133, 23)
        Me.btnProt.TabIndex = 43
        Me.btnProt.Text = "Протокол загрузки"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(306, 568)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(133, 23)
        Me.btnTuner.TabIndex = 44
        Me.btnTuner.Text = "Настройка загрузки"
        '
        'FrmGTD_ES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(767, 595)
        Me.Controls.Add(Me.gbKvitES)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.btnProt)
        Me.Controls.Add(Me.GbOtv)
        Me.Controls.Add(Me.gbKvitARJ)
        Me.Controls.Add(Me.gbKVIT)
        Me.Controls.Add(Me.btnGTD_ARJ)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveES)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmGTD_ES"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Приём электронных сообщений (ЭС) из ФТС России, содержащих информацию о декларац" &
    "иях на товары"
        Me.gbKvitES.ResumeLayout(False)
        Me.gbKvitES.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKvitARJ.ResumeLayout(False)
        Me.gbKvitARJ.PerformLayout()
        Me.gbKVIT.ResumeLayout(False)
        Me.gbKVIT.PerformLayout()
        Me.GbOtv.ResumeLayout(False)
        Me.GbOtv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
