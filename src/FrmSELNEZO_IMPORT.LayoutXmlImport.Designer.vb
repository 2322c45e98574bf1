Partial Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSELNEZO_IMPORT))
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbXmlContent = New System.Windows.Forms.GroupBox()
        Me.BtnPreviewDoc = New System.Windows.Forms.Button()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.btnShowSPR_RUB = New System.Windows.Forms.Button()
        Me.btnShowSPR_VAL_OPR = New System.Windows.Forms.Button()
        Me.btnShowSPR_CONFIRM = New System.Windows.Forms.Button()
        Me.btnShowPS = New System.Windows.Forms.Button()
        Me.TxtCount_SPR_RUB = New System.Windows.Forms.TextBox()
        Me.TxtCount_SPR_VAL_OPR = New System.Windows.Forms.TextBox()
        Me.TxtCount_SPR_CONFIRM = New System.Windows.Forms.TextBox()
        Me.TxtCount_PS = New System.Windows.Forms.TextBox()
        Me.ChkSPR_RUB = New System.Windows.Forms.CheckBox()
        Me.ChkSPR_VAL_OPR = New System.Windows.Forms.CheckBox()
        Me.ChkSPR_CONFIRM = New System.Windows.Forms.CheckBox()
        Me.ChkPS = New System.Windows.Forms.CheckBox()
        Me.gbForce = New System.Windows.Forms.GroupBox()
        Me.chkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.chkPrintToPrinter = New System.Windows.Forms.CheckBox()
        Me.chkLoad = New System.Windows.Forms.CheckBox()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.gbForceSelect = New System.Windows.Forms.GroupBox()
        Me.RadioBtn_AllSelected = New System.Windows.Forms.RadioButton()
        Me.RadioBtn_AllCheckedSelected = New System.Windows.Forms.RadioButton()
        Me.RadioBtn_AllChecked = New System.Windows.Forms.RadioButton()
        Me.GbXmlFile = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtRegNum = New System.Windows.Forms.TextBox()
        Me.TxtNameB = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmbNameR = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtINN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBaseNumber = New System.Windows.Forms.TextBox()
        Me.btnFindXmlFile = New System.Windows.Forms.Button()
        Me.tbNameXmlFile = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnProt = New System.Windows.Forms.Button()
        Me.gbDate = New System.Windows.Forms.GroupBox()
        Me.btnMonth_D_ACCEPT = New System.Windows.Forms.Button()
        Me.btnMonth_D_PRED_BANK_SPR = New System.Windows.Forms.Button()
        Me.btnMonth_D_OFORM_PEREOFORM = New System.Windows.Forms.Button()
        Me.btnMonth_D_PRED_BANK = New System.Windows.Forms.Button()
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbD_PRED_BANK_SPR = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbD_OFORM_PEREOFORM = New System.Windows.Forms.TextBox()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GbXmlContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbForce.SuspendLayout()
        Me.gbForceSelect.SuspendLayout()
        Me.GbXmlFile.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.Enabled = False
        Me.btnLoad.Location = New System.Drawing.Point(8, 631)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(152, 23)
        Me.btnLoad.TabIndex = 18
        Me.btnLoad.Text = "Выполнить действия"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(600, 631)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Закрыть"
        '
        'GbXmlContent
        '
        Me.GbXmlContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GbXmlContent.Controls.Add(Me.BtnPreviewDoc)
        Me.GbXmlContent.Controls.Add(Me.LbCount)
        Me.GbXmlContent.Controls.Add(Me.GridDoc)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.btnShowPS)
        Me.GbXmlContent.Controls.Add(Me.TxtCount_SPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.TxtCount_SPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.TxtCount_SPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.TxtCount_PS)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.ChkPS)
        Me.GbXmlContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlContent.Location = New System.Drawing.Point(8, 208)
        Me.GbXmlContent.Name = "GbXmlContent"
        Me.GbXmlContent.Size = New System.Drawing.Size(690, 160)
        Me.GbXmlContent.TabIndex = 2
        Me.GbXmlContent.TabStop = False
        Me.GbXmlContent.Text = "Содержание XML-файла от Клиента Банка ( сформированного в ВК УВЭД )"
        '
        'BtnPreviewDoc
        '
        Me.BtnPreviewDoc.BackgroundImage = My.Resources.Resources.img_actionREPORT_24x24
        Me.BtnPreviewDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPreviewDoc.Location = New System.Drawing.Point(134, 15)
        Me.BtnPreviewDoc.Name = "BtnPreviewDoc"
        Me.BtnPreviewDoc.Size = New System.Drawing.Size(26, 23)
        Me.BtnPreviewDoc.TabIndex = 38
        Me.ToolTip_Comm.SetToolTip(Me.BtnPreviewDoc, "Посмотреть документ")
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(166, 136)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(516, 16)
        Me.LbCount.TabIndex = 36
        '
        'GridDoc
        '
        Me.GridDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackColor = System.Drawing.Color.White
        Me.GridDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(166, 16)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(516, 120)
        Me.GridDoc.TabIndex = 12
        Me.GridDoc.TabStop = False
        '
        'btnShowSPR_RUB
        '
        Me.btnShowSPR_RUB.Image = CType(resources.GetObject("btnShowSPR_RUB.Image"), System.Drawing.Image)
        Me.btnShowSPR_RUB.Location = New System.Drawing.Point(134, 111)
        Me.btnShowSPR_RUB.Name = "btnShowSPR_RUB"
        Me.btnShowSPR_RUB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_RUB.TabIndex = 9
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_RUB, "Показать Справки о ПВРФ из xml-файла")
        Me.btnShowSPR_RUB.Visible = False
        '
        'btnShowSPR_VAL_OPR
        '
        Me.btnShowSPR_VAL_OPR.Image = CType(resources.GetObject("btnShowSPR_VAL_OPR.Image"), System.Drawing.Image)
        Me.btnShowSPR_VAL_OPR.Location = New System.Drawing.Point(134, 87)
        Me.btnShowSPR_VAL_OPR.Name = "btnShowSPR_VAL_OPR"
        Me.btnShowSPR_VAL_OPR.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_VAL_OPR.TabIndex = 7
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_VAL_OPR, "Показать Справки о ВО из xml-файла")
        '
        'btnShowSPR_CONFIRM
        '
        Me.btnShowSPR_CONFIRM.Image = CType(resources.GetObject("btnShowSPR_CONFIRM.Image"), System.Drawing.Image)
        Me.btnShowSPR_CONFIRM.Location = New System.Drawing.Point(134, 63)
        Me.btnShowSPR_CONFIRM.Name = "btnShowSPR_CONFIRM"
        Me.btnShowSPR_CONFIRM.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_CONFIRM.TabIndex = 5
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_CONFIRM, "Показать Справки о ПД из xml-файла")
        '
        'btnShowPS
        '
        Me.btnShowPS.Image = CType(resources.GetObject("btnShowPS.Image"), System.Drawing.Image)
        Me.btnShowPS.Location = New System.Drawing.Point(134, 39)
        Me.btnShowPS.Name = "btnShowPS"
        Me.btnShowPS.Size = New System.Drawing.Size(26, 22)
        Me.btnShowPS.TabIndex = 3
        Me.ToolTip_Comm.SetToolTip(Me.btnShowPS, "Показать УК из xml-файла")
        '
        'TxtCount_SPR_RUB
        '
        Me.TxtCount_SPR_RUB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtCount_SPR_RUB.Location = New System.Drawing.Point(86, 112)
        Me.TxtCount_SPR_RUB.MaxLength = 300
        Me.TxtCount_SPR_RUB.Name = "TxtCount_SPR_RUB"
        Me.TxtCount_SPR_RUB.ReadOnly = True
        Me.TxtCount_SPR_RUB.Size = New System.Drawing.Size(40, 20)
        Me.TxtCount_SPR_RUB.TabIndex = 8
        Me.TxtCount_SPR_RUB.TabStop = False
        Me.TxtCount_SPR_RUB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCount_SPR_RUB.Visible = False
        '
        'TxtCount_SPR_VAL_OPR
        '
        Me.TxtCount_SPR_VAL_OPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtCount_SPR_VAL_OPR.Location = New System.Drawing.Point(86, 88)
        Me.TxtCount_SPR_VAL_OPR.MaxLength = 300
        Me.TxtCount_SPR_VAL_OPR.Name = "TxtCount_SPR_VAL_OPR"
        Me.TxtCount_SPR_VAL_OPR.ReadOnly = True
        Me.TxtCount_SPR_VAL_OPR.Size = New System.Drawing.Size(40, 20)
        Me.TxtCount_SPR_VAL_OPR.TabIndex = 6
        Me.TxtCount_SPR_VAL_OPR.TabStop = False
        Me.TxtCount_SPR_VAL_OPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCount_SPR_CONFIRM
        '
        Me.TxtCount_SPR_CONFIRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtCount_SPR_CONFIRM.Location = New System.Drawing.Point(86, 64)
        Me.TxtCount_SPR_CONFIRM.MaxLength = 300
        Me.TxtCount_SPR_CONFIRM.Name = "TxtCount_SPR_CONFIRM"
        Me.TxtCount_SPR_CONFIRM.ReadOnly = True
        Me.TxtCount_SPR_CONFIRM.Size = New System.Drawing.Size(40, 20)
        Me.TxtCount_SPR_CONFIRM.TabIndex = 4
        Me.TxtCount_SPR_CONFIRM.TabStop = False
        Me.TxtCount_SPR_CONFIRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCount_PS
        '
        Me.TxtCount_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtCount_PS.Location = New System.Drawing.Point(86, 40)
        Me.TxtCount_PS.MaxLength = 300
        Me.TxtCount_PS.Name = "TxtCount_PS"
        Me.TxtCount_PS.ReadOnly = True
        Me.TxtCount_PS.Size = New System.Drawing.Size(40, 20)
        Me.TxtCount_PS.TabIndex = 2
        Me.TxtCount_PS.TabStop = False
        Me.TxtCount_PS.Text = "12345"
        Me.TxtCount_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkSPR_RUB
        '
        Me.ChkSPR_RUB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_RUB.Location = New System.Drawing.Point(8, 112)
        Me.ChkSPR_RUB.Name = "ChkSPR_RUB"
        Me.ChkSPR_RUB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_RUB.Size = New System.Drawing.Size(82, 20)
        Me.ChkSPR_RUB.TabIndex = 8
        Me.ChkSPR_RUB.Text = "СоПВ РФ"
        Me.ChkSPR_RUB.Visible = False
        '
        'ChkSPR_VAL_OPR
        '
        Me.ChkSPR_VAL_OPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_VAL_OPR.Location = New System.Drawing.Point(8, 88)
        Me.ChkSPR_VAL_OPR.Name = "ChkSPR_VAL_OPR"
        Me.ChkSPR_VAL_OPR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_VAL_OPR.Size = New System.Drawing.Size(66, 20)
        Me.ChkSPR_VAL_OPR.TabIndex = 6
        Me.ChkSPR_VAL_OPR.Text = "СВО"
        '
        'ChkSPR_CONFIRM
        '
        Me.ChkSPR_CONFIRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_CONFIRM.Location = New System.Drawing.Point(8, 64)
        Me.ChkSPR_CONFIRM.Name = "ChkSPR_CONFIRM"
        Me.ChkSPR_CONFIRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_CONFIRM.Size = New System.Drawing.Size(66, 20)
        Me.ChkSPR_CONFIRM.TabIndex = 4
        Me.ChkSPR_CONFIRM.Text = "СПД"
        '
        'ChkPS
        '
        Me.ChkPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPS.Location = New System.Drawing.Point(8, 40)
        Me.ChkPS.Name = "ChkPS"
        Me.ChkPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPS.Size = New System.Drawing.Size(81, 20)
        Me.ChkPS.TabIndex = 2
        Me.ChkPS.Text = "УК "
        '
        'gbForce
        '
        Me.gbForce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbForce.Controls.Add(Me.chkPrintToFile)
        Me.gbForce.Controls.Add(Me.chkPrintToPrinter)
        Me.gbForce.Controls.Add(Me.chkLoad)
        Me.gbForce.Controls.Add(Me.tbPathToFile)
        Me.gbForce.Controls.Add(Me.BtnFolderBrowser)
        Me.gbForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbForce.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbForce.Location = New System.Drawing.Point(8, 369)
        Me.gbForce.Name = "gbForce"
        Me.gbForce.Size = New System.Drawing.Size(280, 120)
        Me.gbForce.TabIndex = 39
        Me.gbForce.TabStop = False
        Me.gbForce.Text = "Действия при приёме"
        '
        'chkPrintToFile
        '
        Me.chkPrintToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintToFile.Location = New System.Drawing.Point(8, 66)
        Me.chkPrintToFile.Name = "chkPrintToFile"
        Me.chkPrintToFile.Size = New System.Drawing.Size(264, 16)
        Me.chkPrintToFile.TabIndex = 2
        Me.chkPrintToFile.Text = "Печать в файл"
        '
        'chkPrintToPrinter
        '
        Me.chkPrintToPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintToPrinter.Location = New System.Drawing.Point(8, 42)
        Me.chkPrintToPrinter.Name = "chkPrintToPrinter"
        Me.chkPrintToPrinter.Size = New System.Drawing.Size(264, 16)
        Me.chkPrintToPrinter.TabIndex = 1
        Me.chkPrintToPrinter.Text = "Печать на принтер"
        '
        'chkLoad
        '
        Me.chkLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoad.Location = New System.Drawing.Point(8, 18)
        Me.chkLoad.Name = "chkLoad"
        Me.chkLoad.Size = New System.Drawing.Size(264, 18)
        Me.chkLoad.TabIndex = 0
        Me.chkLoad.Text = "Загрузить в базу данных"
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPathToFile.Location = New System.Drawing.Point(8, 88)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(233, 20)
        Me.tbPathToFile.TabIndex = 39
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(247, 87)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 40
        Me.BtnFolderBrowser.TabStop = False
        '
        'gbForceSelect
        '
        Me.gbForceSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbForceSelect.Controls.Add(Me.RadioBtn_AllSelected)
        Me.gbForceSelect.Controls.Add(Me.RadioBtn_AllCheckedSelected)
        Me.gbForceSelect.Controls.Add(Me.RadioBtn_AllChecked)
        Me.gbForceSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbForceSelect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbForceSelect.Location = New System.Drawing.Point(298, 369)
        Me.gbForceSelect.Name = "gbForceSelect"
        Me.gbForceSelect.Size = New System.Drawing.Size(400, 120)
        Me.gbForceSelect.TabIndex = 13
        Me.gbForceSelect.TabStop = False
        Me.gbForceSelect.Text = "Применить действия к следующим документам"
        '
        'RadioBtn_AllSelected
        '
        Me.RadioBtn_AllSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtn_AllSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtn_AllSelected.Location = New System.Drawing.Point(8, 66)
        Me.RadioBtn_AllSelected.Name = "RadioBtn_AllSelected"
        Me.RadioBtn_AllSelected.Size = New System.Drawing.Size(384, 17)
        Me.RadioBtn_AllSelected.TabIndex = 16
        Me.RadioBtn_AllSelected.Text = "Только документы, помеченные в текущем списке"
        '
        'RadioBtn_AllCheckedSelected
        '
        Me.RadioBtn_AllCheckedSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtn_AllCheckedSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtn_AllCheckedSelected.Location = New System.Drawing.Point(8, 42)
        Me.RadioBtn_AllCheckedSelected.Name = "RadioBtn_AllCheckedSelected"
        Me.RadioBtn_AllCheckedSelected.Size = New System.Drawing.Size(384, 17)
        Me.RadioBtn_AllCheckedSelected.TabIndex = 15
        Me.RadioBtn_AllCheckedSelected.Text = "Только документы, помеченные в списке, по выбранным типам"
        '
        'RadioBtn_AllChecked
        '
        Me.RadioBtn_AllChecked.Checked = True
        Me.RadioBtn_AllChecked.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtn_AllChecked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtn_AllChecked.Location = New System.Drawing.Point(8, 20)
        Me.RadioBtn_AllChecked.Name = "RadioBtn_AllChecked"
        Me.RadioBtn_AllChecked.Size = New System.Drawing.Size(376, 17)
        Me.RadioBtn_AllChecked.TabIndex = 14
        Me.RadioBtn_AllChecked.TabStop = True
        Me.RadioBtn_AllChecked.Text = "Все документы по выбранным типам"
        '
        'GbXmlFile
        '
        Me.GbXmlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbXmlFile.Controls.Add(Me.GroupBox4)
        Me.GbXmlFile.Controls.Add(Me.GroupBox6)
        Me.GbXmlFile.Controls.Add(Me.btnFindXmlFile)
        Me.GbXmlFile.Controls.Add(Me.tbNameXmlFile)
        Me.GbXmlFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlFile.Location = New System.Drawing.Point(8, 8)
        Me.GbXmlFile.Name = "GbXmlFile"
        Me.GbXmlFile.Size = New System.Drawing.Size(690, 192)
        Me.GbXmlFile.TabIndex = 0
        Me.GbXmlFile.TabStop = False
        Me.GbXmlFile.Text = "XML-файл от Клиента Банка ( сформированный в ВК УВЭД )"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TxtRegNum)
        Me.GroupBox4.Controls.Add(Me.TxtNameB)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(674, 72)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Кому"
        '
        'TxtRegNum
        '
        Me.TxtRegNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRegNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtRegNum.Location = New System.Drawing.Point(158, 40)
        Me.TxtRegNum.MaxLength = 9
        Me.TxtRegNum.Name = "TxtRegNum"
        Me.TxtRegNum.ReadOnly = True
        Me.TxtRegNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRegNum.Size = New System.Drawing.Size(506, 20)
        Me.TxtRegNum.TabIndex = 1
        Me.TxtRegNum.TabStop = False
        '
        'TxtNameB
        '
        Me.TxtNameB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtNameB.Location = New System.Drawing.Point(158, 16)
        Me.TxtNameB.MaxLength = 300
        Me.TxtNameB.Name = "TxtNameB"
        Me.TxtNameB.ReadOnly = True
        Me.TxtNameB.Size = New System.Drawing.Size(506, 20)
        Me.TxtNameB.TabIndex = 1
        Me.TxtNameB.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Рег. / порядк. номер"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Уполномоченный Банк"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.cmbNameR)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.TxtINN)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtBaseNumber)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(674, 72)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "От кого"
        '
        'cmbNameR
        '
        Me.cmbNameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameR.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNameR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbNameR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbNameR.Location = New System.Drawing.Point(158, 16)
        Me.cmbNameR.Name = "cmbNameR"
        Me.cmbNameR.Size = New System.Drawing.Size(506, 21)
        Me.cmbNameR.TabIndex = 39
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(328, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Базовый идентификатор "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtINN
        '
        Me.TxtINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtINN.Location = New System.Drawing.Point(158, 39)
        Me.TxtINN.MaxLength = 12
        Me.TxtINN.Name = "TxtINN"
        Me.TxtINN.ReadOnly = True
        Me.TxtINN.Size = New System.Drawing.Size(162, 20)
        Me.TxtINN.TabIndex = 1
        Me.TxtINN.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "ИНН Участника ВЭД"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Участник ВЭД"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBaseNumber
        '
        Me.txtBaseNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBaseNumber.Location = New System.Drawing.Point(496, 40)
        Me.txtBaseNumber.MaxLength = 12
        Me.txtBaseNumber.Name = "txtBaseNumber"
        Me.txtBaseNumber.ReadOnly = True
        Me.txtBaseNumber.Size = New System.Drawing.Size(168, 20)
        Me.txtBaseNumber.TabIndex = 38
        Me.txtBaseNumber.TabStop = False
        '
        'btnFindXmlFile
        '
        Me.btnFindXmlFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindXmlFile.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFindXmlFile.Location = New System.Drawing.Point(657, 15)
        Me.btnFindXmlFile.Name = "btnFindXmlFile"
        Me.btnFindXmlFile.Size = New System.Drawing.Size(26, 22)
        Me.btnFindXmlFile.TabIndex = 1
        '
        'tbNameXmlFile
        '
        Me.tbNameXmlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameXmlFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNameXmlFile.Location = New System.Drawing.Point(8, 16)
        Me.tbNameXmlFile.Name = "tbNameXmlFile"
        Me.tbNameXmlFile.ReadOnly = True
        Me.tbNameXmlFile.Size = New System.Drawing.Size(643, 20)
        Me.tbNameXmlFile.TabIndex = 0
        Me.tbNameXmlFile.TabStop = False
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnProt
        '
        Me.btnProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProt.Enabled = False
        Me.btnProt.Location = New System.Drawing.Point(168, 631)
        Me.btnProt.Name = "btnProt"
        Me.btnProt.Size = New System.Drawing.Size(224, 23)
        Me.btnProt.TabIndex = 19
        Me.btnProt.Text = "Просмотреть протокол загрузки"
        '
        'gbDate
        '
        Me.gbDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDate.Controls.Add(Me.btnMonth_D_ACCEPT)
        Me.gbDate.Controls.Add(Me.btnMonth_D_PRED_BANK_SPR)
        Me.gbDate.Controls.Add(Me.btnMonth_D_OFORM_PEREOFORM)
        Me.gbDate.Controls.Add(Me.btnMonth_D_PRED_BANK)
        Me.gbDate.Controls.Add(Me.tbD_ACCEPT)
        Me.gbDate.Controls.Add(Me.Label6)
        Me.gbDate.Controls.Add(Me.tbD_PRED_BANK_SPR)
        Me.gbDate.Controls.Add(Me.Label5)
        Me.gbDate.Controls.Add(Me.tbD_OFORM_PEREOFORM)
        Me.gbDate.Controls.Add(Me.tbD_PRED_BANK)
        Me.gbDate.Controls.Add(Me.Label4)
        Me.gbDate.Controls.Add(Me.Label3)
        Me.gbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDate.Location = New System.Drawing.Point(8, 495)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(690, 131)
        Me.gbDate.TabIndex = 40
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Управление датами"
        '
        'btnMonth_D_ACCEPT
        '
        Me.btnMonth_D_ACCEPT.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ACCEPT.Location = New System.Drawing.Point(656, 87)
        Me.btnMonth_D_ACCEPT.Name = "btnMonth_D_ACCEPT"
        Me.btnMonth_D_ACCEPT.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_ACCEPT.TabIndex = 49
        Me.btnMonth_D_ACCEPT.TabStop = False
        '
        'btnMonth_D_PRED_BANK_SPR
        '
        Me.btnMonth_D_PRED_BANK_SPR.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_BANK_SPR.Location = New System.Drawing.Point(656, 63)
        Me.btnMonth_D_PRED_BANK_SPR.Name = "btnMonth_D_PRED_BANK_SPR"
        Me.btnMonth_D_PRED_BANK_SPR.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PRED_BANK_SPR.TabIndex = 48
        Me.btnMonth_D_PRED_BANK_SPR.TabStop = False
        '
        'btnMonth_D_OFORM_PEREOFORM
        '
        Me.btnMonth_D_OFORM_PEREOFORM.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_OFORM_PEREOFORM.Location = New System.Drawing.Point(656, 38)
        Me.btnMonth_D_OFORM_PEREOFORM.Name = "btnMonth_D_OFORM_PEREOFORM"
        Me.btnMonth_D_OFORM_PEREOFORM.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_OFORM_PEREOFORM.TabIndex = 47
        Me.btnMonth_D_OFORM_PEREOFORM.TabStop = False
        '
        'btnMonth_D_PRED_BANK
        '
        Me.btnMonth_D_PRED_BANK.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_BANK.Location = New System.Drawing.Point(656, 14)
        Me.btnMonth_D_PRED_BANK.Name = "btnMonth_D_PRED_BANK"
        Me.btnMonth_D_PRED_BANK.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PRED_BANK.TabIndex = 46
        Me.btnMonth_D_PRED_BANK.TabStop = False
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(574, 88)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(80, 20)
        Me.tbD_ACCEPT.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(563, 20)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Дата принятия Справок (СПД, СВО) в Банке"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_BANK_SPR
        '
        Me.tbD_PRED_BANK_SPR.Location = New System.Drawing.Point(574, 64)
        Me.tbD_PRED_BANK_SPR.MaxLength = 10
        Me.tbD_PRED_BANK_SPR.Name = "tbD_PRED_BANK_SPR"
        Me.tbD_PRED_BANK_SPR.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PRED_BANK_SPR.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(563, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Дата представления Справок (СПД, СВО) в Банк"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OFORM_PEREOFORM
        '
        Me.tbD_OFORM_PEREOFORM.Location = New System.Drawing.Point(574, 39)
        Me.tbD_OFORM_PEREOFORM.MaxLength = 10
        Me.tbD_OFORM_PEREOFORM.Name = "tbD_OFORM_PEREOFORM"
        Me.tbD_OFORM_PEREOFORM.Size = New System.Drawing.Size(80, 20)
        Me.tbD_OFORM_PEREOFORM.TabIndex = 16
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(574, 15)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PRED_BANK.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(563, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Дата постановки на учёт, внесения изменений, УК "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(563, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Дата представления документов для постановки на учёт, внесения изменений, УК"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSELNEZO_IMPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(704, 658)
        Me.Controls.Add(Me.gbDate)
        Me.Controls.Add(Me.btnProt)
        Me.Controls.Add(Me.GbXmlFile)
        Me.Controls.Add(Me.GbXmlContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.gbForceSelect)
        Me.Controls.Add(Me.gbForce)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmSELNEZO_IMPORT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Приём информации от Клиента Банка"
        Me.GbXmlContent.ResumeLayout(False)
        Me.GbXmlContent.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbForce.ResumeLayout(False)
        Me.gbForce.PerformLayout()
        Me.gbForceSelect.ResumeLayout(False)
        Me.GbXmlFile.ResumeLayout(False)
        Me.GbXmlFile.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
