<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_1216_ARJ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXmlDoc_1216_ARJ))
        Me.gbARJ = New System.Windows.Forms.GroupBox()
        Me.tbNewDirectoryARJ = New System.Windows.Forms.TextBox()
        Me.cbNewDirectoryARJ = New System.Windows.Forms.CheckBox()
        Me.dateDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_ARJ = New System.Windows.Forms.TextBox()
        Me.txtDATE_F = New System.Windows.Forms.Label()
        Me.txtNUM_ARJ = New System.Windows.Forms.Label()
        Me.txtNameARJ = New System.Windows.Forms.Label()
        Me.tbNameARJ = New System.Windows.Forms.TextBox()
        Me.btnShowFolderARJ = New System.Windows.Forms.Button()
        Me.tbFolderARJ = New System.Windows.Forms.TextBox()
        Me.txtFolderARJ = New System.Windows.Forms.Label()
        Me.gbOtv = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.txtTELEFON = New System.Windows.Forms.Label()
        Me.tbDOLGNOST = New System.Windows.Forms.TextBox()
        Me.txtDOLGNOST = New System.Windows.Forms.Label()
        Me.txtFIO = New System.Windows.Forms.Label()
        Me.tbTELEFON = New System.Windows.Forms.TextBox()
        Me.gbZAPROS = New System.Windows.Forms.GroupBox()
        Me.txtZAPROS_STATUS = New System.Windows.Forms.Label()
        Me.cmbZAPROS_STATUS = New System.Windows.Forms.ComboBox()
        Me.btnShowFolderVBK = New System.Windows.Forms.Button()
        Me.tbFolderZAPROS = New System.Windows.Forms.TextBox()
        Me.txtFolderZAPROS = New System.Windows.Forms.Label()
        Me.btnJournal = New System.Windows.Forms.Button()
        Me.btnMakeARJ = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.folderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtListZAPROS = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.Label()
        Me.gridZAPROS = New BCCAS.Data.GridView()
        Me.ZAPROS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAPROS_STATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_MAKE_ZAPROS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAPROS_PATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IS_CRYPT = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.ERROR_KA = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.ERROR_XML8 = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNB_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_LASTWRITE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAPROS_STATUS_INT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ALL_ERRORS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.menuVBK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miAllGoodVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.miNoBadVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.progress = New System.Windows.Forms.ProgressBar()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbCrypt = New System.Windows.Forms.RadioButton()
        Me.rbNotCrypt = New System.Windows.Forms.RadioButton()
        Me.bAddZapros = New System.Windows.Forms.Button()
        Me.bEditZapros = New System.Windows.Forms.Button()
        Me.bDeleteZapros = New System.Windows.Forms.Button()
        Me.gbARJ.SuspendLayout()
        Me.gbOtv.SuspendLayout()
        Me.gbZAPROS.SuspendLayout()
        CType(Me.gridZAPROS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuVBK.SuspendLayout()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbARJ
        '
        Me.gbARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbARJ.Controls.Add(Me.tbNewDirectoryARJ)
        Me.gbARJ.Controls.Add(Me.cbNewDirectoryARJ)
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
        Me.gbARJ.Location = New System.Drawing.Point(8, 5)
        Me.gbARJ.Name = "gbARJ"
        Me.gbARJ.Size = New System.Drawing.Size(779, 127)
        Me.gbARJ.TabIndex = 1
        Me.gbARJ.TabStop = False
        Me.gbARJ.Text = "Архивный файл, содержащий запросы ВБК"
        '
        'tbNewDirectoryARJ
        '
        Me.tbNewDirectoryARJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectoryARJ.Enabled = False
        Me.tbNewDirectoryARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectoryARJ.Location = New System.Drawing.Point(339, 98)
        Me.tbNewDirectoryARJ.MaxLength = 255
        Me.tbNewDirectoryARJ.Name = "tbNewDirectoryARJ"
        Me.tbNewDirectoryARJ.Size = New System.Drawing.Size(433, 20)
        Me.tbNewDirectoryARJ.TabIndex = 7
        '
        'cbNewDirectoryARJ
        '
        Me.cbNewDirectoryARJ.BackColor = System.Drawing.Color.Silver
        Me.cbNewDirectoryARJ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbNewDirectoryARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbNewDirectoryARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbNewDirectoryARJ.Location = New System.Drawing.Point(8, 98)
        Me.cbNewDirectoryARJ.Name = "cbNewDirectoryARJ"
        Me.cbNewDirectoryARJ.Padding = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.cbNewDirectoryARJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbNewDirectoryARJ.Size = New System.Drawing.Size(325, 20)
        Me.cbNewDirectoryARJ.TabIndex = 6
        Me.cbNewDirectoryARJ.Text = "Сформировать архивный файл в новом каталоге"
        Me.cbNewDirectoryARJ.UseVisualStyleBackColor = False
        '
        'dateDATE_F
        '
        Me.dateDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateDATE_F.Location = New System.Drawing.Point(680, 23)
        Me.dateDATE_F.MaxLength = 10
        Me.dateDATE_F.Name = "dateDATE_F"
        Me.dateDATE_F.ReadOnly = True
        Me.dateDATE_F.Size = New System.Drawing.Size(92, 20)
        Me.dateDATE_F.TabIndex = 2
        Me.dateDATE_F.TabStop = False
        '
        'tbNUM_ARJ
        '
        Me.tbNUM_ARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_ARJ.Location = New System.Drawing.Point(226, 23)
        Me.tbNUM_ARJ.MaxLength = 3
        Me.tbNUM_ARJ.Name = "tbNUM_ARJ"
        Me.tbNUM_ARJ.Size = New System.Drawing.Size(107, 20)
        Me.tbNUM_ARJ.TabIndex = 1
        '
        'txtDATE_F
        '
        Me.txtDATE_F.BackColor = System.Drawing.Color.Silver
        Me.txtDATE_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDATE_F.Location = New System.Drawing.Point(339, 23)
        Me.txtDATE_F.Name = "txtDATE_F"
        Me.txtDATE_F.Size = New System.Drawing.Size(335, 20)
        Me.txtDATE_F.TabIndex = 23
        Me.txtDATE_F.Text = "Дата формирования и отправки файла в Банк России"
        Me.txtDATE_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNUM_ARJ
        '
        Me.txtNUM_ARJ.BackColor = System.Drawing.Color.Silver
        Me.txtNUM_ARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.txtNameARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.btnShowFolderARJ.Image = My.Resources.Resources.img_Folder_16x16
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
        Me.tbFolderARJ.Size = New System.Drawing.Size(515, 20)
        Me.tbFolderARJ.TabIndex = 8
        Me.tbFolderARJ.TabStop = False
        '
        'txtFolderARJ
        '
        Me.txtFolderARJ.BackColor = System.Drawing.Color.Silver
        Me.txtFolderARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFolderARJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolderARJ.Location = New System.Drawing.Point(8, 73)
        Me.txtFolderARJ.Name = "txtFolderARJ"
        Me.txtFolderARJ.Size = New System.Drawing.Size(212, 20)
        Me.txtFolderARJ.TabIndex = 37
        Me.txtFolderARJ.Text = "Каталог с архивными файлами"
        Me.txtFolderARJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.gbOtv.Location = New System.Drawing.Point(8, 141)
        Me.gbOtv.Name = "gbOtv"
        Me.gbOtv.Size = New System.Drawing.Size(779, 76)
        Me.gbOtv.TabIndex = 2
        Me.gbOtv.TabStop = False
        Me.gbOtv.Text = "Ответственное лицо, сформировавшее архивный файл"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.Location = New System.Drawing.Point(226, 23)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(546, 21)
        Me.cmbFIO.TabIndex = 1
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
        Me.tbDOLGNOST.TabIndex = 2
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
        Me.tbTELEFON.TabIndex = 3
        '
        'gbZAPROS
        '
        Me.gbZAPROS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbZAPROS.Controls.Add(Me.txtZAPROS_STATUS)
        Me.gbZAPROS.Controls.Add(Me.cmbZAPROS_STATUS)
        Me.gbZAPROS.Controls.Add(Me.btnShowFolderVBK)
        Me.gbZAPROS.Controls.Add(Me.tbFolderZAPROS)
        Me.gbZAPROS.Controls.Add(Me.txtFolderZAPROS)
        Me.gbZAPROS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbZAPROS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbZAPROS.Location = New System.Drawing.Point(8, 228)
        Me.gbZAPROS.Name = "gbZAPROS"
        Me.gbZAPROS.Size = New System.Drawing.Size(779, 76)
        Me.gbZAPROS.TabIndex = 3
        Me.gbZAPROS.TabStop = False
        Me.gbZAPROS.Text = "Запросы ВБК"
        '
        'txtZAPROS_STATUS
        '
        Me.txtZAPROS_STATUS.BackColor = System.Drawing.Color.Silver
        Me.txtZAPROS_STATUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtZAPROS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtZAPROS_STATUS.Location = New System.Drawing.Point(8, 47)
        Me.txtZAPROS_STATUS.Name = "txtZAPROS_STATUS"
        Me.txtZAPROS_STATUS.Size = New System.Drawing.Size(212, 21)
        Me.txtZAPROS_STATUS.TabIndex = 40
        Me.txtZAPROS_STATUS.Text = "Условие отбора запросов ВБК"
        Me.txtZAPROS_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbZAPROS_STATUS
        '
        Me.cmbZAPROS_STATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbZAPROS_STATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZAPROS_STATUS.FormattingEnabled = True
        Me.cmbZAPROS_STATUS.Items.AddRange(New Object() {"Все запросы", "Запросы, которые рекомендуется направить в Банк России", "Запросы, находящиеся в обработке", "Запросы, по которым получена ВБК", "Запросы, ВБК по которым отсутствует в Банке России", "Запросы, при обработке которых возникли ошибки в Банке России"})
        Me.cmbZAPROS_STATUS.Location = New System.Drawing.Point(226, 47)
        Me.cmbZAPROS_STATUS.Name = "cmbZAPROS_STATUS"
        Me.cmbZAPROS_STATUS.Size = New System.Drawing.Size(546, 21)
        Me.cmbZAPROS_STATUS.TabIndex = 39
        '
        'btnShowFolderVBK
        '
        Me.btnShowFolderVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowFolderVBK.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnShowFolderVBK.Location = New System.Drawing.Point(747, 22)
        Me.btnShowFolderVBK.Name = "btnShowFolderVBK"
        Me.btnShowFolderVBK.Size = New System.Drawing.Size(26, 22)
        Me.btnShowFolderVBK.TabIndex = 1
        '
        'tbFolderZAPROS
        '
        Me.tbFolderZAPROS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFolderZAPROS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFolderZAPROS.Location = New System.Drawing.Point(226, 23)
        Me.tbFolderZAPROS.MaxLength = 255
        Me.tbFolderZAPROS.Name = "tbFolderZAPROS"
        Me.tbFolderZAPROS.ReadOnly = True
        Me.tbFolderZAPROS.Size = New System.Drawing.Size(515, 20)
        Me.tbFolderZAPROS.TabIndex = 8
        Me.tbFolderZAPROS.TabStop = False
        '
        'txtFolderZAPROS
        '
        Me.txtFolderZAPROS.BackColor = System.Drawing.Color.Silver
        Me.txtFolderZAPROS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFolderZAPROS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFolderZAPROS.Location = New System.Drawing.Point(8, 23)
        Me.txtFolderZAPROS.Name = "txtFolderZAPROS"
        Me.txtFolderZAPROS.Size = New System.Drawing.Size(212, 20)
        Me.txtFolderZAPROS.TabIndex = 37
        Me.txtFolderZAPROS.Text = "Путь к каталогу с запросами ВБК"
        Me.txtFolderZAPROS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.BackColor = System.Drawing.SystemColors.Control
        Me.btnJournal.Location = New System.Drawing.Point(253, 15)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(240, 32)
        Me.btnJournal.TabIndex = 42
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        Me.btnJournal.UseVisualStyleBackColor = False
        '
        'btnMakeARJ
        '
        Me.btnMakeARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeARJ.Enabled = False
        Me.btnMakeARJ.Location = New System.Drawing.Point(7, 570)
        Me.btnMakeARJ.Name = "btnMakeARJ"
        Me.btnMakeARJ.Size = New System.Drawing.Size(240, 32)
        Me.btnMakeARJ.TabIndex = 41
        Me.btnMakeARJ.Text = "Сформировать архивный файл"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(679, 570)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 32)
        Me.btnClose.TabIndex = 43
        Me.btnClose.Text = "Закрыть"
        '
        'txtListZAPROS
        '
        Me.txtListZAPROS.AutoSize = True
        Me.txtListZAPROS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtListZAPROS.Location = New System.Drawing.Point(14, 319)
        Me.txtListZAPROS.Name = "txtListZAPROS"
        Me.txtListZAPROS.Size = New System.Drawing.Size(142, 13)
        Me.txtListZAPROS.TabIndex = 49
        Me.txtListZAPROS.Text = "Список запросов ВБК:"
        '
        'txtInfo
        '
        Me.txtInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtInfo.Location = New System.Drawing.Point(134, 537)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(610, 16)
        Me.txtInfo.TabIndex = 52
        Me.txtInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCount.Location = New System.Drawing.Point(8, 537)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(126, 16)
        Me.txtCount.TabIndex = 51
        Me.txtCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.gridZAPROS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZAPROS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZAPROS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridZAPROS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZAPROS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZAPROS_NAME, Me.ZAPROS_STATUS, Me.N_PS, Me.DATE_MAKE_ZAPROS, Me.ZAPROS_PATH, Me.IS_CRYPT, Me.ERROR_KA, Me.ERROR_XML8, Me.D_PS, Me.REGNB_CLOSE, Me.D_CLOSE, Me.O_CLOSE, Me.FILE_SIZE, Me.DATE_LASTWRITE, Me.ZAPROS_STATUS_INT, Me.ALL_ERRORS})
        Me.gridZAPROS.ContextMenuStrip = Me.menuVBK
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZAPROS.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridZAPROS.Legend = Nothing
        Me.gridZAPROS.Location = New System.Drawing.Point(8, 340)
        Me.gridZAPROS.Name = "gridZAPROS"
        Me.gridZAPROS.ReadOnly = True
        Me.gridZAPROS.RowHeadersVisible = False
        Me.gridZAPROS.RowHeadersWidth = 45
        Me.gridZAPROS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZAPROS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridZAPROS.RowTemplate.Height = 19
        Me.gridZAPROS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZAPROS.Size = New System.Drawing.Size(735, 196)
        Me.gridZAPROS.TabIndex = 50
        Me.gridZAPROS.TabStop = False
        '
        'ZAPROS_NAME
        '
        Me.ZAPROS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAPROS_NAME.DataPropertyName = "ZAPROS_NAME"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_NAME.DefaultCellStyle = DataGridViewCellStyle5
        Me.ZAPROS_NAME.FillWeight = 251.0!
        Me.ZAPROS_NAME.HeaderText = "Имя файла запроса"
        Me.ZAPROS_NAME.IsPrimaryKey = True
        Me.ZAPROS_NAME.Name = "ZAPROS_NAME"
        Me.ZAPROS_NAME.ReadOnly = True
        Me.ZAPROS_NAME.Width = 310
        '
        'ZAPROS_STATUS
        '
        Me.ZAPROS_STATUS.DataPropertyName = "ZAPROS_STATUS"
        Me.ZAPROS_STATUS.HeaderText = "Результат проверки"
        Me.ZAPROS_STATUS.Name = "ZAPROS_STATUS"
        Me.ZAPROS_STATUS.ReadOnly = True
        Me.ZAPROS_STATUS.Width = 200
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle6
        Me.N_PS.FillWeight = 151.0!
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 151
        '
        'DATE_MAKE_ZAPROS
        '
        Me.DATE_MAKE_ZAPROS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_MAKE_ZAPROS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_MAKE_ZAPROS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.DATE_MAKE_ZAPROS.DataPropertyName = "DATE_MAKE_ZAPROS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.DATE_MAKE_ZAPROS.DefaultCellStyle = DataGridViewCellStyle7
        Me.DATE_MAKE_ZAPROS.HeaderText = "Дата формирования запроса"
        Me.DATE_MAKE_ZAPROS.Name = "DATE_MAKE_ZAPROS"
        Me.DATE_MAKE_ZAPROS.ReadOnly = True
        Me.DATE_MAKE_ZAPROS.Width = 148
        '
        'ZAPROS_PATH
        '
        Me.ZAPROS_PATH.AllowUserToSee = False
        Me.ZAPROS_PATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_PATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAPROS_PATH.DataPropertyName = "ZAPROS_PATH"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_PATH.DefaultCellStyle = DataGridViewCellStyle8
        Me.ZAPROS_PATH.HeaderText = "Путь к файлу запроса"
        Me.ZAPROS_PATH.Name = "ZAPROS_PATH"
        Me.ZAPROS_PATH.ReadOnly = True
        Me.ZAPROS_PATH.Visible = False
        Me.ZAPROS_PATH.Width = 5
        '
        'IS_CRYPT
        '
        Me.IS_CRYPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IS_CRYPT.DataPropertyName = "IS_CRYPT"
        Me.IS_CRYPT.HeaderText = "Запрос зашифрован"
        Me.IS_CRYPT.MinimumWidth = 25
        Me.IS_CRYPT.Name = "IS_CRYPT"
        Me.IS_CRYPT.ReadOnly = True
        Me.IS_CRYPT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IS_CRYPT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ERROR_KA
        '
        Me.ERROR_KA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ERROR_KA.DataPropertyName = "ERROR_KA"
        Me.ERROR_KA.HeaderText = "Содержит КА"
        Me.ERROR_KA.MinimumWidth = 70
        Me.ERROR_KA.Name = "ERROR_KA"
        Me.ERROR_KA.ReadOnly = True
        Me.ERROR_KA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ERROR_KA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ERROR_KA.ToolTipText = "Содержит электронную цифровую подпись"
        Me.ERROR_KA.Visible = False
        Me.ERROR_KA.Width = 70
        '
        'ERROR_XML8
        '
        Me.ERROR_XML8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ERROR_XML8.DataPropertyName = "ERROR_XML8"
        Me.ERROR_XML8.HeaderText = "Несоответствие XSD схеме"
        Me.ERROR_XML8.MinimumWidth = 110
        Me.ERROR_XML8.Name = "ERROR_XML8"
        Me.ERROR_XML8.ReadOnly = True
        Me.ERROR_XML8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ERROR_XML8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ERROR_XML8.ToolTipText = "Несоответствие XSD схеме ЦБ РФ"
        Me.ERROR_XML8.Visible = False
        Me.ERROR_XML8.Width = 110
        '
        'D_PS
        '
        Me.D_PS.AllowUserToSee = False
        Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_PS.FillWeight = 42.67815!
        Me.D_PS.HeaderText = "Дата УК"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Visible = False
        Me.D_PS.Width = 83
        '
        'REGNB_CLOSE
        '
        Me.REGNB_CLOSE.AllowUserToSee = False
        Me.REGNB_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.REGNB_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB_CLOSE.DataPropertyName = "REGNB_CLOSE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_CLOSE.DefaultCellStyle = DataGridViewCellStyle10
        Me.REGNB_CLOSE.FillWeight = 77.0!
        Me.REGNB_CLOSE.HeaderText = "Последний Банк УК"
        Me.REGNB_CLOSE.Name = "REGNB_CLOSE"
        Me.REGNB_CLOSE.ReadOnly = True
        Me.REGNB_CLOSE.Visible = False
        Me.REGNB_CLOSE.Width = 77
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AllowUserToSee = False
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_CLOSE.FillWeight = 108.0!
        Me.D_CLOSE.HeaderText = "Дата снятия с учета"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Visible = False
        Me.D_CLOSE.Width = 110
        '
        'O_CLOSE
        '
        Me.O_CLOSE.AllowUserToSee = False
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle12
        Me.O_CLOSE.FillWeight = 85.0!
        Me.O_CLOSE.HeaderText = "Основание снятия с учета"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Visible = False
        Me.O_CLOSE.Width = 108
        '
        'FILE_SIZE
        '
        Me.FILE_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FILE_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_SIZE.DataPropertyName = "FILE_SIZE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.FILE_SIZE.DefaultCellStyle = DataGridViewCellStyle13
        Me.FILE_SIZE.HeaderText = "Размер файла (в байтах)"
        Me.FILE_SIZE.Name = "FILE_SIZE"
        Me.FILE_SIZE.ReadOnly = True
        Me.FILE_SIZE.Width = 120
        '
        'DATE_LASTWRITE
        '
        Me.DATE_LASTWRITE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_LASTWRITE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_LASTWRITE.DataPropertyName = "DATE_LASTWRITE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy HH:mm:ss"
        Me.DATE_LASTWRITE.DefaultCellStyle = DataGridViewCellStyle14
        Me.DATE_LASTWRITE.HeaderText = "Дата и время создания файла"
        Me.DATE_LASTWRITE.Name = "DATE_LASTWRITE"
        Me.DATE_LASTWRITE.ReadOnly = True
        Me.DATE_LASTWRITE.Width = 157
        '
        'ZAPROS_STATUS_INT
        '
        Me.ZAPROS_STATUS_INT.AllowUserToSee = False
        Me.ZAPROS_STATUS_INT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_STATUS_INT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAPROS_STATUS_INT.DataPropertyName = "ZAPROS_STATUS_INT"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAPROS_STATUS_INT.DefaultCellStyle = DataGridViewCellStyle15
        Me.ZAPROS_STATUS_INT.HeaderText = "ZAPROS_STATUS_INT"
        Me.ZAPROS_STATUS_INT.Name = "ZAPROS_STATUS_INT"
        Me.ZAPROS_STATUS_INT.ReadOnly = True
        Me.ZAPROS_STATUS_INT.Visible = False
        '
        'ALL_ERRORS
        '
        Me.ALL_ERRORS.AllowUserToSee = False
        Me.ALL_ERRORS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ALL_ERRORS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ALL_ERRORS.DataPropertyName = "ALL_ERRORS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ALL_ERRORS.DefaultCellStyle = DataGridViewCellStyle16
        Me.ALL_ERRORS.HeaderText = "ALL_ERRORS"
        Me.ALL_ERRORS.Name = "ALL_ERRORS"
        Me.ALL_ERRORS.ReadOnly = True
        Me.ALL_ERRORS.Visible = False
        '
        'menuVBK
        '
        Me.menuVBK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAllGoodVBK, Me.miNoBadVBK})
        Me.menuVBK.Name = "menuVBK"
        Me.menuVBK.Size = New System.Drawing.Size(360, 48)
        '
        'miAllGoodVBK
        '
        Me.miAllGoodVBK.Name = "miAllGoodVBK"
        Me.miAllGoodVBK.Size = New System.Drawing.Size(359, 22)
        Me.miAllGoodVBK.Text = "Выбрать только файлы ВБК без ошибок"
        '
        'miNoBadVBK
        '
        Me.miNoBadVBK.Name = "miNoBadVBK"
        Me.miNoBadVBK.Size = New System.Drawing.Size(359, 22)
        Me.miNoBadVBK.Text = "Исключить из выбранных файлов ВБК с ошибками"
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnJournal)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 555)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(794, 59)
        Me.panelButtons.TabIndex = 82
        '
        'progress
        '
        Me.progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progress.Location = New System.Drawing.Point(134, 552)
        Me.progress.Minimum = 1
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(653, 1)
        Me.progress.Step = 1
        Me.progress.TabIndex = 81
        Me.progress.Value = 1
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbAll.Location = New System.Drawing.Point(234, 317)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(102, 17)
        Me.rbAll.TabIndex = 83
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Все запросы"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbCrypt
        '
        Me.rbCrypt.AutoSize = True
        Me.rbCrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbCrypt.Location = New System.Drawing.Point(369, 317)
        Me.rbCrypt.Name = "rbCrypt"
        Me.rbCrypt.Size = New System.Drawing.Size(157, 17)
        Me.rbCrypt.TabIndex = 84
        Me.rbCrypt.Text = "Зашифрованные запросы"
        Me.rbCrypt.UseVisualStyleBackColor = True
        '
        'rbNotCrypt
        '
        Me.rbNotCrypt.AutoSize = True
        Me.rbNotCrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbNotCrypt.Location = New System.Drawing.Point(573, 317)
        Me.rbNotCrypt.Name = "rbNotCrypt"
        Me.rbNotCrypt.Size = New System.Drawing.Size(170, 17)
        Me.rbNotCrypt.TabIndex = 85
        Me.rbNotCrypt.Text = "Незашифрованные запросы"
        Me.rbNotCrypt.UseVisualStyleBackColor = True
        '
        'bAddZapros
        '
        Me.bAddZapros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAddZapros.BackColor = System.Drawing.Color.Transparent
        Me.bAddZapros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAddZapros.Image = My.Resources.Resources.img_Add_16x16
        Me.bAddZapros.Location = New System.Drawing.Point(749, 340)
        Me.bAddZapros.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAddZapros.Name = "bAddZapros"
        Me.bAddZapros.Size = New System.Drawing.Size(32, 23)
        Me.bAddZapros.TabIndex = 86
        Me.bAddZapros.UseVisualStyleBackColor = False
        '
        'bEditZapros
        '
        Me.bEditZapros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEditZapros.BackColor = System.Drawing.Color.Transparent
        Me.bEditZapros.Enabled = False
        Me.bEditZapros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEditZapros.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEditZapros.Location = New System.Drawing.Point(749, 369)
        Me.bEditZapros.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bEditZapros.Name = "bEditZapros"
        Me.bEditZapros.Size = New System.Drawing.Size(32, 23)
        Me.bEditZapros.TabIndex = 87
        Me.bEditZapros.UseVisualStyleBackColor = False
        '
        'bDeleteZapros
        '
        Me.bDeleteZapros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDeleteZapros.Enabled = False
        Me.bDeleteZapros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDeleteZapros.Image = My.Resources.Resources.img_Delete_16x16
        Me.bDeleteZapros.Location = New System.Drawing.Point(749, 398)
        Me.bDeleteZapros.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bDeleteZapros.Name = "bDeleteZapros"
        Me.bDeleteZapros.Size = New System.Drawing.Size(32, 23)
        Me.bDeleteZapros.TabIndex = 88
        Me.bDeleteZapros.UseVisualStyleBackColor = True
        '
        'FrmXmlDoc_1216_ARJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(794, 614)
        Me.Controls.Add(Me.bAddZapros)
        Me.Controls.Add(Me.bEditZapros)
        Me.Controls.Add(Me.bDeleteZapros)
        Me.Controls.Add(Me.rbNotCrypt)
        Me.Controls.Add(Me.rbCrypt)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.progress)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.gridZAPROS)
        Me.Controls.Add(Me.txtListZAPROS)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeARJ)
        Me.Controls.Add(Me.gbZAPROS)
        Me.Controls.Add(Me.gbOtv)
        Me.Controls.Add(Me.gbARJ)
        Me.Controls.Add(Me.panelButtons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmXmlDoc_1216_ARJ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Формирование запросов ВБК и архивных файлов с запросами ВБК"
        Me.gbARJ.ResumeLayout(False)
        Me.gbARJ.PerformLayout()
        Me.gbOtv.ResumeLayout(False)
        Me.gbOtv.PerformLayout()
        Me.gbZAPROS.ResumeLayout(False)
        Me.gbZAPROS.PerformLayout()
        CType(Me.gridZAPROS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuVBK.ResumeLayout(False)
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbARJ As System.Windows.Forms.GroupBox
    Friend WithEvents tbNewDirectoryARJ As System.Windows.Forms.TextBox
    Friend WithEvents cbNewDirectoryARJ As System.Windows.Forms.CheckBox
    Friend WithEvents dateDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_ARJ As System.Windows.Forms.TextBox
    Friend WithEvents txtDATE_F As System.Windows.Forms.Label
    Friend WithEvents txtNUM_ARJ As System.Windows.Forms.Label
    Friend WithEvents txtNameARJ As System.Windows.Forms.Label
    Friend WithEvents tbNameARJ As System.Windows.Forms.TextBox
    Friend WithEvents btnShowFolderARJ As System.Windows.Forms.Button
    Friend WithEvents tbFolderARJ As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderARJ As System.Windows.Forms.Label
    Friend WithEvents gbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents txtTELEFON As System.Windows.Forms.Label
    Friend WithEvents tbDOLGNOST As System.Windows.Forms.TextBox
    Friend WithEvents txtDOLGNOST As System.Windows.Forms.Label
    Friend WithEvents txtFIO As System.Windows.Forms.Label
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents gbZAPROS As System.Windows.Forms.GroupBox
    Friend WithEvents btnShowFolderVBK As System.Windows.Forms.Button
    Friend WithEvents tbFolderZAPROS As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderZAPROS As System.Windows.Forms.Label
    Friend WithEvents btnJournal As System.Windows.Forms.Button
    Friend WithEvents btnMakeARJ As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents folderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmbZAPROS_STATUS As System.Windows.Forms.ComboBox
    Friend WithEvents txtZAPROS_STATUS As System.Windows.Forms.Label
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents txtListZAPROS As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.Label
    Friend WithEvents txtCount As System.Windows.Forms.Label
    Friend WithEvents gridZAPROS As BCCAS.Data.GridView
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents progress As System.Windows.Forms.ProgressBar
    Friend WithEvents menuVBK As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miAllGoodVBK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miNoBadVBK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbCrypt As System.Windows.Forms.RadioButton
    Friend WithEvents rbNotCrypt As System.Windows.Forms.RadioButton
    Friend WithEvents bAddZapros As System.Windows.Forms.Button
    Friend WithEvents bEditZapros As System.Windows.Forms.Button
    Friend WithEvents bDeleteZapros As System.Windows.Forms.Button
    Friend WithEvents ZAPROS_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ZAPROS_STATUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE_ZAPROS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ZAPROS_PATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents IS_CRYPT As BCCAS.Data.GridViewDisableCheckBoxColumn
    Friend WithEvents ERROR_KA As BCCAS.Data.GridViewDisableCheckBoxColumn
    Friend WithEvents ERROR_XML8 As BCCAS.Data.GridViewDisableCheckBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REGNB_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILE_SIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_LASTWRITE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ZAPROS_STATUS_INT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ALL_ERRORS As BCCAS.Data.GridViewTextBoxColumn
End Class
