Partial Class FrmRaspOplataSPR_CONFIRM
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRaspOplataSPR_CONFIRM))
        Me.btnHandCancel = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPageAuto = New System.Windows.Forms.TabPage()
        Me.GBAutoNotRasp = New System.Windows.Forms.GroupBox()
        Me.gridAutoN = New BCCAS.Data.GridView()
        Me.AN_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_SUM_RASPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_SUM_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_D_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.AN_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LbCountAutoNotRasp = New System.Windows.Forms.Label()
        Me.btnAutoRasp = New System.Windows.Forms.Button()
        Me.GBAutoRasp = New System.Windows.Forms.GroupBox()
        Me.gridAuto = New BCCAS.Data.GridView()
        Me.A_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_SUM_RASPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_SUM_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_D_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.A_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LbCountAutoRasp = New System.Windows.Forms.Label()
        Me.btnAutoCancel = New System.Windows.Forms.Button()
        Me.TabPageHand = New System.Windows.Forms.TabPage()
        Me.GBHandNotRasp = New System.Windows.Forms.GroupBox()
        Me.gridHandN = New BCCAS.Data.GridView()
        Me.HN_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_PD_DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_SUM_RASPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_SUM_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_D_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HN_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TxtSumRasp = New System.Windows.Forms.TextBox()
        Me.LbCountHandNotRasp = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnHandRasp = New System.Windows.Forms.Button()
        Me.GBHandRasp = New System.Windows.Forms.GroupBox()
        Me.gridHand = New BCCAS.Data.GridView()
        Me.H_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_SUM_RASPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_SUM_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_D_RASPR_THIS_OPLATA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.H_D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TxtSumCancelRasp = New System.Windows.Forms.TextBox()
        Me.LbCountHandRasp = New System.Windows.Forms.Label()
        Me.LblTxtSumCancelRasp = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageNull = New System.Windows.Forms.TabPage()
        Me.GBoxRaspred = New System.Windows.Forms.GroupBox()
        Me.TxtRasp_VALK = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtRasp_SUMK_Raspred_PD = New System.Windows.Forms.TextBox()
        Me.TxtRasp_SUMK_Raspred_Vozvrat = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtRasp_SUMK_Ostatok = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtRasp_SUMK_Raspred_All = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtVALK = New System.Windows.Forms.TextBox()
        Me.TxtNameVALK = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtSUMK = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GBoxOplataInf = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtN_PS = New System.Windows.Forms.TextBox()
        Me.txtD_REFER = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtVALP = New System.Windows.Forms.TextBox()
        Me.TxtNameVALP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSUMP = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GBoxKontrInf = New System.Windows.Forms.GroupBox()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabPageAuto.SuspendLayout()
        Me.GBAutoNotRasp.SuspendLayout()
        CType(Me.gridAutoN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAutoRasp.SuspendLayout()
        CType(Me.gridAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHand.SuspendLayout()
        Me.GBHandNotRasp.SuspendLayout()
        CType(Me.gridHandN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBHandRasp.SuspendLayout()
        CType(Me.gridHand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.GBoxRaspred.SuspendLayout()
        Me.GBoxOplataInf.SuspendLayout()
        Me.GBoxKontrInf.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHandCancel
        '
        Me.btnHandCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHandCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnHandCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHandCancel.Location = New System.Drawing.Point(572, 156)
        Me.btnHandCancel.Name = "btnHandCancel"
        Me.btnHandCancel.Size = New System.Drawing.Size(204, 22)
        Me.btnHandCancel.TabIndex = 16
        Me.btnHandCancel.Tag = "кнопка недоступна для ролей: AUDIT"
        Me.btnHandCancel.Text = "Отменить распределение"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(706, 591)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "Выход"
        '
        'TabPageAuto
        '
        Me.TabPageAuto.AutoScroll = True
        Me.TabPageAuto.Controls.Add(Me.GBAutoNotRasp)
        Me.TabPageAuto.Controls.Add(Me.GBAutoRasp)
        Me.TabPageAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPageAuto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAuto.Name = "TabPageAuto"
        Me.TabPageAuto.Size = New System.Drawing.Size(784, 385)
        Me.TabPageAuto.TabIndex = 0
        Me.TabPageAuto.Text = "Автоматическое распределение"
        '
        'GBAutoNotRasp
        '
        Me.GBAutoNotRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GBAutoNotRasp.Controls.Add(Me.gridAutoN)
        Me.GBAutoNotRasp.Controls.Add(Me.LbCountAutoNotRasp)
        Me.GBAutoNotRasp.Controls.Add(Me.btnAutoRasp)
        Me.GBAutoNotRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBAutoNotRasp.Location = New System.Drawing.Point(0, 184)
        Me.GBAutoNotRasp.Name = "GBAutoNotRasp"
        Me.GBAutoNotRasp.Size = New System.Drawing.Size(784, 195)
        Me.GBAutoNotRasp.TabIndex = 18
        Me.GBAutoNotRasp.TabStop = False
        Me.GBAutoNotRasp.Text = "Список нераспределённых ПД"
        '
        'gridAutoN
        '
        Me.gridAutoN.AllowUserToAddRows = False
        Me.gridAutoN.AllowUserToChooseRows = True
        Me.gridAutoN.AllowUserToDeleteRows = False
        Me.gridAutoN.AllowUserToOrderColumns = True
        Me.gridAutoN.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridAutoN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridAutoN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridAutoN.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAutoN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridAutoN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAutoN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AN_PD_ID, Me.AN_N_PS, Me.AN_N_GTD, Me.AN_KODD, Me.AN_DIRECTION, Me.AN_D_DOC, Me.AN_VALK, Me.AN_SUMK, Me.AN_SUM_RASPR, Me.AN_SUM_RASPR_THIS_OPLATA, Me.AN_D_RASPR_THIS_OPLATA, Me.AN_SUM_OST, Me.AN_SPR_ID, Me.AN_NPP, Me.AN_D_PRED, Me.AN_D_PRED_BANK})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAutoN.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridAutoN.Legend = Nothing
        Me.gridAutoN.Location = New System.Drawing.Point(3, 17)
        Me.gridAutoN.Name = "gridAutoN"
        Me.gridAutoN.ReadOnly = True
        Me.gridAutoN.RowHeadersVisible = False
        Me.gridAutoN.RowHeadersWidth = 35
        Me.gridAutoN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridAutoN.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridAutoN.RowTemplate.Height = 19
        Me.gridAutoN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridAutoN.Size = New System.Drawing.Size(778, 144)
        Me.gridAutoN.TabIndex = 71
        '
        'AN_PD_ID
        '
        Me.AN_PD_ID.AllowUserToSee = False
        Me.AN_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_PD_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.AN_PD_ID.HeaderText = "PD_ID"
        Me.AN_PD_ID.IsPrimaryKey = True
        Me.AN_PD_ID.Name = "AN_PD_ID"
        Me.AN_PD_ID.ReadOnly = True
        Me.AN_PD_ID.Visible = False
        '
        'AN_N_PS
        '
        Me.AN_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_N_PS.DefaultCellStyle = DataGridViewCellStyle6
        Me.AN_N_PS.HeaderText = "Номер УК"
        Me.AN_N_PS.Name = "AN_N_PS"
        Me.AN_N_PS.ReadOnly = True
        Me.AN_N_PS.Width = 150
        '
        'AN_N_GTD
        '
        Me.AN_N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_N_GTD.DefaultCellStyle = DataGridViewCellStyle7
        Me.AN_N_GTD.HeaderText = "Номер ПД"
        Me.AN_N_GTD.Name = "AN_N_GTD"
        Me.AN_N_GTD.ReadOnly = True
        Me.AN_N_GTD.Width = 150
        '
        'AN_KODD
        '
        Me.AN_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_KODD.DefaultCellStyle = DataGridViewCellStyle8
        Me.AN_KODD.HeaderText = "Код вида ПД"
        Me.AN_KODD.Name = "AN_KODD"
        Me.AN_KODD.ReadOnly = True
        Me.AN_KODD.Width = 60
        '
        'AN_DIRECTION
        '
        Me.AN_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_DIRECTION.DefaultCellStyle = DataGridViewCellStyle9
        Me.AN_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.AN_DIRECTION.Name = "AN_DIRECTION"
        Me.AN_DIRECTION.ReadOnly = True
        Me.AN_DIRECTION.Visible = False
        Me.AN_DIRECTION.Width = 126
        '
        'AN_D_DOC
        '
        Me.AN_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.AN_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.AN_D_DOC.DefaultCellStyle = DataGridViewCellStyle10
        Me.AN_D_DOC.HeaderText = "Дата ПД"
        Me.AN_D_DOC.Name = "AN_D_DOC"
        Me.AN_D_DOC.ReadOnly = True
        Me.AN_D_DOC.Width = 78
        '
        'AN_VALK
        '
        Me.AN_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALK.DefaultCellStyle = DataGridViewCellStyle11
        Me.AN_VALK.HeaderText = "Код валюты контракта"
        Me.AN_VALK.Name = "AN_VALK"
        Me.AN_VALK.ReadOnly = True
        Me.AN_VALK.Width = 98
        '
        'AN_SUMK
        '
        Me.AN_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.AN_SUMK.DefaultCellStyle = DataGridViewCellStyle12
        Me.AN_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.AN_SUMK.Name = "AN_SUMK"
        Me.AN_SUMK.ReadOnly = True
        Me.AN_SUMK.Width = 120
        '
        'AN_SUM_RASPR
        '
        Me.AN_SUM_RASPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_RASPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_RASPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_RASPR.DataPropertyName = "SUM_RASPR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.AN_SUM_RASPR.DefaultCellStyle = DataGridViewCellStyle13
        Me.AN_SUM_RASPR.HeaderText = "Распределённая сумма в валюте контракта"
        Me.AN_SUM_RASPR.Name = "AN_SUM_RASPR"
        Me.AN_SUM_RASPR.ReadOnly = True
        Me.AN_SUM_RASPR.Width = 120
        '
        'AN_SUM_RASPR_THIS_OPLATA
        '
        Me.AN_SUM_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_RASPR_THIS_OPLATA.DataPropertyName = "SUM_RASPR_THIS_OPLATA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.AN_SUM_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle14
        Me.AN_SUM_RASPR_THIS_OPLATA.HeaderText = "Распределённая сумма на данный платёж в валюте контракта"
        Me.AN_SUM_RASPR_THIS_OPLATA.Name = "AN_SUM_RASPR_THIS_OPLATA"
        Me.AN_SUM_RASPR_THIS_OPLATA.ReadOnly = True
        Me.AN_SUM_RASPR_THIS_OPLATA.Width = 120
        '
        'AN_D_RASPR_THIS_OPLATA
        '
        Me.AN_D_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.AN_D_RASPR_THIS_OPLATA.DataPropertyName = "D_RASPR_THIS_OPLATA"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.AN_D_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle15
        Me.AN_D_RASPR_THIS_OPLATA.HeaderText = "Дата распределения на данный платёж"
        Me.AN_D_RASPR_THIS_OPLATA.Name = "AN_D_RASPR_THIS_OPLATA"
        Me.AN_D_RASPR_THIS_OPLATA.ReadOnly = True
        '
        'AN_SUM_OST
        '
        Me.AN_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.AN_SUM_OST.DefaultCellStyle = DataGridViewCellStyle16
        Me.AN_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.AN_SUM_OST.Name = "AN_SUM_OST"
        Me.AN_SUM_OST.ReadOnly = True
        Me.AN_SUM_OST.Width = 120
        '
        'AN_SPR_ID
        '
        Me.AN_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_SPR_ID.DefaultCellStyle = DataGridViewCellStyle17
        Me.AN_SPR_ID.HeaderText = "Номер СПД"
        Me.AN_SPR_ID.Name = "AN_SPR_ID"
        Me.AN_SPR_ID.ReadOnly = True
        Me.AN_SPR_ID.Width = 90
        '
        'AN_NPP
        '
        Me.AN_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_NPP.DefaultCellStyle = DataGridViewCellStyle18
        Me.AN_NPP.HeaderText = "Номер строки в СПД"
        Me.AN_NPP.Name = "AN_NPP"
        Me.AN_NPP.ReadOnly = True
        Me.AN_NPP.Width = 90
        '
        'AN_D_PRED
        '
        Me.AN_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.AN_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.AN_D_PRED.DefaultCellStyle = DataGridViewCellStyle19
        Me.AN_D_PRED.HeaderText = "Дата СПД"
        Me.AN_D_PRED.Name = "AN_D_PRED"
        Me.AN_D_PRED.ReadOnly = True
        Me.AN_D_PRED.Width = 90
        '
        'AN_D_PRED_BANK
        '
        Me.AN_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.AN_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.AN_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle20
        Me.AN_D_PRED_BANK.HeaderText = "Дата представления СПД в Банк"
        Me.AN_D_PRED_BANK.Name = "AN_D_PRED_BANK"
        Me.AN_D_PRED_BANK.ReadOnly = True
        Me.AN_D_PRED_BANK.Width = 90
        '
        'LbCountAutoNotRasp
        '
        Me.LbCountAutoNotRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountAutoNotRasp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountAutoNotRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountAutoNotRasp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LbCountAutoNotRasp.Location = New System.Drawing.Point(3, 172)
        Me.LbCountAutoNotRasp.Name = "LbCountAutoNotRasp"
        Me.LbCountAutoNotRasp.Size = New System.Drawing.Size(575, 14)
        Me.LbCountAutoNotRasp.TabIndex = 70
        '
        'btnAutoRasp
        '
        Me.btnAutoRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAutoRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAutoRasp.Location = New System.Drawing.Point(584, 168)
        Me.btnAutoRasp.Name = "btnAutoRasp"
        Me.btnAutoRasp.Size = New System.Drawing.Size(192, 22)
        Me.btnAutoRasp.TabIndex = 21
        Me.btnAutoRasp.Tag = "кнопка недоступна для ролей: AUDIT"
        Me.btnAutoRasp.Text = "Распределить"
        '
        'GBAutoRasp
        '
        Me.GBAutoRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBAutoRasp.Controls.Add(Me.gridAuto)
        Me.GBAutoRasp.Controls.Add(Me.LbCountAutoRasp)
        Me.GBAutoRasp.Controls.Add(Me.btnAutoCancel)
        Me.GBAutoRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBAutoRasp.Location = New System.Drawing.Point(0, 0)
        Me.GBAutoRasp.Name = "GBAutoRasp"
        Me.GBAutoRasp.Size = New System.Drawing.Size(784, 184)
        Me.GBAutoRasp.TabIndex = 14
        Me.GBAutoRasp.TabStop = False
        Me.GBAutoRasp.Text = "Список ПД, распределённых на данный платёж"
        '
        'gridAuto
        '
        Me.gridAuto.AllowUserToAddRows = False
        Me.gridAuto.AllowUserToChooseRows = True
        Me.gridAuto.AllowUserToDeleteRows = False
        Me.gridAuto.AllowUserToOrderColumns = True
        Me.gridAuto.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        Me.gridAuto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gridAuto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridAuto.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAuto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.gridAuto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAuto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.A_PD_ID, Me.A_N_PS, Me.A_N_GTD, Me.A_KODD, Me.A_DIRECTION, Me.A_D_DOC, Me.A_VALK, Me.A_SUMK, Me.A_SUM_RASPR, Me.A_SUM_RASPR_THIS_OPLATA, Me.A_D_RASPR_THIS_OPLATA, Me.A_SUM_OST, Me.A_SPR_ID, Me.A_NPP, Me.A_D_PRED, Me.A_D_PRED_BANK})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAuto.DefaultCellStyle = DataGridViewCellStyle23
        Me.gridAuto.Legend = Nothing
        Me.gridAuto.Location = New System.Drawing.Point(3, 16)
        Me.gridAuto.Name = "gridAuto"
        Me.gridAuto.ReadOnly = True
        Me.gridAuto.RowHeadersVisible = False
        Me.gridAuto.RowHeadersWidth = 35
        Me.gridAuto.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridAuto.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.gridAuto.RowTemplate.Height = 19
        Me.gridAuto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridAuto.Size = New System.Drawing.Size(778, 134)
        Me.gridAuto.TabIndex = 68
        '
        'A_PD_ID
        '
        Me.A_PD_ID.AllowUserToSee = False
        Me.A_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_PD_ID.DefaultCellStyle = DataGridViewCellStyle25
        Me.A_PD_ID.HeaderText = "PD_ID"
        Me.A_PD_ID.IsPrimaryKey = True
        Me.A_PD_ID.Name = "A_PD_ID"
        Me.A_PD_ID.ReadOnly = True
        Me.A_PD_ID.Visible = False
        '
        'A_N_PS
        '
        Me.A_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_N_PS.DefaultCellStyle = DataGridViewCellStyle26
        Me.A_N_PS.HeaderText = "Номер УК"
        Me.A_N_PS.Name = "A_N_PS"
        Me.A_N_PS.ReadOnly = True
        Me.A_N_PS.Width = 150
        '
        'A_N_GTD
        '
        Me.A_N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_N_GTD.DefaultCellStyle = DataGridViewCellStyle27
        Me.A_N_GTD.HeaderText = "Номер ПД"
        Me.A_N_GTD.Name = "A_N_GTD"
        Me.A_N_GTD.ReadOnly = True
        Me.A_N_GTD.Width = 150
        '
        'A_KODD
        '
        Me.A_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_KODD.DefaultCellStyle = DataGridViewCellStyle28
        Me.A_KODD.HeaderText = "Код вида ПД"
        Me.A_KODD.Name = "A_KODD"
        Me.A_KODD.ReadOnly = True
        Me.A_KODD.Width = 60
        '
        'A_DIRECTION
        '
        Me.A_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_DIRECTION.DefaultCellStyle = DataGridViewCellStyle29
        Me.A_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.A_DIRECTION.Name = "A_DIRECTION"
        Me.A_DIRECTION.ReadOnly = True
        Me.A_DIRECTION.Visible = False
        Me.A_DIRECTION.Width = 126
        '
        'A_D_DOC
        '
        Me.A_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.A_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.A_D_DOC.DefaultCellStyle = DataGridViewCellStyle30
        Me.A_D_DOC.HeaderText = "Дата ПД"
        Me.A_D_DOC.Name = "A_D_DOC"
        Me.A_D_DOC.ReadOnly = True
        Me.A_D_DOC.Width = 78
        '
        'A_VALK
        '
        Me.A_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_VALK.DefaultCellStyle = DataGridViewCellStyle31
        Me.A_VALK.HeaderText = "Код валюты контракта"
        Me.A_VALK.Name = "A_VALK"
        Me.A_VALK.ReadOnly = True
        Me.A_VALK.Width = 98
        '
        'A_SUMK
        '
        Me.A_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.A_SUMK.DefaultCellStyle = DataGridViewCellStyle32
        Me.A_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.A_SUMK.Name = "A_SUMK"
        Me.A_SUMK.ReadOnly = True
        Me.A_SUMK.Width = 120
        '
        'A_SUM_RASPR
        '
        Me.A_SUM_RASPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUM_RASPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUM_RASPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUM_RASPR.DataPropertyName = "SUM_RASPR"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        Me.A_SUM_RASPR.DefaultCellStyle = DataGridViewCellStyle33
        Me.A_SUM_RASPR.HeaderText = "Распределённая сумма в валюте контракта"
        Me.A_SUM_RASPR.Name = "A_SUM_RASPR"
        Me.A_SUM_RASPR.ReadOnly = True
        Me.A_SUM_RASPR.Width = 120
        '
        'A_SUM_RASPR_THIS_OPLATA
        '
        Me.A_SUM_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUM_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUM_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUM_RASPR_THIS_OPLATA.DataPropertyName = "SUM_RASPR_THIS_OPLATA"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.A_SUM_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle34
        Me.A_SUM_RASPR_THIS_OPLATA.HeaderText = "Распределённая сумма на данный платёж в валюте контракта"
        Me.A_SUM_RASPR_THIS_OPLATA.Name = "A_SUM_RASPR_THIS_OPLATA"
        Me.A_SUM_RASPR_THIS_OPLATA.ReadOnly = True
        Me.A_SUM_RASPR_THIS_OPLATA.Width = 120
        '
        'A_D_RASPR_THIS_OPLATA
        '
        Me.A_D_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.A_D_RASPR_THIS_OPLATA.DataPropertyName = "D_RASPR_THIS_OPLATA"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.A_D_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle35
        Me.A_D_RASPR_THIS_OPLATA.HeaderText = "Дата распределения на данный платёж"
        Me.A_D_RASPR_THIS_OPLATA.Name = "A_D_RASPR_THIS_OPLATA"
        Me.A_D_RASPR_THIS_OPLATA.ReadOnly = True
        '
        'A_SUM_OST
        '
        Me.A_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        Me.A_SUM_OST.DefaultCellStyle = DataGridViewCellStyle36
        Me.A_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.A_SUM_OST.Name = "A_SUM_OST"
        Me.A_SUM_OST.ReadOnly = True
        Me.A_SUM_OST.Width = 120
        '
        'A_SPR_ID
        '
        Me.A_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_SPR_ID.DefaultCellStyle = DataGridViewCellStyle37
        Me.A_SPR_ID.HeaderText = "Номер СПД"
        Me.A_SPR_ID.Name = "A_SPR_ID"
        Me.A_SPR_ID.ReadOnly = True
        Me.A_SPR_ID.Width = 90
        '
        'A_NPP
        '
        Me.A_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_NPP.DefaultCellStyle = DataGridViewCellStyle38
        Me.A_NPP.HeaderText = "Номер строки в СПД"
        Me.A_NPP.Name = "A_NPP"
        Me.A_NPP.ReadOnly = True
        Me.A_NPP.Width = 90
        '
        'A_D_PRED
        '
        Me.A_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.A_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "dd.MM.yyyy"
        Me.A_D_PRED.DefaultCellStyle = DataGridViewCellStyle39
        Me.A_D_PRED.HeaderText = "Дата СПД"
        Me.A_D_PRED.Name = "A_D_PRED"
        Me.A_D_PRED.ReadOnly = True
        Me.A_D_PRED.Width = 90
        '
        'A_D_PRED_BANK
        '
        Me.A_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.A_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Format = "dd.MM.yyyy"
        Me.A_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle40
        Me.A_D_PRED_BANK.HeaderText = "Дата представления СПД в Банк"
        Me.A_D_PRED_BANK.Name = "A_D_PRED_BANK"
        Me.A_D_PRED_BANK.ReadOnly = True
        Me.A_D_PRED_BANK.Width = 90
        '
        'LbCountAutoRasp
        '
        Me.LbCountAutoRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountAutoRasp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountAutoRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountAutoRasp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LbCountAutoRasp.Location = New System.Drawing.Point(3, 161)
        Me.LbCountAutoRasp.Name = "LbCountAutoRasp"
        Me.LbCountAutoRasp.Size = New System.Drawing.Size(575, 14)
        Me.LbCountAutoRasp.TabIndex = 67
        '
        'btnAutoCancel
        '
        Me.btnAutoCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAutoCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAutoCancel.Location = New System.Drawing.Point(584, 157)
        Me.btnAutoCancel.Name = "btnAutoCancel"
        Me.btnAutoCancel.Size = New System.Drawing.Size(192, 22)
        Me.btnAutoCancel.TabIndex = 17
        Me.btnAutoCancel.Tag = "кнопка недоступна для ролей: AUDIT"
        Me.btnAutoCancel.Text = "Отменить распределение"
        '
        'TabPageHand
        '
        Me.TabPageHand.AutoScroll = True
        Me.TabPageHand.Controls.Add(Me.GBHandNotRasp)
        Me.TabPageHand.Controls.Add(Me.GBHandRasp)
        Me.TabPageHand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPageHand.Location = New System.Drawing.Point(4, 22)
        Me.TabPageHand.Name = "TabPageHand"
        Me.TabPageHand.Size = New System.Drawing.Size(784, 385)
        Me.TabPageHand.TabIndex = 1
        Me.TabPageHand.Text = "Распределение с указанием суммы"
        '
        'GBHandNotRasp
        '
        Me.GBHandNotRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GBHandNotRasp.Controls.Add(Me.gridHandN)
        Me.GBHandNotRasp.Controls.Add(Me.TxtSumRasp)
        Me.GBHandNotRasp.Controls.Add(Me.LbCountHandNotRasp)
        Me.GBHandNotRasp.Controls.Add(Me.Label6)
        Me.GBHandNotRasp.Controls.Add(Me.btnHandRasp)
        Me.GBHandNotRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBHandNotRasp.Location = New System.Drawing.Point(0, 184)
        Me.GBHandNotRasp.Name = "GBHandNotRasp"
        Me.GBHandNotRasp.Size = New System.Drawing.Size(784, 198)
        Me.GBHandNotRasp.TabIndex = 17
        Me.GBHandNotRasp.TabStop = False
        Me.GBHandNotRasp.Text = "Список нераспределённых ПД"
        '
        'gridHandN
        '
        Me.gridHandN.AllowUserToAddRows = False
        Me.gridHandN.AllowUserToDeleteRows = False
        Me.gridHandN.AllowUserToOrderColumns = True
        Me.gridHandN.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.LightGray
        Me.gridHandN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.gridHandN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridHandN.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridHandN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.gridHandN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridHandN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HN_PD_ID, Me.HN_PD_DOG_ID, Me.HN_N_PS, Me.HN_N_GTD, Me.HN_KODD, Me.HN_DIRECTION, Me.HN_D_DOC, Me.HN_VALK, Me.HN_SUMK, Me.HN_SUM_RASPR, Me.HN_SUM_RASPR_THIS_OPLATA, Me.HN_D_RASPR_THIS_OPLATA, Me.HN_SUM_OST, Me.HN_SPR_ID, Me.HN_NPP, Me.HN_D_PRED, Me.HN_D_PRED_BANK})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridHandN.DefaultCellStyle = DataGridViewCellStyle43
        Me.gridHandN.Legend = Nothing
        Me.gridHandN.Location = New System.Drawing.Point(3, 17)
        Me.gridHandN.Name = "gridHandN"
        Me.gridHandN.ReadOnly = True
        Me.gridHandN.RowHeadersVisible = False
        Me.gridHandN.RowHeadersWidth = 35
        Me.gridHandN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridHandN.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.gridHandN.RowTemplate.Height = 19
        Me.gridHandN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridHandN.Size = New System.Drawing.Size(778, 147)
        Me.gridHandN.TabIndex = 73
        '
        'HN_PD_ID
        '
        Me.HN_PD_ID.AllowUserToSee = False
        Me.HN_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_PD_ID.DefaultCellStyle = DataGridViewCellStyle45
        Me.HN_PD_ID.HeaderText = "PD_ID"
        Me.HN_PD_ID.IsPrimaryKey = True
        Me.HN_PD_ID.Name = "HN_PD_ID"
        Me.HN_PD_ID.ReadOnly = True
        Me.HN_PD_ID.Visible = False
        '
        'HN_PD_DOG_ID
        '
        Me.HN_PD_DOG_ID.AllowUserToSee = False
        Me.HN_PD_DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_PD_DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_PD_DOG_ID.DataPropertyName = "PD_DOG_ID"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_PD_DOG_ID.DefaultCellStyle = DataGridViewCellStyle46
        Me.HN_PD_DOG_ID.HeaderText = "PD_DOG_ID"
        Me.HN_PD_DOG_ID.Name = "HN_PD_DOG_ID"
        Me.HN_PD_DOG_ID.ReadOnly = True
        Me.HN_PD_DOG_ID.Visible = False
        '
        'HN_N_PS
        '
        Me.HN_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_N_PS.DefaultCellStyle = DataGridViewCellStyle47
        Me.HN_N_PS.HeaderText = "Номер УК"
        Me.HN_N_PS.Name = "HN_N_PS"
        Me.HN_N_PS.ReadOnly = True
        Me.HN_N_PS.Width = 150
        '
        'HN_N_GTD
        '
        Me.HN_N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_N_GTD.DefaultCellStyle = DataGridViewCellStyle48
        Me.HN_N_GTD.HeaderText = "Номер ПД"
        Me.HN_N_GTD.Name = "HN_N_GTD"
        Me.HN_N_GTD.ReadOnly = True
        Me.HN_N_GTD.Width = 150
        '
        'HN_KODD
        '
        Me.HN_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_KODD.DefaultCellStyle = DataGridViewCellStyle49
        Me.HN_KODD.HeaderText = "Код вида ПД"
        Me.HN_KODD.Name = "HN_KODD"
        Me.HN_KODD.ReadOnly = True
        Me.HN_KODD.Width = 60
        '
        'HN_DIRECTION
        '
        Me.HN_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_DIRECTION.DefaultCellStyle = DataGridViewCellStyle50
        Me.HN_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.HN_DIRECTION.Name = "HN_DIRECTION"
        Me.HN_DIRECTION.ReadOnly = True
        Me.HN_DIRECTION.Visible = False
        Me.HN_DIRECTION.Width = 126
        '
        'HN_D_DOC
        '
        Me.HN_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.HN_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.Format = "dd.MM.yyyy"
        DataGridViewCellStyle51.NullValue = Nothing
        Me.HN_D_DOC.DefaultCellStyle = DataGridViewCellStyle51
        Me.HN_D_DOC.HeaderText = "Дата ПД"
        Me.HN_D_DOC.Name = "HN_D_DOC"
        Me.HN_D_DOC.ReadOnly = True
        Me.HN_D_DOC.Width = 78
        '
        'HN_VALK
        '
        Me.HN_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALK.DefaultCellStyle = DataGridViewCellStyle52
        Me.HN_VALK.HeaderText = "Код валюты контракта"
        Me.HN_VALK.Name = "HN_VALK"
        Me.HN_VALK.ReadOnly = True
        Me.HN_VALK.Width = 98
        '
        'HN_SUMK
        '
        Me.HN_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        Me.HN_SUMK.DefaultCellStyle = DataGridViewCellStyle53
        Me.HN_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.HN_SUMK.Name = "HN_SUMK"
        Me.HN_SUMK.ReadOnly = True
        Me.HN_SUMK.Width = 120
        '
        'HN_SUM_RASPR
        '
        Me.HN_SUM_RASPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_RASPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_RASPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_RASPR.DataPropertyName = "SUM_RASPR"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N2"
        Me.HN_SUM_RASPR.DefaultCellStyle = DataGridViewCellStyle54
        Me.HN_SUM_RASPR.HeaderText = "Распределённая сумма в валюте контракта"
        Me.HN_SUM_RASPR.Name = "HN_SUM_RASPR"
        Me.HN_SUM_RASPR.ReadOnly = True
        Me.HN_SUM_RASPR.Width = 120
        '
        'HN_SUM_RASPR_THIS_OPLATA
        '
        Me.HN_SUM_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_RASPR_THIS_OPLATA.DataPropertyName = "SUM_RASPR_THIS_OPLATA"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N2"
        Me.HN_SUM_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle55
        Me.HN_SUM_RASPR_THIS_OPLATA.HeaderText = "Распределённая сумма на данный платёж в валюте контракта"
        Me.HN_SUM_RASPR_THIS_OPLATA.Name = "HN_SUM_RASPR_THIS_OPLATA"
        Me.HN_SUM_RASPR_THIS_OPLATA.ReadOnly = True
        Me.HN_SUM_RASPR_THIS_OPLATA.Width = 120
        '
        'HN_D_RASPR_THIS_OPLATA
        '
        Me.HN_D_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.HN_D_RASPR_THIS_OPLATA.DataPropertyName = "D_RASPR_THIS_OPLATA"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.Format = "dd.MM.yyyy"
        Me.HN_D_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle56
        Me.HN_D_RASPR_THIS_OPLATA.HeaderText = "Дата распределения на данный платёж"
        Me.HN_D_RASPR_THIS_OPLATA.Name = "HN_D_RASPR_THIS_OPLATA"
        Me.HN_D_RASPR_THIS_OPLATA.ReadOnly = True
        '
        'HN_SUM_OST
        '
        Me.HN_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle57.Format = "N2"
        Me.HN_SUM_OST.DefaultCellStyle = DataGridViewCellStyle57
        Me.HN_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.HN_SUM_OST.Name = "HN_SUM_OST"
        Me.HN_SUM_OST.ReadOnly = True
        Me.HN_SUM_OST.Width = 120
        '
        'HN_SPR_ID
        '
        Me.HN_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_SPR_ID.DefaultCellStyle = DataGridViewCellStyle58
        Me.HN_SPR_ID.HeaderText = "Номер СПД"
        Me.HN_SPR_ID.Name = "HN_SPR_ID"
        Me.HN_SPR_ID.ReadOnly = True
        Me.HN_SPR_ID.Width = 90
        '
        'HN_NPP
        '
        Me.HN_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_NPP.DefaultCellStyle = DataGridViewCellStyle59
        Me.HN_NPP.HeaderText = "Номер строки в СПД"
        Me.HN_NPP.Name = "HN_NPP"
        Me.HN_NPP.ReadOnly = True
        Me.HN_NPP.Width = 90
        '
        'HN_D_PRED
        '
        Me.HN_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.HN_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.Format = "dd.MM.yyyy"
        Me.HN_D_PRED.DefaultCellStyle = DataGridViewCellStyle60
        Me.HN_D_PRED.HeaderText = "Дата СПД"
        Me.HN_D_PRED.Name = "HN_D_PRED"
        Me.HN_D_PRED.ReadOnly = True
        Me.HN_D_PRED.Width = 90
        '
        'HN_D_PRED_BANK
        '
        Me.HN_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.HN_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.Format = "dd.MM.yyyy"
        Me.HN_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle61
        Me.HN_D_PRED_BANK.HeaderText = "Дата представления СПД в Банк"
        Me.HN_D_PRED_BANK.Name = "HN_D_PRED_BANK"
        Me.HN_D_PRED_BANK.ReadOnly = True
        Me.HN_D_PRED_BANK.Width = 90
        '
        'TxtSumRasp
        '
        Me.TxtSumRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSumRasp.Location = New System.Drawing.Point(450, 171)
        Me.TxtSumRasp.MaxLength = 500
        Me.TxtSumRasp.Name = "TxtSumRasp"
        Me.TxtSumRasp.Size = New System.Drawing.Size(114, 20)
        Me.TxtSumRasp.TabIndex = 18
        Me.TxtSumRasp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbCountHandNotRasp
        '
        Me.LbCountHandNotRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountHandNotRasp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountHandNotRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountHandNotRasp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LbCountHandNotRasp.Location = New System.Drawing.Point(3, 175)
        Me.LbCountHandNotRasp.Name = "LbCountHandNotRasp"
        Me.LbCountHandNotRasp.Size = New System.Drawing.Size(226, 14)
        Me.LbCountHandNotRasp.TabIndex = 127
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(240, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(204, 20)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Сумма к распределению"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHandRasp
        '
        Me.btnHandRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHandRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnHandRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHandRasp.Location = New System.Drawing.Point(572, 170)
        Me.btnHandRasp.Name = "btnHandRasp"
        Me.btnHandRasp.Size = New System.Drawing.Size(204, 22)
        Me.btnHandRasp.TabIndex = 19
        Me.btnHandRasp.Tag = "кнопка недоступна для ролей: AUDIT"
        Me.btnHandRasp.Text = "Распределить"
        '
        'GBHandRasp
        '
        Me.GBHandRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBHandRasp.BackColor = System.Drawing.SystemColors.Control
        Me.GBHandRasp.Controls.Add(Me.gridHand)
        Me.GBHandRasp.Controls.Add(Me.TxtSumCancelRasp)
        Me.GBHandRasp.Controls.Add(Me.LbCountHandRasp)
        Me.GBHandRasp.Controls.Add(Me.LblTxtSumCancelRasp)
        Me.GBHandRasp.Controls.Add(Me.btnHandCancel)
        Me.GBHandRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBHandRasp.Location = New System.Drawing.Point(0, 0)
        Me.GBHandRasp.Name = "GBHandRasp"
        Me.GBHandRasp.Size = New System.Drawing.Size(784, 184)
        Me.GBHandRasp.TabIndex = 14
        Me.GBHandRasp.TabStop = False
        Me.GBHandRasp.Text = "Список ПД, распределённых на данный платёж"
        '
        'gridHand
        '
        Me.gridHand.AllowUserToAddRows = False
        Me.gridHand.AllowUserToDeleteRows = False
        Me.gridHand.AllowUserToOrderColumns = True
        Me.gridHand.AllowUserToResizeRows = False
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.LightGray
        Me.gridHand.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle62
        Me.gridHand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridHand.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridHand.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.gridHand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridHand.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.H_PD_ID, Me.H_N_PS, Me.H_N_GTD, Me.H_KODD, Me.H_DIRECTION, Me.H_D_DOC, Me.H_VALK, Me.H_SUMK, Me.H_SUM_RASPR, Me.H_SUM_RASPR_THIS_OPLATA, Me.H_D_RASPR_THIS_OPLATA, Me.H_SUM_OST, Me.H_SPR_ID, Me.H_NPP, Me.H_D_PRED, Me.H_D_PRED_BANK})
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridHand.DefaultCellStyle = DataGridViewCellStyle64
        Me.gridHand.Legend = Nothing
        Me.gridHand.Location = New System.Drawing.Point(3, 20)
        Me.gridHand.Name = "gridHand"
        Me.gridHand.ReadOnly = True
        Me.gridHand.RowHeadersVisible = False
        Me.gridHand.RowHeadersWidth = 35
        Me.gridHand.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridHand.RowsDefaultCellStyle = DataGridViewCellStyle65
        Me.gridHand.RowTemplate.Height = 19
        Me.gridHand.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridHand.Size = New System.Drawing.Size(778, 130)
        Me.gridHand.TabIndex = 72
        '
        'H_PD_ID
        '
        Me.H_PD_ID.AllowUserToSee = False
        Me.H_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_PD_ID.DefaultCellStyle = DataGridViewCellStyle66
        Me.H_PD_ID.HeaderText = "PD_ID"
        Me.H_PD_ID.IsPrimaryKey = True
        Me.H_PD_ID.Name = "H_PD_ID"
        Me.H_PD_ID.ReadOnly = True
        Me.H_PD_ID.Visible = False
        '
        'H_N_PS
        '
        Me.H_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_N_PS.DefaultCellStyle = DataGridViewCellStyle67
        Me.H_N_PS.HeaderText = "Номер УК"
        Me.H_N_PS.Name = "H_N_PS"
        Me.H_N_PS.ReadOnly = True
        Me.H_N_PS.Width = 150
        '
        'H_N_GTD
        '
        Me.H_N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_N_GTD.DefaultCellStyle = DataGridViewCellStyle68
        Me.H_N_GTD.HeaderText = "Номер ПД"
        Me.H_N_GTD.Name = "H_N_GTD"
        Me.H_N_GTD.ReadOnly = True
        Me.H_N_GTD.Width = 150
        '
        'H_KODD
        '
        Me.H_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_KODD.DefaultCellStyle = DataGridViewCellStyle69
        Me.H_KODD.HeaderText = "Код вида ПД"
        Me.H_KODD.Name = "H_KODD"
        Me.H_KODD.ReadOnly = True
        Me.H_KODD.Width = 60
        '
        'H_DIRECTION
        '
        Me.H_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_DIRECTION.DefaultCellStyle = DataGridViewCellStyle70
        Me.H_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.H_DIRECTION.Name = "H_DIRECTION"
        Me.H_DIRECTION.ReadOnly = True
        Me.H_DIRECTION.Visible = False
        Me.H_DIRECTION.Width = 126
        '
        'H_D_DOC
        '
        Me.H_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.H_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.Format = "dd.MM.yyyy"
        DataGridViewCellStyle71.NullValue = Nothing
        Me.H_D_DOC.DefaultCellStyle = DataGridViewCellStyle71
        Me.H_D_DOC.HeaderText = "Дата ПД"
        Me.H_D_DOC.Name = "H_D_DOC"
        Me.H_D_DOC.ReadOnly = True
        Me.H_D_DOC.Width = 78
        '
        'H_VALK
        '
        Me.H_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALK.DefaultCellStyle = DataGridViewCellStyle72
        Me.H_VALK.HeaderText = "Код валюты контракта"
        Me.H_VALK.Name = "H_VALK"
        Me.H_VALK.ReadOnly = True
        Me.H_VALK.Width = 98
        '
        'H_SUMK
        '
        Me.H_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.Format = "N2"
        Me.H_SUMK.DefaultCellStyle = DataGridViewCellStyle73
        Me.H_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.H_SUMK.Name = "H_SUMK"
        Me.H_SUMK.ReadOnly = True
        Me.H_SUMK.Width = 120
        '
        'H_SUM_RASPR
        '
        Me.H_SUM_RASPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_RASPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_RASPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_RASPR.DataPropertyName = "SUM_RASPR"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle74.Format = "N2"
        Me.H_SUM_RASPR.DefaultCellStyle = DataGridViewCellStyle74
        Me.H_SUM_RASPR.HeaderText = "Распределённая сумма в валюте контракта"
        Me.H_SUM_RASPR.Name = "H_SUM_RASPR"
        Me.H_SUM_RASPR.ReadOnly = True
        Me.H_SUM_RASPR.Width = 120
        '
        'H_SUM_RASPR_THIS_OPLATA
        '
        Me.H_SUM_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_RASPR_THIS_OPLATA.DataPropertyName = "SUM_RASPR_THIS_OPLATA"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle75.Format = "N2"
        Me.H_SUM_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle75
        Me.H_SUM_RASPR_THIS_OPLATA.HeaderText = "Распределённая сумма на данный платёж в валюте контракта"
        Me.H_SUM_RASPR_THIS_OPLATA.Name = "H_SUM_RASPR_THIS_OPLATA"
        Me.H_SUM_RASPR_THIS_OPLATA.ReadOnly = True
        Me.H_SUM_RASPR_THIS_OPLATA.Width = 120
        '
        'H_D_RASPR_THIS_OPLATA
        '
        Me.H_D_RASPR_THIS_OPLATA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_RASPR_THIS_OPLATA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_RASPR_THIS_OPLATA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.H_D_RASPR_THIS_OPLATA.DataPropertyName = "D_RASPR_THIS_OPLATA"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.Format = "dd.MM.yyyy"
        Me.H_D_RASPR_THIS_OPLATA.DefaultCellStyle = DataGridViewCellStyle76
        Me.H_D_RASPR_THIS_OPLATA.HeaderText = "Дата распределения на данный платёж"
        Me.H_D_RASPR_THIS_OPLATA.Name = "H_D_RASPR_THIS_OPLATA"
        Me.H_D_RASPR_THIS_OPLATA.ReadOnly = True
        '
        'H_SUM_OST
        '
        Me.H_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle77.Format = "N2"
        Me.H_SUM_OST.DefaultCellStyle = DataGridViewCellStyle77
        Me.H_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.H_SUM_OST.Name = "H_SUM_OST"
        Me.H_SUM_OST.ReadOnly = True
        Me.H_SUM_OST.Width = 120
        '
        'H_SPR_ID
        '
        Me.H_SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_SPR_ID.DefaultCellStyle = DataGridViewCellStyle78
        Me.H_SPR_ID.HeaderText = "Номер СПД"
        Me.H_SPR_ID.Name = "H_SPR_ID"
        Me.H_SPR_ID.ReadOnly = True
        Me.H_SPR_ID.Width = 90
        '
        'H_NPP
        '
        Me.H_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_NPP.DefaultCellStyle = DataGridViewCellStyle79
        Me.H_NPP.HeaderText = "Номер строки в СПД"
        Me.H_NPP.Name = "H_NPP"
        Me.H_NPP.ReadOnly = True
        Me.H_NPP.Width = 90
        '
        'H_D_PRED
        '
        Me.H_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.H_D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.Format = "dd.MM.yyyy"
        Me.H_D_PRED.DefaultCellStyle = DataGridViewCellStyle80
        Me.H_D_PRED.HeaderText = "Дата СПД"
        Me.H_D_PRED.Name = "H_D_PRED"
        Me.H_D_PRED.ReadOnly = True
        Me.H_D_PRED.Width = 90
        '
        'H_D_PRED_BANK
        '
        Me.H_D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.H_D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.Format = "dd.MM.yyyy"
        Me.H_D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle81
        Me.H_D_PRED_BANK.HeaderText = "Дата представления СПД в Банк"
        Me.H_D_PRED_BANK.Name = "H_D_PRED_BANK"
        Me.H_D_PRED_BANK.ReadOnly = True
        Me.H_D_PRED_BANK.Width = 90
        '
        'TxtSumCancelRasp
        '
        Me.TxtSumCancelRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSumCancelRasp.Location = New System.Drawing.Point(450, 157)
        Me.TxtSumCancelRasp.MaxLength = 500
        Me.TxtSumCancelRasp.Name = "TxtSumCancelRasp"
        Me.TxtSumCancelRasp.Size = New System.Drawing.Size(114, 20)
        Me.TxtSumCancelRasp.TabIndex = 15
        Me.TxtSumCancelRasp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbCountHandRasp
        '
        Me.LbCountHandRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountHandRasp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountHandRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountHandRasp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LbCountHandRasp.Location = New System.Drawing.Point(3, 160)
        Me.LbCountHandRasp.Name = "LbCountHandRasp"
        Me.LbCountHandRasp.Size = New System.Drawing.Size(226, 14)
        Me.LbCountHandRasp.TabIndex = 64
        '
        'LblTxtSumCancelRasp
        '
        Me.LblTxtSumCancelRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTxtSumCancelRasp.BackColor = System.Drawing.Color.Silver
        Me.LblTxtSumCancelRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTxtSumCancelRasp.Location = New System.Drawing.Point(240, 157)
        Me.LblTxtSumCancelRasp.Name = "LblTxtSumCancelRasp"
        Me.LblTxtSumCancelRasp.Size = New System.Drawing.Size(204, 20)
        Me.LblTxtSumCancelRasp.TabIndex = 63
        Me.LblTxtSumCancelRasp.Text = "Сумма к отмене распределения"
        Me.LblTxtSumCancelRasp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageNull)
        Me.TabControl1.Controls.Add(Me.TabPageAuto)
        Me.TabControl1.Controls.Add(Me.TabPageHand)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(141, 18)
        Me.TabControl1.Location = New System.Drawing.Point(8, 176)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 411)
        Me.TabControl1.TabIndex = 5
        '
        'TabPageNull
        '
        Me.TabPageNull.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNull.Name = "TabPageNull"
        Me.TabPageNull.Size = New System.Drawing.Size(784, 385)
        Me.TabPageNull.TabIndex = 2
        Me.TabPageNull.Text = "TabPageNull"
        '
        'GBoxRaspred
        '
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_VALK)
        Me.GBoxRaspred.Controls.Add(Me.Label43)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Raspred_PD)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Raspred_Vozvrat)
        Me.GBoxRaspred.Controls.Add(Me.Label44)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Ostatok)
        Me.GBoxRaspred.Controls.Add(Me.Label45)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Raspred_All)
        Me.GBoxRaspred.Controls.Add(Me.Label46)
        Me.GBoxRaspred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxRaspred.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxRaspred.Location = New System.Drawing.Point(8, 64)
        Me.GBoxRaspred.Name = "GBoxRaspred"
        Me.GBoxRaspred.Size = New System.Drawing.Size(368, 112)
        Me.GBoxRaspred.TabIndex = 1
        Me.GBoxRaspred.TabStop = False
        Me.GBoxRaspred.Text = "Информация о распределении"
        '
        'TxtRasp_VALK
        '
        Me.TxtRasp_VALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_VALK.Location = New System.Drawing.Point(392, 136)
        Me.TxtRasp_VALK.MaxLength = 500
        Me.TxtRasp_VALK.Name = "TxtRasp_VALK"
        Me.TxtRasp_VALK.ReadOnly = True
        Me.TxtRasp_VALK.Size = New System.Drawing.Size(0, 20)
        Me.TxtRasp_VALK.TabIndex = 8
        Me.TxtRasp_VALK.TabStop = False
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(8, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(192, 20)
        Me.Label43.TabIndex = 121
        Me.Label43.Text = "   в том числе на ПД"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRasp_SUMK_Raspred_PD
        '
        Me.TxtRasp_SUMK_Raspred_PD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Raspred_PD.Location = New System.Drawing.Point(208, 64)
        Me.TxtRasp_SUMK_Raspred_PD.MaxLength = 100
        Me.TxtRasp_SUMK_Raspred_PD.Name = "TxtRasp_SUMK_Raspred_PD"
        Me.TxtRasp_SUMK_Raspred_PD.ReadOnly = True
        Me.TxtRasp_SUMK_Raspred_PD.Size = New System.Drawing.Size(152, 20)
        Me.TxtRasp_SUMK_Raspred_PD.TabIndex = 4
        Me.TxtRasp_SUMK_Raspred_PD.TabStop = False
        Me.TxtRasp_SUMK_Raspred_PD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRasp_SUMK_Raspred_Vozvrat
        '
        Me.TxtRasp_SUMK_Raspred_Vozvrat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Raspred_Vozvrat.Location = New System.Drawing.Point(208, 40)
        Me.TxtRasp_SUMK_Raspred_Vozvrat.MaxLength = 10
        Me.TxtRasp_SUMK_Raspred_Vozvrat.Name = "TxtRasp_SUMK_Raspred_Vozvrat"
        Me.TxtRasp_SUMK_Raspred_Vozvrat.ReadOnly = True
        Me.TxtRasp_SUMK_Raspred_Vozvrat.Size = New System.Drawing.Size(152, 20)
        Me.TxtRasp_SUMK_Raspred_Vozvrat.TabIndex = 3
        Me.TxtRasp_SUMK_Raspred_Vozvrat.TabStop = False
        Me.TxtRasp_SUMK_Raspred_Vozvrat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(8, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(192, 20)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "   в том числе на возвраты"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRasp_SUMK_Ostatok
        '
        Me.TxtRasp_SUMK_Ostatok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Ostatok.Location = New System.Drawing.Point(208, 88)
        Me.TxtRasp_SUMK_Ostatok.MaxLength = 500
        Me.TxtRasp_SUMK_Ostatok.Name = "TxtRasp_SUMK_Ostatok"
        Me.TxtRasp_SUMK_Ostatok.ReadOnly = True
        Me.TxtRasp_SUMK_Ostatok.Size = New System.Drawing.Size(152, 20)
        Me.TxtRasp_SUMK_Ostatok.TabIndex = 5
        Me.TxtRasp_SUMK_Ostatok.TabStop = False
        Me.TxtRasp_SUMK_Ostatok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 88)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(192, 20)
        Me.Label45.TabIndex = 117
        Me.Label45.Text = "Остаток"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRasp_SUMK_Raspred_All
        '
        Me.TxtRasp_SUMK_Raspred_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Raspred_All.Location = New System.Drawing.Point(208, 16)
        Me.TxtRasp_SUMK_Raspred_All.MaxLength = 100
        Me.TxtRasp_SUMK_Raspred_All.Name = "TxtRasp_SUMK_Raspred_All"
        Me.TxtRasp_SUMK_Raspred_All.ReadOnly = True
        Me.TxtRasp_SUMK_Raspred_All.Size = New System.Drawing.Size(152, 20)
        Me.TxtRasp_SUMK_Raspred_All.TabIndex = 2
        Me.TxtRasp_SUMK_Raspred_All.TabStop = False
        Me.TxtRasp_SUMK_Raspred_All.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(192, 20)
        Me.Label46.TabIndex = 115
        Me.Label46.Text = "Всего распределено"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVALK
        '
        Me.TxtVALK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVALK.Location = New System.Drawing.Point(200, 137)
        Me.TxtVALK.MaxLength = 500
        Me.TxtVALK.Name = "TxtVALK"
        Me.TxtVALK.ReadOnly = True
        Me.TxtVALK.Size = New System.Drawing.Size(32, 20)
        Me.TxtVALK.TabIndex = 12
        Me.TxtVALK.TabStop = False
        '
        'TxtNameVALK
        '
        Me.TxtNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameVALK.Location = New System.Drawing.Point(240, 137)
        Me.TxtNameVALK.MaxLength = 500
        Me.TxtNameVALK.Name = "TxtNameVALK"
        Me.TxtNameVALK.ReadOnly = True
        Me.TxtNameVALK.Size = New System.Drawing.Size(168, 20)
        Me.TxtNameVALK.TabIndex = 13
        Me.TxtNameVALK.TabStop = False
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(8, 137)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(184, 20)
        Me.Label42.TabIndex = 122
        Me.Label42.Text = "Валюта контракта"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSUMK
        '
        Me.TxtSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSUMK.Location = New System.Drawing.Point(200, 113)
        Me.TxtSUMK.MaxLength = 25
        Me.TxtSUMK.Name = "TxtSUMK"
        Me.TxtSUMK.ReadOnly = True
        Me.TxtSUMK.Size = New System.Drawing.Size(208, 20)
        Me.TxtSUMK.TabIndex = 11
        Me.TxtSUMK.TabStop = False
        Me.TxtSUMK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 113)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(184, 20)
        Me.Label47.TabIndex = 113
        Me.Label47.Text = "Сумма в валюте контракта"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxOplataInf
        '
        Me.GBoxOplataInf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxOplataInf.Controls.Add(Me.Label2)
        Me.GBoxOplataInf.Controls.Add(Me.TxtN_PS)
        Me.GBoxOplataInf.Controls.Add(Me.txtD_REFER)
        Me.GBoxOplataInf.Controls.Add(Me.Label21)
        Me.GBoxOplataInf.Controls.Add(Me.TxtVALP)
        Me.GBoxOplataInf.Controls.Add(Me.TxtNameVALP)
        Me.GBoxOplataInf.Controls.Add(Me.Label1)
        Me.GBoxOplataInf.Controls.Add(Me.TxtSUMP)
        Me.GBoxOplataInf.Controls.Add(Me.Label22)
        Me.GBoxOplataInf.Controls.Add(Me.Label47)
        Me.GBoxOplataInf.Controls.Add(Me.TxtSUMK)
        Me.GBoxOplataInf.Controls.Add(Me.Label42)
        Me.GBoxOplataInf.Controls.Add(Me.TxtVALK)
        Me.GBoxOplataInf.Controls.Add(Me.TxtNameVALK)
        Me.GBoxOplataInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxOplataInf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxOplataInf.Location = New System.Drawing.Point(384, 0)
        Me.GBoxOplataInf.Name = "GBoxOplataInf"
        Me.GBoxOplataInf.Size = New System.Drawing.Size(416, 176)
        Me.GBoxOplataInf.TabIndex = 6
        Me.GBoxOplataInf.TabStop = False
        Me.GBoxOplataInf.Text = "Общая информация о платеже"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 20)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtN_PS
        '
        Me.TxtN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtN_PS.Location = New System.Drawing.Point(200, 41)
        Me.TxtN_PS.MaxLength = 100
        Me.TxtN_PS.Name = "TxtN_PS"
        Me.TxtN_PS.ReadOnly = True
        Me.TxtN_PS.Size = New System.Drawing.Size(208, 20)
        Me.TxtN_PS.TabIndex = 126
        Me.TxtN_PS.TabStop = False
        '
        'txtD_REFER
        '
        Me.txtD_REFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_REFER.Location = New System.Drawing.Point(200, 17)
        Me.txtD_REFER.MaxLength = 25
        Me.txtD_REFER.Name = "txtD_REFER"
        Me.txtD_REFER.ReadOnly = True
        Me.txtD_REFER.Size = New System.Drawing.Size(208, 20)
        Me.txtD_REFER.TabIndex = 7
        Me.txtD_REFER.TabStop = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 20)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Дата платежа"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVALP
        '
        Me.TxtVALP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVALP.Location = New System.Drawing.Point(200, 89)
        Me.TxtVALP.MaxLength = 500
        Me.TxtVALP.Name = "TxtVALP"
        Me.TxtVALP.ReadOnly = True
        Me.TxtVALP.Size = New System.Drawing.Size(32, 20)
        Me.TxtVALP.TabIndex = 9
        Me.TxtVALP.TabStop = False
        '
        'TxtNameVALP
        '
        Me.TxtNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameVALP.Location = New System.Drawing.Point(240, 89)
        Me.TxtNameVALP.MaxLength = 500
        Me.TxtNameVALP.Name = "TxtNameVALP"
        Me.TxtNameVALP.ReadOnly = True
        Me.TxtNameVALP.Size = New System.Drawing.Size(168, 20)
        Me.TxtNameVALP.TabIndex = 10
        Me.TxtNameVALP.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 20)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Валюта платежа"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSUMP
        '
        Me.TxtSUMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSUMP.Location = New System.Drawing.Point(200, 65)
        Me.TxtSUMP.MaxLength = 500
        Me.TxtSUMP.Name = "TxtSUMP"
        Me.TxtSUMP.ReadOnly = True
        Me.TxtSUMP.Size = New System.Drawing.Size(208, 20)
        Me.TxtSUMP.TabIndex = 8
        Me.TxtSUMP.TabStop = False
        Me.TxtSUMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 65)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(184, 20)
        Me.Label22.TabIndex = 113
        Me.Label22.Text = "Сумма платежа"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxKontrInf
        '
        Me.GBoxKontrInf.Controls.Add(Me.tbD_KONTR)
        Me.GBoxKontrInf.Controls.Add(Me.Label60)
        Me.GBoxKontrInf.Controls.Add(Me.tbN_KONTR)
        Me.GBoxKontrInf.Controls.Add(Me.Label61)
        Me.GBoxKontrInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxKontrInf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxKontrInf.Location = New System.Drawing.Point(8, 0)
        Me.GBoxKontrInf.Name = "GBoxKontrInf"
        Me.GBoxKontrInf.Size = New System.Drawing.Size(368, 64)
        Me.GBoxKontrInf.TabIndex = 127
        Me.GBoxKontrInf.TabStop = False
        Me.GBoxKontrInf.Text = "Информация о контракте"
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(64, 40)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(296, 20)
        Me.tbD_KONTR.TabIndex = 131
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(8, 40)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 20)
        Me.Label60.TabIndex = 132
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(64, 16)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(296, 20)
        Me.tbN_KONTR.TabIndex = 129
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 20)
        Me.Label61.TabIndex = 130
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmRaspOplataSPR_CONFIRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(808, 616)
        Me.Controls.Add(Me.GBoxKontrInf)
        Me.Controls.Add(Me.GBoxOplataInf)
        Me.Controls.Add(Me.GBoxRaspred)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmRaspOplataSPR_CONFIRM"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Распределение Платежа на ПД"
        Me.TabPageAuto.ResumeLayout(False)
        Me.GBAutoNotRasp.ResumeLayout(False)
        CType(Me.gridAutoN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAutoRasp.ResumeLayout(False)
        CType(Me.gridAuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageHand.ResumeLayout(False)
        Me.GBHandNotRasp.ResumeLayout(False)
        Me.GBHandNotRasp.PerformLayout()
        CType(Me.gridHandN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBHandRasp.ResumeLayout(False)
        Me.GBHandRasp.PerformLayout()
        CType(Me.gridHand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.GBoxRaspred.ResumeLayout(False)
        Me.GBoxRaspred.PerformLayout()
        Me.GBoxOplataInf.ResumeLayout(False)
        Me.GBoxOplataInf.PerformLayout()
        Me.GBoxKontrInf.ResumeLayout(False)
        Me.GBoxKontrInf.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
