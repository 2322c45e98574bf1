<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSet_Rekv_PD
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
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.chkNoDate = New System.Windows.Forms.CheckBox()
        Me.btnFiltr = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnMonth_D_DOC_PO = New System.Windows.Forms.Button()
        Me.btnMonth_D_DOC_C = New System.Windows.Forms.Button()
        Me.tbD_DOC_PO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_DOC_C = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.grbGrid = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gridPD = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_STAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_TAX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_TAX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_IZM_FOR_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.pbPD = New System.Windows.Forms.ProgressBar()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.cmbDo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbValue = New System.Windows.Forms.TextBox()
        Me.btnMonth = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbREKV = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GbResidents.SuspendLayout()
        Me.grbGrid.SuspendLayout()
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.chkNoDate)
        Me.GbResidents.Controls.Add(Me.btnFiltr)
        Me.GbResidents.Controls.Add(Me.btnClear)
        Me.GbResidents.Controls.Add(Me.btnMonth_D_DOC_PO)
        Me.GbResidents.Controls.Add(Me.btnMonth_D_DOC_C)
        Me.GbResidents.Controls.Add(Me.tbD_DOC_PO)
        Me.GbResidents.Controls.Add(Me.Label10)
        Me.GbResidents.Controls.Add(Me.tbD_DOC_C)
        Me.GbResidents.Controls.Add(Me.Label9)
        Me.GbResidents.Controls.Add(Me.Label3)
        Me.GbResidents.Controls.Add(Me.btnFindPS)
        Me.GbResidents.Controls.Add(Me.cmbPS)
        Me.GbResidents.Controls.Add(Me.Label2)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Controls.Add(Me.Label6)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(12, 76)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(634, 150)
        Me.GbResidents.TabIndex = 4
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Условия отбора информации "
        '
        'chkNoDate
        '
        Me.chkNoDate.AutoSize = True
        Me.chkNoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNoDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoDate.Location = New System.Drawing.Point(11, 95)
        Me.chkNoDate.Name = "chkNoDate"
        Me.chkNoDate.Size = New System.Drawing.Size(276, 17)
        Me.chkNoDate.TabIndex = 9
        Me.chkNoDate.Text = "отобразить ПД, у которых не заполнен реквизит"
        Me.chkNoDate.UseVisualStyleBackColor = True
        '
        'btnFiltr
        '
        Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFiltr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFiltr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFiltr.Location = New System.Drawing.Point(450, 117)
        Me.btnFiltr.Name = "btnFiltr"
        Me.btnFiltr.Size = New System.Drawing.Size(174, 23)
        Me.btnFiltr.TabIndex = 11
        Me.btnFiltr.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(6, 117)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(174, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnMonth_D_DOC_PO
        '
        Me.btnMonth_D_DOC_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DOC_PO.Location = New System.Drawing.Point(467, 63)
        Me.btnMonth_D_DOC_PO.Name = "btnMonth_D_DOC_PO"
        Me.btnMonth_D_DOC_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_DOC_PO.TabIndex = 8
        Me.btnMonth_D_DOC_PO.TabStop = False
        '
        'btnMonth_D_DOC_C
        '
        Me.btnMonth_D_DOC_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DOC_C.Location = New System.Drawing.Point(277, 63)
        Me.btnMonth_D_DOC_C.Name = "btnMonth_D_DOC_C"
        Me.btnMonth_D_DOC_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_DOC_C.TabIndex = 6
        Me.btnMonth_D_DOC_C.TabStop = False
        '
        'tbD_DOC_PO
        '
        Me.tbD_DOC_PO.Location = New System.Drawing.Point(341, 64)
        Me.tbD_DOC_PO.MaxLength = 10
        Me.tbD_DOC_PO.Name = "tbD_DOC_PO"
        Me.tbD_DOC_PO.Size = New System.Drawing.Size(120, 20)
        Me.tbD_DOC_PO.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(312, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_DOC_C
        '
        Me.tbD_DOC_C.Location = New System.Drawing.Point(153, 64)
        Me.tbD_DOC_C.MaxLength = 10
        Me.tbD_DOC_C.Name = "tbD_DOC_C"
        Me.tbD_DOC_C.Size = New System.Drawing.Size(120, 20)
        Me.tbD_DOC_C.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(131, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Дата документа"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(598, 39)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 4
        Me.btnFindPS.TabStop = False
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(131, 40)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(463, 21)
        Me.cmbPS.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "УК ( ПС )"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(131, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(463, 21)
        Me.cmbResidents.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(598, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'grbGrid
        '
        Me.grbGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbGrid.Controls.Add(Me.Label4)
        Me.grbGrid.Controls.Add(Me.gridPD)
        Me.grbGrid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbGrid.Location = New System.Drawing.Point(12, 226)
        Me.grbGrid.Name = "grbGrid"
        Me.grbGrid.Size = New System.Drawing.Size(634, 274)
        Me.grbGrid.TabIndex = 12
        Me.grbGrid.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "(*) - в списке отображаются ПД доступные для редактирования"
        '
        'gridPD
        '
        Me.gridPD.AllowUserToAddRows = False
        Me.gridPD.AllowUserToChooseRows = True
        Me.gridPD.AllowUserToDeleteRows = False
        Me.gridPD.AllowUserToOrderColumns = True
        Me.gridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PD_ID, Me.N_PS, Me.N_GTD, Me.D_DOC, Me.KODD, Me.D_PRED_STAT, Me.D_PRED_TAX, Me.D_TAX, Me.D_IZM_FOR_KOR, Me.PR_NOT_CALC, Me.SPR_ID, Me.NPP, Me.VALP, Me.SUMP, Me.NAMER})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPD.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPD.Legend = Nothing
        Me.gridPD.Location = New System.Drawing.Point(11, 30)
        Me.gridPD.Name = "gridPD"
        Me.gridPD.ReadOnly = True
        Me.gridPD.RowHeadersVisible = False
        Me.gridPD.RowHeadersWidth = 25
        Me.gridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPD.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPD.RowTemplate.Height = 19
        Me.gridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPD.Size = New System.Drawing.Size(613, 227)
        Me.gridPD.TabIndex = 13
        Me.gridPD.TabStop = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        Me.PD_ID.Width = 68
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle7
        Me.N_PS.HeaderText = "Номер УК ( ПС )"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 140
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle8
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 140
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_DOC.HeaderText = "Дата документа"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 120
        '
        'KODD
        '
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle10
        Me.KODD.HeaderText = "Код вида документа"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 110
        '
        'D_PRED_STAT
        '
        Me.D_PRED_STAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_STAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_STAT.DataPropertyName = "D_PRED_STAT"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_PRED_STAT.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_PRED_STAT.HeaderText = "Дата представления статистической формы учёта перемещения товаров"
        Me.D_PRED_STAT.Name = "D_PRED_STAT"
        Me.D_PRED_STAT.ReadOnly = True
        Me.D_PRED_STAT.Width = 120
        '
        'D_PRED_TAX
        '
        Me.D_PRED_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_TAX.DataPropertyName = "D_PRED_TAX"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.D_PRED_TAX.DefaultCellStyle = DataGridViewCellStyle12
        Me.D_PRED_TAX.HeaderText = "Даты представления в налоговый орган заявления о ввозе товаров"
        Me.D_PRED_TAX.Name = "D_PRED_TAX"
        Me.D_PRED_TAX.ReadOnly = True
        Me.D_PRED_TAX.Width = 120
        '
        'D_TAX
        '
        Me.D_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_TAX.DataPropertyName = "D_TAX"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.D_TAX.DefaultCellStyle = DataGridViewCellStyle13
        Me.D_TAX.HeaderText = "Даты уплаты косвенных налогов"
        Me.D_TAX.Name = "D_TAX"
        Me.D_TAX.ReadOnly = True
        Me.D_TAX.Width = 120
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle14
        Me.D_IZM_FOR_KOR.HeaderText = "Дата документа - основания корректировки"
        Me.D_IZM_FOR_KOR.Name = "D_IZM_FOR_KOR"
        Me.D_IZM_FOR_KOR.ReadOnly = True
        Me.D_IZM_FOR_KOR.Width = 120
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle15
        Me.PR_NOT_CALC.HeaderText = "Не использовать в расчётах и не показывать в ВБК"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        '
        'SPR_ID
        '
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle16
        Me.SPR_ID.HeaderText = "Номер справки"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 110
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle17
        Me.NPP.HeaderText = "Номер строки в справке"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 110
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle18
        Me.VALP.HeaderText = "Код валюты документа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 110
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle19
        Me.SUMP.HeaderText = "Сумма в валюте документа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 124
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle20
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Width = 160
        '
        'pbPD
        '
        Me.pbPD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbPD.Location = New System.Drawing.Point(0, 536)
        Me.pbPD.Name = "pbPD"
        Me.pbPD.Size = New System.Drawing.Size(658, 23)
        Me.pbPD.TabIndex = 10
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(11, 508)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(200, 23)
        Me.btnRun.TabIndex = 16
        Me.btnRun.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(447, 508)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(200, 23)
        Me.BtnExit.TabIndex = 17
        Me.BtnExit.Text = "Закрыть"
        '
        'cmbDo
        '
        Me.cmbDo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDo.Location = New System.Drawing.Point(131, 42)
        Me.cmbDo.Name = "cmbDo"
        Me.cmbDo.Size = New System.Drawing.Size(169, 21)
        Me.cmbDo.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Действие"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbValue
        '
        Me.tbValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbValue.Enabled = False
        Me.tbValue.Location = New System.Drawing.Point(341, 43)
        Me.tbValue.MaxLength = 10
        Me.tbValue.Name = "tbValue"
        Me.tbValue.Size = New System.Drawing.Size(120, 20)
        Me.tbValue.TabIndex = 3
        '
        'btnMonth
        '
        Me.btnMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth.Enabled = False
        Me.btnMonth.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth.Location = New System.Drawing.Point(467, 42)
        Me.btnMonth.Name = "btnMonth"
        Me.btnMonth.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth.TabIndex = 14
        Me.btnMonth.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbREKV)
        Me.GroupBox1.Controls.Add(Me.btnMonth)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbValue)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbDo)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(634, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmbREKV
        '
        Me.cmbREKV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbREKV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbREKV.Location = New System.Drawing.Point(131, 16)
        Me.cmbREKV.Name = "cmbREKV"
        Me.cmbREKV.Size = New System.Drawing.Size(490, 21)
        Me.cmbREKV.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Реквизит"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSet_Rekv_PD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(658, 559)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.pbPD)
        Me.Controls.Add(Me.grbGrid)
        Me.Controls.Add(Me.GbResidents)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(674, 496)
        Me.Name = "FrmSet_Rekv_PD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Массовое заполнение / удаление информации в ПД"
        Me.Icon = My.Resources.Resources.ico_PD
        Me.GbResidents.ResumeLayout(False)
        Me.GbResidents.PerformLayout()
        Me.grbGrid.ResumeLayout(False)
        Me.grbGrid.PerformLayout()
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents grbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents gridPD As BCCAS.Data.GridView
    Friend WithEvents pbPD As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents cmbDo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents tbValue As System.Windows.Forms.TextBox
    Friend WithEvents btnMonth As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbD_DOC_C As System.Windows.Forms.TextBox
    Friend WithEvents btnMonth_D_DOC_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_DOC_C As System.Windows.Forms.Button
    Friend WithEvents tbD_DOC_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnFiltr As System.Windows.Forms.Button
    Friend WithEvents chkNoDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbREKV As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_STAT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_IZM_FOR_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_NOT_CALC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn

End Class
