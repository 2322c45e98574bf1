<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMassRecommendtoTransfer4512U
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMassRecommendtoTransfer4512U))
        Me.tbPRIM_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tbD_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindGroup = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GridUK = New BCCAS.Data.GridView()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewImageColumn1 = New BCCAS.Data.GridViewImageColumn()
        Me.GridViewImageColumn2 = New BCCAS.Data.GridViewImageColumn()
        Me.PS_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB_OFORM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn11 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK_321P = New BCCAS.Data.GridViewImageColumn()
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_DR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F1_VBK_R7_2_1_PRIZ = New BCCAS.Data.GridViewImageColumn()
        Me.F1_7_2_KOD_DAYS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G1___F2_R8_1_G1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G2___F2_R8_1_G2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G3___F2_R8_1_G3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G4___F2_R8_1_G4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R62_G1___F2_R8_3_G1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R62_G2___F2_R8_3_G2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R66_INVEST___F2_R9_3_INVEST = New BCCAS.Data.GridViewImageColumn()
        Me.F2_R67_SUM___F2_R9_4_SUM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_SALDO = New BCCAS.Data.GridViewImageColumn()
        Me.GridViewTextBoxColumn14 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn15 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn16 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_NOT_USE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnRecommend = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbResidents.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbPRIM_REC_SEND
        '
        Me.tbPRIM_REC_SEND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_REC_SEND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM_REC_SEND.Location = New System.Drawing.Point(238, 112)
        Me.tbPRIM_REC_SEND.MaxLength = 50
        Me.tbPRIM_REC_SEND.Name = "tbPRIM_REC_SEND"
        Me.tbPRIM_REC_SEND.Size = New System.Drawing.Size(606, 20)
        Me.tbPRIM_REC_SEND.TabIndex = 6
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Location = New System.Drawing.Point(12, 112)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(220, 20)
        Me.Label63.TabIndex = 24
        Me.Label63.Text = "Причина рекомендации"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REC_SEND
        '
        Me.tbD_REC_SEND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REC_SEND.Location = New System.Drawing.Point(238, 88)
        Me.tbD_REC_SEND.MaxLength = 10
        Me.tbD_REC_SEND.Name = "tbD_REC_SEND"
        Me.tbD_REC_SEND.Size = New System.Drawing.Size(100, 20)
        Me.tbD_REC_SEND.TabIndex = 5
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(12, 87)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(220, 20)
        Me.Label45.TabIndex = 22
        Me.Label45.Text = "Дата рекомендации к передаче "
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindGroup)
        Me.GbResidents.Controls.Add(Me.cmbGroups)
        Me.GbResidents.Controls.Add(Me.Label4)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Controls.Add(Me.Label6)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 8)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(836, 68)
        Me.GbResidents.TabIndex = 0
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Условия отбора информации "
        '
        'btnFindGroup
        '
        Me.btnFindGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindGroup.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindGroup.Location = New System.Drawing.Point(804, 15)
        Me.btnFindGroup.Name = "btnFindGroup"
        Me.btnFindGroup.Size = New System.Drawing.Size(26, 23)
        Me.btnFindGroup.TabIndex = 2
        Me.btnFindGroup.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbGroups.Location = New System.Drawing.Point(190, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(608, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Группа Клиентов Банка"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(190, 41)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(608, 21)
        Me.cmbResidents.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(804, 40)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 4
        Me.btnFindResident.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GridUK)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(836, 277)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Список УК"
        '
        'GridUK
        '
        Me.GridUK.AllowUserToAddRows = False
        Me.GridUK.AllowUserToChooseRows = True
        Me.GridUK.AllowUserToDeleteRows = False
        Me.GridUK.AllowUserToOrderColumns = True
        Me.GridUK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridUK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridUK.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridUK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridUK.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridUK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridUK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn1, Me.UK_RESIDENT_ID, Me.PS_ID, Me.GridViewTextBoxColumn3, Me.GridViewImageColumn1, Me.GridViewImageColumn2, Me.PS_TYPE, Me.ACT, Me.NAMEB_OFORM, Me.N_PS, Me.D_PS, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewTextBoxColumn6, Me.GridViewTextBoxColumn7, Me.D_PRED, Me.GridViewTextBoxColumn8, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn11, Me.GridViewTextBoxColumn12, Me.VALK, Me.SUMK, Me.D_END, Me.R3_G7, Me.F2_R3_G8, Me.F2_R3_G10___F2_R3_1_G9, Me.GridViewTextBoxColumn13, Me.CHECK_321P, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE, Me.N_PS_MOD_LAST, Me.D_PS_MOD_LAST, Me.N_PS_DR, Me.F1_VBK_R7_2_1_PRIZ, Me.F1_7_2_KOD_DAYS, Me.F2_R61_G1___F2_R8_1_G1, Me.F2_R61_G2___F2_R8_1_G2, Me.F2_R61_G3___F2_R8_1_G3, Me.F2_R61_G4___F2_R8_1_G4, Me.F2_R62_G1___F2_R8_3_G1, Me.F2_R62_G2___F2_R8_3_G2, Me.F2_R66_INVEST___F2_R9_3_INVEST, Me.F2_R67_SUM___F2_R9_4_SUM, Me.PRIM, Me.PR_SALDO, Me.GridViewTextBoxColumn14, Me.GridViewTextBoxColumn15, Me.GridViewTextBoxColumn16, Me.U_ISB_ID, Me.PRIZ_138, Me.PRIZ_NOT_USE})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUK.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridUK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUK.Legend = Nothing
        Me.GridUK.Location = New System.Drawing.Point(3, 16)
        Me.GridUK.Name = "GridUK"
        Me.GridUK.ReadOnly = True
        Me.GridUK.RowHeadersVisible = False
        Me.GridUK.RowHeadersWidth = 45
        Me.GridUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUK.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridUK.RowTemplate.Height = 19
        Me.GridUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUK.Size = New System.Drawing.Size(830, 258)
        Me.GridUK.TabIndex = 10
        Me.GridUK.TabStop = False
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.AllowUserToSee = False
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridViewTextBoxColumn1.HeaderText = "BANK_ID"
        Me.GridViewTextBoxColumn1.IsPrimaryKey = True
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Visible = False
        '
        'UK_RESIDENT_ID
        '
        Me.UK_RESIDENT_ID.AllowUserToSee = False
        Me.UK_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.UK_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.UK_RESIDENT_ID.IsPrimaryKey = True
        Me.UK_RESIDENT_ID.Name = "UK_RESIDENT_ID"
        Me.UK_RESIDENT_ID.ReadOnly = True
        Me.UK_RESIDENT_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'GridViewTextBoxColumn3
        '
        Me.GridViewTextBoxColumn3.AllowUserToSee = False
        Me.GridViewTextBoxColumn3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn3.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridViewTextBoxColumn3.HeaderText = "IS_CONTRACT"
        Me.GridViewTextBoxColumn3.Name = "GridViewTextBoxColumn3"
        Me.GridViewTextBoxColumn3.ReadOnly = True
        Me.GridViewTextBoxColumn3.Visible = False
        '
        'GridViewImageColumn1
        '
        Me.GridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewImageColumn1.ColumnHeaderVisible = False
        Me.GridViewImageColumn1.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.GridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridViewImageColumn1.HeaderText = "Закрыт для редактирования"
        Me.GridViewImageColumn1.Image = Global.ELSANOR.My.Resources.Resources.img_Lock_16x16
        Me.GridViewImageColumn1.Name = "GridViewImageColumn1"
        Me.GridViewImageColumn1.ReadOnly = True
        Me.GridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GridViewImageColumn1.Width = 30
        '
        'GridViewImageColumn2
        '
        Me.GridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewImageColumn2.ColumnHeaderVisible = False
        Me.GridViewImageColumn2.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = Nothing
        Me.GridViewImageColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridViewImageColumn2.HeaderText = "Загружен из АБС"
        Me.GridViewImageColumn2.Image = Global.ELSANOR.My.Resources.Resources.img_Load_16x16
        Me.GridViewImageColumn2.Name = "GridViewImageColumn2"
        Me.GridViewImageColumn2.ReadOnly = True
        Me.GridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GridViewImageColumn2.Width = 30
        '
        'PS_TYPE
        '
        Me.PS_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_TYPE.DataPropertyName = "PS_TYPE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.DefaultCellStyle = DataGridViewCellStyle11
        Me.PS_TYPE.HeaderText = "Тип документа"
        Me.PS_TYPE.Name = "PS_TYPE"
        Me.PS_TYPE.ReadOnly = True
        Me.PS_TYPE.Width = 70
        '
        'ACT
        '
        Me.ACT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACT.DataPropertyName = "ACT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.DefaultCellStyle = DataGridViewCellStyle12
        Me.ACT.HeaderText = "Нормативный правовой акт Банка России"
        Me.ACT.Name = "ACT"
        Me.ACT.ReadOnly = True
        Me.ACT.Width = 90
        '
        'NAMEB_OFORM
        '
        Me.NAMEB_OFORM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB_OFORM.DataPropertyName = "NAMEB_OFORM"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.DefaultCellStyle = DataGridViewCellStyle13
        Me.NAMEB_OFORM.HeaderText = "Наименование банка УК ( ПС )"
        Me.NAMEB_OFORM.Name = "NAMEB_OFORM"
        Me.NAMEB_OFORM.ReadOnly = True
        Me.NAMEB_OFORM.Visible = False
        Me.NAMEB_OFORM.Width = 265
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle14
        Me.N_PS.HeaderText = "Номер УК ( ПС )"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 143
        '
        'D_PS
        '
        Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_PS.HeaderText = "Дата постановки на учёт"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS.Width = 85
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.GridViewTextBoxColumn4.DataPropertyName = "SALDO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridViewTextBoxColumn4.HeaderText = "Сальдо расчетов / Задолженность"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.ToolTipText = "Для контрактов: Сумма платежей - Сумма по ПД" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для  договоров: Начальная заду" & _
    "лженность + Сумма платежей - Сумма по ПД"
        Me.GridViewTextBoxColumn4.Visible = False
        Me.GridViewTextBoxColumn4.Width = 113
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.GridViewTextBoxColumn5.DataPropertyName = "ZADOL_DEBT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridViewTextBoxColumn5.HeaderText = "Задолженность (начальная)"
        Me.GridViewTextBoxColumn5.Name = "GridViewTextBoxColumn5"
        Me.GridViewTextBoxColumn5.ReadOnly = True
        Me.GridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn5.Visible = False
        '
        'GridViewTextBoxColumn6
        '
        Me.GridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn6.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.GridViewTextBoxColumn6.DataPropertyName = "SALDO_OPL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.GridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle18
        Me.GridViewTextBoxColumn6.HeaderText = "Сальдо расчетов / Задолженность (Сумма платежей)"
        Me.GridViewTextBoxColumn6.Name = "GridViewTextBoxColumn6"
        Me.GridViewTextBoxColumn6.ReadOnly = True
        Me.GridViewTextBoxColumn6.ToolTipText = "Графа 3 - Графа 4"
        Me.GridViewTextBoxColumn6.Visible = False
        Me.GridViewTextBoxColumn6.Width = 131
        '
        'GridViewTextBoxColumn7
        '
        Me.GridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.GridViewTextBoxColumn7.DataPropertyName = "SALDO_PD"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.GridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle19
        Me.GridViewTextBoxColumn7.HeaderText = "Сальдо расчетов / Задолженность (Сумма по ПД)"
        Me.GridViewTextBoxColumn7.Name = "GridViewTextBoxColumn7"
        Me.GridViewTextBoxColumn7.ReadOnly = True
        Me.GridViewTextBoxColumn7.ToolTipText = "Для контрактов: Графа 5 + Графа 8 - Графа 6 - Графа 7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для  договоров: Графа 5 - Графа 6"
        Me.GridViewTextBoxColumn7.Visible = False
        Me.GridViewTextBoxColumn7.Width = 123
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle20
        Me.D_PRED.HeaderText = "Дата представления документов"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Visible = False
        Me.D_PRED.Width = 98
        '
        'GridViewTextBoxColumn8
        '
        Me.GridViewTextBoxColumn8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn8.DataPropertyName = "NAMEP"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle21
        Me.GridViewTextBoxColumn8.HeaderText = "Наименование основного нерезидента"
        Me.GridViewTextBoxColumn8.Name = "GridViewTextBoxColumn8"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn8.Visible = False
        Me.GridViewTextBoxColumn8.Width = 195
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.DataPropertyName = "KODS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridViewTextBoxColumn9.HeaderText = "Код страны основного нерезидента"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Visible = False
        Me.GridViewTextBoxColumn9.Width = 90
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.DataPropertyName = "KODS_NAME"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridViewTextBoxColumn10.HeaderText = "Наименование страны основного нерезидента"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Visible = False
        Me.GridViewTextBoxColumn10.Width = 192
        '
        'GridViewTextBoxColumn11
        '
        Me.GridViewTextBoxColumn11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn11.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle24
        Me.GridViewTextBoxColumn11.HeaderText = "Номер контракта (договора)"
        Me.GridViewTextBoxColumn11.Name = "GridViewTextBoxColumn11"
        Me.GridViewTextBoxColumn11.ReadOnly = True
        Me.GridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn11.Width = 130
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.GridViewTextBoxColumn12.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle25
        Me.GridViewTextBoxColumn12.HeaderText = "Дата контракта (договора)"
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn12.Width = 83
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle26
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle27
        Me.SUMK.HeaderText = "Сумма контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUMK.Width = 120
        '
        'D_END
        '
        Me.D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_END.Width = 124
        '
        'R3_G7
        '
        Me.R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Me.R3_G7.DefaultCellStyle = DataGridViewCellStyle29
        Me.R3_G7.HeaderText = "Зачисление на счета за рубежом"
        Me.R3_G7.Name = "R3_G7"
        Me.R3_G7.ReadOnly = True
        Me.R3_G7.Visible = False
        Me.R3_G7.Width = 116
        '
        'F2_R3_G8
        '
        Me.F2_R3_G8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R3_G8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle30
        Me.F2_R3_G8.HeaderText = "Погашение за счёт валютной выручки"
        Me.F2_R3_G8.Name = "F2_R3_G8"
        Me.F2_R3_G8.ReadOnly = True
        Me.F2_R3_G8.Visible = False
        Me.F2_R3_G8.Width = 117
        '
        'F2_R3_G10___F2_R3_1_G9
        '
        Me.F2_R3_G10___F2_R3_1_G9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R3_G10___F2_R3_1_G9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle31
        Me.F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
        Me.F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
        Me.F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        Me.F2_R3_G10___F2_R3_1_G9.Visible = False
        Me.F2_R3_G10___F2_R3_1_G9.Width = 104
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn13.DataPropertyName = "VID_USLUG"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle32
        Me.GridViewTextBoxColumn13.HeaderText = "Код вида работ, услуг"
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.ToolTipText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельно" & _
    "сти и операций неторгового характера"
        Me.GridViewTextBoxColumn13.Visible = False
        Me.GridViewTextBoxColumn13.Width = 80
        '
        'CHECK_321P
        '
        Me.CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHECK_321P.DataPropertyName = "CHECK_321P"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.NullValue = Nothing
        Me.CHECK_321P.DefaultCellStyle = DataGridViewCellStyle33
        Me.CHECK_321P.HeaderText = "Контракт (договор) находится под особым контролем"
        Me.CHECK_321P.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.CHECK_321P.MinimumWidth = 25
        Me.CHECK_321P.Name = "CHECK_321P"
        Me.CHECK_321P.ReadOnly = True
        Me.CHECK_321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CHECK_321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CHECK_321P.Width = 140
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия на обслуживание"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.Width = 89
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle35
        Me.D_CLOSE.HeaderText = "Дата снятия с учёта"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.Width = 89
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle36
        Me.O_CLOSE.HeaderText = "Основание снятия с учёта"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.O_CLOSE.Width = 89
        '
        'N_PS_MOD_LAST
        '
        Me.N_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_MOD_LAST.DataPropertyName = "N_PS_MOD_LAST"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle37
        Me.N_PS_MOD_LAST.HeaderText = "Порядковый номер изменений раздела I ВБК"
        Me.N_PS_MOD_LAST.Name = "N_PS_MOD_LAST"
        Me.N_PS_MOD_LAST.ReadOnly = True
        Me.N_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_MOD_LAST.Width = 133
        '
        'D_PS_MOD_LAST
        '
        Me.D_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS_MOD_LAST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.D_PS_MOD_LAST.DataPropertyName = "D_PS_MOD_LAST"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle38
        Me.D_PS_MOD_LAST.HeaderText = "Дата внесения изменений в раздел I ВБК"
        Me.D_PS_MOD_LAST.Name = "D_PS_MOD_LAST"
        Me.D_PS_MOD_LAST.ReadOnly = True
        Me.D_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS_MOD_LAST.Width = 110
        '
        'N_PS_DR
        '
        Me.N_PS_DR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_DR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_DR.DataPropertyName = "N_PS_DR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.DefaultCellStyle = DataGridViewCellStyle39
        Me.N_PS_DR.HeaderText = "Ранее присвоенный номер УК ( ПС )"
        Me.N_PS_DR.Name = "N_PS_DR"
        Me.N_PS_DR.ReadOnly = True
        Me.N_PS_DR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_DR.Visible = False
        Me.N_PS_DR.Width = 145
        '
        'F1_VBK_R7_2_1_PRIZ
        '
        Me.F1_VBK_R7_2_1_PRIZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_VBK_R7_2_1_PRIZ.DataPropertyName = "F1_VBK_R7_2_1_PRIZ"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.F1_VBK_R7_2_1_PRIZ.DefaultCellStyle = DataGridViewCellStyle40
        Me.F1_VBK_R7_2_1_PRIZ.HeaderText = "Содержит условия пункта 8.5 181-И"
        Me.F1_VBK_R7_2_1_PRIZ.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.F1_VBK_R7_2_1_PRIZ.MinimumWidth = 25
        Me.F1_VBK_R7_2_1_PRIZ.Name = "F1_VBK_R7_2_1_PRIZ"
        Me.F1_VBK_R7_2_1_PRIZ.ReadOnly = True
        Me.F1_VBK_R7_2_1_PRIZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F1_VBK_R7_2_1_PRIZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F1_VBK_R7_2_1_PRIZ.Visible = False
        Me.F1_VBK_R7_2_1_PRIZ.Width = 115
        '
        'F1_7_2_KOD_DAYS
        '
        Me.F1_7_2_KOD_DAYS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_7_2_KOD_DAYS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F1_7_2_KOD_DAYS.DataPropertyName = "F1_7_2_KOD_DAYS"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.DefaultCellStyle = DataGridViewCellStyle41
        Me.F1_7_2_KOD_DAYS.HeaderText = "Код периодичности платежей"
        Me.F1_7_2_KOD_DAYS.Name = "F1_7_2_KOD_DAYS"
        Me.F1_7_2_KOD_DAYS.ReadOnly = True
        Me.F1_7_2_KOD_DAYS.Visible = False
        Me.F1_7_2_KOD_DAYS.Width = 99
        '
        'F2_R61_G1___F2_R8_1_G1
        '
        Me.F2_R61_G1___F2_R8_1_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G1___F2_R8_1_G1.DataPropertyName = "F2_R61_G1___F2_R8_1_G1"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.DefaultCellStyle = DataGridViewCellStyle42
        Me.F2_R61_G1___F2_R8_1_G1.HeaderText = "Фиксированный размер процентной ставки"
        Me.F2_R61_G1___F2_R8_1_G1.Name = "F2_R61_G1___F2_R8_1_G1"
        Me.F2_R61_G1___F2_R8_1_G1.ReadOnly = True
        Me.F2_R61_G1___F2_R8_1_G1.Visible = False
        Me.F2_R61_G1___F2_R8_1_G1.Width = 135
        '
        'F2_R61_G2___F2_R8_1_G2
        '
        Me.F2_R61_G2___F2_R8_1_G2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R61_G2___F2_R8_1_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G2___F2_R8_1_G2.DataPropertyName = "F2_R61_G2___F2_R8_1_G2"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.DefaultCellStyle = DataGridViewCellStyle43
        Me.F2_R61_G2___F2_R8_1_G2.HeaderText = "Код ставки ЛИБОР"
        Me.F2_R61_G2___F2_R8_1_G2.Name = "F2_R61_G2___F2_R8_1_G2"
        Me.F2_R61_G2___F2_R8_1_G2.ReadOnly = True
        Me.F2_R61_G2___F2_R8_1_G2.Visible = False
        Me.F2_R61_G2___F2_R8_1_G2.Width = 97
        '
        'F2_R61_G3___F2_R8_1_G3
        '
        Me.F2_R61_G3___F2_R8_1_G3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G3___F2_R8_1_G3.DataPropertyName = "F2_R61_G3___F2_R8_1_G3"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.DefaultCellStyle = DataGridViewCellStyle44
        Me.F2_R61_G3___F2_R8_1_G3.HeaderText = "Другие методы определения процентной ставки"
        Me.F2_R61_G3___F2_R8_1_G3.Name = "F2_R61_G3___F2_R8_1_G3"
        Me.F2_R61_G3___F2_R8_1_G3.ReadOnly = True
        Me.F2_R61_G3___F2_R8_1_G3.Visible = False
        Me.F2_R61_G3___F2_R8_1_G3.Width = 188
        '
        'F2_R61_G4___F2_R8_1_G4
        '
        Me.F2_R61_G4___F2_R8_1_G4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G4___F2_R8_1_G4.DataPropertyName = "F2_R61_G4___F2_R8_1_G4"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.DefaultCellStyle = DataGridViewCellStyle45
        Me.F2_R61_G4___F2_R8_1_G4.HeaderText = "Размер процентной надбавки"
        Me.F2_R61_G4___F2_R8_1_G4.Name = "F2_R61_G4___F2_R8_1_G4"
        Me.F2_R61_G4___F2_R8_1_G4.ReadOnly = True
        Me.F2_R61_G4___F2_R8_1_G4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R61_G4___F2_R8_1_G4.Visible = False
        Me.F2_R61_G4___F2_R8_1_G4.Width = 98
        '
        'F2_R62_G1___F2_R8_3_G1
        '
        Me.F2_R62_G1___F2_R8_3_G1.AllowUserToSee = False
        Me.F2_R62_G1___F2_R8_3_G1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R62_G1___F2_R8_3_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G1___F2_R8_3_G1.DataPropertyName = "F2_R62_G1___F2_R8_3_G1"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.DefaultCellStyle = DataGridViewCellStyle46
        Me.F2_R62_G1___F2_R8_3_G1.HeaderText = "Код валюты задолженности по основному долгу"
        Me.F2_R62_G1___F2_R8_3_G1.Name = "F2_R62_G1___F2_R8_3_G1"
        Me.F2_R62_G1___F2_R8_3_G1.ReadOnly = True
        Me.F2_R62_G1___F2_R8_3_G1.Visible = False
        Me.F2_R62_G1___F2_R8_3_G1.Width = 132
        '
        'F2_R62_G2___F2_R8_3_G2
        '
        Me.F2_R62_G2___F2_R8_3_G2.AllowUserToSee = False
        Me.F2_R62_G2___F2_R8_3_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R62_G2___F2_R8_3_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G2___F2_R8_3_G2.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.F2_R62_G2___F2_R8_3_G2.DataPropertyName = "F2_R62_G2___F2_R8_3_G2"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.F2_R62_G2___F2_R8_3_G2.DefaultCellStyle = DataGridViewCellStyle47
        Me.F2_R62_G2___F2_R8_3_G2.HeaderText = "Сумма задолженности по основному долгу"
        Me.F2_R62_G2___F2_R8_3_G2.Name = "F2_R62_G2___F2_R8_3_G2"
        Me.F2_R62_G2___F2_R8_3_G2.ReadOnly = True
        Me.F2_R62_G2___F2_R8_3_G2.Visible = False
        Me.F2_R62_G2___F2_R8_3_G2.Width = 132
        '
        'F2_R66_INVEST___F2_R9_3_INVEST
        '
        Me.F2_R66_INVEST___F2_R9_3_INVEST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DataPropertyName = "F2_R66_INVEST___F2_R9_3_INVEST"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = Nothing
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DefaultCellStyle = DataGridViewCellStyle48
        Me.F2_R66_INVEST___F2_R9_3_INVEST.HeaderText = "Отметка о наличии отношений прямого инвестирования"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Name = "F2_R66_INVEST___F2_R9_3_INVEST"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.ReadOnly = True
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R66_INVEST___F2_R9_3_INVEST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Visible = False
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Width = 144
        '
        'F2_R67_SUM___F2_R9_4_SUM
        '
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleNumber
        Me.F2_R67_SUM___F2_R9_4_SUM.DataPropertyName = "F2_R67_SUM___F2_R9_4_SUM"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        Me.F2_R67_SUM___F2_R9_4_SUM.DefaultCellStyle = DataGridViewCellStyle49
        Me.F2_R67_SUM___F2_R9_4_SUM.HeaderText = "Сумма залогового или другого обеспечения"
        Me.F2_R67_SUM___F2_R9_4_SUM.Name = "F2_R67_SUM___F2_R9_4_SUM"
        Me.F2_R67_SUM___F2_R9_4_SUM.ReadOnly = True
        Me.F2_R67_SUM___F2_R9_4_SUM.Visible = False
        Me.F2_R67_SUM___F2_R9_4_SUM.Width = 132
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle50
        Me.PRIM.HeaderText = "Особые отметки банка"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 182
        '
        'PR_SALDO
        '
        Me.PR_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_SALDO.DataPropertyName = "PR_SALDO"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = Nothing
        Me.PR_SALDO.DefaultCellStyle = DataGridViewCellStyle51
        Me.PR_SALDO.HeaderText = "Учитывать в расчётах все ДТ из подраздела III.II ВБК"
        Me.PR_SALDO.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_SALDO.Name = "PR_SALDO"
        Me.PR_SALDO.ReadOnly = True
        Me.PR_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_SALDO.Visible = False
        Me.PR_SALDO.Width = 134
        '
        'GridViewTextBoxColumn14
        '
        Me.GridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn14.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn14.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn14.DataPropertyName = "DKOR"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy HH:mm"
        Me.GridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle52
        Me.GridViewTextBoxColumn14.HeaderText = "Дата и время последней корректировки"
        Me.GridViewTextBoxColumn14.Name = "GridViewTextBoxColumn14"
        Me.GridViewTextBoxColumn14.ReadOnly = True
        Me.GridViewTextBoxColumn14.Visible = False
        Me.GridViewTextBoxColumn14.Width = 110
        '
        'GridViewTextBoxColumn15
        '
        Me.GridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn15.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn15.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn15.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.GridViewTextBoxColumn15.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle53
        Me.GridViewTextBoxColumn15.HeaderText = "Дата загрузки из АБС"
        Me.GridViewTextBoxColumn15.Name = "GridViewTextBoxColumn15"
        Me.GridViewTextBoxColumn15.ReadOnly = True
        Me.GridViewTextBoxColumn15.Visible = False
        Me.GridViewTextBoxColumn15.Width = 73
        '
        'GridViewTextBoxColumn16
        '
        Me.GridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn16.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn16.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn16.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.StyleDate
        Me.GridViewTextBoxColumn16.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle54
        Me.GridViewTextBoxColumn16.HeaderText = "Дата авторизации"
        Me.GridViewTextBoxColumn16.Name = "GridViewTextBoxColumn16"
        Me.GridViewTextBoxColumn16.ReadOnly = True
        Me.GridViewTextBoxColumn16.Visible = False
        Me.GridViewTextBoxColumn16.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle55
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор документа"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 221
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle56
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'PRIZ_NOT_USE
        '
        Me.PRIZ_NOT_USE.AllowUserToSee = False
        Me.PRIZ_NOT_USE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_NOT_USE.DataPropertyName = "PRIZ_NOT_USE"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.DefaultCellStyle = DataGridViewCellStyle57
        Me.PRIZ_NOT_USE.HeaderText = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.Name = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.ReadOnly = True
        Me.PRIZ_NOT_USE.Visible = False
        '
        'btnRecommend
        '
        Me.btnRecommend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRecommend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRecommend.Location = New System.Drawing.Point(638, 432)
        Me.btnRecommend.Name = "btnRecommend"
        Me.btnRecommend.Size = New System.Drawing.Size(100, 23)
        Me.btnRecommend.TabIndex = 102
        Me.btnRecommend.TabStop = False
        Me.btnRecommend.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(744, 432)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 23)
        Me.btnClose.TabIndex = 103
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        '
        'FrmMassRecommendtoTransfer4512U
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(856, 464)
        Me.Controls.Add(Me.btnRecommend)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbResidents)
        Me.Controls.Add(Me.tbPRIM_REC_SEND)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.tbD_REC_SEND)
        Me.Controls.Add(Me.Label45)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMassRecommendtoTransfer4512U"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Массовая рекомендация УК к передаче ЭСВТ и ЭСКР (4512-У)"
        Me.GbResidents.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbPRIM_REC_SEND As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents tbD_REC_SEND As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GridUK As BCCAS.Data.GridView
    Friend WithEvents GridViewTextBoxColumn1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UK_RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn3 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewImageColumn1 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents GridViewImageColumn2 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PS_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ACT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEB_OFORM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn5 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn6 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn8 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn10 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn11 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn12 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents R3_G7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R3_G8 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R3_G10___F2_R3_1_G9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn13 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CHECK_321P As BCCAS.Data.GridViewImageColumn
    Friend WithEvents D_OFORM_PEREVOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_MOD_LAST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS_MOD_LAST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS_DR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F1_VBK_R7_2_1_PRIZ As BCCAS.Data.GridViewImageColumn
    Friend WithEvents F1_7_2_KOD_DAYS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G1___F2_R8_1_G1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G2___F2_R8_1_G2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G3___F2_R8_1_G3 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R61_G4___F2_R8_1_G4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R62_G1___F2_R8_3_G1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R62_G2___F2_R8_3_G2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents F2_R66_INVEST___F2_R9_3_INVEST As BCCAS.Data.GridViewImageColumn
    Friend WithEvents F2_R67_SUM___F2_R9_4_SUM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_SALDO As BCCAS.Data.GridViewImageColumn
    Friend WithEvents GridViewTextBoxColumn14 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn15 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn16 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_NOT_USE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnRecommend As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
