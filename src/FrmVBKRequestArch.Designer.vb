<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVBKRequestArch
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbARJ = New System.Windows.Forms.GroupBox()
        Me.dateDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_ARJ = New System.Windows.Forms.TextBox()
        Me.txtDATE_F = New System.Windows.Forms.Label()
        Me.txtNUM_ARJ = New System.Windows.Forms.Label()
        Me.txtNameARJ = New System.Windows.Forms.Label()
        Me.tbNameARJ = New System.Windows.Forms.TextBox()
        Me.btnShowFolderARJ = New System.Windows.Forms.Button()
        Me.tbFolderARJ = New System.Windows.Forms.TextBox()
        Me.txtFolderARJ = New System.Windows.Forms.Label()
        Me.folderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnArch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridZAPROS = New BCCAS.Data.GridView()
        Me.FILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_MAKE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILEPATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILESIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LASTWRITE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txtFolderES = New System.Windows.Forms.Label()
        Me.tbFolderVBK = New System.Windows.Forms.TextBox()
        Me.btnShowFolderVBK = New System.Windows.Forms.Button()
        Me.gbVBK = New System.Windows.Forms.GroupBox()
        Me.gbOtv = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.txtTELEFON = New System.Windows.Forms.Label()
        Me.tbDOLGNOST = New System.Windows.Forms.TextBox()
        Me.txtDOLGNOST = New System.Windows.Forms.Label()
        Me.txtFIO = New System.Windows.Forms.Label()
        Me.tbTELEFON = New System.Windows.Forms.TextBox()
        Me.gbARJ.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridZAPROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVBK.SuspendLayout()
        Me.gbOtv.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbARJ
        '
        Me.gbARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbARJ.Controls.Add(Me.dateDATE_F)
        Me.gbARJ.Controls.Add(Me.tbNUM_ARJ)
        Me.gbARJ.Controls.Add(Me.txtDATE_F)
        Me.gbARJ.Controls.Add(Me.txtNUM_ARJ)
        Me.gbARJ.Controls.Add(Me.txtNameARJ)
        Me.gbARJ.Controls.Add(Me.tbNameARJ)
        Me.gbARJ.Controls.Add(Me.btnShowFolderARJ)
        Me.gbARJ.Controls.Add(Me.tbFolderARJ)
        Me.gbARJ.Controls.Add(Me.txtFolderARJ)
        Me.gbARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbARJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbARJ.Location = New System.Drawing.Point(3, 5)
        Me.gbARJ.Name = "gbARJ"
        Me.gbARJ.Size = New System.Drawing.Size(779, 104)
        Me.gbARJ.TabIndex = 2
        Me.gbARJ.TabStop = False
        Me.gbARJ.Text = "Архивный файл, содержащий запросы ВБК"
        '
        'dateDATE_F
        '
        Me.dateDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateDATE_F.Location = New System.Drawing.Point(657, 23)
        Me.dateDATE_F.MaxLength = 10
        Me.dateDATE_F.Name = "dateDATE_F"
        Me.dateDATE_F.ReadOnly = True
        Me.dateDATE_F.Size = New System.Drawing.Size(115, 20)
        Me.dateDATE_F.TabIndex = 2
        Me.dateDATE_F.TabStop = False
        '
        'tbNUM_ARJ
        '
        Me.tbNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_ARJ.Location = New System.Drawing.Point(226, 23)
        Me.tbNUM_ARJ.MaxLength = 3
        Me.tbNUM_ARJ.Name = "tbNUM_ARJ"
        Me.tbNUM_ARJ.Size = New System.Drawing.Size(83, 20)
        Me.tbNUM_ARJ.TabIndex = 1
        '
        'txtDATE_F
        '
        Me.txtDATE_F.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDATE_F.Location = New System.Drawing.Point(315, 23)
        Me.txtDATE_F.Name = "txtDATE_F"
        Me.txtDATE_F.Size = New System.Drawing.Size(336, 20)
        Me.txtDATE_F.TabIndex = 23
        Me.txtDATE_F.Text = "Дата формирования и отправки файла в Банк России"
        Me.txtDATE_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_ARJ
        '
        Me.txtNUM_ARJ.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNUM_ARJ.Location = New System.Drawing.Point(8, 23)
        Me.txtNUM_ARJ.Name = "txtNUM_ARJ"
        Me.txtNUM_ARJ.Size = New System.Drawing.Size(212, 20)
        Me.txtNUM_ARJ.TabIndex = 22
        Me.txtNUM_ARJ.Text = "№ п/п архивного файла за день"
        Me.txtNUM_ARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameARJ
        '
        Me.txtNameARJ.BackColor = System.Drawing.Color.Silver
        Me.txtNameARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNameARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNameARJ.Location = New System.Drawing.Point(8, 48)
        Me.txtNameARJ.Name = "txtNameARJ"
        Me.txtNameARJ.Size = New System.Drawing.Size(212, 20)
        Me.txtNameARJ.TabIndex = 14
        Me.txtNameARJ.Text = "Имя архивного файла"
        Me.txtNameARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameARJ
        '
        Me.tbNameARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNameARJ.Location = New System.Drawing.Point(226, 48)
        Me.tbNameARJ.MaxLength = 100
        Me.tbNameARJ.Name = "tbNameARJ"
        Me.tbNameARJ.ReadOnly = True
        Me.tbNameARJ.Size = New System.Drawing.Size(546, 20)
        Me.tbNameARJ.TabIndex = 7
        Me.tbNameARJ.TabStop = False
        '
        'btnShowFolderARJ
        '
        Me.btnShowFolderARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowFolderARJ.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.btnShowFolderARJ.Location = New System.Drawing.Point(747, 72)
        Me.btnShowFolderARJ.Name = "btnShowFolderARJ"
        Me.btnShowFolderARJ.Size = New System.Drawing.Size(26, 22)
        Me.btnShowFolderARJ.TabIndex = 3
        '
        'tbFolderARJ
        '
        Me.tbFolderARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFolderARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFolderARJ.Location = New System.Drawing.Point(226, 73)
        Me.tbFolderARJ.MaxLength = 255
        Me.tbFolderARJ.Name = "tbFolderARJ"
        Me.tbFolderARJ.ReadOnly = True
        Me.tbFolderARJ.Size = New System.Drawing.Size(518, 20)
        Me.tbFolderARJ.TabIndex = 8
        Me.tbFolderARJ.TabStop = False
        '
        'txtFolderARJ
        '
        Me.txtFolderARJ.BackColor = System.Drawing.Color.Silver
        Me.txtFolderARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFolderARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolderARJ.Location = New System.Drawing.Point(8, 73)
        Me.txtFolderARJ.Name = "txtFolderARJ"
        Me.txtFolderARJ.Size = New System.Drawing.Size(212, 20)
        Me.txtFolderARJ.TabIndex = 37
        Me.txtFolderARJ.Text = "Каталог с архивными файлами"
        Me.txtFolderARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(707, 487)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnArch
        '
        Me.btnArch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArch.Location = New System.Drawing.Point(523, 487)
        Me.btnArch.Name = "btnArch"
        Me.btnArch.Size = New System.Drawing.Size(178, 23)
        Me.btnArch.TabIndex = 6
        Me.btnArch.Text = "Сформировать архивный файл"
        Me.btnArch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.gridZAPROS)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 252)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(779, 218)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Список запросов ВБК, снабжённых КА и зашифрованных"
        '
        'gridZAPROS
        '
        Me.gridZAPROS.AllowUserToAddRows = False
        Me.gridZAPROS.AllowUserToChooseRows = True
        Me.gridZAPROS.AllowUserToDeleteRows = False
        Me.gridZAPROS.AllowUserToOrderColumns = True
        Me.gridZAPROS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridZAPROS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridZAPROS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZAPROS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridZAPROS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZAPROS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FILENAME, Me.N_PS, Me.D_MAKE, Me.FILEPATH, Me.FILESIZE, Me.D_LASTWRITE})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZAPROS.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridZAPROS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridZAPROS.Legend = Nothing
        Me.gridZAPROS.Location = New System.Drawing.Point(3, 16)
        Me.gridZAPROS.Name = "gridZAPROS"
        Me.gridZAPROS.ReadOnly = True
        Me.gridZAPROS.RowHeadersVisible = False
        Me.gridZAPROS.RowHeadersWidth = 45
        Me.gridZAPROS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZAPROS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridZAPROS.RowTemplate.Height = 19
        Me.gridZAPROS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZAPROS.Size = New System.Drawing.Size(773, 199)
        Me.gridZAPROS.TabIndex = 51
        Me.gridZAPROS.TabStop = False
        '
        'FILENAME
        '
        Me.FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILENAME.DataPropertyName = "FILENAME"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILENAME.DefaultCellStyle = DataGridViewCellStyle4
        Me.FILENAME.FillWeight = 251.0!
        Me.FILENAME.HeaderText = "Имя файла запроса"
        Me.FILENAME.IsPrimaryKey = True
        Me.FILENAME.Name = "FILENAME"
        Me.FILENAME.ReadOnly = True
        Me.FILENAME.Width = 310
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle5
        Me.N_PS.FillWeight = 151.0!
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 151
        '
        'D_MAKE
        '
        Me.D_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_MAKE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateYYYYMMDD
        Me.D_MAKE.DataPropertyName = "D_MAKE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.D_MAKE.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_MAKE.HeaderText = "Дата формирования запроса"
        Me.D_MAKE.Name = "D_MAKE"
        Me.D_MAKE.ReadOnly = True
        Me.D_MAKE.Width = 110
        '
        'FILEPATH
        '
        Me.FILEPATH.AllowUserToSee = False
        Me.FILEPATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILEPATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILEPATH.DataPropertyName = "FILEPATH"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILEPATH.DefaultCellStyle = DataGridViewCellStyle10
        Me.FILEPATH.HeaderText = "Путь к файлу запроса"
        Me.FILEPATH.Name = "FILEPATH"
        Me.FILEPATH.ReadOnly = True
        Me.FILEPATH.Visible = False
        Me.FILEPATH.Width = 5
        '
        'FILESIZE
        '
        Me.FILESIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FILESIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILESIZE.DataPropertyName = "FILESIZE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.FILESIZE.DefaultCellStyle = DataGridViewCellStyle6
        Me.FILESIZE.HeaderText = "Размер файла (в байтах)"
        Me.FILESIZE.Name = "FILESIZE"
        Me.FILESIZE.ReadOnly = True
        Me.FILESIZE.Width = 120
        '
        'D_LASTWRITE
        '
        Me.D_LASTWRITE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LASTWRITE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LASTWRITE.DataPropertyName = "D_LASTWRITE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy HH:mm:ss"
        Me.D_LASTWRITE.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_LASTWRITE.HeaderText = "Дата и время создания файла"
        Me.D_LASTWRITE.Name = "D_LASTWRITE"
        Me.D_LASTWRITE.ReadOnly = True
        Me.D_LASTWRITE.Width = 130
        '
        'txtFolderES
        '
        Me.txtFolderES.BackColor = System.Drawing.Color.Silver
        Me.txtFolderES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFolderES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolderES.Location = New System.Drawing.Point(8, 23)
        Me.txtFolderES.Name = "txtFolderES"
        Me.txtFolderES.Size = New System.Drawing.Size(212, 20)
        Me.txtFolderES.TabIndex = 37
        Me.txtFolderES.Text = "Путь к каталогу с запросами ВБК"
        Me.txtFolderES.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFolderVBK
        '
        Me.tbFolderVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFolderVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFolderVBK.Location = New System.Drawing.Point(226, 23)
        Me.tbFolderVBK.MaxLength = 255
        Me.tbFolderVBK.Name = "tbFolderVBK"
        Me.tbFolderVBK.ReadOnly = True
        Me.tbFolderVBK.Size = New System.Drawing.Size(518, 20)
        Me.tbFolderVBK.TabIndex = 14
        Me.tbFolderVBK.TabStop = False
        '
        'btnShowFolderVBK
        '
        Me.btnShowFolderVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowFolderVBK.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.btnShowFolderVBK.Location = New System.Drawing.Point(747, 22)
        Me.btnShowFolderVBK.Name = "btnShowFolderVBK"
        Me.btnShowFolderVBK.Size = New System.Drawing.Size(26, 22)
        Me.btnShowFolderVBK.TabIndex = 15
        '
        'gbVBK
        '
        Me.gbVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVBK.Controls.Add(Me.btnShowFolderVBK)
        Me.gbVBK.Controls.Add(Me.tbFolderVBK)
        Me.gbVBK.Controls.Add(Me.txtFolderES)
        Me.gbVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbVBK.Location = New System.Drawing.Point(3, 195)
        Me.gbVBK.Name = "gbVBK"
        Me.gbVBK.Size = New System.Drawing.Size(779, 51)
        Me.gbVBK.TabIndex = 13
        Me.gbVBK.TabStop = False
        Me.gbVBK.Text = "Запросы ВБК, снабжённые КА и зашифрованные"
        '
        'gbOtv
        '
        Me.gbOtv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOtv.Controls.Add(Me.cmbFIO)
        Me.gbOtv.Controls.Add(Me.txtTELEFON)
        Me.gbOtv.Controls.Add(Me.tbDOLGNOST)
        Me.gbOtv.Controls.Add(Me.txtDOLGNOST)
        Me.gbOtv.Controls.Add(Me.txtFIO)
        Me.gbOtv.Controls.Add(Me.tbTELEFON)
        Me.gbOtv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbOtv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOtv.Location = New System.Drawing.Point(3, 113)
        Me.gbOtv.Name = "gbOtv"
        Me.gbOtv.Size = New System.Drawing.Size(779, 76)
        Me.gbOtv.TabIndex = 9
        Me.gbOtv.TabStop = False
        Me.gbOtv.Text = "Ответственное лицо, сформировавшее архивный файл"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFIO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIO.DisplayMember = "FIO"
        Me.cmbFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIO.FormattingEnabled = True
        Me.cmbFIO.Location = New System.Drawing.Point(226, 23)
        Me.cmbFIO.MaxLength = 100
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(546, 21)
        Me.cmbFIO.TabIndex = 10
        Me.cmbFIO.ValueMember = "FIO"
        '
        'txtTELEFON
        '
        Me.txtTELEFON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTELEFON.BackColor = System.Drawing.Color.Silver
        Me.txtTELEFON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTELEFON.Location = New System.Drawing.Point(467, 48)
        Me.txtTELEFON.Name = "txtTELEFON"
        Me.txtTELEFON.Size = New System.Drawing.Size(136, 20)
        Me.txtTELEFON.TabIndex = 37
        Me.txtTELEFON.Text = "Контактный телефон"
        Me.txtTELEFON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOLGNOST
        '
        Me.tbDOLGNOST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLGNOST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDOLGNOST.Location = New System.Drawing.Point(226, 48)
        Me.tbDOLGNOST.MaxLength = 100
        Me.tbDOLGNOST.Name = "tbDOLGNOST"
        Me.tbDOLGNOST.Size = New System.Drawing.Size(235, 20)
        Me.tbDOLGNOST.TabIndex = 11
        '
        'txtDOLGNOST
        '
        Me.txtDOLGNOST.BackColor = System.Drawing.Color.Silver
        Me.txtDOLGNOST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDOLGNOST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDOLGNOST.Location = New System.Drawing.Point(8, 48)
        Me.txtDOLGNOST.Name = "txtDOLGNOST"
        Me.txtDOLGNOST.Size = New System.Drawing.Size(212, 20)
        Me.txtDOLGNOST.TabIndex = 14
        Me.txtDOLGNOST.Text = "Должность"
        Me.txtDOLGNOST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIO
        '
        Me.txtFIO.BackColor = System.Drawing.Color.Silver
        Me.txtFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFIO.Location = New System.Drawing.Point(8, 23)
        Me.txtFIO.Name = "txtFIO"
        Me.txtFIO.Size = New System.Drawing.Size(212, 21)
        Me.txtFIO.TabIndex = 13
        Me.txtFIO.Text = "ФИО"
        Me.txtFIO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTELEFON.Location = New System.Drawing.Point(609, 48)
        Me.tbTELEFON.MaxLength = 15
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(163, 20)
        Me.tbTELEFON.TabIndex = 12
        '
        'FrmVBKRequestArch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 518)
        Me.Controls.Add(Me.gbOtv)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnArch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbVBK)
        Me.Controls.Add(Me.gbARJ)
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_UK
        Me.Name = "FrmVBKRequestArch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование архивного файла с запросами ВБК в Банк России"
        Me.gbARJ.ResumeLayout(False)
        Me.gbARJ.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gridZAPROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVBK.ResumeLayout(False)
        Me.gbVBK.PerformLayout()
        Me.gbOtv.ResumeLayout(False)
        Me.gbOtv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbARJ As System.Windows.Forms.GroupBox
    Friend WithEvents dateDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_ARJ As System.Windows.Forms.TextBox
    Friend WithEvents txtDATE_F As System.Windows.Forms.Label
    Friend WithEvents txtNUM_ARJ As System.Windows.Forms.Label
    Friend WithEvents txtNameARJ As System.Windows.Forms.Label
    Friend WithEvents tbNameARJ As System.Windows.Forms.TextBox
    Friend WithEvents btnShowFolderARJ As System.Windows.Forms.Button
    Friend WithEvents tbFolderARJ As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderARJ As System.Windows.Forms.Label
    Friend WithEvents folderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnArch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridZAPROS As BCCAS.Data.GridView
    Friend WithEvents txtFolderES As System.Windows.Forms.Label
    Friend WithEvents tbFolderVBK As System.Windows.Forms.TextBox
    Friend WithEvents btnShowFolderVBK As System.Windows.Forms.Button
    Friend WithEvents gbVBK As System.Windows.Forms.GroupBox
    Friend WithEvents gbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents txtTELEFON As System.Windows.Forms.Label
    Friend WithEvents tbDOLGNOST As System.Windows.Forms.TextBox
    Friend WithEvents txtDOLGNOST As System.Windows.Forms.Label
    Friend WithEvents txtFIO As System.Windows.Forms.Label
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents FILENAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILEPATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILESIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_LASTWRITE As BCCAS.Data.GridViewTextBoxColumn
End Class
