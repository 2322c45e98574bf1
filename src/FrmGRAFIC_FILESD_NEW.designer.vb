Partial Class FrmGRAFIC_FILESD_NEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGRAFIC_FILESD_NEW))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDocumentBCCASDesc = New System.Windows.Forms.Label()
        Me.txtDocumentBCCAS = New System.Windows.Forms.Label()
        Me.ttHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbSavePath = New System.Windows.Forms.RadioButton()
        Me.rbSaveFile = New System.Windows.Forms.RadioButton()
        Me.rbSaveURL = New System.Windows.Forms.RadioButton()
        Me.btnDialogOpenFile = New System.Windows.Forms.Button()
        Me.tbDOCUMENT_PART_NUMBER = New System.Windows.Forms.TextBox()
        Me.txtDOCUMENT_PART_NUMBER = New System.Windows.Forms.Label()
        Me.btn4512Clear = New System.Windows.Forms.Button()
        Me.tabsGRAFIC_FILE = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.tableLayoutPanelMain = New System.Windows.Forms.TableLayoutPanel()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.panelExtensionWarning = New System.Windows.Forms.Panel()
        Me.linkExtensionChange = New System.Windows.Forms.LinkLabel()
        Me.pbExtensionWarning = New System.Windows.Forms.PictureBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.gbDocument = New System.Windows.Forms.GroupBox()
        Me.dateSelectDOCUMENT_DATE = New System.Windows.Forms.Button()
        Me.dateDOCUMENT_DATE = New System.Windows.Forms.TextBox()
        Me.tbDOCUMENT_NUMBER = New System.Windows.Forms.TextBox()
        Me.cmbNAME_DOC = New System.Windows.Forms.ComboBox()
        Me.txtDOCUMENT_DATE = New System.Windows.Forms.Label()
        Me.txtDOCUMENT_NUMBER = New System.Windows.Forms.Label()
        Me.txtNAME_DOC = New System.Windows.Forms.Label()
        Me.cmbEXTENSION = New System.Windows.Forms.ComboBox()
        Me.txtEXTENSION = New System.Windows.Forms.Label()
        Me.tbPATH = New System.Windows.Forms.TextBox()
        Me.txtPath = New System.Windows.Forms.Label()
        Me.gbTYPE_SAVE = New System.Windows.Forms.GroupBox()
        Me.panelPreview = New System.Windows.Forms.Panel()
        Me.gbPreview = New System.Windows.Forms.GroupBox()
        Me.tabsPreview = New System.Windows.Forms.TabControl()
        Me.tabImage = New System.Windows.Forms.TabPage()
        Me.cbScaleImage = New System.Windows.Forms.CheckBox()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.tabWeb = New System.Windows.Forms.TabPage()
        Me.webDocument = New System.Windows.Forms.WebBrowser()
        Me.tabNoPreview = New System.Windows.Forms.TabPage()
        Me.txtNoPreviewMessage = New System.Windows.Forms.Label()
        Me.tabRTF = New System.Windows.Forms.TabPage()
        Me.richTextBox = New System.Windows.Forms.RichTextBox()
        Me.panelSeparator = New System.Windows.Forms.Panel()
        Me.tab4512 = New System.Windows.Forms.TabPage()
        Me.txtPR_NOT_REC_SEND = New System.Windows.Forms.Label()
        Me.btn4512NotRec = New System.Windows.Forms.Button()
        Me.btn4512Rec = New System.Windows.Forms.Button()
        Me.tbREC_SEND_PRIM = New System.Windows.Forms.TextBox()
        Me.txtREC_SEND_PRIM = New System.Windows.Forms.Label()
        Me.tbREC_SEND_DATE = New System.Windows.Forms.TextBox()
        Me.txtREC_SEND_DATE = New System.Windows.Forms.Label()
        Me.gb4512ES = New System.Windows.Forms.GroupBox()
        Me.grid4512ES = New BCCAS.Data.GridView()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJFILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_KVITOK_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STATUS_CHECK_DESCR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ND = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.dialogOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.buttonSave = New System.Windows.Forms.Button()
        Me.buttonViewInWindows = New System.Windows.Forms.Button()
        Me.chkStream = New System.Windows.Forms.CheckBox()
        Me.tabsGRAFIC_FILE.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tableLayoutPanelMain.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.panelExtensionWarning.SuspendLayout()
        CType(Me.pbExtensionWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDocument.SuspendLayout()
        Me.gbTYPE_SAVE.SuspendLayout()
        Me.panelPreview.SuspendLayout()
        Me.gbPreview.SuspendLayout()
        Me.tabsPreview.SuspendLayout()
        Me.tabImage.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWeb.SuspendLayout()
        Me.tabNoPreview.SuspendLayout()
        Me.tabRTF.SuspendLayout()
        Me.tab4512.SuspendLayout()
        Me.gb4512ES.SuspendLayout()
        CType(Me.grid4512ES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDocumentBCCASDesc
        '
        Me.txtDocumentBCCASDesc.AutoSize = True
        Me.txtDocumentBCCASDesc.Location = New System.Drawing.Point(12, 12)
        Me.txtDocumentBCCASDesc.Name = "txtDocumentBCCASDesc"
        Me.txtDocumentBCCASDesc.Size = New System.Drawing.Size(179, 13)
        Me.txtDocumentBCCASDesc.TabIndex = 0
        Me.txtDocumentBCCASDesc.Text = "Ссылается на документ в АСВКБ:"
        '
        'txtDocumentBCCAS
        '
        Me.txtDocumentBCCAS.AutoSize = True
        Me.txtDocumentBCCAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDocumentBCCAS.Location = New System.Drawing.Point(197, 12)
        Me.txtDocumentBCCAS.Name = "txtDocumentBCCAS"
        Me.txtDocumentBCCAS.Size = New System.Drawing.Size(212, 13)
        Me.txtDocumentBCCAS.TabIndex = 1
        Me.txtDocumentBCCAS.Text = "УК № XXXXXXXX/XXXX/XXXX/X/X"
        '
        'rbSavePath
        '
        Me.rbSavePath.AutoSize = True
        Me.rbSavePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbSavePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSavePath.Location = New System.Drawing.Point(9, 21)
        Me.rbSavePath.Name = "rbSavePath"
        Me.rbSavePath.Size = New System.Drawing.Size(208, 17)
        Me.rbSavePath.TabIndex = 1
        Me.rbSavePath.Text = "Хранить ссылку на файл документа"
        Me.ttHelp.SetToolTip(Me.rbSavePath, "Сохранить полный путь к документу на файловой системе")
        '
        'rbSaveFile
        '
        Me.rbSaveFile.AutoSize = True
        Me.rbSaveFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSaveFile.Location = New System.Drawing.Point(9, 45)
        Me.rbSaveFile.Name = "rbSaveFile"
        Me.rbSaveFile.Size = New System.Drawing.Size(229, 17)
        Me.rbSaveFile.TabIndex = 2
        Me.rbSaveFile.Text = "Хранить файл документа в базе данных"
        Me.ttHelp.SetToolTip(Me.rbSaveFile, "Сохранить файл в базе данных АСВКБ")
        '
        'rbSaveURL
        '
        Me.rbSaveURL.AutoSize = True
        Me.rbSaveURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbSaveURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSaveURL.Location = New System.Drawing.Point(9, 69)
        Me.rbSaveURL.Name = "rbSaveURL"
        Me.rbSaveURL.Size = New System.Drawing.Size(204, 17)
        Me.rbSaveURL.TabIndex = 3
        Me.rbSaveURL.Text = "Хранить URL - ссылку на документ"
        Me.ttHelp.SetToolTip(Me.rbSaveURL, "Сохранить ссылку на документ в веб-хранилище")
        '
        'btnDialogOpenFile
        '
        Me.btnDialogOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDialogOpenFile.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnDialogOpenFile.Location = New System.Drawing.Point(489, 105)
        Me.btnDialogOpenFile.Name = "btnDialogOpenFile"
        Me.btnDialogOpenFile.Size = New System.Drawing.Size(25, 22)
        Me.btnDialogOpenFile.TabIndex = 95
        Me.btnDialogOpenFile.TabStop = False
        Me.ttHelp.SetToolTip(Me.btnDialogOpenFile, "Указать путь к файлу документа")
        Me.btnDialogOpenFile.UseVisualStyleBackColor = True
        '
        'tbDOCUMENT_PART_NUMBER
        '
        Me.tbDOCUMENT_PART_NUMBER.Location = New System.Drawing.Point(164, 74)
        Me.tbDOCUMENT_PART_NUMBER.MaxLength = 5
        Me.tbDOCUMENT_PART_NUMBER.Name = "tbDOCUMENT_PART_NUMBER"
        Me.tbDOCUMENT_PART_NUMBER.Size = New System.Drawing.Size(121, 20)
        Me.tbDOCUMENT_PART_NUMBER.TabIndex = 4
        Me.ttHelp.SetToolTip(Me.tbDOCUMENT_PART_NUMBER, "Порядковый номер части скан - копии")
        '
        'txtDOCUMENT_PART_NUMBER
        '
        Me.txtDOCUMENT_PART_NUMBER.AutoSize = True
        Me.txtDOCUMENT_PART_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDOCUMENT_PART_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.txtDOCUMENT_PART_NUMBER.Location = New System.Drawing.Point(7, 77)
        Me.txtDOCUMENT_PART_NUMBER.Name = "txtDOCUMENT_PART_NUMBER"
        Me.txtDOCUMENT_PART_NUMBER.Size = New System.Drawing.Size(137, 13)
        Me.txtDOCUMENT_PART_NUMBER.TabIndex = 3
        Me.txtDOCUMENT_PART_NUMBER.Text = "Порядковый номер части"
        Me.ttHelp.SetToolTip(Me.txtDOCUMENT_PART_NUMBER, "Порядковый номер части скан - копии")
        '
        'btn4512Clear
        '
        Me.btn4512Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Clear.Location = New System.Drawing.Point(254, 61)
        Me.btn4512Clear.Name = "btn4512Clear"
        Me.btn4512Clear.Size = New System.Drawing.Size(161, 23)
        Me.btn4512Clear.TabIndex = 54
        Me.btn4512Clear.Text = "Очистить информацию"
        Me.ttHelp.SetToolTip(Me.btn4512Clear, "Очистить информацию о рекомендации / об исключении")
        Me.btn4512Clear.UseVisualStyleBackColor = True
        '
        'tabsGRAFIC_FILE
        '
        Me.tabsGRAFIC_FILE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabsGRAFIC_FILE.Controls.Add(Me.tabMain)
        Me.tabsGRAFIC_FILE.Controls.Add(Me.tab4512)
        Me.tabsGRAFIC_FILE.ItemSize = New System.Drawing.Size(300, 25)
        Me.tabsGRAFIC_FILE.Location = New System.Drawing.Point(12, 38)
        Me.tabsGRAFIC_FILE.Name = "tabsGRAFIC_FILE"
        Me.tabsGRAFIC_FILE.SelectedIndex = 0
        Me.tabsGRAFIC_FILE.Size = New System.Drawing.Size(976, 451)
        Me.tabsGRAFIC_FILE.TabIndex = 0
        Me.tabsGRAFIC_FILE.TabStop = False
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tableLayoutPanelMain)
        Me.tabMain.Location = New System.Drawing.Point(4, 29)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(968, 418)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "Информация электронной копии документа"
        Me.tabMain.UseVisualStyleBackColor = True
        '
        'tableLayoutPanelMain
        '
        Me.tableLayoutPanelMain.ColumnCount = 2
        Me.tableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 526.0!))
        Me.tableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanelMain.Controls.Add(Me.panelMain, 0, 0)
        Me.tableLayoutPanelMain.Controls.Add(Me.panelPreview, 1, 0)
        Me.tableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanelMain.Location = New System.Drawing.Point(3, 3)
        Me.tableLayoutPanelMain.Name = "tableLayoutPanelMain"
        Me.tableLayoutPanelMain.RowCount = 1
        Me.tableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanelMain.Size = New System.Drawing.Size(962, 412)
        Me.tableLayoutPanelMain.TabIndex = 0
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.panelExtensionWarning)
        Me.panelMain.Controls.Add(Me.tbPRIM)
        Me.panelMain.Controls.Add(Me.tbU_ISB_ID)
        Me.panelMain.Controls.Add(Me.txtU_ISB_ID)
        Me.panelMain.Controls.Add(Me.txtPRIM)
        Me.panelMain.Controls.Add(Me.gbDocument)
        Me.panelMain.Controls.Add(Me.btnDialogOpenFile)
        Me.panelMain.Controls.Add(Me.cmbEXTENSION)
        Me.panelMain.Controls.Add(Me.txtEXTENSION)
        Me.panelMain.Controls.Add(Me.tbPATH)
        Me.panelMain.Controls.Add(Me.txtPath)
        Me.panelMain.Controls.Add(Me.gbTYPE_SAVE)
        Me.panelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelMain.Location = New System.Drawing.Point(0, 0)
        Me.panelMain.Margin = New System.Windows.Forms.Padding(0)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(526, 412)
        Me.panelMain.TabIndex = 0
        '
        'panelExtensionWarning
        '
        Me.panelExtensionWarning.Controls.Add(Me.linkExtensionChange)
        Me.panelExtensionWarning.Controls.Add(Me.pbExtensionWarning)
        Me.panelExtensionWarning.Location = New System.Drawing.Point(294, 132)
        Me.panelExtensionWarning.Name = "panelExtensionWarning"
        Me.panelExtensionWarning.Size = New System.Drawing.Size(219, 21)
        Me.panelExtensionWarning.TabIndex = 100
        Me.panelExtensionWarning.Visible = False
        '
        'linkExtensionChange
        '
        Me.linkExtensionChange.AutoSize = True
        Me.linkExtensionChange.Location = New System.Drawing.Point(20, 3)
        Me.linkExtensionChange.Name = "linkExtensionChange"
        Me.linkExtensionChange.Size = New System.Drawing.Size(110, 13)
        Me.linkExtensionChange.TabIndex = 1
        Me.linkExtensionChange.TabStop = True
        Me.linkExtensionChange.Text = "Указать тип %PDF%"
        '
        'pbExtensionWarning
        '
        Me.pbExtensionWarning.Image = CType(resources.GetObject("pbExtensionWarning.Image"), System.Drawing.Image)
        Me.pbExtensionWarning.Location = New System.Drawing.Point(3, 2)
        Me.pbExtensionWarning.Name = "pbExtensionWarning"
        Me.pbExtensionWarning.Size = New System.Drawing.Size(16, 16)
        Me.pbExtensionWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbExtensionWarning.TabIndex = 0
        Me.pbExtensionWarning.TabStop = False
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(167, 307)
        Me.tbPRIM.MaxLength = 1000
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(346, 20)
        Me.tbPRIM.TabIndex = 10
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(167, 333)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(346, 20)
        Me.tbU_ISB_ID.TabIndex = 11
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.AutoSize = True
        Me.txtU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(9, 336)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(152, 13)
        Me.txtU_ISB_ID.TabIndex = 98
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPRIM
        '
        Me.txtPRIM.AutoSize = True
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(9, 310)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(70, 13)
        Me.txtPRIM.TabIndex = 96
        Me.txtPRIM.Text = "Примечание"
        '
        'gbDocument
        '
        Me.gbDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDocument.Controls.Add(Me.tbDOCUMENT_PART_NUMBER)
        Me.gbDocument.Controls.Add(Me.dateSelectDOCUMENT_DATE)
        Me.gbDocument.Controls.Add(Me.dateDOCUMENT_DATE)
        Me.gbDocument.Controls.Add(Me.tbDOCUMENT_NUMBER)
        Me.gbDocument.Controls.Add(Me.cmbNAME_DOC)
        Me.gbDocument.Controls.Add(Me.txtDOCUMENT_PART_NUMBER)
        Me.gbDocument.Controls.Add(Me.txtDOCUMENT_DATE)
        Me.gbDocument.Controls.Add(Me.txtDOCUMENT_NUMBER)
        Me.gbDocument.Controls.Add(Me.txtNAME_DOC)
        Me.gbDocument.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDocument.Location = New System.Drawing.Point(3, 174)
        Me.gbDocument.Name = "gbDocument"
        Me.gbDocument.Size = New System.Drawing.Size(516, 114)
        Me.gbDocument.TabIndex = 5
        Me.gbDocument.TabStop = False
        Me.gbDocument.Text = "Реквизиты документа"
        '
        'dateSelectDOCUMENT_DATE
        '
        Me.dateSelectDOCUMENT_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dateSelectDOCUMENT_DATE.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDOCUMENT_DATE.Location = New System.Drawing.Point(486, 47)
        Me.dateSelectDOCUMENT_DATE.Name = "dateSelectDOCUMENT_DATE"
        Me.dateSelectDOCUMENT_DATE.Size = New System.Drawing.Size(25, 22)
        Me.dateSelectDOCUMENT_DATE.TabIndex = 13
        Me.dateSelectDOCUMENT_DATE.TabStop = False
        '
        'dateDOCUMENT_DATE
        '
        Me.dateDOCUMENT_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dateDOCUMENT_DATE.Location = New System.Drawing.Point(392, 48)
        Me.dateDOCUMENT_DATE.Name = "dateDOCUMENT_DATE"
        Me.dateDOCUMENT_DATE.Size = New System.Drawing.Size(91, 20)
        Me.dateDOCUMENT_DATE.TabIndex = 3
        '
        'tbDOCUMENT_NUMBER
        '
        Me.tbDOCUMENT_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOCUMENT_NUMBER.Location = New System.Drawing.Point(164, 48)
        Me.tbDOCUMENT_NUMBER.MaxLength = 100
        Me.tbDOCUMENT_NUMBER.Name = "tbDOCUMENT_NUMBER"
        Me.tbDOCUMENT_NUMBER.Size = New System.Drawing.Size(121, 20)
        Me.tbDOCUMENT_NUMBER.TabIndex = 2
        '
        'cmbNAME_DOC
        '
        Me.cmbNAME_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNAME_DOC.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNAME_DOC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNAME_DOC.DisplayMember = "NAME"
        Me.cmbNAME_DOC.FormattingEnabled = True
        Me.cmbNAME_DOC.Items.AddRange(New Object() {"", "TIFF", "TIF", "PDF", "JPG", "Иной"})
        Me.cmbNAME_DOC.Location = New System.Drawing.Point(164, 22)
        Me.cmbNAME_DOC.MaxLength = 1000
        Me.cmbNAME_DOC.Name = "cmbNAME_DOC"
        Me.cmbNAME_DOC.Size = New System.Drawing.Size(346, 21)
        Me.cmbNAME_DOC.TabIndex = 1
        '
        'txtDOCUMENT_DATE
        '
        Me.txtDOCUMENT_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDOCUMENT_DATE.AutoSize = True
        Me.txtDOCUMENT_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDOCUMENT_DATE.ForeColor = System.Drawing.Color.Black
        Me.txtDOCUMENT_DATE.Location = New System.Drawing.Point(296, 51)
        Me.txtDOCUMENT_DATE.Name = "txtDOCUMENT_DATE"
        Me.txtDOCUMENT_DATE.Size = New System.Drawing.Size(90, 13)
        Me.txtDOCUMENT_DATE.TabIndex = 2
        Me.txtDOCUMENT_DATE.Text = "Дата документа"
        '
        'txtDOCUMENT_NUMBER
        '
        Me.txtDOCUMENT_NUMBER.AutoSize = True
        Me.txtDOCUMENT_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDOCUMENT_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.txtDOCUMENT_NUMBER.Location = New System.Drawing.Point(7, 51)
        Me.txtDOCUMENT_NUMBER.Name = "txtDOCUMENT_NUMBER"
        Me.txtDOCUMENT_NUMBER.Size = New System.Drawing.Size(98, 13)
        Me.txtDOCUMENT_NUMBER.TabIndex = 1
        Me.txtDOCUMENT_NUMBER.Text = "Номер документа"
        '
        'txtNAME_DOC
        '
        Me.txtNAME_DOC.AutoSize = True
        Me.txtNAME_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNAME_DOC.ForeColor = System.Drawing.Color.Black
        Me.txtNAME_DOC.Location = New System.Drawing.Point(7, 25)
        Me.txtNAME_DOC.Name = "txtNAME_DOC"
        Me.txtNAME_DOC.Size = New System.Drawing.Size(83, 13)
        Me.txtNAME_DOC.TabIndex = 0
        Me.txtNAME_DOC.Text = "Вид документа"
        '
        'cmbEXTENSION
        '
        Me.cmbEXTENSION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbEXTENSION.FormattingEnabled = True
        Me.cmbEXTENSION.Items.AddRange(New Object() {"", "PDF", "RTF", "TIF", "TIFF", "JPG", "JPEG", "JPE", "PNG", "GIF", "BMP"})
        Me.cmbEXTENSION.Location = New System.Drawing.Point(167, 132)
        Me.cmbEXTENSION.MaxLength = 10
        Me.cmbEXTENSION.Name = "cmbEXTENSION"
        Me.cmbEXTENSION.Size = New System.Drawing.Size(121, 21)
        Me.cmbEXTENSION.TabIndex = 3
        Me.cmbEXTENSION.Text = "PDF"
        '
        'txtEXTENSION
        '
        Me.txtEXTENSION.AutoSize = True
        Me.txtEXTENSION.Location = New System.Drawing.Point(9, 135)
        Me.txtEXTENSION.Name = "txtEXTENSION"
        Me.txtEXTENSION.Size = New System.Drawing.Size(83, 13)
        Me.txtEXTENSION.TabIndex = 93
        Me.txtEXTENSION.Text = "Тип документа"
        '
        'tbPATH
        '
        Me.tbPATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPATH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPATH.Location = New System.Drawing.Point(167, 106)
        Me.tbPATH.MaxLength = 1000
        Me.tbPATH.Name = "tbPATH"
        Me.tbPATH.Size = New System.Drawing.Size(319, 20)
        Me.tbPATH.TabIndex = 2
        '
        'txtPath
        '
        Me.txtPath.AutoSize = True
        Me.txtPath.Location = New System.Drawing.Point(9, 110)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(131, 13)
        Me.txtPath.TabIndex = 91
        Me.txtPath.Text = "Путь к файлу документа"
        '
        'gbTYPE_SAVE
        '
        Me.gbTYPE_SAVE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTYPE_SAVE.Controls.Add(Me.rbSaveURL)
        Me.gbTYPE_SAVE.Controls.Add(Me.rbSaveFile)
        Me.gbTYPE_SAVE.Controls.Add(Me.rbSavePath)
        Me.gbTYPE_SAVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbTYPE_SAVE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbTYPE_SAVE.Location = New System.Drawing.Point(3, 3)
        Me.gbTYPE_SAVE.Name = "gbTYPE_SAVE"
        Me.gbTYPE_SAVE.Size = New System.Drawing.Size(516, 93)
        Me.gbTYPE_SAVE.TabIndex = 1
        Me.gbTYPE_SAVE.TabStop = False
        Me.gbTYPE_SAVE.Text = "Способ хранения информации электронной копии документа"
        '
        'panelPreview
        '
        Me.panelPreview.Controls.Add(Me.gbPreview)
        Me.panelPreview.Controls.Add(Me.panelSeparator)
        Me.panelPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPreview.Location = New System.Drawing.Point(526, 0)
        Me.panelPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.panelPreview.Name = "panelPreview"
        Me.panelPreview.Size = New System.Drawing.Size(436, 412)
        Me.panelPreview.TabIndex = 1
        '
        'gbPreview
        '
        Me.gbPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPreview.Controls.Add(Me.tabsPreview)
        Me.gbPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPreview.Location = New System.Drawing.Point(11, 3)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Padding = New System.Windows.Forms.Padding(0)
        Me.gbPreview.Size = New System.Drawing.Size(422, 405)
        Me.gbPreview.TabIndex = 91
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "Предварительный просмотр документа"
        '
        'tabsPreview
        '
        Me.tabsPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabsPreview.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabsPreview.Controls.Add(Me.tabImage)
        Me.tabsPreview.Controls.Add(Me.tabWeb)
        Me.tabsPreview.Controls.Add(Me.tabNoPreview)
        Me.tabsPreview.Controls.Add(Me.tabRTF)
        Me.tabsPreview.Location = New System.Drawing.Point(3, 16)
        Me.tabsPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.tabsPreview.Name = "tabsPreview"
        Me.tabsPreview.Padding = New System.Drawing.Point(0, 0)
        Me.tabsPreview.SelectedIndex = 0
        Me.tabsPreview.Size = New System.Drawing.Size(416, 386)
        Me.tabsPreview.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabsPreview.TabIndex = 0
        '
        'tabImage
        '
        Me.tabImage.BackColor = System.Drawing.Color.White
        Me.tabImage.Controls.Add(Me.cbScaleImage)
        Me.tabImage.Controls.Add(Me.pbImage)
        Me.tabImage.Location = New System.Drawing.Point(4, 25)
        Me.tabImage.Margin = New System.Windows.Forms.Padding(0)
        Me.tabImage.Name = "tabImage"
        Me.tabImage.Size = New System.Drawing.Size(408, 357)
        Me.tabImage.TabIndex = 0
        Me.tabImage.Text = "tabImage"
        '
        'cbScaleImage
        '
        Me.cbScaleImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbScaleImage.AutoSize = True
        Me.cbScaleImage.Checked = True
        Me.cbScaleImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbScaleImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbScaleImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbScaleImage.Location = New System.Drawing.Point(0, 340)
        Me.cbScaleImage.Name = "cbScaleImage"
        Me.cbScaleImage.Size = New System.Drawing.Size(273, 17)
        Me.cbScaleImage.TabIndex = 5
        Me.cbScaleImage.TabStop = False
        Me.cbScaleImage.Text = "Масштабировать изображение до размера окна"
        '
        'pbImage
        '
        Me.pbImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImage.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.pbImage.Location = New System.Drawing.Point(0, 0)
        Me.pbImage.Margin = New System.Windows.Forms.Padding(0)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(408, 332)
        Me.pbImage.TabIndex = 15
        Me.pbImage.TabStop = False
        Me.pbImage.Visible = False
        '
        'tabWeb
        '
        Me.tabWeb.BackColor = System.Drawing.Color.White
        Me.tabWeb.Controls.Add(Me.webDocument)
        Me.tabWeb.Location = New System.Drawing.Point(4, 25)
        Me.tabWeb.Margin = New System.Windows.Forms.Padding(0)
        Me.tabWeb.Name = "tabWeb"
        Me.tabWeb.Size = New System.Drawing.Size(408, 357)
        Me.tabWeb.TabIndex = 1
        Me.tabWeb.Text = "tabWeb"
        '
        'webDocument
        '
        Me.webDocument.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDocument.Location = New System.Drawing.Point(0, 0)
        Me.webDocument.Margin = New System.Windows.Forms.Padding(0)
        Me.webDocument.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webDocument.Name = "webDocument"
        Me.webDocument.ScriptErrorsSuppressed = True
        Me.webDocument.Size = New System.Drawing.Size(408, 357)
        Me.webDocument.TabIndex = 0
        Me.webDocument.TabStop = False
        '
        'tabNoPreview
        '
        Me.tabNoPreview.BackColor = System.Drawing.Color.White
        Me.tabNoPreview.Controls.Add(Me.txtNoPreviewMessage)
        Me.tabNoPreview.Location = New System.Drawing.Point(4, 25)
        Me.tabNoPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.tabNoPreview.Name = "tabNoPreview"
        Me.tabNoPreview.Size = New System.Drawing.Size(408, 357)
        Me.tabNoPreview.TabIndex = 2
        Me.tabNoPreview.Text = "tabNoPreview"
        '
        'txtNoPreviewMessage
        '
        Me.txtNoPreviewMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNoPreviewMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNoPreviewMessage.ForeColor = System.Drawing.Color.Black
        Me.txtNoPreviewMessage.Location = New System.Drawing.Point(0, 0)
        Me.txtNoPreviewMessage.Name = "txtNoPreviewMessage"
        Me.txtNoPreviewMessage.Size = New System.Drawing.Size(408, 357)
        Me.txtNoPreviewMessage.TabIndex = 0
        Me.txtNoPreviewMessage.Text = "Предварительный просмотр документа недоступен"
        Me.txtNoPreviewMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabRTF
        '
        Me.tabRTF.Controls.Add(Me.richTextBox)
        Me.tabRTF.Location = New System.Drawing.Point(4, 25)
        Me.tabRTF.Margin = New System.Windows.Forms.Padding(0)
        Me.tabRTF.Name = "tabRTF"
        Me.tabRTF.Size = New System.Drawing.Size(408, 357)
        Me.tabRTF.TabIndex = 3
        Me.tabRTF.Text = "tabRTF"
        Me.tabRTF.UseVisualStyleBackColor = True
        '
        'richTextBox
        '
        Me.richTextBox.BackColor = System.Drawing.Color.White
        Me.richTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.richTextBox.Location = New System.Drawing.Point(0, 0)
        Me.richTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.richTextBox.Name = "richTextBox"
        Me.richTextBox.ReadOnly = True
        Me.richTextBox.Size = New System.Drawing.Size(408, 357)
        Me.richTextBox.TabIndex = 0
        Me.richTextBox.TabStop = False
        Me.richTextBox.Text = ""
        '
        'panelSeparator
        '
        Me.panelSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelSeparator.BackColor = System.Drawing.Color.Gray
        Me.panelSeparator.Location = New System.Drawing.Point(0, 0)
        Me.panelSeparator.Name = "panelSeparator"
        Me.panelSeparator.Size = New System.Drawing.Size(5, 412)
        Me.panelSeparator.TabIndex = 0
        '
        'tab4512
        '
        Me.tab4512.Controls.Add(Me.txtPR_NOT_REC_SEND)
        Me.tab4512.Controls.Add(Me.btn4512NotRec)
        Me.tab4512.Controls.Add(Me.btn4512Rec)
        Me.tab4512.Controls.Add(Me.btn4512Clear)
        Me.tab4512.Controls.Add(Me.tbREC_SEND_PRIM)
        Me.tab4512.Controls.Add(Me.txtREC_SEND_PRIM)
        Me.tab4512.Controls.Add(Me.tbREC_SEND_DATE)
        Me.tab4512.Controls.Add(Me.txtREC_SEND_DATE)
        Me.tab4512.Controls.Add(Me.gb4512ES)
        Me.tab4512.Location = New System.Drawing.Point(4, 29)
        Me.tab4512.Name = "tab4512"
        Me.tab4512.Padding = New System.Windows.Forms.Padding(3)
        Me.tab4512.Size = New System.Drawing.Size(968, 418)
        Me.tab4512.TabIndex = 1
        Me.tab4512.Text = "Ежедневная передача ( 4512-У )"
        Me.tab4512.UseVisualStyleBackColor = True
        '
        'txtPR_NOT_REC_SEND
        '
        Me.txtPR_NOT_REC_SEND.AutoSize = True
        Me.txtPR_NOT_REC_SEND.ForeColor = System.Drawing.Color.Maroon
        Me.txtPR_NOT_REC_SEND.Location = New System.Drawing.Point(410, 13)
        Me.txtPR_NOT_REC_SEND.Name = "txtPR_NOT_REC_SEND"
        Me.txtPR_NOT_REC_SEND.Size = New System.Drawing.Size(284, 13)
        Me.txtPR_NOT_REC_SEND.TabIndex = 60
        Me.txtPR_NOT_REC_SEND.Text = "Документ исключен из ежедневной передачи (4512-У)"
        Me.txtPR_NOT_REC_SEND.Visible = False
        '
        'btn4512NotRec
        '
        Me.btn4512NotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512NotRec.Location = New System.Drawing.Point(632, 61)
        Me.btn4512NotRec.Name = "btn4512NotRec"
        Me.btn4512NotRec.Size = New System.Drawing.Size(161, 23)
        Me.btn4512NotRec.TabIndex = 59
        Me.btn4512NotRec.Text = "Исключить из передачи"
        Me.btn4512NotRec.UseVisualStyleBackColor = True
        '
        'btn4512Rec
        '
        Me.btn4512Rec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Rec.Location = New System.Drawing.Point(799, 61)
        Me.btn4512Rec.Name = "btn4512Rec"
        Me.btn4512Rec.Size = New System.Drawing.Size(161, 23)
        Me.btn4512Rec.TabIndex = 55
        Me.btn4512Rec.Text = "Рекомендовать к передаче"
        Me.btn4512Rec.UseVisualStyleBackColor = True
        '
        'tbREC_SEND_PRIM
        '
        Me.tbREC_SEND_PRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbREC_SEND_PRIM.Location = New System.Drawing.Point(255, 35)
        Me.tbREC_SEND_PRIM.MaxLength = 100
        Me.tbREC_SEND_PRIM.Name = "tbREC_SEND_PRIM"
        Me.tbREC_SEND_PRIM.Size = New System.Drawing.Size(704, 20)
        Me.tbREC_SEND_PRIM.TabIndex = 51
        '
        'txtREC_SEND_PRIM
        '
        Me.txtREC_SEND_PRIM.AutoSize = True
        Me.txtREC_SEND_PRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtREC_SEND_PRIM.Location = New System.Drawing.Point(11, 38)
        Me.txtREC_SEND_PRIM.Name = "txtREC_SEND_PRIM"
        Me.txtREC_SEND_PRIM.Size = New System.Drawing.Size(70, 13)
        Me.txtREC_SEND_PRIM.TabIndex = 53
        Me.txtREC_SEND_PRIM.Text = "Примечание"
        Me.txtREC_SEND_PRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREC_SEND_DATE
        '
        Me.tbREC_SEND_DATE.Enabled = False
        Me.tbREC_SEND_DATE.Location = New System.Drawing.Point(255, 10)
        Me.tbREC_SEND_DATE.MaxLength = 10
        Me.tbREC_SEND_DATE.Name = "tbREC_SEND_DATE"
        Me.tbREC_SEND_DATE.ReadOnly = True
        Me.tbREC_SEND_DATE.Size = New System.Drawing.Size(121, 20)
        Me.tbREC_SEND_DATE.TabIndex = 50
        '
        'txtREC_SEND_DATE
        '
        Me.txtREC_SEND_DATE.AutoSize = True
        Me.txtREC_SEND_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtREC_SEND_DATE.Location = New System.Drawing.Point(11, 13)
        Me.txtREC_SEND_DATE.Name = "txtREC_SEND_DATE"
        Me.txtREC_SEND_DATE.Size = New System.Drawing.Size(229, 13)
        Me.txtREC_SEND_DATE.TabIndex = 52
        Me.txtREC_SEND_DATE.Text = "Дата последней рекомендации к передаче "
        Me.txtREC_SEND_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb4512ES
        '
        Me.gb4512ES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb4512ES.Controls.Add(Me.grid4512ES)
        Me.gb4512ES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb4512ES.Location = New System.Drawing.Point(6, 109)
        Me.gb4512ES.Name = "gb4512ES"
        Me.gb4512ES.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.gb4512ES.Size = New System.Drawing.Size(956, 303)
        Me.gb4512ES.TabIndex = 49
        Me.gb4512ES.TabStop = False
        Me.gb4512ES.Text = "Список электронных копий, отправленных в ЦБ России"
        '
        'grid4512ES
        '
        Me.grid4512ES.AllowUserToAddRows = False
        Me.grid4512ES.AllowUserToDeleteRows = False
        Me.grid4512ES.AllowUserToOrderColumns = True
        Me.grid4512ES.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.grid4512ES.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid4512ES.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid4512ES.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid4512ES.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid4512ES.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DATE_F, Me.ARJFILENAME, Me.PR_KVITOK_NAME, Me.STATUS_CHECK_DESCR, Me.ND, Me.FILE_ID, Me.NPP_ID})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid4512ES.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid4512ES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid4512ES.Legend = Nothing
        Me.grid4512ES.Location = New System.Drawing.Point(3, 23)
        Me.grid4512ES.Name = "grid4512ES"
        Me.grid4512ES.ReadOnly = True
        Me.grid4512ES.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid4512ES.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid4512ES.RowHeadersVisible = False
        Me.grid4512ES.RowHeadersWidth = 45
        Me.grid4512ES.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grid4512ES.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid4512ES.RowTemplate.Height = 19
        Me.grid4512ES.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid4512ES.Size = New System.Drawing.Size(950, 277)
        Me.grid4512ES.TabIndex = 3
        '
        'DATE_F
        '
        Me.DATE_F.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle6
        Me.DATE_F.HeaderText = "Дата формирования архивного файла"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        Me.DATE_F.Width = 146
        '
        'ARJFILENAME
        '
        Me.ARJFILENAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJFILENAME.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle7
        Me.ARJFILENAME.HeaderText = "Имя архивного файла"
        Me.ARJFILENAME.Name = "ARJFILENAME"
        Me.ARJFILENAME.ReadOnly = True
        Me.ARJFILENAME.Width = 199
        '
        'PR_KVITOK_NAME
        '
        Me.PR_KVITOK_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_KVITOK_NAME.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.PR_KVITOK_NAME.HeaderText = "Статус архивного файла"
        Me.PR_KVITOK_NAME.Name = "PR_KVITOK_NAME"
        Me.PR_KVITOK_NAME.ReadOnly = True
        Me.PR_KVITOK_NAME.Width = 221
        '
        'STATUS_CHECK_DESCR
        '
        Me.STATUS_CHECK_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK_DESCR.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.DefaultCellStyle = DataGridViewCellStyle13
        Me.STATUS_CHECK_DESCR.HeaderText = "Статус ЭК"
        Me.STATUS_CHECK_DESCR.Name = "STATUS_CHECK_DESCR"
        Me.STATUS_CHECK_DESCR.ReadOnly = True
        Me.STATUS_CHECK_DESCR.Width = 339
        '
        'ND
        '
        Me.ND.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND.DataPropertyName = "ND"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.DefaultCellStyle = DataGridViewCellStyle16
        Me.ND.HeaderText = "Имя файла с ЭК"
        Me.ND.Name = "ND"
        Me.ND.ReadOnly = True
        Me.ND.Width = 366
        '
        'FILE_ID
        '
        Me.FILE_ID.AllowUserToSee = False
        Me.FILE_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_ID.DataPropertyName = "FILE_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.DefaultCellStyle = DataGridViewCellStyle17
        Me.FILE_ID.HeaderText = "FILE_ID"
        Me.FILE_ID.IsPrimaryKey = True
        Me.FILE_ID.Name = "FILE_ID"
        Me.FILE_ID.ReadOnly = True
        Me.FILE_ID.Visible = False
        '
        'NPP_ID
        '
        Me.NPP_ID.AllowUserToSee = False
        Me.NPP_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_ID.DataPropertyName = "NPP_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.NPP_ID.HeaderText = "NPP_ID"
        Me.NPP_ID.IsPrimaryKey = True
        Me.NPP_ID.Name = "NPP_ID"
        Me.NPP_ID.ReadOnly = True
        Me.NPP_ID.Visible = False
        '
        'dialogOpenFile
        '
        Me.dialogOpenFile.FileName = "OpenFileDialog1"
        '
        'buttonCancel
        '
        Me.buttonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(856, 500)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(131, 33)
        Me.buttonCancel.TabIndex = 100
        Me.buttonCancel.Text = "Закрыть"
        Me.buttonCancel.UseVisualStyleBackColor = True
        '
        'buttonSave
        '
        Me.buttonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonSave.Enabled = False
        Me.buttonSave.Location = New System.Drawing.Point(715, 500)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Size = New System.Drawing.Size(131, 33)
        Me.buttonSave.TabIndex = 10
        Me.buttonSave.Text = "Записать"
        Me.buttonSave.UseVisualStyleBackColor = True
        '
        'buttonViewInWindows
        '
        Me.buttonViewInWindows.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonViewInWindows.Enabled = False
        Me.buttonViewInWindows.Location = New System.Drawing.Point(11, 500)
        Me.buttonViewInWindows.Name = "buttonViewInWindows"
        Me.buttonViewInWindows.Size = New System.Drawing.Size(131, 33)
        Me.buttonViewInWindows.TabIndex = 101
        Me.buttonViewInWindows.Text = "Открыть документ"
        Me.buttonViewInWindows.UseVisualStyleBackColor = True
        '
        'chkStream
        '
        Me.chkStream.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStream.AutoSize = True
        Me.chkStream.Location = New System.Drawing.Point(563, 509)
        Me.chkStream.Name = "chkStream"
        Me.chkStream.Size = New System.Drawing.Size(110, 17)
        Me.chkStream.TabIndex = 102
        Me.chkStream.TabStop = False
        Me.chkStream.Text = "Потоковый ввод"
        Me.chkStream.UseVisualStyleBackColor = True
        Me.chkStream.Visible = False
        '
        'FrmGRAFIC_FILESD_NEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(1000, 541)
        Me.Controls.Add(Me.chkStream)
        Me.Controls.Add(Me.buttonViewInWindows)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonSave)
        Me.Controls.Add(Me.tabsGRAFIC_FILE)
        Me.Controls.Add(Me.txtDocumentBCCAS)
        Me.Controls.Add(Me.txtDocumentBCCASDesc)
        Me.Icon = My.Resources.Resources.ico_GraficFiles
        Me.Name = "FrmGRAFIC_FILESD_NEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Электронная копия документа"
        Me.tabsGRAFIC_FILE.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tableLayoutPanelMain.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        Me.panelExtensionWarning.ResumeLayout(False)
        Me.panelExtensionWarning.PerformLayout()
        CType(Me.pbExtensionWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDocument.ResumeLayout(False)
        Me.gbDocument.PerformLayout()
        Me.gbTYPE_SAVE.ResumeLayout(False)
        Me.gbTYPE_SAVE.PerformLayout()
        Me.panelPreview.ResumeLayout(False)
        Me.gbPreview.ResumeLayout(False)
        Me.tabsPreview.ResumeLayout(False)
        Me.tabImage.ResumeLayout(False)
        Me.tabImage.PerformLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWeb.ResumeLayout(False)
        Me.tabNoPreview.ResumeLayout(False)
        Me.tabRTF.ResumeLayout(False)
        Me.tab4512.ResumeLayout(False)
        Me.tab4512.PerformLayout()
        Me.gb4512ES.ResumeLayout(False)
        CType(Me.grid4512ES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
