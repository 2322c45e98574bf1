<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_ESPD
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
        Dim DataGridViewCellStyle355 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle356 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle357 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle358 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle359 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle360 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle361 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle362 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle363 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle364 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle365 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle366 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle367 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle368 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle369 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_ESPD))
        Me.grbSPD = New System.Windows.Forms.GroupBox()
        Me.statusInformation = New System.Windows.Forms.StatusStrip()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.gridSPD = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GRID_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILES_ID_INFO = New BCCAS.Data.GridViewDisableCheckBoxColumn()
        Me.GF_FILES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.cntMnuGridSPD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuViewECopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectECopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearEcopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepMas = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMasClearEcopy = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tbArchName = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbArchFolder = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbESPD = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbESPDCurFolder = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowserESPD = New System.Windows.Forms.Button()
        Me.tbESPDFolder = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCreateArchive = New System.Windows.Forms.Button()
        Me.btnViewECopy = New System.Windows.Forms.Button()
        Me.btnSelectECopy = New System.Windows.Forms.Button()
        Me.btnClearLog = New System.Windows.Forms.Button()
        Me.btnCreateECopy = New System.Windows.Forms.Button()
        Me.gbPeriod = New System.Windows.Forms.GroupBox()
        Me.cmbDecade = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.grbSPD.SuspendLayout()
        Me.statusInformation.SuspendLayout()
        CType(Me.gridSPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuGridSPD.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.gbESPD.SuspendLayout()
        Me.gbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbSPD
        '
        Me.grbSPD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grbSPD.Controls.Add(Me.statusInformation)
        Me.grbSPD.Controls.Add(Me.gridSPD)
        Me.grbSPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbSPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbSPD.Location = New System.Drawing.Point(3, 284)
        Me.grbSPD.Name = "grbSPD"
        Me.grbSPD.Size = New System.Drawing.Size(947, 251)
        Me.grbSPD.TabIndex = 0
        Me.grbSPD.TabStop = False
        Me.grbSPD.Text = "Список СПД"
        '
        'statusInformation
        '
        Me.statusInformation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus, Me.prBar})
        Me.statusInformation.Location = New System.Drawing.Point(3, 226)
        Me.statusInformation.Name = "statusInformation"
        Me.statusInformation.Size = New System.Drawing.Size(941, 22)
        Me.statusInformation.TabIndex = 63
        Me.statusInformation.Text = "StatusStrip1"
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = False
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(500, 17)
        Me.lbStatus.Text = "Формирование архивных файлов ..."
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prBar
        '
        Me.prBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.prBar.AutoSize = False
        Me.prBar.Name = "prBar"
        Me.prBar.Size = New System.Drawing.Size(814, 16)
        '
        'gridSPD
        '
        Me.gridSPD.AllowUserToAddRows = False
        Me.gridSPD.AllowUserToChooseRows = True
        Me.gridSPD.AllowUserToDeleteRows = False
        Me.gridSPD.AllowUserToOrderColumns = True
        Me.gridSPD.AllowUserToResizeRows = False
        DataGridViewCellStyle355.BackColor = System.Drawing.Color.LightGray
        Me.gridSPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle355
        Me.gridSPD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridSPD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle356.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle356.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle356.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle356.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle356.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle356.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle356.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle356
        Me.gridSPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.VIOLATION_ID, Me.VIOLATION_NPP, Me.PS_ID, Me.GRID_PD_ID, Me.N_PS, Me.D_PRED, Me.SPR_ID, Me.NPP, Me.D_DOC, Me.FILES_ID_INFO, Me.GF_FILES_ID})
        Me.gridSPD.ContextMenuOnRows = Me.cntMnuGridSPD
        DataGridViewCellStyle357.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle357.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle357.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle357.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle357.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle357.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle357.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSPD.DefaultCellStyle = DataGridViewCellStyle357
        Me.gridSPD.Legend = Nothing
        Me.gridSPD.Location = New System.Drawing.Point(3, 16)
        Me.gridSPD.Name = "gridSPD"
        Me.gridSPD.ReadOnly = True
        Me.gridSPD.RowHeadersVisible = False
        Me.gridSPD.RowHeadersWidth = 45
        Me.gridSPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle358.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSPD.RowsDefaultCellStyle = DataGridViewCellStyle358
        Me.gridSPD.RowTemplate.Height = 19
        Me.gridSPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSPD.Size = New System.Drawing.Size(941, 207)
        Me.gridSPD.TabIndex = 62
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle359.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle359
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'VIOLATION_ID
        '
        Me.VIOLATION_ID.AllowUserToSee = False
        Me.VIOLATION_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VIOLATION_ID.DataPropertyName = "VIOLATION_ID"
        DataGridViewCellStyle360.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.DefaultCellStyle = DataGridViewCellStyle360
        Me.VIOLATION_ID.HeaderText = "VIOLATION_ID"
        Me.VIOLATION_ID.IsPrimaryKey = True
        Me.VIOLATION_ID.Name = "VIOLATION_ID"
        Me.VIOLATION_ID.ReadOnly = True
        Me.VIOLATION_ID.Visible = False
        '
        'VIOLATION_NPP
        '
        Me.VIOLATION_NPP.AllowUserToSee = False
        Me.VIOLATION_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VIOLATION_NPP.DataPropertyName = "VIOLATION_NPP"
        DataGridViewCellStyle361.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.DefaultCellStyle = DataGridViewCellStyle361
        Me.VIOLATION_NPP.HeaderText = "VIOLATION_NPP"
        Me.VIOLATION_NPP.IsPrimaryKey = True
        Me.VIOLATION_NPP.Name = "VIOLATION_NPP"
        Me.VIOLATION_NPP.ReadOnly = True
        Me.VIOLATION_NPP.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle362.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle362
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'GRID_PD_ID
        '
        Me.GRID_PD_ID.AllowUserToSee = False
        Me.GRID_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRID_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRID_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle363.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRID_PD_ID.DefaultCellStyle = DataGridViewCellStyle363
        Me.GRID_PD_ID.HeaderText = "PD_ID"
        Me.GRID_PD_ID.Name = "GRID_PD_ID"
        Me.GRID_PD_ID.ReadOnly = True
        Me.GRID_PD_ID.Visible = False
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle364.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle364
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.N_PS.Width = 170
        '
        'D_PRED
        '
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle365.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle365.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle365
        Me.D_PRED.HeaderText = "Дата СПД"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SPR_ID
        '
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle366.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle366
        Me.SPR_ID.HeaderText = "Номер СПД"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_ID.Width = 70
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle367.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle367
        Me.NPP.FillWeight = 10.0!
        Me.NPP.HeaderText = "Номер строки"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NPP.Width = 70
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle368.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle368.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle368
        Me.D_DOC.HeaderText = "Дата ПД"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FILES_ID_INFO
        '
        Me.FILES_ID_INFO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FILES_ID_INFO.DataPropertyName = "GF_FILES_ID_INFO"
        Me.FILES_ID_INFO.HeaderText = "Сопоставление электронной копии"
        Me.FILES_ID_INFO.MinimumWidth = 25
        Me.FILES_ID_INFO.Name = "FILES_ID_INFO"
        Me.FILES_ID_INFO.ReadOnly = True
        Me.FILES_ID_INFO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FILES_ID_INFO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'GF_FILES_ID
        '
        Me.GF_FILES_ID.AllowUserToSee = False
        Me.GF_FILES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GF_FILES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GF_FILES_ID.DataPropertyName = "GF_FILES_ID"
        DataGridViewCellStyle369.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GF_FILES_ID.DefaultCellStyle = DataGridViewCellStyle369
        Me.GF_FILES_ID.HeaderText = "GF_FILES_ID"
        Me.GF_FILES_ID.Name = "GF_FILES_ID"
        Me.GF_FILES_ID.ReadOnly = True
        Me.GF_FILES_ID.Visible = False
        Me.GF_FILES_ID.Width = 70
        '
        'cntMnuGridSPD
        '
        Me.cntMnuGridSPD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewECopy, Me.mnuSelectECopy, Me.mnuClearEcopy, Me.sepMas, Me.mnuMasClearEcopy})
        Me.cntMnuGridSPD.Name = "cntMnuGridSPD"
        Me.cntMnuGridSPD.Size = New System.Drawing.Size(418, 98)
        '
        'mnuViewECopy
        '
        Me.mnuViewECopy.Name = "mnuViewECopy"
        Me.mnuViewECopy.Size = New System.Drawing.Size(417, 22)
        Me.mnuViewECopy.Text = "Просмотр электронной копии"
        '
        'mnuSelectECopy
        '
        Me.mnuSelectECopy.Name = "mnuSelectECopy"
        Me.mnuSelectECopy.Size = New System.Drawing.Size(417, 22)
        Me.mnuSelectECopy.Text = "Выбор электронной копии"
        '
        'mnuClearEcopy
        '
        Me.mnuClearEcopy.Name = "mnuClearEcopy"
        Me.mnuClearEcopy.Size = New System.Drawing.Size(417, 22)
        Me.mnuClearEcopy.Text = "Сброс сопоставления электронной копии"
        '
        'sepMas
        '
        Me.sepMas.Name = "sepMas"
        Me.sepMas.Size = New System.Drawing.Size(414, 6)
        '
        'mnuMasClearEcopy
        '
        Me.mnuMasClearEcopy.Name = "mnuMasClearEcopy"
        Me.mnuMasClearEcopy.Size = New System.Drawing.Size(417, 22)
        Me.mnuMasClearEcopy.Text = "Сброс сопоставления электронной копии с выбранных строк"
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.GbFile.Controls.Add(Me.tbArchName)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.tbArchFolder)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(3, 58)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(947, 144)
        Me.GbFile.TabIndex = 1
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий ЭСПД"
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(488, 116)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_O.TabIndex = 47
        Me.btnMonth_DATE_O.TabStop = False
        '
        'btnMonth_DATE_F
        '
        Me.btnMonth_DATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_F.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F.Location = New System.Drawing.Point(914, 19)
        Me.btnMonth_DATE_F.Name = "btnMonth_DATE_F"
        Me.btnMonth_DATE_F.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_F.TabIndex = 46
        Me.btnMonth_DATE_F.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(376, 117)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(109, 20)
        Me.tbDATE_O.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(362, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Дата отправки архивного файла в ТУ Банка России"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(376, 93)
        Me.tbNewDirectory.MaxLength = 255
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(564, 20)
        Me.tbNewDirectory.TabIndex = 4
        Me.tbNewDirectory.TabStop = False
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(8, 93)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNewDirectory.Size = New System.Drawing.Size(362, 20)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.Text = "Сформировать архивный файл в новом каталоге"
        Me.chkNewDirectory.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(815, 20)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.Size = New System.Drawing.Size(96, 20)
        Me.tbDATE_F.TabIndex = 2
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(376, 20)
        Me.tbNUM_F.MaxLength = 3
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.ReadOnly = True
        Me.tbNUM_F.Size = New System.Drawing.Size(241, 20)
        Me.tbNUM_F.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(623, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования файла"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(363, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "№ п/п архивного файла за отчётный период"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(362, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя архивного файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbArchName
        '
        Me.tbArchName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbArchName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbArchName.Location = New System.Drawing.Point(376, 45)
        Me.tbArchName.Name = "tbArchName"
        Me.tbArchName.ReadOnly = True
        Me.tbArchName.Size = New System.Drawing.Size(564, 20)
        Me.tbArchName.TabIndex = 7
        Me.tbArchName.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(914, 68)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        '
        'tbArchFolder
        '
        Me.tbArchFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbArchFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbArchFolder.Location = New System.Drawing.Point(376, 69)
        Me.tbArchFolder.Name = "tbArchFolder"
        Me.tbArchFolder.ReadOnly = True
        Me.tbArchFolder.Size = New System.Drawing.Size(535, 20)
        Me.tbArchFolder.TabIndex = 8
        Me.tbArchFolder.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(362, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Каталог с архивными файлами"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fbd
        '
        '
        'gbESPD
        '
        Me.gbESPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbESPD.Controls.Add(Me.Label1)
        Me.gbESPD.Controls.Add(Me.tbESPDCurFolder)
        Me.gbESPD.Controls.Add(Me.BtnFolderBrowserESPD)
        Me.gbESPD.Controls.Add(Me.tbESPDFolder)
        Me.gbESPD.Controls.Add(Me.Label7)
        Me.gbESPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbESPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbESPD.Location = New System.Drawing.Point(3, 208)
        Me.gbESPD.Name = "gbESPD"
        Me.gbESPD.Size = New System.Drawing.Size(947, 71)
        Me.gbESPD.TabIndex = 39
        Me.gbESPD.TabStop = False
        Me.gbESPD.Text = "Каталог для формирования ЭСПД"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 20)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Подкаталог со сформированными ЭСПД"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbESPDCurFolder
        '
        Me.tbESPDCurFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbESPDCurFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbESPDCurFolder.Location = New System.Drawing.Point(269, 39)
        Me.tbESPDCurFolder.MaxLength = 255
        Me.tbESPDCurFolder.Name = "tbESPDCurFolder"
        Me.tbESPDCurFolder.ReadOnly = True
        Me.tbESPDCurFolder.Size = New System.Drawing.Size(672, 20)
        Me.tbESPDCurFolder.TabIndex = 39
        Me.tbESPDCurFolder.TabStop = False
        '
        'BtnFolderBrowserESPD
        '
        Me.BtnFolderBrowserESPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserESPD.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserESPD.Location = New System.Drawing.Point(915, 15)
        Me.BtnFolderBrowserESPD.Name = "BtnFolderBrowserESPD"
        Me.BtnFolderBrowserESPD.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserESPD.TabIndex = 10
        Me.BtnFolderBrowserESPD.TabStop = False
        '
        'tbESPDFolder
        '
        Me.tbESPDFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbESPDFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbESPDFolder.Location = New System.Drawing.Point(269, 16)
        Me.tbESPDFolder.Name = "tbESPDFolder"
        Me.tbESPDFolder.ReadOnly = True
        Me.tbESPDFolder.Size = New System.Drawing.Size(642, 20)
        Me.tbESPDFolder.TabIndex = 8
        Me.tbESPDFolder.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(257, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(875, 541)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 40
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCreateArchive
        '
        Me.btnCreateArchive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateArchive.Location = New System.Drawing.Point(688, 541)
        Me.btnCreateArchive.Name = "btnCreateArchive"
        Me.btnCreateArchive.Size = New System.Drawing.Size(181, 23)
        Me.btnCreateArchive.TabIndex = 41
        Me.btnCreateArchive.TabStop = False
        Me.btnCreateArchive.Text = "Сформировать архивный файл"
        Me.btnCreateArchive.UseVisualStyleBackColor = True
        '
        'btnViewECopy
        '
        Me.btnViewECopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnViewECopy.Location = New System.Drawing.Point(123, 541)
        Me.btnViewECopy.Name = "btnViewECopy"
        Me.btnViewECopy.Size = New System.Drawing.Size(176, 23)
        Me.btnViewECopy.TabIndex = 42
        Me.btnViewECopy.TabStop = False
        Me.btnViewECopy.Text = "Просмотр электронной копии"
        Me.btnViewECopy.UseVisualStyleBackColor = True
        '
        'btnSelectECopy
        '
        Me.btnSelectECopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectECopy.Location = New System.Drawing.Point(305, 541)
        Me.btnSelectECopy.Name = "btnSelectECopy"
        Me.btnSelectECopy.Size = New System.Drawing.Size(176, 23)
        Me.btnSelectECopy.TabIndex = 43
        Me.btnSelectECopy.TabStop = False
        Me.btnSelectECopy.Text = "Выбор электронной копии"
        Me.btnSelectECopy.UseVisualStyleBackColor = True
        '
        'btnClearLog
        '
        Me.btnClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearLog.Location = New System.Drawing.Point(3, 541)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(114, 23)
        Me.btnClearLog.TabIndex = 45
        Me.btnClearLog.Text = "Очистка журнала"
        Me.btnClearLog.UseVisualStyleBackColor = True
        '
        'btnCreateECopy
        '
        Me.btnCreateECopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateECopy.Location = New System.Drawing.Point(487, 541)
        Me.btnCreateECopy.Name = "btnCreateECopy"
        Me.btnCreateECopy.Size = New System.Drawing.Size(197, 23)
        Me.btnCreateECopy.TabIndex = 46
        Me.btnCreateECopy.TabStop = False
        Me.btnCreateECopy.Text = "Сформировать электронные копии"
        Me.btnCreateECopy.UseVisualStyleBackColor = True
        '
        'gbPeriod
        '
        Me.gbPeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbPeriod.Controls.Add(Me.cmbDecade)
        Me.gbPeriod.Controls.Add(Me.cmbYear)
        Me.gbPeriod.Controls.Add(Me.cmbMonth)
        Me.gbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPeriod.Location = New System.Drawing.Point(3, 6)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(783, 46)
        Me.gbPeriod.TabIndex = 47
        Me.gbPeriod.TabStop = False
        Me.gbPeriod.Text = "Отчётный период - год, месяц и декада"
        '
        'cmbDecade
        '
        Me.cmbDecade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecade.Location = New System.Drawing.Point(254, 16)
        Me.cmbDecade.Name = "cmbDecade"
        Me.cmbDecade.Size = New System.Drawing.Size(257, 21)
        Me.cmbDecade.TabIndex = 4
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(6, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(98, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(110, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(138, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'Frm4498U_ESPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(954, 576)
        Me.Controls.Add(Me.gbPeriod)
        Me.Controls.Add(Me.btnCreateECopy)
        Me.Controls.Add(Me.btnClearLog)
        Me.Controls.Add(Me.btnSelectECopy)
        Me.Controls.Add(Me.btnViewECopy)
        Me.Controls.Add(Me.btnCreateArchive)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbESPD)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.grbSPD)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm4498U_ESPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование ЭСПД и архивных файлов"
        Me.grbSPD.ResumeLayout(False)
        Me.grbSPD.PerformLayout()
        Me.statusInformation.ResumeLayout(False)
        Me.statusInformation.PerformLayout()
        CType(Me.gridSPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMnuGridSPD.ResumeLayout(False)
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.gbESPD.ResumeLayout(False)
        Me.gbESPD.PerformLayout()
        Me.gbPeriod.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbSPD As System.Windows.Forms.GroupBox
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnMonth_DATE_O As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F As System.Windows.Forms.Button
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbArchName As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbArchFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbESPD As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbESPDCurFolder As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowserESPD As System.Windows.Forms.Button
    Friend WithEvents tbESPDFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCreateArchive As System.Windows.Forms.Button
    Friend WithEvents gridSPD As BCCAS.Data.GridView
    Friend WithEvents btnViewECopy As System.Windows.Forms.Button
    Friend WithEvents btnSelectECopy As System.Windows.Forms.Button
    Friend WithEvents statusInformation As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnClearLog As System.Windows.Forms.Button
    Friend WithEvents btnCreateECopy As System.Windows.Forms.Button
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VIOLATION_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VIOLATION_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GRID_PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FILES_ID_INFO As BCCAS.Data.GridViewDisableCheckBoxColumn
    Friend WithEvents GF_FILES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents cntMnuGridSPD As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuViewECopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectECopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClearEcopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMasClearEcopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepMas As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDecade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
End Class
