Partial Class FrmVK_INFORMER
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVK_INFORMER))
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnFiltr = New System.Windows.Forms.Button
        Me.gbVK_INFORMER_MAIN = New System.Windows.Forms.GroupBox
        Me.btnCheckUpdate = New System.Windows.Forms.Button
        Me.lbD_DETECTION = New System.Windows.Forms.Label
        Me.picWait = New System.Windows.Forms.PictureBox
        Me.gridVK_INFORM_MAIN = New BCCAS.Data.GridView
        Me.btnGoToDoc = New System.Windows.Forms.Button
        Me.btnOpenInExcel = New System.Windows.Forms.Button
        Me.ttVK_INFORMER = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbErr_Name = New System.Windows.Forms.Label
        Me.gridVK_INFORM = New BCCAS.Data.GridView
        Me.cntMnuVK_Informer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuSetStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.chkStatus = New System.Windows.Forms.CheckBox
        Me.MAIN_MSG_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.MAIN_MSG_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.MAIN_DESCRIPTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.MAIN_DOC_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.MAIN_DOC_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.MESSAGES_COUNT = New BCCAS.Data.GridViewTextBoxColumn
        Me.INF_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_DETECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn
        Me.OGRN = New BCCAS.Data.GridViewTextBoxColumn
        Me.MSG_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.MSG_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.DESCRIPTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOC_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOC_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn
        Me.PD_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.PD_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.KONTR_SROK = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_CLOSE = New BCCAS.Data.GridViewTextBoxColumn
        Me.STATUS = New BCCAS.Data.GridViewDisableCheckBoxColumn
        Me.gbVK_INFORMER_MAIN.SuspendLayout()
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridVK_INFORM_MAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridVK_INFORM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuVK_Informer.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(965, 126)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(40, 40)
        Me.btnRefresh.TabIndex = 25
        Me.ttVK_INFORMER.SetToolTip(Me.btnRefresh, "Выполнить анализ документов ВК")
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(930, 543)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 24)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Закрыть"
        '
        'btnFiltr
        '
        Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFiltr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFiltr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFiltr.Image = Global.ELSANOR.My.Resources.Resources.img_actionFILTER_24x24
        Me.btnFiltr.Location = New System.Drawing.Point(965, 35)
        Me.btnFiltr.Name = "btnFiltr"
        Me.btnFiltr.Size = New System.Drawing.Size(40, 40)
        Me.btnFiltr.TabIndex = 27
        Me.ttVK_INFORMER.SetToolTip(Me.btnFiltr, "Фильтр результатов анализа документов ВК")
        Me.btnFiltr.UseVisualStyleBackColor = True
        '
        'gbVK_INFORMER_MAIN
        '
        Me.gbVK_INFORMER_MAIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.btnCheckUpdate)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.lbD_DETECTION)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.picWait)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.gridVK_INFORM_MAIN)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.btnFiltr)
        Me.gbVK_INFORMER_MAIN.Controls.Add(Me.btnRefresh)
        Me.gbVK_INFORMER_MAIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbVK_INFORMER_MAIN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbVK_INFORMER_MAIN.Location = New System.Drawing.Point(13, 12)
        Me.gbVK_INFORMER_MAIN.Name = "gbVK_INFORMER_MAIN"
        Me.gbVK_INFORMER_MAIN.Size = New System.Drawing.Size(1011, 266)
        Me.gbVK_INFORMER_MAIN.TabIndex = 30
        Me.gbVK_INFORMER_MAIN.TabStop = False
        Me.gbVK_INFORMER_MAIN.Text = "Результаты анализа документов валютного контроля"
        '
        'btnCheckUpdate
        '
        Me.btnCheckUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCheckUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCheckUpdate.Image = Global.ELSANOR.My.Resources.Resources.img_actionREFRESH_24x24
        Me.btnCheckUpdate.Location = New System.Drawing.Point(965, 80)
        Me.btnCheckUpdate.Name = "btnCheckUpdate"
        Me.btnCheckUpdate.Size = New System.Drawing.Size(40, 40)
        Me.btnCheckUpdate.TabIndex = 54
        Me.ttVK_INFORMER.SetToolTip(Me.btnCheckUpdate, "Обновить результаты анализа документов ВК")
        '
        'lbD_DETECTION
        '
        Me.lbD_DETECTION.AutoSize = True
        Me.lbD_DETECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_DETECTION.Location = New System.Drawing.Point(6, 20)
        Me.lbD_DETECTION.Name = "lbD_DETECTION"
        Me.lbD_DETECTION.Size = New System.Drawing.Size(222, 13)
        Me.lbD_DETECTION.TabIndex = 53
        Me.lbD_DETECTION.Text = "Дата и время выполнения анализа:"
        '
        'picWait
        '
        Me.picWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWait.Image = CType(resources.GetObject("picWait.Image"), System.Drawing.Image)
        Me.picWait.Location = New System.Drawing.Point(969, 129)
        Me.picWait.Name = "picWait"
        Me.picWait.Size = New System.Drawing.Size(32, 32)
        Me.picWait.TabIndex = 52
        Me.picWait.TabStop = False
        Me.picWait.Visible = False
        '
        'gridVK_INFORM_MAIN
        '
        Me.gridVK_INFORM_MAIN.AllowUserToAddRows = False
        Me.gridVK_INFORM_MAIN.AllowUserToDeleteRows = False
        Me.gridVK_INFORM_MAIN.AllowUserToOrderColumns = True
        Me.gridVK_INFORM_MAIN.AllowUserToResizeRows = False
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.LightGray
        Me.gridVK_INFORM_MAIN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.gridVK_INFORM_MAIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVK_INFORM_MAIN.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridVK_INFORM_MAIN.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVK_INFORM_MAIN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.gridVK_INFORM_MAIN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVK_INFORM_MAIN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MAIN_MSG_TYPE, Me.MAIN_MSG_TYPE_NAME, Me.MAIN_DESCRIPTION, Me.MAIN_DOC_TYPE, Me.MAIN_DOC_TYPE_NAME, Me.MESSAGES_COUNT})
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVK_INFORM_MAIN.DefaultCellStyle = DataGridViewCellStyle59
        Me.gridVK_INFORM_MAIN.Legend = Nothing
        Me.gridVK_INFORM_MAIN.Location = New System.Drawing.Point(3, 36)
        Me.gridVK_INFORM_MAIN.Name = "gridVK_INFORM_MAIN"
        Me.gridVK_INFORM_MAIN.ReadOnly = True
        Me.gridVK_INFORM_MAIN.ResetSettinsOnVersion = "20.0"
        Me.gridVK_INFORM_MAIN.RowHeadersVisible = False
        Me.gridVK_INFORM_MAIN.RowHeadersWidth = 45
        Me.gridVK_INFORM_MAIN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle60.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridVK_INFORM_MAIN.RowsDefaultCellStyle = DataGridViewCellStyle60
        Me.gridVK_INFORM_MAIN.RowTemplate.Height = 19
        Me.gridVK_INFORM_MAIN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVK_INFORM_MAIN.Size = New System.Drawing.Size(956, 224)
        Me.gridVK_INFORM_MAIN.TabIndex = 29
        '
        'btnGoToDoc
        '
        Me.btnGoToDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGoToDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnGoToDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGoToDoc.Image = CType(resources.GetObject("btnGoToDoc.Image"), System.Drawing.Image)
        Me.btnGoToDoc.Location = New System.Drawing.Point(984, 304)
        Me.btnGoToDoc.Name = "btnGoToDoc"
        Me.btnGoToDoc.Size = New System.Drawing.Size(40, 40)
        Me.btnGoToDoc.TabIndex = 29
        Me.ttVK_INFORMER.SetToolTip(Me.btnGoToDoc, "Перейти к документу")
        Me.btnGoToDoc.UseVisualStyleBackColor = True
        '
        'btnOpenInExcel
        '
        Me.btnOpenInExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenInExcel.Image = Global.ELSANOR.My.Resources.Resources.img_FileXLS_16x16
        Me.btnOpenInExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenInExcel.Location = New System.Drawing.Point(13, 543)
        Me.btnOpenInExcel.Name = "btnOpenInExcel"
        Me.btnOpenInExcel.Size = New System.Drawing.Size(187, 24)
        Me.btnOpenInExcel.TabIndex = 50
        Me.btnOpenInExcel.Text = "Сформировать файл MS Excel"
        Me.btnOpenInExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbErr_Name
        '
        Me.lbErr_Name.AutoSize = True
        Me.lbErr_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbErr_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbErr_Name.Location = New System.Drawing.Point(13, 285)
        Me.lbErr_Name.Name = "lbErr_Name"
        Me.lbErr_Name.Size = New System.Drawing.Size(160, 15)
        Me.lbErr_Name.TabIndex = 51
        Me.lbErr_Name.Text = "Наименование ошибки"
        '
        'gridVK_INFORM
        '
        Me.gridVK_INFORM.AllowUserToAddRows = False
        Me.gridVK_INFORM.AllowUserToConfig = False
        Me.gridVK_INFORM.AllowUserToDeleteRows = False
        Me.gridVK_INFORM.AllowUserToOrderColumns = True
        Me.gridVK_INFORM.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.LightGray
        Me.gridVK_INFORM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.gridVK_INFORM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVK_INFORM.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVK_INFORM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle62
        Me.gridVK_INFORM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVK_INFORM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.INF_ID, Me.RESIDENT_ID, Me.PS_ID, Me.DOG_ID, Me.DOG_NPP, Me.PD_ID, Me.OPL_ID, Me.D_DETECTION, Me.NAMER, Me.INN, Me.OGRN, Me.MSG_TYPE, Me.MSG_TYPE_NAME, Me.DESCRIPTION, Me.DOC_TYPE, Me.DOC_TYPE_NAME, Me.N_PS, Me.D_PS, Me.N_KONTR, Me.D_KONTR, Me.D_END, Me.KVALK, Me.KODD, Me.N_GTD, Me.D_DOC, Me.PD_VALP, Me.PD_SUMP, Me.KODOP, Me.D_REFER, Me.OPL_VALP, Me.OPL_SUMP, Me.VID_KONTR, Me.KONTR_SROK, Me.PRIM, Me.PR_CLOSE, Me.STATUS})
        Me.gridVK_INFORM.ContextMenuOnRows = Me.cntMnuVK_Informer
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVK_INFORM.DefaultCellStyle = DataGridViewCellStyle63
        Me.gridVK_INFORM.Legend = Nothing
        Me.gridVK_INFORM.Location = New System.Drawing.Point(13, 305)
        Me.gridVK_INFORM.Name = "gridVK_INFORM"
        Me.gridVK_INFORM.ReadOnly = True
        Me.gridVK_INFORM.RowHeadersWidth = 45
        Me.gridVK_INFORM.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridVK_INFORM.RowsDefaultCellStyle = DataGridViewCellStyle64
        Me.gridVK_INFORM.RowsNumbering = True
        Me.gridVK_INFORM.RowTemplate.Height = 19
        Me.gridVK_INFORM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVK_INFORM.Size = New System.Drawing.Size(959, 231)
        Me.gridVK_INFORM.TabIndex = 2
        '
        'cntMnuVK_Informer
        '
        Me.cntMnuVK_Informer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSetStatus})
        Me.cntMnuVK_Informer.Name = "cntMnuVK_Informer"
        Me.cntMnuVK_Informer.Size = New System.Drawing.Size(328, 26)
        '
        'MnuSetStatus
        '
        Me.MnuSetStatus.Name = "MnuSetStatus"
        Me.MnuSetStatus.Size = New System.Drawing.Size(327, 22)
        Me.MnuSetStatus.Text = "Не отображать информационное сообщение"
        '
        'chkStatus
        '
        Me.chkStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkStatus.AutoSize = True
        Me.chkStatus.Location = New System.Drawing.Point(220, 548)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(304, 17)
        Me.chkStatus.TabIndex = 52
        Me.chkStatus.Text = "Не отображать скрытые информационные сообщения"
        Me.chkStatus.UseVisualStyleBackColor = True
        '
        'MAIN_MSG_TYPE
        '
        Me.MAIN_MSG_TYPE.AllowUserToSee = False
        Me.MAIN_MSG_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MAIN_MSG_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MAIN_MSG_TYPE.DataPropertyName = "MSG_TYPE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MAIN_MSG_TYPE.DefaultCellStyle = DataGridViewCellStyle3
        Me.MAIN_MSG_TYPE.HeaderText = "MAIN_MSG_TYPE"
        Me.MAIN_MSG_TYPE.IsPrimaryKey = True
        Me.MAIN_MSG_TYPE.Name = "MAIN_MSG_TYPE"
        Me.MAIN_MSG_TYPE.ReadOnly = True
        Me.MAIN_MSG_TYPE.Visible = False
        '
        'MAIN_MSG_TYPE_NAME
        '
        Me.MAIN_MSG_TYPE_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MAIN_MSG_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_MSG_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MAIN_MSG_TYPE_NAME.DataPropertyName = "MSG_TYPE_NAME"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_MSG_TYPE_NAME.DefaultCellStyle = DataGridViewCellStyle5
        Me.MAIN_MSG_TYPE_NAME.HeaderText = "Тип информационного сообщения"
        Me.MAIN_MSG_TYPE_NAME.Name = "MAIN_MSG_TYPE_NAME"
        Me.MAIN_MSG_TYPE_NAME.ReadOnly = True
        Me.MAIN_MSG_TYPE_NAME.Width = 158
        '
        'MAIN_DESCRIPTION
        '
        Me.MAIN_DESCRIPTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_DESCRIPTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MAIN_DESCRIPTION.DataPropertyName = "DESCRIPTION"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_DESCRIPTION.DefaultCellStyle = DataGridViewCellStyle6
        Me.MAIN_DESCRIPTION.HeaderText = "Описание"
        Me.MAIN_DESCRIPTION.IsPrimaryKey = True
        Me.MAIN_DESCRIPTION.Name = "MAIN_DESCRIPTION"
        Me.MAIN_DESCRIPTION.ReadOnly = True
        '
        'MAIN_DOC_TYPE
        '
        Me.MAIN_DOC_TYPE.AllowUserToSee = False
        Me.MAIN_DOC_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MAIN_DOC_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MAIN_DOC_TYPE.DataPropertyName = "DOC_TYPE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MAIN_DOC_TYPE.DefaultCellStyle = DataGridViewCellStyle7
        Me.MAIN_DOC_TYPE.HeaderText = "MAIN_DOC_TYPE"
        Me.MAIN_DOC_TYPE.IsPrimaryKey = True
        Me.MAIN_DOC_TYPE.Name = "MAIN_DOC_TYPE"
        Me.MAIN_DOC_TYPE.ReadOnly = True
        Me.MAIN_DOC_TYPE.Visible = False
        '
        'MAIN_DOC_TYPE_NAME
        '
        Me.MAIN_DOC_TYPE_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MAIN_DOC_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_DOC_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MAIN_DOC_TYPE_NAME.DataPropertyName = "DOC_TYPE_NAME"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MAIN_DOC_TYPE_NAME.DefaultCellStyle = DataGridViewCellStyle9
        Me.MAIN_DOC_TYPE_NAME.HeaderText = "Тип документа"
        Me.MAIN_DOC_TYPE_NAME.Name = "MAIN_DOC_TYPE_NAME"
        Me.MAIN_DOC_TYPE_NAME.ReadOnly = True
        Me.MAIN_DOC_TYPE_NAME.Width = 113
        '
        'MESSAGES_COUNT
        '
        Me.MESSAGES_COUNT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MESSAGES_COUNT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MESSAGES_COUNT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MESSAGES_COUNT.DataPropertyName = "MESSAGES_COUNT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MESSAGES_COUNT.DefaultCellStyle = DataGridViewCellStyle10
        Me.MESSAGES_COUNT.HeaderText = "Всего / Скрыто"
        Me.MESSAGES_COUNT.Name = "MESSAGES_COUNT"
        Me.MESSAGES_COUNT.ReadOnly = True
        Me.MESSAGES_COUNT.Width = 53
        '
        'INF_ID
        '
        Me.INF_ID.AllowUserToSee = False
        Me.INF_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INF_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INF_ID.DataPropertyName = "INF_ID"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INF_ID.DefaultCellStyle = DataGridViewCellStyle11
        Me.INF_ID.HeaderText = "INF_ID"
        Me.INF_ID.IsPrimaryKey = True
        Me.INF_ID.Name = "INF_ID"
        Me.INF_ID.ReadOnly = True
        Me.INF_ID.Visible = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle14
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle15
        Me.DOG_ID.HeaderText = "DOG_ID"
        Me.DOG_ID.Name = "DOG_ID"
        Me.DOG_ID.ReadOnly = True
        Me.DOG_ID.Visible = False
        '
        'DOG_NPP
        '
        Me.DOG_NPP.AllowUserToSee = False
        Me.DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle16
        Me.DOG_NPP.HeaderText = "DOG_NPP"
        Me.DOG_NPP.Name = "DOG_NPP"
        Me.DOG_NPP.ReadOnly = True
        Me.DOG_NPP.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle17
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        '
        'D_DETECTION
        '
        Me.D_DETECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DETECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DETECTION.DataPropertyName = "D_DETECTION"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy HH:mm"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.D_DETECTION.DefaultCellStyle = DataGridViewCellStyle19
        Me.D_DETECTION.HeaderText = "Дата выявления"
        Me.D_DETECTION.Name = "D_DETECTION"
        Me.D_DETECTION.ReadOnly = True
        Me.D_DETECTION.Visible = False
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle20
        Me.NAMER.HeaderText = "Наименование Клиента"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 200
        '
        'INN
        '
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.DefaultCellStyle = DataGridViewCellStyle22
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        '
        'OGRN
        '
        Me.OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OGRN.DataPropertyName = "OGRN"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.DefaultCellStyle = DataGridViewCellStyle23
        Me.OGRN.HeaderText = "ОГРН"
        Me.OGRN.Name = "OGRN"
        Me.OGRN.ReadOnly = True
        '
        'MSG_TYPE
        '
        Me.MSG_TYPE.AllowUserToSee = False
        Me.MSG_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MSG_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MSG_TYPE.DataPropertyName = "MSG_TYPE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MSG_TYPE.DefaultCellStyle = DataGridViewCellStyle24
        Me.MSG_TYPE.HeaderText = "MSG_TYPE"
        Me.MSG_TYPE.Name = "MSG_TYPE"
        Me.MSG_TYPE.ReadOnly = True
        Me.MSG_TYPE.Visible = False
        '
        'MSG_TYPE_NAME
        '
        Me.MSG_TYPE_NAME.AllowUserToSee = False
        Me.MSG_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MSG_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MSG_TYPE_NAME.DataPropertyName = "MSG_TYPE_NAME"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MSG_TYPE_NAME.DefaultCellStyle = DataGridViewCellStyle25
        Me.MSG_TYPE_NAME.HeaderText = "Тип информации"
        Me.MSG_TYPE_NAME.Name = "MSG_TYPE_NAME"
        Me.MSG_TYPE_NAME.ReadOnly = True
        Me.MSG_TYPE_NAME.Visible = False
        '
        'DESCRIPTION
        '
        Me.DESCRIPTION.AllowUserToSee = False
        Me.DESCRIPTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DESCRIPTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DESCRIPTION.DataPropertyName = "DESCRIPTION"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DESCRIPTION.DefaultCellStyle = DataGridViewCellStyle26
        Me.DESCRIPTION.HeaderText = "Описание"
        Me.DESCRIPTION.Name = "DESCRIPTION"
        Me.DESCRIPTION.ReadOnly = True
        Me.DESCRIPTION.Visible = False
        '
        'DOC_TYPE
        '
        Me.DOC_TYPE.AllowUserToSee = False
        Me.DOC_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOC_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOC_TYPE.DataPropertyName = "DOC_TYPE"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOC_TYPE.DefaultCellStyle = DataGridViewCellStyle27
        Me.DOC_TYPE.HeaderText = "DOC_TYPE"
        Me.DOC_TYPE.Name = "DOC_TYPE"
        Me.DOC_TYPE.ReadOnly = True
        Me.DOC_TYPE.Visible = False
        '
        'DOC_TYPE_NAME
        '
        Me.DOC_TYPE_NAME.AllowUserToSee = False
        Me.DOC_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOC_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOC_TYPE_NAME.DataPropertyName = "DOC_TYPE_NAME"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOC_TYPE_NAME.DefaultCellStyle = DataGridViewCellStyle28
        Me.DOC_TYPE_NAME.HeaderText = "Тип документа"
        Me.DOC_TYPE_NAME.Name = "DOC_TYPE_NAME"
        Me.DOC_TYPE_NAME.ReadOnly = True
        Me.DOC_TYPE_NAME.Visible = False
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle29
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 92
        '
        'D_PS
        '
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle30
        Me.D_PS.HeaderText = "Дата УК"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Width = 93
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle65
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 92
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle66
        Me.D_KONTR.HeaderText = "Дата контракта"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 93
        '
        'D_END
        '
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle67.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle67
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств по контракту"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Width = 170
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle68
        Me.KVALK.HeaderText = "Код валюты контракта"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Width = 115
        '
        'KODD
        '
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle69
        Me.KODD.HeaderText = "Код ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 118
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle70
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 122
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle71
        Me.D_DOC.HeaderText = "Дата ПД"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 121
        '
        'PD_VALP
        '
        Me.PD_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VALP.DataPropertyName = "PD_VALP"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.DefaultCellStyle = DataGridViewCellStyle72
        Me.PD_VALP.HeaderText = "Код валюты ПД"
        Me.PD_VALP.Name = "PD_VALP"
        Me.PD_VALP.ReadOnly = True
        Me.PD_VALP.Width = 122
        '
        'PD_SUMP
        '
        Me.PD_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PD_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.PD_SUMP.DataPropertyName = "PD_SUMP"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.Format = "N2"
        Me.PD_SUMP.DefaultCellStyle = DataGridViewCellStyle73
        Me.PD_SUMP.HeaderText = "Сумма ПД"
        Me.PD_SUMP.Name = "PD_SUMP"
        Me.PD_SUMP.ReadOnly = True
        Me.PD_SUMP.Width = 118
        '
        'KODOP
        '
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle74
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 121
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle1
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 117
        '
        'OPL_VALP
        '
        Me.OPL_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_VALP.DataPropertyName = "OPL_VALP"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_VALP.DefaultCellStyle = DataGridViewCellStyle2
        Me.OPL_VALP.HeaderText = "Код валюты платежа"
        Me.OPL_VALP.Name = "OPL_VALP"
        Me.OPL_VALP.ReadOnly = True
        Me.OPL_VALP.Width = 118
        '
        'OPL_SUMP
        '
        Me.OPL_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OPL_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.OPL_SUMP.DataPropertyName = "OPL_SUMP"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.OPL_SUMP.DefaultCellStyle = DataGridViewCellStyle31
        Me.OPL_SUMP.HeaderText = "Сумма платежа"
        Me.OPL_SUMP.Name = "OPL_SUMP"
        Me.OPL_SUMP.ReadOnly = True
        Me.OPL_SUMP.Width = 119
        '
        'VID_KONTR
        '
        Me.VID_KONTR.AllowUserToSee = False
        Me.VID_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle32
        Me.VID_KONTR.HeaderText = "VID_KONTR"
        Me.VID_KONTR.Name = "VID_KONTR"
        Me.VID_KONTR.ReadOnly = True
        Me.VID_KONTR.Visible = False
        '
        'KONTR_SROK
        '
        Me.KONTR_SROK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KONTR_SROK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Data
        Me.KONTR_SROK.DataPropertyName = "KONTR_SROK"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "dd.MM.yyyy"
        Me.KONTR_SROK.DefaultCellStyle = DataGridViewCellStyle33
        Me.KONTR_SROK.HeaderText = "Контрольный срок"
        Me.KONTR_SROK.Name = "KONTR_SROK"
        Me.KONTR_SROK.ReadOnly = True
        Me.KONTR_SROK.Width = 122
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle34
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 122
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AllowUserToSee = False
        Me.PR_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle35
        Me.PR_CLOSE.HeaderText = "PR_CLOSE"
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Visible = False
        '
        'STATUS
        '
        Me.STATUS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.STATUS.DataPropertyName = "STATUS"
        Me.STATUS.HeaderText = "Скрытое информационное сообщение"
        Me.STATUS.MinimumWidth = 25
        Me.STATUS.Name = "STATUS"
        Me.STATUS.ReadOnly = True
        Me.STATUS.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.STATUS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'FrmVK_INFORMER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1036, 573)
        Me.Controls.Add(Me.chkStatus)
        Me.Controls.Add(Me.lbErr_Name)
        Me.Controls.Add(Me.btnGoToDoc)
        Me.Controls.Add(Me.btnOpenInExcel)
        Me.Controls.Add(Me.gridVK_INFORM)
        Me.Controls.Add(Me.gbVK_INFORMER_MAIN)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmVK_INFORMER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Информер валютного контроля"
        Me.gbVK_INFORMER_MAIN.ResumeLayout(False)
        Me.gbVK_INFORMER_MAIN.PerformLayout()
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridVK_INFORM_MAIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridVK_INFORM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMnuVK_Informer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
