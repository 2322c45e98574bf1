Partial Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tableData = New System.Windows.Forms.TableLayoutPanel()
        Me.tabsPreview = New System.Windows.Forms.TabControl()
        Me.tabOne = New System.Windows.Forms.TabPage()
        Me.gbPS_INFO = New System.Windows.Forms.GroupBox()
        Me.linkXSD = New System.Windows.Forms.LinkLabel()
        Me.lbXSD = New System.Windows.Forms.Label()
        Me.txtFormat = New System.Windows.Forms.Label()
        Me.lbFormat = New System.Windows.Forms.Label()
        Me.gbDOGOVOR = New System.Windows.Forms.GroupBox()
        Me.txtD_END = New System.Windows.Forms.Label()
        Me.lbD_END = New System.Windows.Forms.Label()
        Me.txtD_KONTR = New System.Windows.Forms.Label()
        Me.txtSUMK = New System.Windows.Forms.Label()
        Me.txtKVALK = New System.Windows.Forms.Label()
        Me.txtN_KONTR = New System.Windows.Forms.Label()
        Me.lbSUMK = New System.Windows.Forms.Label()
        Me.lbKVALK = New System.Windows.Forms.Label()
        Me.lbD_KONTR = New System.Windows.Forms.Label()
        Me.lbN_KONTR = New System.Windows.Forms.Label()
        Me.txtPasport = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.Label()
        Me.txtBank = New System.Windows.Forms.Label()
        Me.txtInPart = New System.Windows.Forms.Label()
        Me.txtResident = New System.Windows.Forms.Label()
        Me.gbPS_PEREVOD = New System.Windows.Forms.GroupBox()
        Me.txtD_CLOSE = New System.Windows.Forms.Label()
        Me.txtO_CLOSE = New System.Windows.Forms.Label()
        Me.txtLAST_D_OFORM_PEREVOD = New System.Windows.Forms.Label()
        Me.txtLAST_REGNB = New System.Windows.Forms.Label()
        Me.lbO_CLOSE = New System.Windows.Forms.Label()
        Me.lbLAST_D_OFORM_PEREVOD = New System.Windows.Forms.Label()
        Me.lbD_CLOSE = New System.Windows.Forms.Label()
        Me.lbLAST_REGNB = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.Label()
        Me.txtInPartDesc = New System.Windows.Forms.Label()
        Me.txtResidentDesc = New System.Windows.Forms.Label()
        Me.txtN_PS = New System.Windows.Forms.Label()
        Me.txtD_PS = New System.Windows.Forms.Label()
        Me.tabMulti = New System.Windows.Forms.TabPage()
        Me.cbAcceptVBK = New System.Windows.Forms.CheckBox()
        Me.gbAccept = New System.Windows.Forms.GroupBox()
        Me.dateSelectKBDate1 = New System.Windows.Forms.Button()
        Me.tbKBDate1 = New System.Windows.Forms.TextBox()
        Me.txtKBDate1 = New System.Windows.Forms.Label()
        Me.cmbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.txtKBPr1 = New System.Windows.Forms.Label()
        Me.dateSelectD_OFORM_PEREVOD = New System.Windows.Forms.Button()
        Me.tbD_OFORM_PEREVOD = New System.Windows.Forms.TextBox()
        Me.txtD_OFORM_PEREVOD = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.Label()
        Me.txtCount = New System.Windows.Forms.Label()
        Me.cbRemoveAlreadyInDB = New System.Windows.Forms.CheckBox()
        Me.tableVBK = New BCCAS.Data.GridView()
        Me.FILE_PATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REP_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ERRORS_XSD = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.BANK_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNK_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NONRESIDENT_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACCEPT_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACCEPT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CLOSE_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CLOSE_OSN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ALREADY_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ALL_ERRORS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XSD_ERRORS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XDOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.menuVBK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miAllGoodVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.miNoBadVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtPath = New System.Windows.Forms.Label()
        Me.linkChooseVBK = New System.Windows.Forms.LinkLabel()
        Me.txtStatus = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.Label()
        Me.fileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tableData.SuspendLayout()
        Me.tabsPreview.SuspendLayout()
        Me.tabOne.SuspendLayout()
        Me.gbPS_INFO.SuspendLayout()
        Me.gbDOGOVOR.SuspendLayout()
        Me.gbPS_PEREVOD.SuspendLayout()
        Me.tabMulti.SuspendLayout()
        Me.gbAccept.SuspendLayout()
        CType(Me.tableVBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFooter.SuspendLayout()
        Me.menuVBK.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableData
        '
        Me.tableData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tableData.AutoSize = True
        Me.tableData.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tableData.ColumnCount = 1
        Me.tableData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableData.Controls.Add(Me.tabsPreview, 0, 0)
        Me.tableData.Controls.Add(Me.panelFooter, 0, 1)
        Me.tableData.Location = New System.Drawing.Point(0, 90)
        Me.tableData.Margin = New System.Windows.Forms.Padding(0)
        Me.tableData.Name = "tableData"
        Me.tableData.RowCount = 2
        Me.tableData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tableData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableData.Size = New System.Drawing.Size(672, 436)
        Me.tableData.TabIndex = 0
        Me.tableData.Visible = False
        '
        'tabsPreview
        '
        Me.tabsPreview.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabsPreview.Controls.Add(Me.tabOne)
        Me.tabsPreview.Controls.Add(Me.tabMulti)
        Me.tabsPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsPreview.ItemSize = New System.Drawing.Size(120, 1)
        Me.tabsPreview.Location = New System.Drawing.Point(0, 0)
        Me.tabsPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.tabsPreview.Name = "tabsPreview"
        Me.tabsPreview.Padding = New System.Drawing.Point(0, 0)
        Me.tabsPreview.SelectedIndex = 0
        Me.tabsPreview.Size = New System.Drawing.Size(672, 381)
        Me.tabsPreview.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabsPreview.TabIndex = 2
        '
        'tabOne
        '
        Me.tabOne.Controls.Add(Me.gbPS_INFO)
        Me.tabOne.Location = New System.Drawing.Point(4, 5)
        Me.tabOne.Name = "tabOne"
        Me.tabOne.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOne.Size = New System.Drawing.Size(664, 372)
        Me.tabOne.TabIndex = 0
        Me.tabOne.Text = "Один XML"
        Me.tabOne.UseVisualStyleBackColor = True
        '
        'gbPS_INFO
        '
        Me.gbPS_INFO.Controls.Add(Me.linkXSD)
        Me.gbPS_INFO.Controls.Add(Me.lbXSD)
        Me.gbPS_INFO.Controls.Add(Me.txtFormat)
        Me.gbPS_INFO.Controls.Add(Me.lbFormat)
        Me.gbPS_INFO.Controls.Add(Me.gbDOGOVOR)
        Me.gbPS_INFO.Controls.Add(Me.txtPasport)
        Me.gbPS_INFO.Controls.Add(Me.txtDate)
        Me.gbPS_INFO.Controls.Add(Me.txtBank)
        Me.gbPS_INFO.Controls.Add(Me.txtInPart)
        Me.gbPS_INFO.Controls.Add(Me.txtResident)
        Me.gbPS_INFO.Controls.Add(Me.gbPS_PEREVOD)
        Me.gbPS_INFO.Controls.Add(Me.txtBankName)
        Me.gbPS_INFO.Controls.Add(Me.txtInPartDesc)
        Me.gbPS_INFO.Controls.Add(Me.txtResidentDesc)
        Me.gbPS_INFO.Controls.Add(Me.txtN_PS)
        Me.gbPS_INFO.Controls.Add(Me.txtD_PS)
        Me.gbPS_INFO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPS_INFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPS_INFO.Location = New System.Drawing.Point(3, 3)
        Me.gbPS_INFO.Name = "gbPS_INFO"
        Me.gbPS_INFO.Size = New System.Drawing.Size(658, 366)
        Me.gbPS_INFO.TabIndex = 1
        Me.gbPS_INFO.TabStop = False
        Me.gbPS_INFO.Text = "Информация ВБК"
        '
        'linkXSD
        '
        Me.linkXSD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkXSD.AutoSize = True
        Me.linkXSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.linkXSD.Location = New System.Drawing.Point(552, 343)
        Me.linkXSD.Name = "linkXSD"
        Me.linkXSD.Size = New System.Drawing.Size(92, 13)
        Me.linkXSD.TabIndex = 15
        Me.linkXSD.TabStop = True
        Me.linkXSD.Text = "найдены ошибки"
        '
        'lbXSD
        '
        Me.lbXSD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbXSD.AutoSize = True
        Me.lbXSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbXSD.Location = New System.Drawing.Point(403, 343)
        Me.lbXSD.Name = "lbXSD"
        Me.lbXSD.Size = New System.Drawing.Size(145, 13)
        Me.lbXSD.TabIndex = 14
        Me.lbXSD.Text = "Соответствие XSD - схеме:"
        '
        'txtFormat
        '
        Me.txtFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFormat.AutoSize = True
        Me.txtFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtFormat.Location = New System.Drawing.Point(129, 343)
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.Size = New System.Drawing.Size(36, 13)
        Me.txtFormat.TabIndex = 13
        Me.txtFormat.Text = "181-И"
        '
        'lbFormat
        '
        Me.lbFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbFormat.Location = New System.Drawing.Point(5, 343)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(118, 13)
        Me.lbFormat.TabIndex = 12
        Me.lbFormat.Text = "Формат XML - файла:"
        '
        'gbDOGOVOR
        '
        Me.gbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDOGOVOR.Controls.Add(Me.txtD_END)
        Me.gbDOGOVOR.Controls.Add(Me.lbD_END)
        Me.gbDOGOVOR.Controls.Add(Me.txtD_KONTR)
        Me.gbDOGOVOR.Controls.Add(Me.txtSUMK)
        Me.gbDOGOVOR.Controls.Add(Me.txtKVALK)
        Me.gbDOGOVOR.Controls.Add(Me.txtN_KONTR)
        Me.gbDOGOVOR.Controls.Add(Me.lbSUMK)
        Me.gbDOGOVOR.Controls.Add(Me.lbKVALK)
        Me.gbDOGOVOR.Controls.Add(Me.lbD_KONTR)
        Me.gbDOGOVOR.Controls.Add(Me.lbN_KONTR)
        Me.gbDOGOVOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDOGOVOR.Location = New System.Drawing.Point(7, 132)
        Me.gbDOGOVOR.Name = "gbDOGOVOR"
        Me.gbDOGOVOR.Size = New System.Drawing.Size(644, 106)
        Me.gbDOGOVOR.TabIndex = 11
        Me.gbDOGOVOR.TabStop = False
        Me.gbDOGOVOR.Text = "Общие сведения о контракте (договоре)"
        '
        'txtD_END
        '
        Me.txtD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_END.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD_END.Location = New System.Drawing.Point(260, 81)
        Me.txtD_END.Name = "txtD_END"
        Me.txtD_END.Size = New System.Drawing.Size(366, 13)
        Me.txtD_END.TabIndex = 16
        Me.txtD_END.Text = "14/05/2012"
        '
        'lbD_END
        '
        Me.lbD_END.AutoSize = True
        Me.lbD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_END.Location = New System.Drawing.Point(7, 81)
        Me.lbD_END.Name = "lbD_END"
        Me.lbD_END.Size = New System.Drawing.Size(237, 13)
        Me.lbD_END.TabIndex = 15
        Me.lbD_END.Text = "Дата завершения исполнения обязательств:"
        '
        'txtD_KONTR
        '
        Me.txtD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_KONTR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD_KONTR.Location = New System.Drawing.Point(451, 29)
        Me.txtD_KONTR.Name = "txtD_KONTR"
        Me.txtD_KONTR.Size = New System.Drawing.Size(176, 13)
        Me.txtD_KONTR.TabIndex = 14
        Me.txtD_KONTR.Text = "14/05/2012"
        '
        'txtSUMK
        '
        Me.txtSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSUMK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtSUMK.Location = New System.Drawing.Point(451, 55)
        Me.txtSUMK.Name = "txtSUMK"
        Me.txtSUMK.Size = New System.Drawing.Size(173, 13)
        Me.txtSUMK.TabIndex = 13
        Me.txtSUMK.Text = "7.1.1"
        '
        'txtKVALK
        '
        Me.txtKVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKVALK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtKVALK.Location = New System.Drawing.Point(76, 55)
        Me.txtKVALK.Name = "txtKVALK"
        Me.txtKVALK.Size = New System.Drawing.Size(309, 13)
        Me.txtKVALK.TabIndex = 12
        Me.txtKVALK.Text = "14/05/2012"
        '
        'txtN_KONTR
        '
        Me.txtN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_KONTR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtN_KONTR.Location = New System.Drawing.Point(76, 29)
        Me.txtN_KONTR.Name = "txtN_KONTR"
        Me.txtN_KONTR.Size = New System.Drawing.Size(309, 13)
        Me.txtN_KONTR.TabIndex = 11
        Me.txtN_KONTR.Text = "0123/2233"
        '
        'lbSUMK
        '
        Me.lbSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSUMK.AutoSize = True
        Me.lbSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSUMK.Location = New System.Drawing.Point(393, 55)
        Me.lbSUMK.Name = "lbSUMK"
        Me.lbSUMK.Size = New System.Drawing.Size(44, 13)
        Me.lbSUMK.TabIndex = 6
        Me.lbSUMK.Text = "Сумма:"
        '
        'lbKVALK
        '
        Me.lbKVALK.AutoSize = True
        Me.lbKVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKVALK.Location = New System.Drawing.Point(7, 55)
        Me.lbKVALK.Name = "lbKVALK"
        Me.lbKVALK.Size = New System.Drawing.Size(48, 13)
        Me.lbKVALK.TabIndex = 4
        Me.lbKVALK.Text = "Валюта:"
        '
        'lbD_KONTR
        '
        Me.lbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbD_KONTR.AutoSize = True
        Me.lbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_KONTR.Location = New System.Drawing.Point(393, 29)
        Me.lbD_KONTR.Name = "lbD_KONTR"
        Me.lbD_KONTR.Size = New System.Drawing.Size(36, 13)
        Me.lbD_KONTR.TabIndex = 5
        Me.lbD_KONTR.Text = "Дата:"
        '
        'lbN_KONTR
        '
        Me.lbN_KONTR.AutoSize = True
        Me.lbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_KONTR.Location = New System.Drawing.Point(7, 29)
        Me.lbN_KONTR.Name = "lbN_KONTR"
        Me.lbN_KONTR.Size = New System.Drawing.Size(44, 13)
        Me.lbN_KONTR.TabIndex = 3
        Me.lbN_KONTR.Text = "Номер:"
        '
        'txtPasport
        '
        Me.txtPasport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPasport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtPasport.Location = New System.Drawing.Point(227, 50)
        Me.txtPasport.Name = "txtPasport"
        Me.txtPasport.Size = New System.Drawing.Size(170, 13)
        Me.txtPasport.TabIndex = 10
        Me.txtPasport.Text = "11112222/0505/2012/5/1"
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.AutoSize = True
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtDate.Location = New System.Drawing.Point(426, 50)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(65, 13)
        Me.txtDate.TabIndex = 9
        Me.txtDate.Text = "14/05/2012"
        '
        'txtBank
        '
        Me.txtBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtBank.Location = New System.Drawing.Point(227, 27)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(409, 13)
        Me.txtBank.TabIndex = 8
        Me.txtBank.Text = "Длинное название Банка"
        '
        'txtInPart
        '
        Me.txtInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtInPart.Location = New System.Drawing.Point(227, 104)
        Me.txtInPart.Name = "txtInPart"
        Me.txtInPart.Size = New System.Drawing.Size(406, 13)
        Me.txtInPart.TabIndex = 7
        Me.txtInPart.Text = "ООО ""Coca Cola"""
        '
        'txtResident
        '
        Me.txtResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtResident.Location = New System.Drawing.Point(227, 81)
        Me.txtResident.Name = "txtResident"
        Me.txtResident.Size = New System.Drawing.Size(406, 13)
        Me.txtResident.TabIndex = 6
        Me.txtResident.Text = "ООО ""Ромашка"""
        '
        'gbPS_PEREVOD
        '
        Me.gbPS_PEREVOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtD_CLOSE)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtO_CLOSE)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtLAST_D_OFORM_PEREVOD)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtLAST_REGNB)
        Me.gbPS_PEREVOD.Controls.Add(Me.lbO_CLOSE)
        Me.gbPS_PEREVOD.Controls.Add(Me.lbLAST_D_OFORM_PEREVOD)
        Me.gbPS_PEREVOD.Controls.Add(Me.lbD_CLOSE)
        Me.gbPS_PEREVOD.Controls.Add(Me.lbLAST_REGNB)
        Me.gbPS_PEREVOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPS_PEREVOD.Location = New System.Drawing.Point(7, 249)
        Me.gbPS_PEREVOD.Name = "gbPS_PEREVOD"
        Me.gbPS_PEREVOD.Size = New System.Drawing.Size(644, 82)
        Me.gbPS_PEREVOD.TabIndex = 5
        Me.gbPS_PEREVOD.TabStop = False
        Me.gbPS_PEREVOD.Text = "Сведения о последнем переводе и снятии с учета"
        '
        'txtD_CLOSE
        '
        Me.txtD_CLOSE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_CLOSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD_CLOSE.Location = New System.Drawing.Point(545, 29)
        Me.txtD_CLOSE.Name = "txtD_CLOSE"
        Me.txtD_CLOSE.Size = New System.Drawing.Size(93, 13)
        Me.txtD_CLOSE.TabIndex = 14
        Me.txtD_CLOSE.Text = "14/05/2012"
        '
        'txtO_CLOSE
        '
        Me.txtO_CLOSE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtO_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtO_CLOSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtO_CLOSE.Location = New System.Drawing.Point(545, 55)
        Me.txtO_CLOSE.Name = "txtO_CLOSE"
        Me.txtO_CLOSE.Size = New System.Drawing.Size(93, 13)
        Me.txtO_CLOSE.TabIndex = 13
        Me.txtO_CLOSE.Text = "7.1.1"
        '
        'txtLAST_D_OFORM_PEREVOD
        '
        Me.txtLAST_D_OFORM_PEREVOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLAST_D_OFORM_PEREVOD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtLAST_D_OFORM_PEREVOD.Location = New System.Drawing.Point(221, 55)
        Me.txtLAST_D_OFORM_PEREVOD.Name = "txtLAST_D_OFORM_PEREVOD"
        Me.txtLAST_D_OFORM_PEREVOD.Size = New System.Drawing.Size(71, 13)
        Me.txtLAST_D_OFORM_PEREVOD.TabIndex = 12
        Me.txtLAST_D_OFORM_PEREVOD.Text = "14/05/2012"
        '
        'txtLAST_REGNB
        '
        Me.txtLAST_REGNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLAST_REGNB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtLAST_REGNB.Location = New System.Drawing.Point(221, 29)
        Me.txtLAST_REGNB.Name = "txtLAST_REGNB"
        Me.txtLAST_REGNB.Size = New System.Drawing.Size(71, 13)
        Me.txtLAST_REGNB.TabIndex = 11
        Me.txtLAST_REGNB.Text = "0123/2233"
        '
        'lbO_CLOSE
        '
        Me.lbO_CLOSE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbO_CLOSE.AutoSize = True
        Me.lbO_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbO_CLOSE.Location = New System.Drawing.Point(396, 55)
        Me.lbO_CLOSE.Name = "lbO_CLOSE"
        Me.lbO_CLOSE.Size = New System.Drawing.Size(143, 13)
        Me.lbO_CLOSE.TabIndex = 6
        Me.lbO_CLOSE.Text = "Основание снятия с учета:"
        '
        'lbLAST_D_OFORM_PEREVOD
        '
        Me.lbLAST_D_OFORM_PEREVOD.AutoSize = True
        Me.lbLAST_D_OFORM_PEREVOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbLAST_D_OFORM_PEREVOD.Location = New System.Drawing.Point(7, 55)
        Me.lbLAST_D_OFORM_PEREVOD.Name = "lbLAST_D_OFORM_PEREVOD"
        Me.lbLAST_D_OFORM_PEREVOD.Size = New System.Drawing.Size(177, 13)
        Me.lbLAST_D_OFORM_PEREVOD.TabIndex = 4
        Me.lbLAST_D_OFORM_PEREVOD.Text = "Дата принятия на обслуживание:"
        '
        'lbD_CLOSE
        '
        Me.lbD_CLOSE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbD_CLOSE.AutoSize = True
        Me.lbD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_CLOSE.Location = New System.Drawing.Point(396, 29)
        Me.lbD_CLOSE.Name = "lbD_CLOSE"
        Me.lbD_CLOSE.Size = New System.Drawing.Size(113, 13)
        Me.lbD_CLOSE.TabIndex = 5
        Me.lbD_CLOSE.Text = "Дата снятия с учета:"
        '
        'lbLAST_REGNB
        '
        Me.lbLAST_REGNB.AutoSize = True
        Me.lbLAST_REGNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbLAST_REGNB.Location = New System.Drawing.Point(7, 29)
        Me.lbLAST_REGNB.Name = "lbLAST_REGNB"
        Me.lbLAST_REGNB.Size = New System.Drawing.Size(187, 13)
        Me.lbLAST_REGNB.TabIndex = 3
        Me.lbLAST_REGNB.Text = "Регистрационный номер банка УК:"
        '
        'txtBankName
        '
        Me.txtBankName.AutoSize = True
        Me.txtBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtBankName.Location = New System.Drawing.Point(7, 27)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(137, 13)
        Me.txtBankName.TabIndex = 4
        Me.txtBankName.Text = "Наименование банка УК:"
        '
        'txtInPartDesc
        '
        Me.txtInPartDesc.AutoSize = True
        Me.txtInPartDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInPartDesc.Location = New System.Drawing.Point(7, 104)
        Me.txtInPartDesc.Name = "txtInPartDesc"
        Me.txtInPartDesc.Size = New System.Drawing.Size(169, 13)
        Me.txtInPartDesc.TabIndex = 3
        Me.txtInPartDesc.Text = "Основной (первый) нерезидент:"
        '
        'txtResidentDesc
        '
        Me.txtResidentDesc.AutoSize = True
        Me.txtResidentDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtResidentDesc.Location = New System.Drawing.Point(7, 81)
        Me.txtResidentDesc.Name = "txtResidentDesc"
        Me.txtResidentDesc.Size = New System.Drawing.Size(142, 13)
        Me.txtResidentDesc.TabIndex = 2
        Me.txtResidentDesc.Text = "Наименование резидента:"
        '
        'txtN_PS
        '
        Me.txtN_PS.AutoSize = True
        Me.txtN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_PS.Location = New System.Drawing.Point(7, 50)
        Me.txtN_PS.Name = "txtN_PS"
        Me.txtN_PS.Size = New System.Drawing.Size(220, 13)
        Me.txtN_PS.TabIndex = 1
        Me.txtN_PS.Text = "Уникальный номер контракта (договора):"
        '
        'txtD_PS
        '
        Me.txtD_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_PS.AutoSize = True
        Me.txtD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_PS.Location = New System.Drawing.Point(403, 50)
        Me.txtD_PS.Name = "txtD_PS"
        Me.txtD_PS.Size = New System.Drawing.Size(18, 13)
        Me.txtD_PS.TabIndex = 0
        Me.txtD_PS.Text = "от"
        '
        'tabMulti
        '
        Me.tabMulti.Controls.Add(Me.cbAcceptVBK)
        Me.tabMulti.Controls.Add(Me.gbAccept)
        Me.tabMulti.Controls.Add(Me.txtInfo)
        Me.tabMulti.Controls.Add(Me.txtCount)
        Me.tabMulti.Controls.Add(Me.cbRemoveAlreadyInDB)
        Me.tabMulti.Controls.Add(Me.tableVBK)
        Me.tabMulti.Location = New System.Drawing.Point(4, 5)
        Me.tabMulti.Margin = New System.Windows.Forms.Padding(0)
        Me.tabMulti.Name = "tabMulti"
        Me.tabMulti.Padding = New System.Windows.Forms.Padding(10, 3, 10, 1)
        Me.tabMulti.Size = New System.Drawing.Size(664, 372)
        Me.tabMulti.TabIndex = 1
        Me.tabMulti.Text = "Несколько XML"
        Me.tabMulti.UseVisualStyleBackColor = True
        '
        'cbAcceptVBK
        '
        Me.cbAcceptVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAcceptVBK.AutoSize = True
        Me.cbAcceptVBK.BackColor = System.Drawing.SystemColors.Control
        Me.cbAcceptVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbAcceptVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbAcceptVBK.Location = New System.Drawing.Point(16, 243)
        Me.cbAcceptVBK.Name = "cbAcceptVBK"
        Me.cbAcceptVBK.Size = New System.Drawing.Size(184, 17)
        Me.cbAcceptVBK.TabIndex = 22
        Me.cbAcceptVBK.Text = "Принять ВБК на обслуживание"
        Me.cbAcceptVBK.UseVisualStyleBackColor = False
        '
        'gbAccept
        '
        Me.gbAccept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAccept.Controls.Add(Me.dateSelectKBDate1)
        Me.gbAccept.Controls.Add(Me.tbKBDate1)
        Me.gbAccept.Controls.Add(Me.txtKBDate1)
        Me.gbAccept.Controls.Add(Me.cmbKBPr1)
        Me.gbAccept.Controls.Add(Me.txtKBPr1)
        Me.gbAccept.Controls.Add(Me.dateSelectD_OFORM_PEREVOD)
        Me.gbAccept.Controls.Add(Me.tbD_OFORM_PEREVOD)
        Me.gbAccept.Controls.Add(Me.txtD_OFORM_PEREVOD)
        Me.gbAccept.Enabled = False
        Me.gbAccept.Location = New System.Drawing.Point(10, 244)
        Me.gbAccept.Name = "gbAccept"
        Me.gbAccept.Size = New System.Drawing.Size(644, 100)
        Me.gbAccept.TabIndex = 55
        Me.gbAccept.TabStop = False
        '
        'dateSelectKBDate1
        '
        Me.dateSelectKBDate1.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectKBDate1.Location = New System.Drawing.Point(364, 72)
        Me.dateSelectKBDate1.Name = "dateSelectKBDate1"
        Me.dateSelectKBDate1.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectKBDate1.TabIndex = 49
        Me.dateSelectKBDate1.TabStop = False
        '
        'tbKBDate1
        '
        Me.tbKBDate1.Location = New System.Drawing.Point(261, 73)
        Me.tbKBDate1.Name = "tbKBDate1"
        Me.tbKBDate1.Size = New System.Drawing.Size(100, 20)
        Me.tbKBDate1.TabIndex = 48
        '
        'txtKBDate1
        '
        Me.txtKBDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtKBDate1.AutoSize = True
        Me.txtKBDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKBDate1.ForeColor = System.Drawing.Color.Black
        Me.txtKBDate1.Location = New System.Drawing.Point(4, 76)
        Me.txtKBDate1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtKBDate1.Name = "txtKBDate1"
        Me.txtKBDate1.Size = New System.Drawing.Size(240, 13)
        Me.txtKBDate1.TabIndex = 47
        Me.txtKBDate1.Text = "Дата представления резидентом документов"
        '
        'cmbKBPr1
        '
        Me.cmbKBPr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKBPr1.DisplayMember = "Key"
        Me.cmbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKBPr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKBPr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbKBPr1.FormattingEnabled = True
        Me.cmbKBPr1.Items.AddRange(New Object() {"", "1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде"})
        Me.cmbKBPr1.Location = New System.Drawing.Point(261, 47)
        Me.cmbKBPr1.Name = "cmbKBPr1"
        Me.cmbKBPr1.Size = New System.Drawing.Size(377, 21)
        Me.cmbKBPr1.TabIndex = 46
        Me.cmbKBPr1.ValueMember = "Value"
        '
        'txtKBPr1
        '
        Me.txtKBPr1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtKBPr1.AutoSize = True
        Me.txtKBPr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKBPr1.ForeColor = System.Drawing.Color.Black
        Me.txtKBPr1.Location = New System.Drawing.Point(4, 50)
        Me.txtKBPr1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtKBPr1.Name = "txtKBPr1"
        Me.txtKBPr1.Size = New System.Drawing.Size(251, 13)
        Me.txtKBPr1.TabIndex = 45
        Me.txtKBPr1.Text = "Способ представления резидентом документов"
        '
        'dateSelectD_OFORM_PEREVOD
        '
        Me.dateSelectD_OFORM_PEREVOD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectD_OFORM_PEREVOD.Location = New System.Drawing.Point(364, 21)
        Me.dateSelectD_OFORM_PEREVOD.Name = "dateSelectD_OFORM_PEREVOD"
        Me.dateSelectD_OFORM_PEREVOD.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectD_OFORM_PEREVOD.TabIndex = 44
        Me.dateSelectD_OFORM_PEREVOD.TabStop = False
        '
        'tbD_OFORM_PEREVOD
        '
        Me.tbD_OFORM_PEREVOD.Location = New System.Drawing.Point(261, 22)
        Me.tbD_OFORM_PEREVOD.Name = "tbD_OFORM_PEREVOD"
        Me.tbD_OFORM_PEREVOD.Size = New System.Drawing.Size(100, 20)
        Me.tbD_OFORM_PEREVOD.TabIndex = 43
        '
        'txtD_OFORM_PEREVOD
        '
        Me.txtD_OFORM_PEREVOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtD_OFORM_PEREVOD.AutoSize = True
        Me.txtD_OFORM_PEREVOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_OFORM_PEREVOD.ForeColor = System.Drawing.Color.Black
        Me.txtD_OFORM_PEREVOD.Location = New System.Drawing.Point(4, 25)
        Me.txtD_OFORM_PEREVOD.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtD_OFORM_PEREVOD.Name = "txtD_OFORM_PEREVOD"
        Me.txtD_OFORM_PEREVOD.Size = New System.Drawing.Size(174, 13)
        Me.txtD_OFORM_PEREVOD.TabIndex = 41
        Me.txtD_OFORM_PEREVOD.Text = "Дата принятия на обслуживание"
        '
        'txtInfo
        '
        Me.txtInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtInfo.Enabled = False
        Me.txtInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtInfo.Location = New System.Drawing.Point(136, 216)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(519, 16)
        Me.txtInfo.TabIndex = 54
        Me.txtInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCount
        '
        Me.txtCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCount.Enabled = False
        Me.txtCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCount.Location = New System.Drawing.Point(10, 216)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(126, 16)
        Me.txtCount.TabIndex = 53
        Me.txtCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbRemoveAlreadyInDB
        '
        Me.cbRemoveAlreadyInDB.AutoSize = True
        Me.cbRemoveAlreadyInDB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbRemoveAlreadyInDB.Checked = True
        Me.cbRemoveAlreadyInDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRemoveAlreadyInDB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbRemoveAlreadyInDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbRemoveAlreadyInDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbRemoveAlreadyInDB.Location = New System.Drawing.Point(6, 6)
        Me.cbRemoveAlreadyInDB.Name = "cbRemoveAlreadyInDB"
        Me.cbRemoveAlreadyInDB.Size = New System.Drawing.Size(640, 17)
        Me.cbRemoveAlreadyInDB.TabIndex = 2
        Me.cbRemoveAlreadyInDB.Text = "Исключить из списка файлы ВБК, которые были загружены ранее для просмотра ( или В" & _
            "БК приняты на обслуживание )"
        Me.cbRemoveAlreadyInDB.UseVisualStyleBackColor = True
        '
        'tableVBK
        '
        Me.tableVBK.AllowUserToAddRows = False
        Me.tableVBK.AllowUserToChooseRows = True
        Me.tableVBK.AllowUserToDeleteRows = False
        Me.tableVBK.AllowUserToOrderColumns = True
        Me.tableVBK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.tableVBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tableVBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tableVBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tableVBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.tableVBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tableVBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FILE_PATH, Me.FILE_SIZE, Me.REP_TYPE, Me.FILE_NAME, Me.ERRORS_XSD, Me.BANK_NAME, Me.UNK, Me.UNK_DATE, Me.RESIDENT_NAME, Me.NONRESIDENT_NAME, Me.ACCEPT_BANK, Me.ACCEPT_DATE, Me.CLOSE_DATE, Me.CLOSE_OSN, Me.ALREADY_LOAD, Me.ALL_ERRORS, Me.XSD_ERRORS, Me.XDOC})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tableVBK.DefaultCellStyle = DataGridViewCellStyle3
        Me.tableVBK.Legend = Nothing
        Me.tableVBK.Location = New System.Drawing.Point(10, 28)
        Me.tableVBK.Name = "tableVBK"
        Me.tableVBK.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tableVBK.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.tableVBK.RowHeadersWidth = 40
        Me.tableVBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tableVBK.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.tableVBK.RowsNumbering = True
        Me.tableVBK.RowTemplate.Height = 19
        Me.tableVBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tableVBK.Size = New System.Drawing.Size(644, 187)
        Me.tableVBK.TabIndex = 1
        '
        'FILE_PATH
        '
        Me.FILE_PATH.AllowUserToSee = False
        Me.FILE_PATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_PATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_PATH.DataPropertyName = "FILE_PATH"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_PATH.DefaultCellStyle = DataGridViewCellStyle6
        Me.FILE_PATH.HeaderText = "FILE_PATH"
        Me.FILE_PATH.Name = "FILE_PATH"
        Me.FILE_PATH.ReadOnly = True
        Me.FILE_PATH.Visible = False
        '
        'FILE_SIZE
        '
        Me.FILE_SIZE.AllowUserToSee = False
        Me.FILE_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_SIZE.DataPropertyName = "FILE_SIZE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_SIZE.DefaultCellStyle = DataGridViewCellStyle7
        Me.FILE_SIZE.HeaderText = "FILE_SIZE"
        Me.FILE_SIZE.Name = "FILE_SIZE"
        Me.FILE_SIZE.ReadOnly = True
        Me.FILE_SIZE.Visible = False
        '
        'REP_TYPE
        '
        Me.REP_TYPE.AllowUserToSee = False
        Me.REP_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REP_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REP_TYPE.DataPropertyName = "REP_TYPE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REP_TYPE.DefaultCellStyle = DataGridViewCellStyle8
        Me.REP_TYPE.HeaderText = "REP_TYPE"
        Me.REP_TYPE.Name = "REP_TYPE"
        Me.REP_TYPE.ReadOnly = True
        Me.REP_TYPE.Visible = False
        '
        'FILE_NAME
        '
        Me.FILE_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FILE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME.DataPropertyName = "FILE_NAME"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME.DefaultCellStyle = DataGridViewCellStyle9
        Me.FILE_NAME.HeaderText = "XML файл ВБК"
        Me.FILE_NAME.IsPrimaryKey = True
        Me.FILE_NAME.Name = "FILE_NAME"
        Me.FILE_NAME.ReadOnly = True
        Me.FILE_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FILE_NAME.Width = 250
        '
        'ERRORS_XSD
        '
        Me.ERRORS_XSD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ERRORS_XSD.DataPropertyName = "ERRORS_XSD"
        Me.ERRORS_XSD.HeaderText = "Соответствие XSD схеме"
        Me.ERRORS_XSD.MinimumWidth = 25
        Me.ERRORS_XSD.Name = "ERRORS_XSD"
        Me.ERRORS_XSD.ReadOnly = True
        Me.ERRORS_XSD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ERRORS_XSD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ERRORS_XSD.Width = 95
        '
        'BANK_NAME
        '
        Me.BANK_NAME.DataPropertyName = "BANK_NAME"
        Me.BANK_NAME.HeaderText = "Наименование банка УК"
        Me.BANK_NAME.Name = "BANK_NAME"
        Me.BANK_NAME.ReadOnly = True
        Me.BANK_NAME.Visible = False
        Me.BANK_NAME.Width = 350
        '
        'UNK
        '
        Me.UNK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UNK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNK.DataPropertyName = "UNK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNK.DefaultCellStyle = DataGridViewCellStyle10
        Me.UNK.HeaderText = "УНК"
        Me.UNK.Name = "UNK"
        Me.UNK.ReadOnly = True
        Me.UNK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNK.Width = 150
        '
        'UNK_DATE
        '
        Me.UNK_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UNK_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNK_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNK_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.UNK_DATE.DataPropertyName = "UNK_DATE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.UNK_DATE.DefaultCellStyle = DataGridViewCellStyle11
        Me.UNK_DATE.HeaderText = "Дата присвоения УНК"
        Me.UNK_DATE.Name = "UNK_DATE"
        Me.UNK_DATE.ReadOnly = True
        Me.UNK_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNK_DATE.Visible = False
        Me.UNK_DATE.Width = 133
        '
        'RESIDENT_NAME
        '
        Me.RESIDENT_NAME.DataPropertyName = "RESIDENT_NAME"
        Me.RESIDENT_NAME.HeaderText = "Наименование резидента"
        Me.RESIDENT_NAME.Name = "RESIDENT_NAME"
        Me.RESIDENT_NAME.ReadOnly = True
        Me.RESIDENT_NAME.Width = 215
        '
        'NONRESIDENT_NAME
        '
        Me.NONRESIDENT_NAME.DataPropertyName = "NONRESIDENT_NAME"
        Me.NONRESIDENT_NAME.HeaderText = "Наименование основного (первого) нерезидента"
        Me.NONRESIDENT_NAME.Name = "NONRESIDENT_NAME"
        Me.NONRESIDENT_NAME.ReadOnly = True
        Me.NONRESIDENT_NAME.Visible = False
        Me.NONRESIDENT_NAME.Width = 200
        '
        'ACCEPT_BANK
        '
        Me.ACCEPT_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ACCEPT_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACCEPT_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACCEPT_BANK.DataPropertyName = "ACCEPT_BANK"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACCEPT_BANK.DefaultCellStyle = DataGridViewCellStyle12
        Me.ACCEPT_BANK.HeaderText = "Регистрационный номер последнего банка УК"
        Me.ACCEPT_BANK.Name = "ACCEPT_BANK"
        Me.ACCEPT_BANK.ReadOnly = True
        Me.ACCEPT_BANK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ACCEPT_BANK.Visible = False
        Me.ACCEPT_BANK.Width = 176
        '
        'ACCEPT_DATE
        '
        Me.ACCEPT_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ACCEPT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACCEPT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACCEPT_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.ACCEPT_DATE.DataPropertyName = "ACCEPT_DATE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.ACCEPT_DATE.DefaultCellStyle = DataGridViewCellStyle13
        Me.ACCEPT_DATE.HeaderText = "Дата последнего принятия на обслуживание"
        Me.ACCEPT_DATE.Name = "ACCEPT_DATE"
        Me.ACCEPT_DATE.ReadOnly = True
        Me.ACCEPT_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ACCEPT_DATE.Visible = False
        Me.ACCEPT_DATE.Width = 189
        '
        'CLOSE_DATE
        '
        Me.CLOSE_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CLOSE_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CLOSE_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CLOSE_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.CLOSE_DATE.DataPropertyName = "CLOSE_DATE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        Me.CLOSE_DATE.DefaultCellStyle = DataGridViewCellStyle14
        Me.CLOSE_DATE.HeaderText = "Дата снятия с учета"
        Me.CLOSE_DATE.Name = "CLOSE_DATE"
        Me.CLOSE_DATE.ReadOnly = True
        Me.CLOSE_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CLOSE_DATE.Width = 103
        '
        'CLOSE_OSN
        '
        Me.CLOSE_OSN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CLOSE_OSN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CLOSE_OSN.DataPropertyName = "CLOSE_OSN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CLOSE_OSN.DefaultCellStyle = DataGridViewCellStyle15
        Me.CLOSE_OSN.HeaderText = "Основание снятия с учета"
        Me.CLOSE_OSN.Name = "CLOSE_OSN"
        Me.CLOSE_OSN.ReadOnly = True
        Me.CLOSE_OSN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CLOSE_OSN.Width = 108
        '
        'ALREADY_LOAD
        '
        Me.ALREADY_LOAD.AllowUserToSee = False
        Me.ALREADY_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ALREADY_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ALREADY_LOAD.DataPropertyName = "ALREADY_LOAD"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ALREADY_LOAD.DefaultCellStyle = DataGridViewCellStyle16
        Me.ALREADY_LOAD.HeaderText = "ALREADY_LOAD"
        Me.ALREADY_LOAD.Name = "ALREADY_LOAD"
        Me.ALREADY_LOAD.ReadOnly = True
        Me.ALREADY_LOAD.Visible = False
        '
        'ALL_ERRORS
        '
        Me.ALL_ERRORS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ALL_ERRORS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ALL_ERRORS.DataPropertyName = "ALL_ERRORS"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ALL_ERRORS.DefaultCellStyle = DataGridViewCellStyle17
        Me.ALL_ERRORS.HeaderText = "Найденные ошибки"
        Me.ALL_ERRORS.Name = "ALL_ERRORS"
        Me.ALL_ERRORS.ReadOnly = True
        Me.ALL_ERRORS.Visible = False
        Me.ALL_ERRORS.Width = 350
        '
        'XSD_ERRORS
        '
        Me.XSD_ERRORS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XSD_ERRORS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XSD_ERRORS.DataPropertyName = "XSD_ERRORS"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XSD_ERRORS.DefaultCellStyle = DataGridViewCellStyle18
        Me.XSD_ERRORS.HeaderText = "Предупреждения"
        Me.XSD_ERRORS.Name = "XSD_ERRORS"
        Me.XSD_ERRORS.ReadOnly = True
        Me.XSD_ERRORS.Width = 350
        '
        'XDOC
        '
        Me.XDOC.AllowUserToSee = False
        Me.XDOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XDOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XDOC.DataPropertyName = "XDOC"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XDOC.DefaultCellStyle = DataGridViewCellStyle19
        Me.XDOC.HeaderText = "XDOC"
        Me.XDOC.Name = "XDOC"
        Me.XDOC.ReadOnly = True
        Me.XDOC.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.White
        Me.panelFooter.Controls.Add(Me.btnAccept)
        Me.panelFooter.Controls.Add(Me.btnCancel)
        Me.panelFooter.Controls.Add(Me.btnLoad)
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFooter.Location = New System.Drawing.Point(0, 381)
        Me.panelFooter.Margin = New System.Windows.Forms.Padding(0)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(672, 55)
        Me.panelFooter.TabIndex = 3
        '
        'btnAccept
        '
        Me.btnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAccept.Location = New System.Drawing.Point(197, 14)
        Me.btnAccept.Margin = New System.Windows.Forms.Padding(2, 3, 3, 6)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(179, 33)
        Me.btnAccept.TabIndex = 12
        Me.btnAccept.Text = "Принять на обслуживание"
        Me.btnAccept.UseVisualStyleBackColor = True
        Me.btnAccept.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(547, 14)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2, 3, 1, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 33)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.Location = New System.Drawing.Point(13, 14)
        Me.btnLoad.Margin = New System.Windows.Forms.Padding(2, 3, 3, 6)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(179, 33)
        Me.btnLoad.TabIndex = 10
        Me.btnLoad.Text = "Загрузить ВБК"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'menuVBK
        '
        Me.menuVBK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAllGoodVBK, Me.miNoBadVBK})
        Me.menuVBK.Name = "menuVBK"
        Me.menuVBK.Size = New System.Drawing.Size(361, 48)
        '
        'miAllGoodVBK
        '
        Me.miAllGoodVBK.Name = "miAllGoodVBK"
        Me.miAllGoodVBK.Size = New System.Drawing.Size(360, 22)
        Me.miAllGoodVBK.Text = "Выбрать только файлы ВБК без ошибок"
        '
        'miNoBadVBK
        '
        Me.miNoBadVBK.Name = "miNoBadVBK"
        Me.miNoBadVBK.Size = New System.Drawing.Size(360, 22)
        Me.miNoBadVBK.Text = "Исключить из выбранных файлов ВБК с ошибками"
        '
        'txtPath
        '
        Me.txtPath.AutoSize = True
        Me.txtPath.Location = New System.Drawing.Point(12, 12)
        Me.txtPath.Margin = New System.Windows.Forms.Padding(3)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(86, 13)
        Me.txtPath.TabIndex = 2
        Me.txtPath.Text = "Укажите путь к"
        '
        'linkChooseVBK
        '
        Me.linkChooseVBK.AutoSize = True
        Me.linkChooseVBK.Location = New System.Drawing.Point(95, 12)
        Me.linkChooseVBK.Name = "linkChooseVBK"
        Me.linkChooseVBK.Size = New System.Drawing.Size(159, 13)
        Me.linkChooseVBK.TabIndex = 3
        Me.linkChooseVBK.TabStop = True
        Me.linkChooseVBK.Text = "электронному документу ВБК"
        '
        'txtStatus
        '
        Me.txtStatus.AutoSize = True
        Me.txtStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtStatus.Location = New System.Drawing.Point(317, 12)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(82, 13)
        Me.txtStatus.TabIndex = 7
        Me.txtStatus.Text = "XML VBK name"
        Me.txtStatus.Visible = False
        '
        'txtHelp
        '
        Me.txtHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHelp.ForeColor = System.Drawing.Color.DimGray
        Me.txtHelp.Location = New System.Drawing.Point(12, 45)
        Me.txtHelp.Margin = New System.Windows.Forms.Padding(3, 0, 3, 10)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(633, 26)
        Me.txtHelp.TabIndex = 10
        Me.txtHelp.Text = "ВБК по контракту (кредитному договору) должна быть получена из Банка России (по з" & _
            "апросу уполномоченного банка) или из реорганизуемого банка УК (в том числе закры" & _
            "ваемого филиала банка УК)"
        '
        'fileDialog
        '
        Me.fileDialog.Filter = "файлы ВБК|*.xml"
        Me.fileDialog.Multiselect = True
        '
        'FrmXmlDoc_PsLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(672, 526)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.linkChooseVBK)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.tableData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(688, 120)
        Me.Name = "FrmXmlDoc_PsLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Загрузка электронных документов ВБК"
        Me.tableData.ResumeLayout(False)
        Me.tabsPreview.ResumeLayout(False)
        Me.tabOne.ResumeLayout(False)
        Me.gbPS_INFO.ResumeLayout(False)
        Me.gbPS_INFO.PerformLayout()
        Me.gbDOGOVOR.ResumeLayout(False)
        Me.gbDOGOVOR.PerformLayout()
        Me.gbPS_PEREVOD.ResumeLayout(False)
        Me.gbPS_PEREVOD.PerformLayout()
        Me.tabMulti.ResumeLayout(False)
        Me.tabMulti.PerformLayout()
        Me.gbAccept.ResumeLayout(False)
        Me.gbAccept.PerformLayout()
        CType(Me.tableVBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.menuVBK.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
