Partial Class FrmRaspOplataOplata
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ComponentResourceManager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRaspOplataOplata))
        Me.btnHandCancel = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPageAuto = New System.Windows.Forms.TabPage
        Me.GBAutoNotRasp = New System.Windows.Forms.GroupBox
        Me.gridAutoN = New BCCAS.Data.GridView
        Me.AN_OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_SUM_RASPR_ALL = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_SUM_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_D_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.AN_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.LbCountAutoNotRasp = New System.Windows.Forms.Label
        Me.btnAutoRasp = New System.Windows.Forms.Button
        Me.GBAutoRasp = New System.Windows.Forms.GroupBox
        Me.gridAuto = New BCCAS.Data.GridView
        Me.A_OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_SUM_RASPR_ALL = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_SUM_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_D_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.A_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.LbCountAutoRasp = New System.Windows.Forms.Label
        Me.btnAutoCancel = New System.Windows.Forms.Button
        Me.TabPageHand = New System.Windows.Forms.TabPage
        Me.GBHandNotRasp = New System.Windows.Forms.GroupBox
        Me.gridHandN = New BCCAS.Data.GridView
        Me.HN_OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_OPL_DOG_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_SUM_RASPR_ALL = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_SUM_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_D_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.HN_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.TxtSumRasp = New System.Windows.Forms.TextBox
        Me.LbCountHandNotRasp = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnHandRasp = New System.Windows.Forms.Button
        Me.GBHandRasp = New System.Windows.Forms.GroupBox
        Me.gridHand = New BCCAS.Data.GridView
        Me.H_OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_SUM_RASPR_ALL = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_SUM_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_D_RASPR_THIS_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_SUM_OST = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.H_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.TxtSumCancelRasp = New System.Windows.Forms.TextBox
        Me.LbCountHandRasp = New System.Windows.Forms.Label
        Me.LblTxtSumCancelRasp = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageNull = New System.Windows.Forms.TabPage
        Me.GBoxRaspred = New System.Windows.Forms.GroupBox
        Me.TxtRasp_VALK = New System.Windows.Forms.TextBox
        Me.TxtRasp_SUMK_Ostatok = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TxtRasp_SUMK_Raspred_All = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TxtVALK = New System.Windows.Forms.TextBox
        Me.TxtNameVALK = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtSUMK = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.GBoxVozvInf = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtN_PS = New System.Windows.Forms.TextBox
        Me.txtD_REFER = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtVALP = New System.Windows.Forms.TextBox
        Me.TxtNameVALP = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtSUMP = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GBoxKontrInf = New System.Windows.Forms.GroupBox
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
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
        Me.GBoxVozvInf.SuspendLayout()
        Me.GBoxKontrInf.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHandCancel
        '
        Me.btnHandCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHandCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnHandCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHandCancel.Location = New System.Drawing.Point(572, 155)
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
        Me.btnExit.Location = New System.Drawing.Point(706, 583)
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
        Me.TabPageAuto.Size = New System.Drawing.Size(784, 374)
        Me.TabPageAuto.TabIndex = 0
        Me.TabPageAuto.Text = "Автоматическое распределение"
        '
        'GBAutoNotRasp
        '
        Me.GBAutoNotRasp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBAutoNotRasp.Controls.Add(Me.gridAutoN)
        Me.GBAutoNotRasp.Controls.Add(Me.LbCountAutoNotRasp)
        Me.GBAutoNotRasp.Controls.Add(Me.btnAutoRasp)
        Me.GBAutoNotRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBAutoNotRasp.Location = New System.Drawing.Point(0, 184)
        Me.GBAutoNotRasp.Name = "GBAutoNotRasp"
        Me.GBAutoNotRasp.Size = New System.Drawing.Size(784, 184)
        Me.GBAutoNotRasp.TabIndex = 18
        Me.GBAutoNotRasp.TabStop = False
        Me.GBAutoNotRasp.Text = "Список нераспределённых платежей"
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
        Me.gridAutoN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AN_OPL_ID, Me.AN_N_PS, Me.AN_NPP, Me.AN_DIRECTION, Me.AN_KODOP, Me.AN_TYPE, Me.AN_D_REFER, Me.AN_VALK, Me.AN_SUMK, Me.AN_SUM_RASPR_ALL, Me.AN_SUM_RASPR_THIS_VOZV, Me.AN_D_RASPR_THIS_VOZV, Me.AN_SUM_OST, Me.AN_VALP, Me.AN_SUMP})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAutoN.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridAutoN.Legend = Nothing
        Me.gridAutoN.Location = New System.Drawing.Point(5, 15)
        Me.gridAutoN.Name = "gridAutoN"
        Me.gridAutoN.ReadOnly = True
        Me.gridAutoN.RowHeadersVisible = False
        Me.gridAutoN.RowHeadersWidth = 35
        Me.gridAutoN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridAutoN.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridAutoN.RowTemplate.Height = 19
        Me.gridAutoN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridAutoN.Size = New System.Drawing.Size(775, 135)
        Me.gridAutoN.TabIndex = 72
        '
        'AN_OPL_ID
        '
        Me.AN_OPL_ID.AllowUserToSee = False
        Me.AN_OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AN_OPL_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.AN_OPL_ID.HeaderText = "OPL_ID"
        Me.AN_OPL_ID.IsPrimaryKey = True
        Me.AN_OPL_ID.Name = "AN_OPL_ID"
        Me.AN_OPL_ID.ReadOnly = True
        Me.AN_OPL_ID.Visible = False
        Me.AN_OPL_ID.Width = 107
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
        'AN_NPP
        '
        Me.AN_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_NPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.AN_NPP.HeaderText = "№ п/п"
        Me.AN_NPP.Name = "AN_NPP"
        Me.AN_NPP.ReadOnly = True
        Me.AN_NPP.Width = 75
        '
        'AN_DIRECTION
        '
        Me.AN_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_DIRECTION.DefaultCellStyle = DataGridViewCellStyle8
        Me.AN_DIRECTION.HeaderText = "Признак платежа"
        Me.AN_DIRECTION.Name = "AN_DIRECTION"
        Me.AN_DIRECTION.ReadOnly = True
        Me.AN_DIRECTION.Width = 90
        '
        'AN_KODOP
        '
        Me.AN_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_KODOP.DefaultCellStyle = DataGridViewCellStyle9
        Me.AN_KODOP.HeaderText = "Код вида валютной операции"
        Me.AN_KODOP.Name = "AN_KODOP"
        Me.AN_KODOP.ReadOnly = True
        Me.AN_KODOP.Width = 90
        '
        'AN_TYPE
        '
        Me.AN_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_TYPE.DefaultCellStyle = DataGridViewCellStyle10
        Me.AN_TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.AN_TYPE.Name = "AN_TYPE"
        Me.AN_TYPE.ReadOnly = True
        Me.AN_TYPE.Visible = False
        Me.AN_TYPE.Width = 90
        '
        'AN_D_REFER
        '
        Me.AN_D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.AN_D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.AN_D_REFER.DefaultCellStyle = DataGridViewCellStyle11
        Me.AN_D_REFER.HeaderText = "Дата операции"
        Me.AN_D_REFER.Name = "AN_D_REFER"
        Me.AN_D_REFER.ReadOnly = True
        Me.AN_D_REFER.Width = 90
        '
        'AN_VALK
        '
        Me.AN_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALK.DefaultCellStyle = DataGridViewCellStyle12
        Me.AN_VALK.HeaderText = "Код валюты контракта"
        Me.AN_VALK.Name = "AN_VALK"
        Me.AN_VALK.ReadOnly = True
        Me.AN_VALK.Width = 90
        '
        'AN_SUMK
        '
        Me.AN_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.AN_SUMK.DefaultCellStyle = DataGridViewCellStyle13
        Me.AN_SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.AN_SUMK.Name = "AN_SUMK"
        Me.AN_SUMK.ReadOnly = True
        Me.AN_SUMK.Width = 120
        '
        'AN_SUM_RASPR_ALL
        '
        Me.AN_SUM_RASPR_ALL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_RASPR_ALL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_RASPR_ALL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_RASPR_ALL.DataPropertyName = "SUM_RASPR_ALL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.AN_SUM_RASPR_ALL.DefaultCellStyle = DataGridViewCellStyle14
        Me.AN_SUM_RASPR_ALL.HeaderText = "Распределённая сумма в валюте контракта"
        Me.AN_SUM_RASPR_ALL.Name = "AN_SUM_RASPR_ALL"
        Me.AN_SUM_RASPR_ALL.ReadOnly = True
        Me.AN_SUM_RASPR_ALL.Width = 120
        '
        'AN_SUM_RASPR_THIS_VOZV
        '
        Me.AN_SUM_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_RASPR_THIS_VOZV.DataPropertyName = "SUM_RASPR_THIS_VOZV"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.AN_SUM_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle15
        Me.AN_SUM_RASPR_THIS_VOZV.HeaderText = "Распределённая сумма на данный возврат в валюте контракта"
        Me.AN_SUM_RASPR_THIS_VOZV.Name = "AN_SUM_RASPR_THIS_VOZV"
        Me.AN_SUM_RASPR_THIS_VOZV.ReadOnly = True
        Me.AN_SUM_RASPR_THIS_VOZV.Width = 120
        '
        'AN_D_RASPR_THIS_VOZV
        '
        Me.AN_D_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_D_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_D_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.AN_D_RASPR_THIS_VOZV.DataPropertyName = "D_RASPR_THIS_VOZV"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.AN_D_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle16
        Me.AN_D_RASPR_THIS_VOZV.HeaderText = "Дата распределения на данный возврат"
        Me.AN_D_RASPR_THIS_VOZV.Name = "AN_D_RASPR_THIS_VOZV"
        Me.AN_D_RASPR_THIS_VOZV.ReadOnly = True
        '
        'AN_SUM_OST
        '
        Me.AN_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.AN_SUM_OST.DefaultCellStyle = DataGridViewCellStyle17
        Me.AN_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.AN_SUM_OST.Name = "AN_SUM_OST"
        Me.AN_SUM_OST.ReadOnly = True
        '
        'AN_VALP
        '
        Me.AN_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AN_VALP.DefaultCellStyle = DataGridViewCellStyle18
        Me.AN_VALP.HeaderText = "Код валюты платежа"
        Me.AN_VALP.Name = "AN_VALP"
        Me.AN_VALP.ReadOnly = True
        Me.AN_VALP.Width = 90
        '
        'AN_SUMP
        '
        Me.AN_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AN_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AN_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.AN_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.AN_SUMP.DefaultCellStyle = DataGridViewCellStyle19
        Me.AN_SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.AN_SUMP.Name = "AN_SUMP"
        Me.AN_SUMP.ReadOnly = True
        '
        'LbCountAutoNotRasp
        '
        Me.LbCountAutoNotRasp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountAutoNotRasp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountAutoNotRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountAutoNotRasp.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LbCountAutoNotRasp.Location = New System.Drawing.Point(3, 161)
        Me.LbCountAutoNotRasp.Name = "LbCountAutoNotRasp"
        Me.LbCountAutoNotRasp.Size = New System.Drawing.Size(575, 14)
        Me.LbCountAutoNotRasp.TabIndex = 70
        '
        'btnAutoRasp
        '
        Me.btnAutoRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAutoRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAutoRasp.Location = New System.Drawing.Point(584, 156)
        Me.btnAutoRasp.Name = "btnAutoRasp"
        Me.btnAutoRasp.Size = New System.Drawing.Size(192, 23)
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
        Me.GBAutoRasp.Text = "Список платежей, распределённых на данный возврат"
        '
        'gridAuto
        '
        Me.gridAuto.AllowUserToAddRows = False
        Me.gridAuto.AllowUserToChooseRows = True
        Me.gridAuto.AllowUserToDeleteRows = False
        Me.gridAuto.AllowUserToOrderColumns = True
        Me.gridAuto.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightGray
        Me.gridAuto.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gridAuto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridAuto.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAuto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gridAuto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAuto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.A_OPL_ID, Me.A_N_PS, Me.A_NPP, Me.A_DIRECTION, Me.A_KODOP, Me.A_TYPE, Me.A_D_REFER, Me.A_VALK, Me.A_SUMK, Me.A_SUM_RASPR_ALL, Me.A_SUM_RASPR_THIS_VOZV, Me.A_D_RASPR_THIS_VOZV, Me.A_SUM_OST, Me.A_VALP, Me.A_SUMP})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAuto.DefaultCellStyle = DataGridViewCellStyle22
        Me.gridAuto.Legend = Nothing
        Me.gridAuto.Location = New System.Drawing.Point(5, 17)
        Me.gridAuto.Name = "gridAuto"
        Me.gridAuto.ReadOnly = True
        Me.gridAuto.RowHeadersVisible = False
        Me.gridAuto.RowHeadersWidth = 35
        Me.gridAuto.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridAuto.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.gridAuto.RowTemplate.Height = 19
        Me.gridAuto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridAuto.Size = New System.Drawing.Size(775, 132)
        Me.gridAuto.TabIndex = 69
        '
        'A_OPL_ID
        '
        Me.A_OPL_ID.AllowUserToSee = False
        Me.A_OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.A_OPL_ID.DefaultCellStyle = DataGridViewCellStyle24
        Me.A_OPL_ID.HeaderText = "OPL_ID"
        Me.A_OPL_ID.IsPrimaryKey = True
        Me.A_OPL_ID.Name = "A_OPL_ID"
        Me.A_OPL_ID.ReadOnly = True
        Me.A_OPL_ID.Visible = False
        Me.A_OPL_ID.Width = 107
        '
        'A_N_PS
        '
        Me.A_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_N_PS.DefaultCellStyle = DataGridViewCellStyle25
        Me.A_N_PS.HeaderText = "Номер УК"
        Me.A_N_PS.Name = "A_N_PS"
        Me.A_N_PS.ReadOnly = True
        Me.A_N_PS.Width = 150
        '
        'A_NPP
        '
        Me.A_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_NPP.DefaultCellStyle = DataGridViewCellStyle26
        Me.A_NPP.HeaderText = "№ п/п"
        Me.A_NPP.Name = "A_NPP"
        Me.A_NPP.ReadOnly = True
        Me.A_NPP.Width = 75
        '
        'A_DIRECTION
        '
        Me.A_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_DIRECTION.DefaultCellStyle = DataGridViewCellStyle27
        Me.A_DIRECTION.HeaderText = "Признак платежа"
        Me.A_DIRECTION.Name = "A_DIRECTION"
        Me.A_DIRECTION.ReadOnly = True
        Me.A_DIRECTION.Width = 90
        '
        'A_KODOP
        '
        Me.A_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_KODOP.DefaultCellStyle = DataGridViewCellStyle28
        Me.A_KODOP.HeaderText = "Код вида валютной операции"
        Me.A_KODOP.Name = "A_KODOP"
        Me.A_KODOP.ReadOnly = True
        Me.A_KODOP.Width = 90
        '
        'A_TYPE
        '
        Me.A_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_TYPE.DefaultCellStyle = DataGridViewCellStyle29
        Me.A_TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.A_TYPE.Name = "A_TYPE"
        Me.A_TYPE.ReadOnly = True
        Me.A_TYPE.Visible = False
        Me.A_TYPE.Width = 90
        '
        'A_D_REFER
        '
        Me.A_D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.A_D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.A_D_REFER.DefaultCellStyle = DataGridViewCellStyle30
        Me.A_D_REFER.HeaderText = "Дата операции"
        Me.A_D_REFER.Name = "A_D_REFER"
        Me.A_D_REFER.ReadOnly = True
        Me.A_D_REFER.Width = 90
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
        Me.A_VALK.Width = 90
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
        Me.A_SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.A_SUMK.Name = "A_SUMK"
        Me.A_SUMK.ReadOnly = True
        Me.A_SUMK.Width = 120
        '
        'A_SUM_RASPR_ALL
        '
        Me.A_SUM_RASPR_ALL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUM_RASPR_ALL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUM_RASPR_ALL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUM_RASPR_ALL.DataPropertyName = "SUM_RASPR_ALL"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        Me.A_SUM_RASPR_ALL.DefaultCellStyle = DataGridViewCellStyle33
        Me.A_SUM_RASPR_ALL.HeaderText = "Распределённая сумма в валюте контракта"
        Me.A_SUM_RASPR_ALL.Name = "A_SUM_RASPR_ALL"
        Me.A_SUM_RASPR_ALL.ReadOnly = True
        Me.A_SUM_RASPR_ALL.Width = 120
        '
        'A_SUM_RASPR_THIS_VOZV
        '
        Me.A_SUM_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUM_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUM_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUM_RASPR_THIS_VOZV.DataPropertyName = "SUM_RASPR_THIS_VOZV"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.A_SUM_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle34
        Me.A_SUM_RASPR_THIS_VOZV.HeaderText = "Распределённая сумма на данный возврат в валюте контракта"
        Me.A_SUM_RASPR_THIS_VOZV.Name = "A_SUM_RASPR_THIS_VOZV"
        Me.A_SUM_RASPR_THIS_VOZV.ReadOnly = True
        Me.A_SUM_RASPR_THIS_VOZV.Width = 120
        '
        'A_D_RASPR_THIS_VOZV
        '
        Me.A_D_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_D_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_D_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.A_D_RASPR_THIS_VOZV.DataPropertyName = "D_RASPR_THIS_VOZV"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.A_D_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle35
        Me.A_D_RASPR_THIS_VOZV.HeaderText = "Дата распределения на данный возврат"
        Me.A_D_RASPR_THIS_VOZV.Name = "A_D_RASPR_THIS_VOZV"
        Me.A_D_RASPR_THIS_VOZV.ReadOnly = True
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
        '
        'A_VALP
        '
        Me.A_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.A_VALP.DefaultCellStyle = DataGridViewCellStyle37
        Me.A_VALP.HeaderText = "Код валюты платежа"
        Me.A_VALP.Name = "A_VALP"
        Me.A_VALP.ReadOnly = True
        Me.A_VALP.Width = 90
        '
        'A_SUMP
        '
        Me.A_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.A_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.A_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.A_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N2"
        Me.A_SUMP.DefaultCellStyle = DataGridViewCellStyle38
        Me.A_SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.A_SUMP.Name = "A_SUMP"
        Me.A_SUMP.ReadOnly = True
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
        Me.btnAutoCancel.Location = New System.Drawing.Point(584, 156)
        Me.btnAutoCancel.Name = "btnAutoCancel"
        Me.btnAutoCancel.Size = New System.Drawing.Size(192, 23)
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
        Me.TabPageHand.Size = New System.Drawing.Size(784, 374)
        Me.TabPageHand.TabIndex = 1
        Me.TabPageHand.Text = "Распределение с указанием суммы"
        '
        'GBHandNotRasp
        '
        Me.GBHandNotRasp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBHandNotRasp.Controls.Add(Me.gridHandN)
        Me.GBHandNotRasp.Controls.Add(Me.TxtSumRasp)
        Me.GBHandNotRasp.Controls.Add(Me.LbCountHandNotRasp)
        Me.GBHandNotRasp.Controls.Add(Me.Label6)
        Me.GBHandNotRasp.Controls.Add(Me.btnHandRasp)
        Me.GBHandNotRasp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBHandNotRasp.Location = New System.Drawing.Point(0, 184)
        Me.GBHandNotRasp.Name = "GBHandNotRasp"
        Me.GBHandNotRasp.Size = New System.Drawing.Size(784, 187)
        Me.GBHandNotRasp.TabIndex = 17
        Me.GBHandNotRasp.TabStop = False
        Me.GBHandNotRasp.Text = "Список нераспределённых платежей"
        '
        'gridHandN
        '
        Me.gridHandN.AllowUserToAddRows = False
        Me.gridHandN.AllowUserToDeleteRows = False
        Me.gridHandN.AllowUserToOrderColumns = True
        Me.gridHandN.AllowUserToResizeRows = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.LightGray
        Me.gridHandN.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle39
        Me.gridHandN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridHandN.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridHandN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.gridHandN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridHandN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HN_OPL_ID, Me.HN_OPL_DOG_ID, Me.HN_N_PS, Me.HN_NPP, Me.HN_DIRECTION, Me.HN_KODOP, Me.HN_TYPE, Me.HN_D_REFER, Me.HN_VALK, Me.HN_SUMK, Me.HN_SUM_RASPR_ALL, Me.HN_SUM_RASPR_THIS_VOZV, Me.HN_D_RASPR_THIS_VOZV, Me.HN_SUM_OST, Me.HN_VALP, Me.HN_SUMP})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridHandN.DefaultCellStyle = DataGridViewCellStyle41
        Me.gridHandN.Legend = Nothing
        Me.gridHandN.Location = New System.Drawing.Point(5, 13)
        Me.gridHandN.Name = "gridHandN"
        Me.gridHandN.ReadOnly = True
        Me.gridHandN.RowHeadersVisible = False
        Me.gridHandN.RowHeadersWidth = 35
        Me.gridHandN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridHandN.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.gridHandN.RowTemplate.Height = 19
        Me.gridHandN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridHandN.Size = New System.Drawing.Size(775, 140)
        Me.gridHandN.TabIndex = 129
        '
        'HN_OPL_ID
        '
        Me.HN_OPL_ID.AllowUserToSee = False
        Me.HN_OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.HN_OPL_ID.DefaultCellStyle = DataGridViewCellStyle43
        Me.HN_OPL_ID.HeaderText = "OPL_ID"
        Me.HN_OPL_ID.IsPrimaryKey = True
        Me.HN_OPL_ID.Name = "HN_OPL_ID"
        Me.HN_OPL_ID.ReadOnly = True
        Me.HN_OPL_ID.Visible = False
        Me.HN_OPL_ID.Width = 107
        '
        'HN_OPL_DOG_ID
        '
        Me.HN_OPL_DOG_ID.AllowUserToSee = False
        Me.HN_OPL_DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_OPL_DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_OPL_DOG_ID.DataPropertyName = "OPL_DOG_ID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_OPL_DOG_ID.DefaultCellStyle = DataGridViewCellStyle44
        Me.HN_OPL_DOG_ID.HeaderText = "OPL_DOG_ID"
        Me.HN_OPL_DOG_ID.Name = "HN_OPL_DOG_ID"
        Me.HN_OPL_DOG_ID.ReadOnly = True
        Me.HN_OPL_DOG_ID.Visible = False
        '
        'HN_N_PS
        '
        Me.HN_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_N_PS.DefaultCellStyle = DataGridViewCellStyle45
        Me.HN_N_PS.HeaderText = "Номер УК"
        Me.HN_N_PS.Name = "HN_N_PS"
        Me.HN_N_PS.ReadOnly = True
        Me.HN_N_PS.Width = 150
        '
        'HN_NPP
        '
        Me.HN_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_NPP.DefaultCellStyle = DataGridViewCellStyle46
        Me.HN_NPP.HeaderText = "№ п/п"
        Me.HN_NPP.Name = "HN_NPP"
        Me.HN_NPP.ReadOnly = True
        Me.HN_NPP.Width = 75
        '
        'HN_DIRECTION
        '
        Me.HN_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_DIRECTION.DefaultCellStyle = DataGridViewCellStyle47
        Me.HN_DIRECTION.HeaderText = "Признак платежа"
        Me.HN_DIRECTION.Name = "HN_DIRECTION"
        Me.HN_DIRECTION.ReadOnly = True
        Me.HN_DIRECTION.Width = 90
        '
        'HN_KODOP
        '
        Me.HN_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_KODOP.DefaultCellStyle = DataGridViewCellStyle48
        Me.HN_KODOP.HeaderText = "Код вида валютной операции"
        Me.HN_KODOP.Name = "HN_KODOP"
        Me.HN_KODOP.ReadOnly = True
        Me.HN_KODOP.Width = 90
        '
        'HN_TYPE
        '
        Me.HN_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_TYPE.DefaultCellStyle = DataGridViewCellStyle49
        Me.HN_TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.HN_TYPE.Name = "HN_TYPE"
        Me.HN_TYPE.ReadOnly = True
        Me.HN_TYPE.Visible = False
        Me.HN_TYPE.Width = 90
        '
        'HN_D_REFER
        '
        Me.HN_D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.HN_D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Format = "dd.MM.yyyy"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.HN_D_REFER.DefaultCellStyle = DataGridViewCellStyle50
        Me.HN_D_REFER.HeaderText = "Дата операции"
        Me.HN_D_REFER.Name = "HN_D_REFER"
        Me.HN_D_REFER.ReadOnly = True
        Me.HN_D_REFER.Width = 90
        '
        'HN_VALK
        '
        Me.HN_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALK.DefaultCellStyle = DataGridViewCellStyle51
        Me.HN_VALK.HeaderText = "Код валюты контракта"
        Me.HN_VALK.Name = "HN_VALK"
        Me.HN_VALK.ReadOnly = True
        Me.HN_VALK.Width = 90
        '
        'HN_SUMK
        '
        Me.HN_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "N2"
        Me.HN_SUMK.DefaultCellStyle = DataGridViewCellStyle52
        Me.HN_SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.HN_SUMK.Name = "HN_SUMK"
        Me.HN_SUMK.ReadOnly = True
        Me.HN_SUMK.Width = 120
        '
        'HN_SUM_RASPR_ALL
        '
        Me.HN_SUM_RASPR_ALL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_RASPR_ALL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_RASPR_ALL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_RASPR_ALL.DataPropertyName = "SUM_RASPR_ALL"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        Me.HN_SUM_RASPR_ALL.DefaultCellStyle = DataGridViewCellStyle53
        Me.HN_SUM_RASPR_ALL.HeaderText = "Распределённая сумма в валюте контракта"
        Me.HN_SUM_RASPR_ALL.Name = "HN_SUM_RASPR_ALL"
        Me.HN_SUM_RASPR_ALL.ReadOnly = True
        Me.HN_SUM_RASPR_ALL.Width = 120
        '
        'HN_SUM_RASPR_THIS_VOZV
        '
        Me.HN_SUM_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_RASPR_THIS_VOZV.DataPropertyName = "SUM_RASPR_THIS_VOZV"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N2"
        Me.HN_SUM_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle54
        Me.HN_SUM_RASPR_THIS_VOZV.HeaderText = "Распределённая сумма на данный возврат в валюте контракта"
        Me.HN_SUM_RASPR_THIS_VOZV.Name = "HN_SUM_RASPR_THIS_VOZV"
        Me.HN_SUM_RASPR_THIS_VOZV.ReadOnly = True
        Me.HN_SUM_RASPR_THIS_VOZV.Width = 120
        '
        'HN_D_RASPR_THIS_VOZV
        '
        Me.HN_D_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_D_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_D_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.HN_D_RASPR_THIS_VOZV.DataPropertyName = "D_RASPR_THIS_VOZV"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.Format = "dd.MM.yyyy"
        Me.HN_D_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle55
        Me.HN_D_RASPR_THIS_VOZV.HeaderText = "Дата распределения на данный возврат"
        Me.HN_D_RASPR_THIS_VOZV.Name = "HN_D_RASPR_THIS_VOZV"
        Me.HN_D_RASPR_THIS_VOZV.ReadOnly = True
        '
        'HN_SUM_OST
        '
        Me.HN_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.Format = "N2"
        Me.HN_SUM_OST.DefaultCellStyle = DataGridViewCellStyle56
        Me.HN_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.HN_SUM_OST.Name = "HN_SUM_OST"
        Me.HN_SUM_OST.ReadOnly = True
        '
        'HN_VALP
        '
        Me.HN_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HN_VALP.DefaultCellStyle = DataGridViewCellStyle57
        Me.HN_VALP.HeaderText = "Код валюты платежа"
        Me.HN_VALP.Name = "HN_VALP"
        Me.HN_VALP.ReadOnly = True
        Me.HN_VALP.Width = 90
        '
        'HN_SUMP
        '
        Me.HN_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HN_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HN_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.HN_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.Format = "N2"
        Me.HN_SUMP.DefaultCellStyle = DataGridViewCellStyle58
        Me.HN_SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.HN_SUMP.Name = "HN_SUMP"
        Me.HN_SUMP.ReadOnly = True
        '
        'TxtSumRasp
        '
        Me.TxtSumRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSumRasp.Location = New System.Drawing.Point(448, 159)
        Me.TxtSumRasp.MaxLength = 500
        Me.TxtSumRasp.Name = "TxtSumRasp"
        Me.TxtSumRasp.Size = New System.Drawing.Size(116, 20)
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
        Me.LbCountHandNotRasp.Location = New System.Drawing.Point(6, 164)
        Me.LbCountHandNotRasp.Name = "LbCountHandNotRasp"
        Me.LbCountHandNotRasp.Size = New System.Drawing.Size(228, 14)
        Me.LbCountHandNotRasp.TabIndex = 127
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(240, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 20)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Сумма к распределению"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHandRasp
        '
        Me.btnHandRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHandRasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnHandRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHandRasp.Location = New System.Drawing.Point(572, 158)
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
        Me.GBHandRasp.Text = "Список платежей, распределённых на данный возврат"
        '
        'gridHand
        '
        Me.gridHand.AllowUserToAddRows = False
        Me.gridHand.AllowUserToDeleteRows = False
        Me.gridHand.AllowUserToOrderColumns = True
        Me.gridHand.AllowUserToResizeRows = False
        DataGridViewCellStyle59.BackColor = System.Drawing.Color.LightGray
        Me.gridHand.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle59
        Me.gridHand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridHand.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridHand.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.gridHand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridHand.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.H_OPL_ID, Me.H_N_PS, Me.H_NPP, Me.H_DIRECTION, Me.H_KODOP, Me.H_TYPE, Me.H_D_REFER, Me.H_VALK, Me.H_SUMK, Me.H_SUM_RASPR_ALL, Me.H_SUM_RASPR_THIS_VOZV, Me.H_D_RASPR_THIS_VOZV, Me.H_SUM_OST, Me.H_VALP, Me.H_SUMP})
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridHand.DefaultCellStyle = DataGridViewCellStyle61
        Me.gridHand.Legend = Nothing
        Me.gridHand.Location = New System.Drawing.Point(5, 17)
        Me.gridHand.Name = "gridHand"
        Me.gridHand.ReadOnly = True
        Me.gridHand.RowHeadersVisible = False
        Me.gridHand.RowHeadersWidth = 35
        Me.gridHand.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridHand.RowsDefaultCellStyle = DataGridViewCellStyle62
        Me.gridHand.RowTemplate.Height = 19
        Me.gridHand.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridHand.Size = New System.Drawing.Size(775, 131)
        Me.gridHand.TabIndex = 73
        '
        'H_OPL_ID
        '
        Me.H_OPL_ID.AllowUserToSee = False
        Me.H_OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.H_OPL_ID.DefaultCellStyle = DataGridViewCellStyle63
        Me.H_OPL_ID.HeaderText = "OPL_ID"
        Me.H_OPL_ID.IsPrimaryKey = True
        Me.H_OPL_ID.Name = "H_OPL_ID"
        Me.H_OPL_ID.ReadOnly = True
        Me.H_OPL_ID.Visible = False
        Me.H_OPL_ID.Width = 107
        '
        'H_N_PS
        '
        Me.H_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_N_PS.DefaultCellStyle = DataGridViewCellStyle64
        Me.H_N_PS.HeaderText = "Номер УК"
        Me.H_N_PS.Name = "H_N_PS"
        Me.H_N_PS.ReadOnly = True
        Me.H_N_PS.Width = 150
        '
        'H_NPP
        '
        Me.H_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_NPP.DefaultCellStyle = DataGridViewCellStyle65
        Me.H_NPP.HeaderText = "№ п/п"
        Me.H_NPP.Name = "H_NPP"
        Me.H_NPP.ReadOnly = True
        Me.H_NPP.Width = 75
        '
        'H_DIRECTION
        '
        Me.H_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_DIRECTION.DefaultCellStyle = DataGridViewCellStyle66
        Me.H_DIRECTION.HeaderText = "Признак платежа"
        Me.H_DIRECTION.Name = "H_DIRECTION"
        Me.H_DIRECTION.ReadOnly = True
        Me.H_DIRECTION.Width = 90
        '
        'H_KODOP
        '
        Me.H_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_KODOP.DefaultCellStyle = DataGridViewCellStyle67
        Me.H_KODOP.HeaderText = "Код вида валютной операции"
        Me.H_KODOP.Name = "H_KODOP"
        Me.H_KODOP.ReadOnly = True
        Me.H_KODOP.Width = 90
        '
        'H_TYPE
        '
        Me.H_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_TYPE.DefaultCellStyle = DataGridViewCellStyle68
        Me.H_TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.H_TYPE.Name = "H_TYPE"
        Me.H_TYPE.ReadOnly = True
        Me.H_TYPE.Visible = False
        Me.H_TYPE.Width = 90
        '
        'H_D_REFER
        '
        Me.H_D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.H_D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle69.Format = "dd.MM.yyyy"
        DataGridViewCellStyle69.NullValue = Nothing
        Me.H_D_REFER.DefaultCellStyle = DataGridViewCellStyle69
        Me.H_D_REFER.HeaderText = "Дата операции"
        Me.H_D_REFER.Name = "H_D_REFER"
        Me.H_D_REFER.ReadOnly = True
        Me.H_D_REFER.Width = 90
        '
        'H_VALK
        '
        Me.H_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALK.DefaultCellStyle = DataGridViewCellStyle70
        Me.H_VALK.HeaderText = "Код валюты контракта"
        Me.H_VALK.Name = "H_VALK"
        Me.H_VALK.ReadOnly = True
        Me.H_VALK.Width = 90
        '
        'H_SUMK
        '
        Me.H_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle71.Format = "N2"
        Me.H_SUMK.DefaultCellStyle = DataGridViewCellStyle71
        Me.H_SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.H_SUMK.Name = "H_SUMK"
        Me.H_SUMK.ReadOnly = True
        Me.H_SUMK.Width = 120
        '
        'H_SUM_RASPR_ALL
        '
        Me.H_SUM_RASPR_ALL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_RASPR_ALL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_RASPR_ALL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_RASPR_ALL.DataPropertyName = "SUM_RASPR_ALL"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle72.Format = "N2"
        Me.H_SUM_RASPR_ALL.DefaultCellStyle = DataGridViewCellStyle72
        Me.H_SUM_RASPR_ALL.HeaderText = "Распределённая сумма в валюте контракта"
        Me.H_SUM_RASPR_ALL.Name = "H_SUM_RASPR_ALL"
        Me.H_SUM_RASPR_ALL.ReadOnly = True
        Me.H_SUM_RASPR_ALL.Width = 120
        '
        'H_SUM_RASPR_THIS_VOZV
        '
        Me.H_SUM_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_RASPR_THIS_VOZV.DataPropertyName = "SUM_RASPR_THIS_VOZV"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.Format = "N2"
        Me.H_SUM_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle73
        Me.H_SUM_RASPR_THIS_VOZV.HeaderText = "Распределённая сумма на данный возврат в валюте контракта"
        Me.H_SUM_RASPR_THIS_VOZV.Name = "H_SUM_RASPR_THIS_VOZV"
        Me.H_SUM_RASPR_THIS_VOZV.ReadOnly = True
        Me.H_SUM_RASPR_THIS_VOZV.Width = 120
        '
        'H_D_RASPR_THIS_VOZV
        '
        Me.H_D_RASPR_THIS_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_D_RASPR_THIS_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_D_RASPR_THIS_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.H_D_RASPR_THIS_VOZV.DataPropertyName = "D_RASPR_THIS_VOZV"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.Format = "dd.MM.yyyy"
        Me.H_D_RASPR_THIS_VOZV.DefaultCellStyle = DataGridViewCellStyle74
        Me.H_D_RASPR_THIS_VOZV.HeaderText = "Дата распределения на данный возврат"
        Me.H_D_RASPR_THIS_VOZV.Name = "H_D_RASPR_THIS_VOZV"
        Me.H_D_RASPR_THIS_VOZV.ReadOnly = True
        '
        'H_SUM_OST
        '
        Me.H_SUM_OST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUM_OST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUM_OST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUM_OST.DataPropertyName = "SUM_OST"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle75.Format = "N2"
        Me.H_SUM_OST.DefaultCellStyle = DataGridViewCellStyle75
        Me.H_SUM_OST.HeaderText = "Остаток в валюте контракта"
        Me.H_SUM_OST.Name = "H_SUM_OST"
        Me.H_SUM_OST.ReadOnly = True
        '
        'H_VALP
        '
        Me.H_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.H_VALP.DefaultCellStyle = DataGridViewCellStyle76
        Me.H_VALP.HeaderText = "Код валюты платежа"
        Me.H_VALP.Name = "H_VALP"
        Me.H_VALP.ReadOnly = True
        Me.H_VALP.Width = 90
        '
        'H_SUMP
        '
        Me.H_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.H_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.H_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.H_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle77.Format = "N2"
        Me.H_SUMP.DefaultCellStyle = DataGridViewCellStyle77
        Me.H_SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.H_SUMP.Name = "H_SUMP"
        Me.H_SUMP.ReadOnly = True
        '
        'TxtSumCancelRasp
        '
        Me.TxtSumCancelRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSumCancelRasp.Location = New System.Drawing.Point(448, 156)
        Me.TxtSumCancelRasp.MaxLength = 500
        Me.TxtSumCancelRasp.Name = "TxtSumCancelRasp"
        Me.TxtSumCancelRasp.Size = New System.Drawing.Size(116, 20)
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
        Me.LbCountHandRasp.Location = New System.Drawing.Point(6, 159)
        Me.LbCountHandRasp.Name = "LbCountHandRasp"
        Me.LbCountHandRasp.Size = New System.Drawing.Size(228, 14)
        Me.LbCountHandRasp.TabIndex = 64
        '
        'LblTxtSumCancelRasp
        '
        Me.LblTxtSumCancelRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTxtSumCancelRasp.BackColor = System.Drawing.Color.Silver
        Me.LblTxtSumCancelRasp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTxtSumCancelRasp.Location = New System.Drawing.Point(240, 156)
        Me.LblTxtSumCancelRasp.Name = "LblTxtSumCancelRasp"
        Me.LblTxtSumCancelRasp.Size = New System.Drawing.Size(202, 20)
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
        Me.TabControl1.Location = New System.Drawing.Point(8, 180)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 400)
        Me.TabControl1.TabIndex = 5
        '
        'TabPageNull
        '
        Me.TabPageNull.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNull.Name = "TabPageNull"
        Me.TabPageNull.Size = New System.Drawing.Size(784, 374)
        Me.TabPageNull.TabIndex = 2
        Me.TabPageNull.Text = "TabPageNull"
        '
        'GBoxRaspred
        '
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_VALK)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Ostatok)
        Me.GBoxRaspred.Controls.Add(Me.Label45)
        Me.GBoxRaspred.Controls.Add(Me.TxtRasp_SUMK_Raspred_All)
        Me.GBoxRaspred.Controls.Add(Me.Label46)
        Me.GBoxRaspred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxRaspred.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxRaspred.Location = New System.Drawing.Point(8, 100)
        Me.GBoxRaspred.Name = "GBoxRaspred"
        Me.GBoxRaspred.Size = New System.Drawing.Size(372, 72)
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
        Me.TxtRasp_VALK.Size = New System.Drawing.Size(4, 20)
        Me.TxtRasp_VALK.TabIndex = 8
        Me.TxtRasp_VALK.TabStop = False
        '
        'TxtRasp_SUMK_Ostatok
        '
        Me.TxtRasp_SUMK_Ostatok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Ostatok.Location = New System.Drawing.Point(208, 44)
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
        Me.Label45.Location = New System.Drawing.Point(8, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(192, 20)
        Me.Label45.TabIndex = 117
        Me.Label45.Text = "Остаток"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRasp_SUMK_Raspred_All
        '
        Me.TxtRasp_SUMK_Raspred_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtRasp_SUMK_Raspred_All.Location = New System.Drawing.Point(208, 20)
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
        Me.Label46.Location = New System.Drawing.Point(8, 20)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(192, 20)
        Me.Label46.TabIndex = 115
        Me.Label46.Text = "Всего распределено"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVALK
        '
        Me.TxtVALK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVALK.Location = New System.Drawing.Point(200, 140)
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
        Me.TxtNameVALK.Location = New System.Drawing.Point(240, 140)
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
        Me.Label42.Location = New System.Drawing.Point(8, 140)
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
        Me.TxtSUMK.Location = New System.Drawing.Point(200, 116)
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
        Me.Label47.Location = New System.Drawing.Point(8, 116)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(184, 20)
        Me.Label47.TabIndex = 113
        Me.Label47.Text = "Сумма в валюте контракта"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxVozvInf
        '
        Me.GBoxVozvInf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxVozvInf.Controls.Add(Me.Label2)
        Me.GBoxVozvInf.Controls.Add(Me.TxtN_PS)
        Me.GBoxVozvInf.Controls.Add(Me.txtD_REFER)
        Me.GBoxVozvInf.Controls.Add(Me.Label21)
        Me.GBoxVozvInf.Controls.Add(Me.TxtVALP)
        Me.GBoxVozvInf.Controls.Add(Me.TxtNameVALP)
        Me.GBoxVozvInf.Controls.Add(Me.Label1)
        Me.GBoxVozvInf.Controls.Add(Me.TxtSUMP)
        Me.GBoxVozvInf.Controls.Add(Me.Label22)
        Me.GBoxVozvInf.Controls.Add(Me.Label47)
        Me.GBoxVozvInf.Controls.Add(Me.TxtSUMK)
        Me.GBoxVozvInf.Controls.Add(Me.Label42)
        Me.GBoxVozvInf.Controls.Add(Me.TxtVALK)
        Me.GBoxVozvInf.Controls.Add(Me.TxtNameVALK)
        Me.GBoxVozvInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxVozvInf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxVozvInf.Location = New System.Drawing.Point(384, 12)
        Me.GBoxVozvInf.Name = "GBoxVozvInf"
        Me.GBoxVozvInf.Size = New System.Drawing.Size(416, 164)
        Me.GBoxVozvInf.TabIndex = 6
        Me.GBoxVozvInf.TabStop = False
        Me.GBoxVozvInf.Text = "Общая информация о Возврате"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 20)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtN_PS
        '
        Me.TxtN_PS.Location = New System.Drawing.Point(200, 44)
        Me.TxtN_PS.MaxLength = 100
        Me.TxtN_PS.Name = "TxtN_PS"
        Me.TxtN_PS.ReadOnly = True
        Me.TxtN_PS.Size = New System.Drawing.Size(208, 20)
        Me.TxtN_PS.TabIndex = 129
        Me.TxtN_PS.TabStop = False
        '
        'txtD_REFER
        '
        Me.txtD_REFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_REFER.Location = New System.Drawing.Point(200, 20)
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
        Me.Label21.Location = New System.Drawing.Point(8, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 20)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Дата платежа"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVALP
        '
        Me.TxtVALP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVALP.Location = New System.Drawing.Point(200, 92)
        Me.TxtVALP.MaxLength = 500
        Me.TxtVALP.Name = "TxtVALP"
        Me.TxtVALP.ReadOnly = True
        Me.TxtVALP.Size = New System.Drawing.Size(34, 20)
        Me.TxtVALP.TabIndex = 9
        Me.TxtVALP.TabStop = False
        '
        'TxtNameVALP
        '
        Me.TxtNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNameVALP.Location = New System.Drawing.Point(240, 92)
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
        Me.Label1.Location = New System.Drawing.Point(8, 92)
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
        Me.TxtSUMP.Location = New System.Drawing.Point(200, 68)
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
        Me.Label22.Location = New System.Drawing.Point(8, 68)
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
        Me.GBoxKontrInf.Location = New System.Drawing.Point(8, 12)
        Me.GBoxKontrInf.Name = "GBoxKontrInf"
        Me.GBoxKontrInf.Size = New System.Drawing.Size(372, 84)
        Me.GBoxKontrInf.TabIndex = 126
        Me.GBoxKontrInf.TabStop = False
        Me.GBoxKontrInf.Text = "Информация о контракте"
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(64, 50)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(300, 20)
        Me.tbD_KONTR.TabIndex = 131
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(8, 50)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 20)
        Me.Label60.TabIndex = 132
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(64, 24)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(300, 20)
        Me.tbN_KONTR.TabIndex = 129
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 20)
        Me.Label61.TabIndex = 130
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmRaspOplataOplata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(808, 610)
        Me.Controls.Add(Me.GBoxKontrInf)
        Me.Controls.Add(Me.GBoxVozvInf)
        Me.Controls.Add(Me.GBoxRaspred)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(ComponentResourceManager1.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmRaspOplataOplata"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Распределение Возврата на Платежи"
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
        Me.GBoxVozvInf.ResumeLayout(False)
        Me.GBoxVozvInf.PerformLayout()
        Me.GBoxKontrInf.ResumeLayout(False)
        Me.GBoxKontrInf.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
