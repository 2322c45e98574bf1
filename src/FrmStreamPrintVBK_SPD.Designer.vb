Partial Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStreamPrintVBK_SPD))
        Me.gbConditions = New System.Windows.Forms.GroupBox()
        Me.btnClearLAST_EVENT_END = New System.Windows.Forms.Button()
        Me.btnClearD_ACCEPT_SVO_END = New System.Windows.Forms.Button()
        Me.btnClearD_ACCEPT_SPD_END = New System.Windows.Forms.Button()
        Me.btnClearD_PS_MOD_END = New System.Windows.Forms.Button()
        Me.btnClearD_OFORM_PEREVOD_END = New System.Windows.Forms.Button()
        Me.btnClearD_CLOSE_END = New System.Windows.Forms.Button()
        Me.btnMonth_LAST_EVENT_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_ACCEPT_SVO_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_ACCEPT_SPD_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_PS_MOD_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_OFORM_PEREVOD_END = New System.Windows.Forms.Button()
        Me.btnMonth_D_CLOSE_END = New System.Windows.Forms.Button()
        Me.btnClearLAST_EVENT_BEG = New System.Windows.Forms.Button()
        Me.btnClearD_ACCEPT_SVO_BEG = New System.Windows.Forms.Button()
        Me.btnClearD_ACCEPT_SPD_BEG = New System.Windows.Forms.Button()
        Me.btnClearD_PS_MOD_BEG = New System.Windows.Forms.Button()
        Me.btnClearD_OFORM_PEREVOD_BEG = New System.Windows.Forms.Button()
        Me.btnClearD_CLOSE_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_LAST_EVENT_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_ACCEPT_SVO_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_ACCEPT_SPD_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_PS_MOD_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_OFORM_PEREVOD_BEG = New System.Windows.Forms.Button()
        Me.btnMonth_D_CLOSE_BEG = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbLAST_EVENT_END = New System.Windows.Forms.TextBox()
        Me.tbLAST_EVENT_BEG = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RadiobtnCloseUK = New System.Windows.Forms.RadioButton()
        Me.RadiobtnOpenUK = New System.Windows.Forms.RadioButton()
        Me.RadiobtnAllUK = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT_SVO_END = New System.Windows.Forms.TextBox()
        Me.tbD_ACCEPT_SVO_BEG = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT_SPD_END = New System.Windows.Forms.TextBox()
        Me.tbD_ACCEPT_SPD_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbD_PS_MOD_END = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbD_PS_MOD_BEG = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_OFORM_PEREVOD_END = New System.Windows.Forms.TextBox()
        Me.tbD_OFORM_PEREVOD_BEG = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbD_CLOSE_END = New System.Windows.Forms.TextBox()
        Me.tbD_CLOSE_BEG = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.gbPrint = New System.Windows.Forms.GroupBox()
        Me.btnTunerFileName = New System.Windows.Forms.Button()
        Me.lbCopies = New System.Windows.Forms.Label()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.chkCreateDirectory = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.ChkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox()
        Me.gbSPR_GRID = New System.Windows.Forms.GroupBox()
        Me.gridDOC = New BCCAS.Data.GridView()
        Me.REC_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REC_NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_FILE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TELEX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnFilter = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkPrintSPD = New System.Windows.Forms.CheckBox()
        Me.ChkPrintVBK = New System.Windows.Forms.CheckBox()
        Me.ChkPrintUK = New System.Windows.Forms.CheckBox()
        Me.lbN_PS_PO = New System.Windows.Forms.Label()
        Me.lbN_PS_C = New System.Windows.Forms.Label()
        Me.gbConditions.SuspendLayout()
        Me.gbPrint.SuspendLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSPR_GRID.SuspendLayout()
        CType(Me.gridDOC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbConditions
        '
        Me.gbConditions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConditions.Controls.Add(Me.btnClearLAST_EVENT_END)
        Me.gbConditions.Controls.Add(Me.btnClearD_ACCEPT_SVO_END)
        Me.gbConditions.Controls.Add(Me.btnClearD_ACCEPT_SPD_END)
        Me.gbConditions.Controls.Add(Me.btnClearD_PS_MOD_END)
        Me.gbConditions.Controls.Add(Me.btnClearD_OFORM_PEREVOD_END)
        Me.gbConditions.Controls.Add(Me.btnClearD_CLOSE_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_LAST_EVENT_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_ACCEPT_SVO_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_ACCEPT_SPD_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_PS_MOD_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_OFORM_PEREVOD_END)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_CLOSE_END)
        Me.gbConditions.Controls.Add(Me.btnClearLAST_EVENT_BEG)
        Me.gbConditions.Controls.Add(Me.btnClearD_ACCEPT_SVO_BEG)
        Me.gbConditions.Controls.Add(Me.btnClearD_ACCEPT_SPD_BEG)
        Me.gbConditions.Controls.Add(Me.btnClearD_PS_MOD_BEG)
        Me.gbConditions.Controls.Add(Me.btnClearD_OFORM_PEREVOD_BEG)
        Me.gbConditions.Controls.Add(Me.btnClearD_CLOSE_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_LAST_EVENT_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_ACCEPT_SVO_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_ACCEPT_SPD_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_PS_MOD_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_OFORM_PEREVOD_BEG)
        Me.gbConditions.Controls.Add(Me.btnMonth_D_CLOSE_BEG)
        Me.gbConditions.Controls.Add(Me.Label17)
        Me.gbConditions.Controls.Add(Me.tbLAST_EVENT_END)
        Me.gbConditions.Controls.Add(Me.tbLAST_EVENT_BEG)
        Me.gbConditions.Controls.Add(Me.Label18)
        Me.gbConditions.Controls.Add(Me.Label21)
        Me.gbConditions.Controls.Add(Me.RadiobtnCloseUK)
        Me.gbConditions.Controls.Add(Me.RadiobtnOpenUK)
        Me.gbConditions.Controls.Add(Me.RadiobtnAllUK)
        Me.gbConditions.Controls.Add(Me.Label7)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_SVO_END)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_SVO_BEG)
        Me.gbConditions.Controls.Add(Me.Label11)
        Me.gbConditions.Controls.Add(Me.Label15)
        Me.gbConditions.Controls.Add(Me.Label4)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_SPD_END)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_SPD_BEG)
        Me.gbConditions.Controls.Add(Me.Label9)
        Me.gbConditions.Controls.Add(Me.Label5)
        Me.gbConditions.Controls.Add(Me.tbD_PS_MOD_END)
        Me.gbConditions.Controls.Add(Me.Label20)
        Me.gbConditions.Controls.Add(Me.tbD_PS_MOD_BEG)
        Me.gbConditions.Controls.Add(Me.Label19)
        Me.gbConditions.Controls.Add(Me.Label3)
        Me.gbConditions.Controls.Add(Me.Label14)
        Me.gbConditions.Controls.Add(Me.Label13)
        Me.gbConditions.Controls.Add(Me.Label10)
        Me.gbConditions.Controls.Add(Me.tbD_OFORM_PEREVOD_END)
        Me.gbConditions.Controls.Add(Me.tbD_OFORM_PEREVOD_BEG)
        Me.gbConditions.Controls.Add(Me.Label1)
        Me.gbConditions.Controls.Add(Me.Label8)
        Me.gbConditions.Controls.Add(Me.tbD_CLOSE_END)
        Me.gbConditions.Controls.Add(Me.tbD_CLOSE_BEG)
        Me.gbConditions.Controls.Add(Me.Label16)
        Me.gbConditions.Controls.Add(Me.btnFindG)
        Me.gbConditions.Controls.Add(Me.cmbGroups)
        Me.gbConditions.Controls.Add(Me.Label12)
        Me.gbConditions.Controls.Add(Me.cmbResidents)
        Me.gbConditions.Controls.Add(Me.Label6)
        Me.gbConditions.Controls.Add(Me.btnFindResident)
        Me.gbConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbConditions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbConditions.Location = New System.Drawing.Point(8, 8)
        Me.gbConditions.Name = "gbConditions"
        Me.gbConditions.Size = New System.Drawing.Size(810, 256)
        Me.gbConditions.TabIndex = 0
        Me.gbConditions.TabStop = False
        Me.gbConditions.Text = "Условия отбора информации "
        '
        'btnClearLAST_EVENT_END
        '
        Me.btnClearLAST_EVENT_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearLAST_EVENT_END.Location = New System.Drawing.Point(779, 189)
        Me.btnClearLAST_EVENT_END.Name = "btnClearLAST_EVENT_END"
        Me.btnClearLAST_EVENT_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearLAST_EVENT_END.TabIndex = 156
        Me.btnClearLAST_EVENT_END.TabStop = False
        Me.btnClearLAST_EVENT_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_ACCEPT_SVO_END
        '
        Me.btnClearD_ACCEPT_SVO_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_ACCEPT_SVO_END.Location = New System.Drawing.Point(779, 164)
        Me.btnClearD_ACCEPT_SVO_END.Name = "btnClearD_ACCEPT_SVO_END"
        Me.btnClearD_ACCEPT_SVO_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_ACCEPT_SVO_END.TabIndex = 155
        Me.btnClearD_ACCEPT_SVO_END.TabStop = False
        Me.btnClearD_ACCEPT_SVO_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_ACCEPT_SPD_END
        '
        Me.btnClearD_ACCEPT_SPD_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_ACCEPT_SPD_END.Location = New System.Drawing.Point(779, 139)
        Me.btnClearD_ACCEPT_SPD_END.Name = "btnClearD_ACCEPT_SPD_END"
        Me.btnClearD_ACCEPT_SPD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_ACCEPT_SPD_END.TabIndex = 154
        Me.btnClearD_ACCEPT_SPD_END.TabStop = False
        Me.btnClearD_ACCEPT_SPD_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_PS_MOD_END
        '
        Me.btnClearD_PS_MOD_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_PS_MOD_END.Location = New System.Drawing.Point(779, 114)
        Me.btnClearD_PS_MOD_END.Name = "btnClearD_PS_MOD_END"
        Me.btnClearD_PS_MOD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_PS_MOD_END.TabIndex = 153
        Me.btnClearD_PS_MOD_END.TabStop = False
        Me.btnClearD_PS_MOD_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_OFORM_PEREVOD_END
        '
        Me.btnClearD_OFORM_PEREVOD_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_OFORM_PEREVOD_END.Location = New System.Drawing.Point(779, 89)
        Me.btnClearD_OFORM_PEREVOD_END.Name = "btnClearD_OFORM_PEREVOD_END"
        Me.btnClearD_OFORM_PEREVOD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_OFORM_PEREVOD_END.TabIndex = 152
        Me.btnClearD_OFORM_PEREVOD_END.TabStop = False
        Me.btnClearD_OFORM_PEREVOD_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_CLOSE_END
        '
        Me.btnClearD_CLOSE_END.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_CLOSE_END.Location = New System.Drawing.Point(779, 64)
        Me.btnClearD_CLOSE_END.Name = "btnClearD_CLOSE_END"
        Me.btnClearD_CLOSE_END.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_CLOSE_END.TabIndex = 151
        Me.btnClearD_CLOSE_END.TabStop = False
        Me.btnClearD_CLOSE_END.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnMonth_LAST_EVENT_END
        '
        Me.btnMonth_LAST_EVENT_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_LAST_EVENT_END.Location = New System.Drawing.Point(749, 189)
        Me.btnMonth_LAST_EVENT_END.Name = "btnMonth_LAST_EVENT_END"
        Me.btnMonth_LAST_EVENT_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_LAST_EVENT_END.TabIndex = 150
        Me.btnMonth_LAST_EVENT_END.TabStop = False
        '
        'btnMonth_D_ACCEPT_SVO_END
        '
        Me.btnMonth_D_ACCEPT_SVO_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ACCEPT_SVO_END.Location = New System.Drawing.Point(749, 164)
        Me.btnMonth_D_ACCEPT_SVO_END.Name = "btnMonth_D_ACCEPT_SVO_END"
        Me.btnMonth_D_ACCEPT_SVO_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_ACCEPT_SVO_END.TabIndex = 149
        Me.btnMonth_D_ACCEPT_SVO_END.TabStop = False
        '
        'btnMonth_D_ACCEPT_SPD_END
        '
        Me.btnMonth_D_ACCEPT_SPD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ACCEPT_SPD_END.Location = New System.Drawing.Point(749, 139)
        Me.btnMonth_D_ACCEPT_SPD_END.Name = "btnMonth_D_ACCEPT_SPD_END"
        Me.btnMonth_D_ACCEPT_SPD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_ACCEPT_SPD_END.TabIndex = 148
        Me.btnMonth_D_ACCEPT_SPD_END.TabStop = False
        '
        'btnMonth_D_PS_MOD_END
        '
        Me.btnMonth_D_PS_MOD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_MOD_END.Location = New System.Drawing.Point(749, 114)
        Me.btnMonth_D_PS_MOD_END.Name = "btnMonth_D_PS_MOD_END"
        Me.btnMonth_D_PS_MOD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PS_MOD_END.TabIndex = 147
        Me.btnMonth_D_PS_MOD_END.TabStop = False
        '
        'btnMonth_D_OFORM_PEREVOD_END
        '
        Me.btnMonth_D_OFORM_PEREVOD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_OFORM_PEREVOD_END.Location = New System.Drawing.Point(749, 89)
        Me.btnMonth_D_OFORM_PEREVOD_END.Name = "btnMonth_D_OFORM_PEREVOD_END"
        Me.btnMonth_D_OFORM_PEREVOD_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_OFORM_PEREVOD_END.TabIndex = 146
        Me.btnMonth_D_OFORM_PEREVOD_END.TabStop = False
        '
        'btnMonth_D_CLOSE_END
        '
        Me.btnMonth_D_CLOSE_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_END.Location = New System.Drawing.Point(749, 64)
        Me.btnMonth_D_CLOSE_END.Name = "btnMonth_D_CLOSE_END"
        Me.btnMonth_D_CLOSE_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_CLOSE_END.TabIndex = 145
        Me.btnMonth_D_CLOSE_END.TabStop = False
        '
        'btnClearLAST_EVENT_BEG
        '
        Me.btnClearLAST_EVENT_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearLAST_EVENT_BEG.Location = New System.Drawing.Point(606, 189)
        Me.btnClearLAST_EVENT_BEG.Name = "btnClearLAST_EVENT_BEG"
        Me.btnClearLAST_EVENT_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearLAST_EVENT_BEG.TabIndex = 144
        Me.btnClearLAST_EVENT_BEG.TabStop = False
        Me.btnClearLAST_EVENT_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_ACCEPT_SVO_BEG
        '
        Me.btnClearD_ACCEPT_SVO_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_ACCEPT_SVO_BEG.Location = New System.Drawing.Point(606, 164)
        Me.btnClearD_ACCEPT_SVO_BEG.Name = "btnClearD_ACCEPT_SVO_BEG"
        Me.btnClearD_ACCEPT_SVO_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_ACCEPT_SVO_BEG.TabIndex = 143
        Me.btnClearD_ACCEPT_SVO_BEG.TabStop = False
        Me.btnClearD_ACCEPT_SVO_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_ACCEPT_SPD_BEG
        '
        Me.btnClearD_ACCEPT_SPD_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_ACCEPT_SPD_BEG.Location = New System.Drawing.Point(606, 139)
        Me.btnClearD_ACCEPT_SPD_BEG.Name = "btnClearD_ACCEPT_SPD_BEG"
        Me.btnClearD_ACCEPT_SPD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_ACCEPT_SPD_BEG.TabIndex = 142
        Me.btnClearD_ACCEPT_SPD_BEG.TabStop = False
        Me.btnClearD_ACCEPT_SPD_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_PS_MOD_BEG
        '
        Me.btnClearD_PS_MOD_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_PS_MOD_BEG.Location = New System.Drawing.Point(606, 114)
        Me.btnClearD_PS_MOD_BEG.Name = "btnClearD_PS_MOD_BEG"
        Me.btnClearD_PS_MOD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_PS_MOD_BEG.TabIndex = 141
        Me.btnClearD_PS_MOD_BEG.TabStop = False
        Me.btnClearD_PS_MOD_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_OFORM_PEREVOD_BEG
        '
        Me.btnClearD_OFORM_PEREVOD_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_OFORM_PEREVOD_BEG.Location = New System.Drawing.Point(606, 89)
        Me.btnClearD_OFORM_PEREVOD_BEG.Name = "btnClearD_OFORM_PEREVOD_BEG"
        Me.btnClearD_OFORM_PEREVOD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_OFORM_PEREVOD_BEG.TabIndex = 140
        Me.btnClearD_OFORM_PEREVOD_BEG.TabStop = False
        Me.btnClearD_OFORM_PEREVOD_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnClearD_CLOSE_BEG
        '
        Me.btnClearD_CLOSE_BEG.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClearD_CLOSE_BEG.Location = New System.Drawing.Point(606, 64)
        Me.btnClearD_CLOSE_BEG.Name = "btnClearD_CLOSE_BEG"
        Me.btnClearD_CLOSE_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnClearD_CLOSE_BEG.TabIndex = 139
        Me.btnClearD_CLOSE_BEG.TabStop = False
        Me.btnClearD_CLOSE_BEG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnMonth_LAST_EVENT_BEG
        '
        Me.btnMonth_LAST_EVENT_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_LAST_EVENT_BEG.Location = New System.Drawing.Point(576, 189)
        Me.btnMonth_LAST_EVENT_BEG.Name = "btnMonth_LAST_EVENT_BEG"
        Me.btnMonth_LAST_EVENT_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_LAST_EVENT_BEG.TabIndex = 138
        Me.btnMonth_LAST_EVENT_BEG.TabStop = False
        '
        'btnMonth_D_ACCEPT_SVO_BEG
        '
        Me.btnMonth_D_ACCEPT_SVO_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ACCEPT_SVO_BEG.Location = New System.Drawing.Point(576, 164)
        Me.btnMonth_D_ACCEPT_SVO_BEG.Name = "btnMonth_D_ACCEPT_SVO_BEG"
        Me.btnMonth_D_ACCEPT_SVO_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_ACCEPT_SVO_BEG.TabIndex = 137
        Me.btnMonth_D_ACCEPT_SVO_BEG.TabStop = False
        '
        'btnMonth_D_ACCEPT_SPD_BEG
        '
        Me.btnMonth_D_ACCEPT_SPD_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_ACCEPT_SPD_BEG.Location = New System.Drawing.Point(576, 139)
        Me.btnMonth_D_ACCEPT_SPD_BEG.Name = "btnMonth_D_ACCEPT_SPD_BEG"
        Me.btnMonth_D_ACCEPT_SPD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_ACCEPT_SPD_BEG.TabIndex = 136
        Me.btnMonth_D_ACCEPT_SPD_BEG.TabStop = False
        '
        'btnMonth_D_PS_MOD_BEG
        '
        Me.btnMonth_D_PS_MOD_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_MOD_BEG.Location = New System.Drawing.Point(576, 114)
        Me.btnMonth_D_PS_MOD_BEG.Name = "btnMonth_D_PS_MOD_BEG"
        Me.btnMonth_D_PS_MOD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_PS_MOD_BEG.TabIndex = 135
        Me.btnMonth_D_PS_MOD_BEG.TabStop = False
        '
        'btnMonth_D_OFORM_PEREVOD_BEG
        '
        Me.btnMonth_D_OFORM_PEREVOD_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_OFORM_PEREVOD_BEG.Location = New System.Drawing.Point(576, 89)
        Me.btnMonth_D_OFORM_PEREVOD_BEG.Name = "btnMonth_D_OFORM_PEREVOD_BEG"
        Me.btnMonth_D_OFORM_PEREVOD_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_OFORM_PEREVOD_BEG.TabIndex = 134
        Me.btnMonth_D_OFORM_PEREVOD_BEG.TabStop = False
        '
        'btnMonth_D_CLOSE_BEG
        '
        Me.btnMonth_D_CLOSE_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_BEG.Location = New System.Drawing.Point(576, 64)
        Me.btnMonth_D_CLOSE_BEG.Name = "btnMonth_D_CLOSE_BEG"
        Me.btnMonth_D_CLOSE_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_CLOSE_BEG.TabIndex = 133
        Me.btnMonth_D_CLOSE_BEG.TabStop = False
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(470, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 20)
        Me.Label17.TabIndex = 106
        Me.Label17.Text = "с"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLAST_EVENT_END
        '
        Me.tbLAST_EVENT_END.Location = New System.Drawing.Point(666, 190)
        Me.tbLAST_EVENT_END.MaxLength = 10
        Me.tbLAST_EVENT_END.Name = "tbLAST_EVENT_END"
        Me.tbLAST_EVENT_END.Size = New System.Drawing.Size(80, 20)
        Me.tbLAST_EVENT_END.TabIndex = 15
        '
        'tbLAST_EVENT_BEG
        '
        Me.tbLAST_EVENT_BEG.Location = New System.Drawing.Point(492, 190)
        Me.tbLAST_EVENT_BEG.MaxLength = 10
        Me.tbLAST_EVENT_BEG.Name = "tbLAST_EVENT_BEG"
        Me.tbLAST_EVENT_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbLAST_EVENT_BEG.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(636, 190)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 20)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "по"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(6, 190)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(459, 20)
        Me.Label21.TabIndex = 105
        Me.Label21.Text = "Дата последнего события"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadiobtnCloseUK
        '
        Me.RadiobtnCloseUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnCloseUK.Location = New System.Drawing.Point(365, 224)
        Me.RadiobtnCloseUK.Name = "RadiobtnCloseUK"
        Me.RadiobtnCloseUK.Size = New System.Drawing.Size(207, 20)
        Me.RadiobtnCloseUK.TabIndex = 20
        Me.RadiobtnCloseUK.Text = "Снятые с учёта "
        '
        'RadiobtnOpenUK
        '
        Me.RadiobtnOpenUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOpenUK.Location = New System.Drawing.Point(137, 224)
        Me.RadiobtnOpenUK.Name = "RadiobtnOpenUK"
        Me.RadiobtnOpenUK.Size = New System.Drawing.Size(233, 20)
        Me.RadiobtnOpenUK.TabIndex = 19
        Me.RadiobtnOpenUK.Text = "Состоящие на учёте "
        '
        'RadiobtnAllUK
        '
        Me.RadiobtnAllUK.Checked = True
        Me.RadiobtnAllUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnAllUK.Location = New System.Drawing.Point(6, 224)
        Me.RadiobtnAllUK.Name = "RadiobtnAllUK"
        Me.RadiobtnAllUK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadiobtnAllUK.Size = New System.Drawing.Size(84, 20)
        Me.RadiobtnAllUK.TabIndex = 18
        Me.RadiobtnAllUK.TabStop = True
        Me.RadiobtnAllUK.Text = "Все"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(470, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 98
        Me.Label7.Text = "с"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ACCEPT_SVO_END
        '
        Me.tbD_ACCEPT_SVO_END.Location = New System.Drawing.Point(666, 165)
        Me.tbD_ACCEPT_SVO_END.MaxLength = 10
        Me.tbD_ACCEPT_SVO_END.Name = "tbD_ACCEPT_SVO_END"
        Me.tbD_ACCEPT_SVO_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_ACCEPT_SVO_END.TabIndex = 13
        '
        'tbD_ACCEPT_SVO_BEG
        '
        Me.tbD_ACCEPT_SVO_BEG.Location = New System.Drawing.Point(492, 165)
        Me.tbD_ACCEPT_SVO_BEG.MaxLength = 10
        Me.tbD_ACCEPT_SVO_BEG.Name = "tbD_ACCEPT_SVO_BEG"
        Me.tbD_ACCEPT_SVO_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_ACCEPT_SVO_BEG.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(636, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "по"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(459, 20)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "Дата принятия Справки о валютных операциях Банком - для Платежей"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(470, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 20)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "с"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ACCEPT_SPD_END
        '
        Me.tbD_ACCEPT_SPD_END.Location = New System.Drawing.Point(666, 140)
        Me.tbD_ACCEPT_SPD_END.MaxLength = 10
        Me.tbD_ACCEPT_SPD_END.Name = "tbD_ACCEPT_SPD_END"
        Me.tbD_ACCEPT_SPD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_ACCEPT_SPD_END.TabIndex = 11
        '
        'tbD_ACCEPT_SPD_BEG
        '
        Me.tbD_ACCEPT_SPD_BEG.Location = New System.Drawing.Point(492, 140)
        Me.tbD_ACCEPT_SPD_BEG.MaxLength = 10
        Me.tbD_ACCEPT_SPD_BEG.Name = "tbD_ACCEPT_SPD_BEG"
        Me.tbD_ACCEPT_SPD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_ACCEPT_SPD_BEG.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(636, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 20)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "по"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(459, 20)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Дата принятия Справки о подтверждающих документах Банком"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD_END
        '
        Me.tbD_PS_MOD_END.Location = New System.Drawing.Point(666, 115)
        Me.tbD_PS_MOD_END.MaxLength = 10
        Me.tbD_PS_MOD_END.Name = "tbD_PS_MOD_END"
        Me.tbD_PS_MOD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS_MOD_END.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(636, 115)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 20)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "по"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD_BEG
        '
        Me.tbD_PS_MOD_BEG.Location = New System.Drawing.Point(492, 115)
        Me.tbD_PS_MOD_BEG.MaxLength = 10
        Me.tbD_PS_MOD_BEG.Name = "tbD_PS_MOD_BEG"
        Me.tbD_PS_MOD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS_MOD_BEG.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(470, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 20)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = "с"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(459, 20)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Дата последнего внесения изменений в раздел I «Учётная информация»"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(470, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 20)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "с"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(470, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 20)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "с"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(636, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OFORM_PEREVOD_END
        '
        Me.tbD_OFORM_PEREVOD_END.Location = New System.Drawing.Point(666, 90)
        Me.tbD_OFORM_PEREVOD_END.MaxLength = 10
        Me.tbD_OFORM_PEREVOD_END.Name = "tbD_OFORM_PEREVOD_END"
        Me.tbD_OFORM_PEREVOD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_OFORM_PEREVOD_END.TabIndex = 7
        '
        'tbD_OFORM_PEREVOD_BEG
        '
        Me.tbD_OFORM_PEREVOD_BEG.Location = New System.Drawing.Point(492, 90)
        Me.tbD_OFORM_PEREVOD_BEG.MaxLength = 10
        Me.tbD_OFORM_PEREVOD_BEG.Name = "tbD_OFORM_PEREVOD_BEG"
        Me.tbD_OFORM_PEREVOD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_OFORM_PEREVOD_BEG.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(459, 20)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Дата принятия УК при переводе"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(636, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 20)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "по"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE_END
        '
        Me.tbD_CLOSE_END.Location = New System.Drawing.Point(666, 65)
        Me.tbD_CLOSE_END.MaxLength = 10
        Me.tbD_CLOSE_END.Name = "tbD_CLOSE_END"
        Me.tbD_CLOSE_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_CLOSE_END.TabIndex = 5
        '
        'tbD_CLOSE_BEG
        '
        Me.tbD_CLOSE_BEG.Location = New System.Drawing.Point(492, 65)
        Me.tbD_CLOSE_BEG.MaxLength = 10
        Me.tbD_CLOSE_BEG.Name = "tbD_CLOSE_BEG"
        Me.tbD_CLOSE_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_CLOSE_BEG.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(459, 20)
        Me.Label16.TabIndex = 78
        Me.Label16.Text = "Дата снятия с учёта контракта (договора)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(779, 14)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 1
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(210, 15)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(564, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Группа Клиентов Банка"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(210, 40)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(564, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(198, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(779, 39)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.TabStop = False
        '
        'gbPrint
        '
        Me.gbPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPrint.Controls.Add(Me.btnTunerFileName)
        Me.gbPrint.Controls.Add(Me.lbCopies)
        Me.gbPrint.Controls.Add(Me.nudCopies)
        Me.gbPrint.Controls.Add(Me.chkCreateDirectory)
        Me.gbPrint.Controls.Add(Me.Label2)
        Me.gbPrint.Controls.Add(Me.tbPathToFile)
        Me.gbPrint.Controls.Add(Me.BtnFolderBrowser)
        Me.gbPrint.Controls.Add(Me.ChkPrintToFile)
        Me.gbPrint.Controls.Add(Me.ChkPrintToPrinter)
        Me.gbPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPrint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPrint.Location = New System.Drawing.Point(8, 321)
        Me.gbPrint.Name = "gbPrint"
        Me.gbPrint.Size = New System.Drawing.Size(810, 98)
        Me.gbPrint.TabIndex = 25
        Me.gbPrint.TabStop = False
        Me.gbPrint.Text = "Печать / формирование документов"
        '
        'btnTunerFileName
        '
        Me.btnTunerFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerFileName.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerFileName.Location = New System.Drawing.Point(778, 46)
        Me.btnTunerFileName.Name = "btnTunerFileName"
        Me.btnTunerFileName.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerFileName.TabIndex = 32
        Me.btnTunerFileName.TabStop = False
        '
        'lbCopies
        '
        Me.lbCopies.AutoSize = True
        Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopies.Location = New System.Drawing.Point(391, 22)
        Me.lbCopies.Name = "lbCopies"
        Me.lbCopies.Size = New System.Drawing.Size(47, 13)
        Me.lbCopies.TabIndex = 22
        Me.lbCopies.Text = "Копии:"
        Me.lbCopies.Visible = False
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(444, 18)
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.TabIndex = 28
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Visible = False
        '
        'chkCreateDirectory
        '
        Me.chkCreateDirectory.AutoSize = True
        Me.chkCreateDirectory.Enabled = False
        Me.chkCreateDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCreateDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateDirectory.Location = New System.Drawing.Point(223, 73)
        Me.chkCreateDirectory.Name = "chkCreateDirectory"
        Me.chkCreateDirectory.Size = New System.Drawing.Size(212, 17)
        Me.chkCreateDirectory.TabIndex = 31
        Me.chkCreateDirectory.Text = "Создать папку для каждого Клиента"
        Me.chkCreateDirectory.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 40)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Каталог для файлов с печатными формами документов"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.Location = New System.Drawing.Point(223, 47)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(523, 20)
        Me.tbPathToFile.TabIndex = 29
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(750, 46)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 30
        Me.BtnFolderBrowser.TabStop = False
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkPrintToFile
        '
        Me.ChkPrintToFile.Checked = True
        Me.ChkPrintToFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToFile.Location = New System.Drawing.Point(9, 19)
        Me.ChkPrintToFile.Name = "ChkPrintToFile"
        Me.ChkPrintToFile.Size = New System.Drawing.Size(114, 20)
        Me.ChkPrintToFile.TabIndex = 26
        Me.ChkPrintToFile.Text = "Печать в файл"
        '
        'ChkPrintToPrinter
        '
        Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToPrinter.Location = New System.Drawing.Point(223, 19)
        Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
        Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintToPrinter.Size = New System.Drawing.Size(144, 20)
        Me.ChkPrintToPrinter.TabIndex = 27
        Me.ChkPrintToPrinter.Text = "Печать на принтер"
        '
        'gbSPR_GRID
        '
        Me.gbSPR_GRID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSPR_GRID.Controls.Add(Me.gridDOC)
        Me.gbSPR_GRID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbSPR_GRID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSPR_GRID.Location = New System.Drawing.Point(8, 425)
        Me.gbSPR_GRID.Name = "gbSPR_GRID"
        Me.gbSPR_GRID.Size = New System.Drawing.Size(810, 199)
        Me.gbSPR_GRID.TabIndex = 32
        Me.gbSPR_GRID.TabStop = False
        Me.gbSPR_GRID.Text = "Список документов"
        '
        'gridDOC
        '
        Me.gridDOC.AllowUserToAddRows = False
        Me.gridDOC.AllowUserToChooseRows = True
        Me.gridDOC.AllowUserToDeleteRows = False
        Me.gridDOC.AllowUserToOrderColumns = True
        Me.gridDOC.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridDOC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridDOC.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDOC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridDOC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDOC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.REC_TYPE, Me.N_PS, Me.REC_NAMER, Me.RESIDENT_ID, Me.PS_ID, Me.SPR_ID, Me.TYPE_FILE_NAME, Me.TELEX, Me.ID, Me.UID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDOC.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridDOC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDOC.Legend = Nothing
        Me.gridDOC.Location = New System.Drawing.Point(3, 16)
        Me.gridDOC.Name = "gridDOC"
        Me.gridDOC.ReadOnly = True
        Me.gridDOC.RowHeadersVisible = False
        Me.gridDOC.RowHeadersWidth = 45
        Me.gridDOC.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDOC.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDOC.RowTemplate.Height = 19
        Me.gridDOC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDOC.Size = New System.Drawing.Size(804, 180)
        Me.gridDOC.TabIndex = 34
        '
        'REC_TYPE
        '
        Me.REC_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REC_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_TYPE.DataPropertyName = "REC_TYPE_PRINT"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REC_TYPE.DefaultCellStyle = DataGridViewCellStyle5
        Me.REC_TYPE.HeaderText = "Вид документа"
        Me.REC_TYPE.Name = "REC_TYPE"
        Me.REC_TYPE.ReadOnly = True
        Me.REC_TYPE.Width = 220
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "REC_UK"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle6
        Me.N_PS.HeaderText = "Номер УК "
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 180
        '
        'REC_NAMER
        '
        Me.REC_NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REC_NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_NAMER.DataPropertyName = "REC_NAMER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REC_NAMER.DefaultCellStyle = DataGridViewCellStyle7
        Me.REC_NAMER.HeaderText = "Клиент Банка"
        Me.REC_NAMER.Name = "REC_NAMER"
        Me.REC_NAMER.ReadOnly = True
        Me.REC_NAMER.Width = 350
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "REC_RESIDENT_ID"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle8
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
        Me.PS_ID.DataPropertyName = "REC_PS_ID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle9
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'SPR_ID
        '
        Me.SPR_ID.AllowUserToSee = False
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "REC_SPR_ID"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle10
        Me.SPR_ID.HeaderText = "SPR_ID"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Visible = False
        '
        'TYPE_FILE_NAME
        '
        Me.TYPE_FILE_NAME.AllowUserToSee = False
        Me.TYPE_FILE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_FILE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_FILE_NAME.DataPropertyName = "REC_TYPE_FILE_NAME"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_FILE_NAME.DefaultCellStyle = DataGridViewCellStyle11
        Me.TYPE_FILE_NAME.HeaderText = "TYPE_FILE_NAME"
        Me.TYPE_FILE_NAME.Name = "TYPE_FILE_NAME"
        Me.TYPE_FILE_NAME.ReadOnly = True
        Me.TYPE_FILE_NAME.Visible = False
        '
        'TELEX
        '
        Me.TELEX.AllowUserToSee = False
        Me.TELEX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TELEX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TELEX.DataPropertyName = "REC_TELEX"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TELEX.DefaultCellStyle = DataGridViewCellStyle12
        Me.TELEX.HeaderText = "TELEX"
        Me.TELEX.Name = "TELEX"
        Me.TELEX.ReadOnly = True
        Me.TELEX.Visible = False
        '
        'ID
        '
        Me.ID.AllowUserToSee = False
        Me.ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.ID.HeaderText = "ID"
        Me.ID.IsPrimaryKey = True
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'UID
        '
        Me.UID.AllowUserToSee = False
        Me.UID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UID.DataPropertyName = "SPR_GUID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UID.DefaultCellStyle = DataGridViewCellStyle14
        Me.UID.HeaderText = "UID"
        Me.UID.Name = "UID"
        Me.UID.ReadOnly = True
        Me.UID.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 659)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(830, 20)
        Me.ProgressBar1.TabIndex = 39
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(640, 630)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(86, 23)
        Me.btnPrint.TabIndex = 37
        Me.btnPrint.Text = "Выполнить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(732, 630)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 23)
        Me.btnExit.TabIndex = 38
        Me.btnExit.Text = "Закрыть"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Location = New System.Drawing.Point(180, 630)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(163, 23)
        Me.BtnClear.TabIndex = 36
        Me.BtnClear.Text = "Очистить условия отбора"
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.Location = New System.Drawing.Point(8, 630)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(163, 23)
        Me.BtnFilter.TabIndex = 35
        Me.BtnFilter.Text = "Применить условия отбора"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkPrintSPD)
        Me.GroupBox2.Controls.Add(Me.ChkPrintVBK)
        Me.GroupBox2.Controls.Add(Me.ChkPrintUK)
        Me.GroupBox2.Controls.Add(Me.lbN_PS_PO)
        Me.GroupBox2.Controls.Add(Me.lbN_PS_C)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 271)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(810, 38)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Печать документов"
        '
        'ChkPrintSPD
        '
        Me.ChkPrintSPD.Checked = True
        Me.ChkPrintSPD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintSPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintSPD.Location = New System.Drawing.Point(669, 15)
        Me.ChkPrintSPD.Name = "ChkPrintSPD"
        Me.ChkPrintSPD.Size = New System.Drawing.Size(121, 20)
        Me.ChkPrintSPD.TabIndex = 24
        Me.ChkPrintSPD.Text = "Печатать СПД"
        '
        'ChkPrintVBK
        '
        Me.ChkPrintVBK.Checked = True
        Me.ChkPrintVBK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintVBK.Location = New System.Drawing.Point(403, 15)
        Me.ChkPrintVBK.Name = "ChkPrintVBK"
        Me.ChkPrintVBK.Size = New System.Drawing.Size(121, 20)
        Me.ChkPrintVBK.TabIndex = 23
        Me.ChkPrintVBK.Text = "Печатать ВБК"
        '
        'ChkPrintUK
        '
        Me.ChkPrintUK.Checked = True
        Me.ChkPrintUK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintUK.Location = New System.Drawing.Point(8, 15)
        Me.ChkPrintUK.Name = "ChkPrintUK"
        Me.ChkPrintUK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintUK.Size = New System.Drawing.Size(415, 20)
        Me.ChkPrintUK.TabIndex = 22
        Me.ChkPrintUK.Text = "Печатать раздел I «Учётная информация» ВБК "
        '
        'lbN_PS_PO
        '
        Me.lbN_PS_PO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_PS_PO.Location = New System.Drawing.Point(684, 15)
        Me.lbN_PS_PO.Name = "lbN_PS_PO"
        Me.lbN_PS_PO.Size = New System.Drawing.Size(112, 20)
        Me.lbN_PS_PO.TabIndex = 17
        Me.lbN_PS_PO.Text = "/ 9999 / 9999 / 9 / 0"
        Me.lbN_PS_PO.Visible = False
        '
        'lbN_PS_C
        '
        Me.lbN_PS_C.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_PS_C.Location = New System.Drawing.Point(685, 15)
        Me.lbN_PS_C.Name = "lbN_PS_C"
        Me.lbN_PS_C.Size = New System.Drawing.Size(116, 20)
        Me.lbN_PS_C.TabIndex = 14
        Me.lbN_PS_C.Text = "/ 0000 / 0000 / 1 / 0"
        Me.lbN_PS_C.Visible = False
        '
        'FrmStreamPrintVBK_SPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 679)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnFilter)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.gbSPR_GRID)
        Me.Controls.Add(Me.gbPrint)
        Me.Controls.Add(Me.gbConditions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(743, 566)
        Me.Name = "FrmStreamPrintVBK_SPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Потоковая печать ВБК и СПД"
        Me.gbConditions.ResumeLayout(False)
        Me.gbConditions.PerformLayout()
        Me.gbPrint.ResumeLayout(False)
        Me.gbPrint.PerformLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSPR_GRID.ResumeLayout(False)
        CType(Me.gridDOC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
