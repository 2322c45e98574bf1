<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRaspOplata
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
        Me.cntGridMnu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpl = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFindGroup = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.gridOplata = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_RASP_VOZV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_RASP_PD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_OSTATOK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_FIX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grbOplata = New System.Windows.Forms.GroupBox()
        Me.btnRaspPD = New System.Windows.Forms.Button()
        Me.btnRaspOpl = New System.Windows.Forms.Button()
        Me.cmbUK = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFindUK = New System.Windows.Forms.Button()
        Me.cmbDogovor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.cntGridMnu.SuspendLayout()
        CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbOplata.SuspendLayout()
        Me.SuspendLayout()
        '
        'cntGridMnu
        '
        Me.cntGridMnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPD, Me.mnuOpl})
        Me.cntGridMnu.Name = "cntGridMnu"
        Me.cntGridMnu.Size = New System.Drawing.Size(270, 48)
        '
        'mnuPD
        '
        Me.mnuPD.Name = "mnuPD"
        Me.mnuPD.Size = New System.Drawing.Size(269, 22)
        Me.mnuPD.Text = "Распределение платежа на ПД"
        '
        'mnuOpl
        '
        Me.mnuOpl.Name = "mnuOpl"
        Me.mnuOpl.Size = New System.Drawing.Size(269, 22)
        Me.mnuOpl.Text = "Распределение возрата на платежи"
        '
        'btnFindGroup
        '
        Me.btnFindGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindGroup.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindGroup.Location = New System.Drawing.Point(805, 8)
        Me.btnFindGroup.Name = "btnFindGroup"
        Me.btnFindGroup.Size = New System.Drawing.Size(26, 23)
        Me.btnFindGroup.TabIndex = 68
        Me.btnFindGroup.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbGroups.Location = New System.Drawing.Point(198, 9)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(601, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(11, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(177, 20)
        Me.Label29.TabIndex = 67
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(198, 34)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(601, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 20)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(805, 33)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 66
        Me.btnFindResident.TabStop = False
        '
        'gridOplata
        '
        Me.gridOplata.AllowUserToAddRows = False
        Me.gridOplata.AllowUserToDeleteRows = False
        Me.gridOplata.AllowUserToOrderColumns = True
        Me.gridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridOplata.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.OPL_ID, Me.PRIZ_138, Me.PR_CLOSE, Me.NPP, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.N_PS, Me.N_KONTR, Me.D_KONTR, Me.VID_KONTR, Me.VALK, Me.SUMK, Me.SUMK_RASP_VOZV, Me.SUMK_RASP_PD, Me.SUMK_OSTATOK, Me.VALP, Me.SUMP, Me.OPLATA_VBK_KODS, Me.KOR, Me.N_KOR, Me.KODS_IN_BANK, Me.PR_PRED_DOC, Me.GridViewTextBoxColumn1, Me.TYPE, Me.KOD_VAL, Me.PRIZ_FIX, Me.D_OZHID, Me.D_AVANS, Me.DKOR})
        Me.gridOplata.ContextMenuOnRows = Me.cntGridMnu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOplata.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridOplata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOplata.Legend = Nothing
        Me.gridOplata.Location = New System.Drawing.Point(3, 16)
        Me.gridOplata.Name = "gridOplata"
        Me.gridOplata.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridOplata.RowHeadersVisible = False
        Me.gridOplata.RowHeadersWidth = 35
        Me.gridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOplata.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridOplata.RowTemplate.Height = 19
        Me.gridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOplata.Size = New System.Drawing.Size(819, 302)
        Me.gridOplata.TabIndex = 5
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        Me.OPL_ID.Width = 107
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle8
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AllowUserToSee = False
        Me.PR_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle9
        Me.PR_CLOSE.HeaderText = "PR_CLOSE"
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Visible = False
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle10
        Me.NPP.HeaderText = "№ п/п"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 50
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_REFER.HeaderText = "Дата операции"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 90
        '
        'DIRECTION
        '
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle12
        Me.DIRECTION.HeaderText = "Признак платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 90
        '
        'KODOP
        '
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle13
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 90
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle14
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 150
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle15
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 200
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_KONTR.HeaderText = "Дата контракта"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 90
        '
        'VID_KONTR
        '
        Me.VID_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle17
        Me.VID_KONTR.HeaderText = "Код вида контракта"
        Me.VID_KONTR.Name = "VID_KONTR"
        Me.VID_KONTR.ReadOnly = True
        Me.VID_KONTR.Width = 90
        '
        'VALK
        '
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle18
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 90
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle19
        Me.SUMK.HeaderText = "Сумма платежа в валюте контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 120
        '
        'SUMK_RASP_VOZV
        '
        Me.SUMK_RASP_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_RASP_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_RASP_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK_RASP_VOZV.DataPropertyName = "SUMK_RASP_VOZV"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        Me.SUMK_RASP_VOZV.DefaultCellStyle = DataGridViewCellStyle20
        Me.SUMK_RASP_VOZV.HeaderText = "Распределено на возвраты (платежи) в валюте контракта"
        Me.SUMK_RASP_VOZV.Name = "SUMK_RASP_VOZV"
        Me.SUMK_RASP_VOZV.ReadOnly = True
        Me.SUMK_RASP_VOZV.Width = 120
        '
        'SUMK_RASP_PD
        '
        Me.SUMK_RASP_PD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_RASP_PD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_RASP_PD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK_RASP_PD.DataPropertyName = "SUMK_RASP_PD"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        Me.SUMK_RASP_PD.DefaultCellStyle = DataGridViewCellStyle21
        Me.SUMK_RASP_PD.HeaderText = "Распределено на ПД в валюте контракта"
        Me.SUMK_RASP_PD.Name = "SUMK_RASP_PD"
        Me.SUMK_RASP_PD.ReadOnly = True
        Me.SUMK_RASP_PD.Width = 120
        '
        'SUMK_OSTATOK
        '
        Me.SUMK_OSTATOK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OSTATOK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OSTATOK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK_OSTATOK.DataPropertyName = "SUMK_OSTATOK"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        Me.SUMK_OSTATOK.DefaultCellStyle = DataGridViewCellStyle22
        Me.SUMK_OSTATOK.HeaderText = "Нераспределённая сумма в валюте контракта"
        Me.SUMK_OSTATOK.Name = "SUMK_OSTATOK"
        Me.SUMK_OSTATOK.ReadOnly = True
        Me.SUMK_OSTATOK.Width = 120
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle23
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 90
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle24
        Me.SUMP.HeaderText = "Сумма платежа в валюте платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'OPLATA_VBK_KODS
        '
        Me.OPLATA_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle25
        Me.OPLATA_VBK_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.OPLATA_VBK_KODS.Name = "OPLATA_VBK_KODS"
        Me.OPLATA_VBK_KODS.ReadOnly = True
        Me.OPLATA_VBK_KODS.Width = 90
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle26
        Me.KOR.HeaderText = "Признак изменения записи"
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Width = 90
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle27
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle28
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle29
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.DataPropertyName = "PRIM"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle30
        Me.GridViewTextBoxColumn1.HeaderText = "Примечание"
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Width = 175
        '
        'TYPE
        '
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle31
        Me.TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Width = 90
        '
        'KOD_VAL
        '
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle32
        Me.KOD_VAL.HeaderText = "Код валюты корреспондентского счета"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Visible = False
        '
        'PRIZ_FIX
        '
        Me.PRIZ_FIX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_FIX.DataPropertyName = "PRIZ_FIX"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.DefaultCellStyle = DataGridViewCellStyle33
        Me.PRIZ_FIX.HeaderText = "Признак периодического фиксированного платежа"
        Me.PRIZ_FIX.Name = "PRIZ_FIX"
        Me.PRIZ_FIX.ReadOnly = True
        Me.PRIZ_FIX.Visible = False
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Visible = False
        Me.D_OZHID.Width = 90
        '
        'D_AVANS
        '
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle35
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Visible = False
        Me.D_AVANS.Width = 90
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "dd.MM.yyyy"
        DataGridViewCellStyle36.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle36
        Me.DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 90
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(756, 437)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 71
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grbOplata
        '
        Me.grbOplata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbOplata.Controls.Add(Me.gridOplata)
        Me.grbOplata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbOplata.Location = New System.Drawing.Point(6, 111)
        Me.grbOplata.Name = "grbOplata"
        Me.grbOplata.Size = New System.Drawing.Size(825, 321)
        Me.grbOplata.TabIndex = 72
        Me.grbOplata.TabStop = False
        Me.grbOplata.Text = "Список платежей, участвующих в распределении"
        '
        'btnRaspPD
        '
        Me.btnRaspPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRaspPD.Location = New System.Drawing.Point(6, 437)
        Me.btnRaspPD.Name = "btnRaspPD"
        Me.btnRaspPD.Size = New System.Drawing.Size(182, 23)
        Me.btnRaspPD.TabIndex = 73
        Me.btnRaspPD.TabStop = False
        Me.btnRaspPD.Text = "Распределение платежа на ПД"
        Me.btnRaspPD.UseVisualStyleBackColor = True
        '
        'btnRaspOpl
        '
        Me.btnRaspOpl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRaspOpl.Location = New System.Drawing.Point(194, 437)
        Me.btnRaspOpl.Name = "btnRaspOpl"
        Me.btnRaspOpl.Size = New System.Drawing.Size(202, 23)
        Me.btnRaspOpl.TabIndex = 74
        Me.btnRaspOpl.TabStop = False
        Me.btnRaspOpl.Text = "Распределение возрата на платежи"
        Me.btnRaspOpl.UseVisualStyleBackColor = True
        '
        'cmbUK
        '
        Me.cmbUK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbUK.Location = New System.Drawing.Point(198, 84)
        Me.cmbUK.MaxLength = 300
        Me.cmbUK.Name = "cmbUK"
        Me.cmbUK.Size = New System.Drawing.Size(601, 21)
        Me.cmbUK.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 20)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindUK
        '
        Me.btnFindUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindUK.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindUK.Location = New System.Drawing.Point(805, 83)
        Me.btnFindUK.Name = "btnFindUK"
        Me.btnFindUK.Size = New System.Drawing.Size(26, 23)
        Me.btnFindUK.TabIndex = 77
        Me.btnFindUK.TabStop = False
        '
        'cmbDogovor
        '
        Me.cmbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDogovor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbDogovor.Location = New System.Drawing.Point(198, 59)
        Me.cmbDogovor.MaxLength = 300
        Me.cmbDogovor.Name = "cmbDogovor"
        Me.cmbDogovor.Size = New System.Drawing.Size(601, 21)
        Me.cmbDogovor.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 20)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Номер контракта"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(805, 58)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 80
        Me.btnFindDogovor.TabStop = False
        '
        'FrmRaspOplata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(840, 466)
        Me.Controls.Add(Me.cmbDogovor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFindDogovor)
        Me.Controls.Add(Me.cmbUK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnFindUK)
        Me.Controls.Add(Me.btnRaspOpl)
        Me.Controls.Add(Me.btnRaspPD)
        Me.Controls.Add(Me.grbOplata)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFindGroup)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cmbResidents)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFindResident)
        Me.Name = "FrmRaspOplata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Распределение платежей"
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_Oplata
        Me.cntGridMnu.ResumeLayout(False)
        CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOplata.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridOplata As BCCAS.Data.GridView
    Friend WithEvents cntGridMnu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFindGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grbOplata As System.Windows.Forms.GroupBox
    Friend WithEvents btnRaspPD As System.Windows.Forms.Button
    Friend WithEvents btnRaspOpl As System.Windows.Forms.Button
    Friend WithEvents cmbUK As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFindUK As System.Windows.Forms.Button
    Friend WithEvents cmbDogovor As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VID_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_RASP_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_RASP_PD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_OSTATOK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPLATA_VBK_KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_IN_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_PRED_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents [TYPE] As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_FIX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_AVANS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
End Class
