Partial Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Me.btnAddSprConfirmVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSprConfirmVBK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddSprConfirmVBK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSprConfirmVBK.Image = Global.ELSANOR.My.Resources.Resources.img_Add_16x16
        Me.btnAddSprConfirmVBK.Location = New System.Drawing.Point(788, 10)
        Me.btnAddSprConfirmVBK.Name = "btnAddSprConfirmVBK"
        Me.btnAddSprConfirmVBK.Size = New System.Drawing.Size(32, 23)
        Me.btnAddSprConfirmVBK.TabIndex = 50
        Me.btnAddSprConfirmVBK.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddSprConfirmVBK, "Добавить")
        '
        'gridSPR_CONFIRM_VBK
        '
        Me.gridSPR_CONFIRM_VBK.AllowUserToAddRows = False
        Me.gridSPR_CONFIRM_VBK.AllowUserToDeleteRows = False
        Me.gridSPR_CONFIRM_VBK.AllowUserToOrderColumns = True
        Me.gridSPR_CONFIRM_VBK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridSPR_CONFIRM_VBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSPR_CONFIRM_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSPR_CONFIRM_VBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSPR_CONFIRM_VBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridSPR_CONFIRM_VBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSPR_CONFIRM_VBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_VBK_ID, Me.SPR_CONFIRM_VBK_NPP_VBK, Me.N_GTD, Me.D_DOC, Me.KODD, Me.KODD_XML, Me.SPR_CONFIRM_VBK_DIRECTION, Me.SPR_CONFIRM_VBK_VALP, Me.SPR_CONFIRM_VBK_SUMP, Me.SPR_CONFIRM_SUMP_OZHID, Me.SPR_CONFIRM_VBK_VALK, Me.SPR_CONFIRM_VBK_SUMK, Me.SPR_CONFIRM_SUMK_OZHID, Me.PRIZ_POST, Me.SPR_CONFIRM_VBK_D_OZHID, Me.SPR_CONFIRM_VBK_KOR, Me.SPR_CONFIRM_VBK_N_KOR, Me.SPR_CONFIRM_VBK_KODS, Me.PRIM_VBK, Me.SPR_CONFIRM_VBK_REGNB, Me.SPR_CONFIRM_VBK_REGNB_KOR, Me.SPR_CONFIRM_VBK_DKOR, Me.SPR_CONFIRM_VBK_UNI_ID, Me.SPR_CONFIRM_VBK_D_LOAD, Me.SPR_CONFIRM_VBK_PRIZ_138, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.PR_N_RAZDEL_VBK, Me.LAST_D_LOAD_GTD, Me.PRIM_VBK_GR12, Me.PR_911, Me.PR_134, Me.GTD_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSPR_CONFIRM_VBK.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridSPR_CONFIRM_VBK.Legend = Nothing
        Me.gridSPR_CONFIRM_VBK.Location = New System.Drawing.Point(8, 10)
        Me.gridSPR_CONFIRM_VBK.Name = "gridSPR_CONFIRM_VBK"
        Me.gridSPR_CONFIRM_VBK.ReadOnly = True
        Me.gridSPR_CONFIRM_VBK.RowHeadersWidth = 35
        Me.gridSPR_CONFIRM_VBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSPR_CONFIRM_VBK.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridSPR_CONFIRM_VBK.RowsNumbering = True
        Me.gridSPR_CONFIRM_VBK.RowTemplate.Height = 19
        Me.gridSPR_CONFIRM_VBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSPR_CONFIRM_VBK.Size = New System.Drawing.Size(774, 347)
        Me.gridSPR_CONFIRM_VBK.TabIndex = 0
        '
        'PD_VBK_ID
        '
        Me.PD_VBK_ID.AllowUserToSee = False
        Me.PD_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VBK_ID.DataPropertyName = "PD_VBK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_VBK_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.PD_VBK_ID.HeaderText = "PD_VBK_ID"
        Me.PD_VBK_ID.IsPrimaryKey = True
        Me.PD_VBK_ID.Name = "PD_VBK_ID"
        Me.PD_VBK_ID.ReadOnly = True
        Me.PD_VBK_ID.Visible = False
        '
        'SPR_CONFIRM_VBK_NPP_VBK
        '
        Me.SPR_CONFIRM_VBK_NPP_VBK.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_NPP_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_NPP_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_NPP_VBK.DataPropertyName = "NPP_VBK"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_NPP_VBK.DefaultCellStyle = DataGridViewCellStyle6
        Me.SPR_CONFIRM_VBK_NPP_VBK.HeaderText = "№ п/п"
        Me.SPR_CONFIRM_VBK_NPP_VBK.Name = "SPR_CONFIRM_VBK_NPP_VBK"
        Me.SPR_CONFIRM_VBK_NPP_VBK.ReadOnly = True
        Me.SPR_CONFIRM_VBK_NPP_VBK.Visible = False
        Me.SPR_CONFIRM_VBK_NPP_VBK.Width = 68
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle7
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 87
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_DOC.HeaderText = "Дата ПД"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 78
        '
        'KODD
        '
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle9
        Me.KODD.HeaderText = "Код вида ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 60
        '
        'KODD_XML
        '
        Me.KODD_XML.AllowUserToSee = False
        Me.KODD_XML.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODD_XML.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD_XML.DataPropertyName = "KODD_XML"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KODD_XML.DefaultCellStyle = DataGridViewCellStyle10
        Me.KODD_XML.HeaderText = "KODD_XML"
        Me.KODD_XML.Name = "KODD_XML"
        Me.KODD_XML.ReadOnly = True
        Me.KODD_XML.Visible = False
        Me.KODD_XML.Width = 99
        '
        'SPR_CONFIRM_VBK_DIRECTION
        '
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.DefaultCellStyle = DataGridViewCellStyle11
        Me.SPR_CONFIRM_VBK_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.SPR_CONFIRM_VBK_DIRECTION.Name = "SPR_CONFIRM_VBK_DIRECTION"
        Me.SPR_CONFIRM_VBK_DIRECTION.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DIRECTION.Width = 126
        '
        'SPR_CONFIRM_VBK_VALP
        '
        Me.SPR_CONFIRM_VBK_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.DefaultCellStyle = DataGridViewCellStyle12
        Me.SPR_CONFIRM_VBK_VALP.HeaderText = "Код валюты ПД"
        Me.SPR_CONFIRM_VBK_VALP.Name = "SPR_CONFIRM_VBK_VALP"
        Me.SPR_CONFIRM_VBK_VALP.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALP.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMP
        '
        Me.SPR_CONFIRM_VBK_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.SPR_CONFIRM_VBK_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMP.DefaultCellStyle = DataGridViewCellStyle13
        Me.SPR_CONFIRM_VBK_SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.SPR_CONFIRM_VBK_SUMP.Name = "SPR_CONFIRM_VBK_SUMP"
        Me.SPR_CONFIRM_VBK_SUMP.ReadOnly = True
        '
        'SPR_CONFIRM_SUMP_OZHID
        '
        Me.SPR_CONFIRM_SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.SPR_CONFIRM_SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N2"
        Me.SPR_CONFIRM_SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle14
        Me.SPR_CONFIRM_SUMP_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте ПД"
        Me.SPR_CONFIRM_SUMP_OZHID.Name = "SPR_CONFIRM_SUMP_OZHID"
        Me.SPR_CONFIRM_SUMP_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_SUMP_OZHID.Width = 134
        '
        'SPR_CONFIRM_VBK_VALK
        '
        Me.SPR_CONFIRM_VBK_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.DefaultCellStyle = DataGridViewCellStyle15
        Me.SPR_CONFIRM_VBK_VALK.HeaderText = "Код валюты контракта"
        Me.SPR_CONFIRM_VBK_VALK.Name = "SPR_CONFIRM_VBK_VALK"
        Me.SPR_CONFIRM_VBK_VALK.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALK.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMK
        '
        Me.SPR_CONFIRM_VBK_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.SPR_CONFIRM_VBK_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMK.DefaultCellStyle = DataGridViewCellStyle16
        Me.SPR_CONFIRM_VBK_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.SPR_CONFIRM_VBK_SUMK.Name = "SPR_CONFIRM_VBK_SUMK"
        Me.SPR_CONFIRM_VBK_SUMK.ReadOnly = True
        '
        'SPR_CONFIRM_SUMK_OZHID
        '
        Me.SPR_CONFIRM_SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_SUMK_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.SPR_CONFIRM_SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "N2"
        Me.SPR_CONFIRM_SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle17
        Me.SPR_CONFIRM_SUMK_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте контракта"
        Me.SPR_CONFIRM_SUMK_OZHID.Name = "SPR_CONFIRM_SUMK_OZHID"
        Me.SPR_CONFIRM_SUMK_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_SUMK_OZHID.Width = 165
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle18
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 130
        '
        'SPR_CONFIRM_VBK_D_OZHID
        '
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.SPR_CONFIRM_VBK_D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_D_OZHID.DefaultCellStyle = DataGridViewCellStyle19
        Me.SPR_CONFIRM_VBK_D_OZHID.HeaderText = "Ожидаемый срок"
        Me.SPR_CONFIRM_VBK_D_OZHID.Name = "SPR_CONFIRM_VBK_D_OZHID"
        Me.SPR_CONFIRM_VBK_D_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_VBK_D_OZHID.Width = 123
        '
        'SPR_CONFIRM_VBK_KOR
        '
        Me.SPR_CONFIRM_VBK_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KOR.DefaultCellStyle = DataGridViewCellStyle20
        Me.SPR_CONFIRM_VBK_KOR.HeaderText = "Признак изменения записи"
        Me.SPR_CONFIRM_VBK_KOR.Name = "SPR_CONFIRM_VBK_KOR"
        Me.SPR_CONFIRM_VBK_KOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_KOR.Width = 142
        '
        'SPR_CONFIRM_VBK_N_KOR
        '
        Me.SPR_CONFIRM_VBK_N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_N_KOR.DefaultCellStyle = DataGridViewCellStyle21
        Me.SPR_CONFIRM_VBK_N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.SPR_CONFIRM_VBK_N_KOR.Name = "SPR_CONFIRM_VBK_N_KOR"
        Me.SPR_CONFIRM_VBK_N_KOR.ReadOnly = True
        '
        'SPR_CONFIRM_VBK_KODS
        '
        Me.SPR_CONFIRM_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle22
        Me.SPR_CONFIRM_VBK_KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.SPR_CONFIRM_VBK_KODS.Name = "SPR_CONFIRM_VBK_KODS"
        Me.SPR_CONFIRM_VBK_KODS.ReadOnly = True
        Me.SPR_CONFIRM_VBK_KODS.Width = 197
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle23
        Me.PRIM_VBK.HeaderText = "Примечание"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Width = 105
        '
        'SPR_CONFIRM_VBK_REGNB
        '
        Me.SPR_CONFIRM_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle24
        Me.SPR_CONFIRM_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВКБ"
        Me.SPR_CONFIRM_VBK_REGNB.Name = "SPR_CONFIRM_VBK_REGNB"
        Me.SPR_CONFIRM_VBK_REGNB.ReadOnly = True
        Me.SPR_CONFIRM_VBK_REGNB.Width = 186
        '
        'SPR_CONFIRM_VBK_REGNB_KOR
        '
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_REGNB_KOR.DataPropertyName = "REGNB_KOR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB_KOR.DefaultCellStyle = DataGridViewCellStyle25
        Me.SPR_CONFIRM_VBK_REGNB_KOR.HeaderText = "Регистрационный номер банка, корректировавшего данные сведения ВБК"
        Me.SPR_CONFIRM_VBK_REGNB_KOR.Name = "SPR_CONFIRM_VBK_REGNB_KOR"
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_REGNB_KOR.Width = 205
        '
        'SPR_CONFIRM_VBK_DKOR
        '
        Me.SPR_CONFIRM_VBK_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.SPR_CONFIRM_VBK_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_DKOR.DefaultCellStyle = DataGridViewCellStyle26
        Me.SPR_CONFIRM_VBK_DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.SPR_CONFIRM_VBK_DKOR.Name = "SPR_CONFIRM_VBK_DKOR"
        Me.SPR_CONFIRM_VBK_DKOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DKOR.Width = 176
        '
        'SPR_CONFIRM_VBK_UNI_ID
        '
        Me.SPR_CONFIRM_VBK_UNI_ID.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_UNI_ID.DefaultCellStyle = DataGridViewCellStyle27
        Me.SPR_CONFIRM_VBK_UNI_ID.HeaderText = "Уникальный идентификатор для взаимодействия с ВК УВЭД"
        Me.SPR_CONFIRM_VBK_UNI_ID.Name = "SPR_CONFIRM_VBK_UNI_ID"
        Me.SPR_CONFIRM_VBK_UNI_ID.ReadOnly = True
        Me.SPR_CONFIRM_VBK_UNI_ID.Visible = False
        Me.SPR_CONFIRM_VBK_UNI_ID.Width = 209
        '
        'SPR_CONFIRM_VBK_D_LOAD
        '
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.SPR_CONFIRM_VBK_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_D_LOAD.DefaultCellStyle = DataGridViewCellStyle28
        Me.SPR_CONFIRM_VBK_D_LOAD.HeaderText = "Дата загрузки информации из ВБК"
        Me.SPR_CONFIRM_VBK_D_LOAD.Name = "SPR_CONFIRM_VBK_D_LOAD"
        Me.SPR_CONFIRM_VBK_D_LOAD.ReadOnly = True
        Me.SPR_CONFIRM_VBK_D_LOAD.Width = 139
        '
        'SPR_CONFIRM_VBK_PRIZ_138
        '
        Me.SPR_CONFIRM_VBK_PRIZ_138.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_PRIZ_138.DefaultCellStyle = DataGridViewCellStyle29
        Me.SPR_CONFIRM_VBK_PRIZ_138.HeaderText = "PRIZ_138"
        Me.SPR_CONFIRM_VBK_PRIZ_138.Name = "SPR_CONFIRM_VBK_PRIZ_138"
        Me.SPR_CONFIRM_VBK_PRIZ_138.ReadOnly = True
        Me.SPR_CONFIRM_VBK_PRIZ_138.Visible = False
        Me.SPR_CONFIRM_VBK_PRIZ_138.Width = 89
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle30
        Me.PR_NOT_CALC.HeaderText = "Не учитывать в расчёте сальдо / задолженности"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Width = 164
        '
        'PR_NOT_SALDO
        '
        Me.PR_NOT_SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle31
        Me.PR_NOT_SALDO.HeaderText = "Не использовать в расчёте сальдо, но показывать в ВБК"
        Me.PR_NOT_SALDO.Name = "PR_NOT_SALDO"
        Me.PR_NOT_SALDO.ReadOnly = True
        Me.PR_NOT_SALDO.Width = 191
        '
        'PR_N_RAZDEL_VBK
        '
        Me.PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle32
        Me.PR_N_RAZDEL_VBK.HeaderText = "№ подраздела в ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 112
        '
        'LAST_D_LOAD_GTD
        '
        Me.LAST_D_LOAD_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_LOAD_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_LOAD_GTD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.LAST_D_LOAD_GTD.DataPropertyName = "LAST_D_LOAD_GTD"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "dd.MM.yyyy"
        Me.LAST_D_LOAD_GTD.DefaultCellStyle = DataGridViewCellStyle33
        Me.LAST_D_LOAD_GTD.HeaderText = "Дата последней загрузки информации из ФТС"
        Me.LAST_D_LOAD_GTD.Name = "LAST_D_LOAD_GTD"
        Me.LAST_D_LOAD_GTD.ReadOnly = True
        Me.LAST_D_LOAD_GTD.Width = 174
        '
        'PRIM_VBK_GR12
        '
        Me.PRIM_VBK_GR12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_VBK_GR12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK_GR12.DataPropertyName = "PRIM_VBK_GR12"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle34
        Me.PRIM_VBK_GR12.HeaderText = "Дополнительная информация по ДТ (12 графа ВБК)"
        Me.PRIM_VBK_GR12.Name = "PRIM_VBK_GR12"
        Me.PRIM_VBK_GR12.ReadOnly = True
        Me.PRIM_VBK_GR12.Width = 157
        '
        'PR_911
        '
        Me.PR_911.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle35
        Me.PR_911.HeaderText = "Оформление на основании 138-И пункта 9.1.1"
        Me.PR_911.Name = "PR_911"
        Me.PR_911.ReadOnly = True
        Me.PR_911.Width = 161
        '
        'PR_134
        '
        Me.PR_134.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle36
        Me.PR_134.HeaderText = "Оформление на основании 138-И пункта 13.4"
        Me.PR_134.Name = "PR_134"
        Me.PR_134.ReadOnly = True
        Me.PR_134.Width = 161
        '
        'GTD_ID
        '
        Me.GTD_ID.AllowUserToSee = False
        Me.GTD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GTD_ID.DataPropertyName = "GTD_ID"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_ID.DefaultCellStyle = DataGridViewCellStyle37
        Me.GTD_ID.HeaderText = "GTD_ID"
        Me.GTD_ID.Name = "GTD_ID"
        Me.GTD_ID.ReadOnly = True
        Me.GTD_ID.Visible = False
        Me.GTD_ID.Width = 78
        '
        'TabSaldo
        '
        Me.TabSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSaldo.Controls.Add(Me.pnlZadolFormula)
        Me.TabSaldo.Controls.Add(Me.gridSaldo)
        Me.TabSaldo.Location = New System.Drawing.Point(4, 85)
        Me.TabSaldo.Name = "TabSaldo"
        Me.TabSaldo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSaldo.Size = New System.Drawing.Size(829, 362)
        Me.TabSaldo.TabIndex = 14
        Me.TabSaldo.Text = "Сальдо"
        '
        'pnlZadolFormula
        '
        Me.pnlZadolFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlZadolFormula.Controls.Add(Me.Label76)
        Me.pnlZadolFormula.Controls.Add(Me.Label74)
        Me.pnlZadolFormula.Controls.Add(Me.Label73)
        Me.pnlZadolFormula.Controls.Add(Me.Label103)
        Me.pnlZadolFormula.Controls.Add(Me.Label102)
        Me.pnlZadolFormula.Controls.Add(Me.Label101)
        Me.pnlZadolFormula.Controls.Add(Me.Label100)
        Me.pnlZadolFormula.Controls.Add(Me.Label99)
        Me.pnlZadolFormula.Controls.Add(Me.Label98)
        Me.pnlZadolFormula.Controls.Add(Me.lbZadolFormula1)
        Me.pnlZadolFormula.Controls.Add(Me.lbZadolFormula)
        Me.pnlZadolFormula.Location = New System.Drawing.Point(6, 231)
        Me.pnlZadolFormula.Name = "pnlZadolFormula"
        Me.pnlZadolFormula.Size = New System.Drawing.Size(815, 123)
        Me.pnlZadolFormula.TabIndex = 4
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(122, 50)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(15, 20)
        Me.Label76.TabIndex = 61
        Me.Label76.Text = "-"
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(125, 35)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(11, 13)
        Me.Label74.TabIndex = 60
        Me.Label74.Text = ")"
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label73.Location = New System.Drawing.Point(129, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 13)
        Me.Label73.TabIndex = 59
        Me.Label73.Text = "( "
        '
        'Label103
        '
        Me.Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(127, 104)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(11, 13)
        Me.Label103.TabIndex = 58
        Me.Label103.Text = ")"
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(142, 91)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(449, 13)
        Me.Label102.TabIndex = 57
        Me.Label102.Text = "+ Сумма ПД (уменьшающим обязательства резидента перед нерезидентом)"
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(142, 78)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(350, 13)
        Me.Label101.TabIndex = 56
        Me.Label101.Text = "+ Сумма ПД (увеличивающим обязательства нерезидента) "
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(127, 65)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(223, 13)
        Me.Label100.TabIndex = 55
        Me.Label100.Text = "(     Сумма платежей (всего списано)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(142, 28)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(449, 13)
        Me.Label99.TabIndex = 54
        Me.Label99.Text = "+ Сумма ПД (уменьшающим обязательства нерезидента перед резидентом)"
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(142, 15)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(336, 13)
        Me.Label98.TabIndex = 53
        Me.Label98.Text = "+ Сумма ПД (увеличивающим обязательства резидента) "
        '
        'lbZadolFormula1
        '
        Me.lbZadolFormula1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbZadolFormula1.AutoSize = True
        Me.lbZadolFormula1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula1.Location = New System.Drawing.Point(154, 2)
        Me.lbZadolFormula1.Name = "lbZadolFormula1"
        Me.lbZadolFormula1.Size = New System.Drawing.Size(212, 13)
        Me.lbZadolFormula1.TabIndex = 52
        Me.lbZadolFormula1.Text = "Сумма платежей (всего зачислено)"
        '
        'lbZadolFormula
        '
        Me.lbZadolFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbZadolFormula.AutoSize = True
        Me.lbZadolFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula.Location = New System.Drawing.Point(3, 1)
        Me.lbZadolFormula.Name = "lbZadolFormula"
        Me.lbZadolFormula.Size = New System.Drawing.Size(120, 13)
        Me.lbZadolFormula.TabIndex = 51
        Me.lbZadolFormula.Text = "Сальдо расчётов = "
        '
        'gridSaldo
        '
        Me.gridSaldo.AllowUserToAddRows = False
        Me.gridSaldo.AllowUserToDeleteRows = False
        Me.gridSaldo.AllowUserToOrderColumns = True
        Me.gridSaldo.AllowUserToResizeRows = False
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.LightGray
        Me.gridSaldo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle38
        Me.gridSaldo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSaldo.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSaldo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.gridSaldo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSaldo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn2, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn12, Me.GridViewTextBoxColumn13, Me.GridViewTextBoxColumn31, Me.GridViewTextBoxColumn32, Me.GridViewTextBoxColumn33})
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSaldo.DefaultCellStyle = DataGridViewCellStyle40
        Me.gridSaldo.Legend = Nothing
        Me.gridSaldo.Location = New System.Drawing.Point(6, 6)
        Me.gridSaldo.Name = "gridSaldo"
        Me.gridSaldo.ReadOnly = True
        Me.gridSaldo.RowHeadersWidth = 35
        Me.gridSaldo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSaldo.RowsDefaultCellStyle = DataGridViewCellStyle41
        Me.gridSaldo.RowsNumbering = True
        Me.gridSaldo.RowTemplate.Height = 19
        Me.gridSaldo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSaldo.Size = New System.Drawing.Size(815, 213)
        Me.gridSaldo.TabIndex = 1
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "KVALK_G2"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle42
        Me.GridViewTextBoxColumn2.HeaderText = "Код валюты контракта"
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.Width = 68
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.GridViewTextBoxColumn9.DataPropertyName = "SUM_OPL_G3"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N2"
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle43
        Me.GridViewTextBoxColumn9.HeaderText = "Сумма платежей (всего зачислено)"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Width = 140
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.GridViewTextBoxColumn10.DataPropertyName = "SUM_OPL_G4"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "N2"
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle44
        Me.GridViewTextBoxColumn10.HeaderText = "Сумма платежей (всего списано)"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Width = 140
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.GridViewTextBoxColumn12.DataPropertyName = "SUM_PD_G5"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle45
        Me.GridViewTextBoxColumn12.HeaderText = "Сумма ПД (увеличивающим обязательства нерезидента) "
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Width = 140
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn13.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberFormat
        Me.GridViewTextBoxColumn13.DataPropertyName = "SUM_PD_G6"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.Format = "N2"
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle46
        Me.GridViewTextBoxColumn13.HeaderText = "Сумма ПД (увеличивающим обязательства резидента) "
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.Width = 140
    End Sub

End Class
