<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSendCB_s102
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSendCB_s102))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMonth_D_CLOSE_PO = New System.Windows.Forms.Button()
        Me.btnMonth_D_CLOSE_C = New System.Windows.Forms.Button()
        Me.tbD_CLOSE_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbD_CLOSE_BEG = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grbPS_OPEN = New System.Windows.Forms.GroupBox()
        Me.gridPS = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.grbUsl = New System.Windows.Forms.GroupBox()
        Me.chkAllPS = New System.Windows.Forms.CheckBox()
        Me.btnUsl = New System.Windows.Forms.Button()
        Me.gbNotes = New System.Windows.Forms.GroupBox()
        Me.tbPrim = New System.Windows.Forms.TextBox()
        Me.gbGauge = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnProtocol = New System.Windows.Forms.Button()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.btnSEND_LOG_VBK = New System.Windows.Forms.Button()
        Me.chkChekingArchive = New System.Windows.Forms.CheckBox()
        Me.grbPS_OPEN.SuspendLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbUsl.SuspendLayout()
        Me.gbNotes.SuspendLayout()
        Me.gbGauge.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(701, 39)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btnMonth_D_CLOSE_PO
        '
        Me.btnMonth_D_CLOSE_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_CLOSE_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_PO.Location = New System.Drawing.Point(474, 17)
        Me.btnMonth_D_CLOSE_PO.Name = "btnMonth_D_CLOSE_PO"
        Me.btnMonth_D_CLOSE_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_CLOSE_PO.TabIndex = 7
        Me.btnMonth_D_CLOSE_PO.TabStop = False
        '
        'btnMonth_D_CLOSE_C
        '
        Me.btnMonth_D_CLOSE_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_CLOSE_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_C.Location = New System.Drawing.Point(301, 17)
        Me.btnMonth_D_CLOSE_C.Name = "btnMonth_D_CLOSE_C"
        Me.btnMonth_D_CLOSE_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_CLOSE_C.TabIndex = 4
        Me.btnMonth_D_CLOSE_C.TabStop = False
        '
        'tbD_CLOSE_END
        '
        Me.tbD_CLOSE_END.Location = New System.Drawing.Point(360, 18)
        Me.tbD_CLOSE_END.MaxLength = 10
        Me.tbD_CLOSE_END.Name = "tbD_CLOSE_END"
        Me.tbD_CLOSE_END.Size = New System.Drawing.Size(108, 20)
        Me.tbD_CLOSE_END.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(330, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "по"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(178, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "с"
        '
        'tbD_CLOSE_BEG
        '
        Me.tbD_CLOSE_BEG.Location = New System.Drawing.Point(195, 18)
        Me.tbD_CLOSE_BEG.MaxLength = 10
        Me.tbD_CLOSE_BEG.Name = "tbD_CLOSE_BEG"
        Me.tbD_CLOSE_BEG.Size = New System.Drawing.Size(100, 20)
        Me.tbD_CLOSE_BEG.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Дата снятия с учета"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbPS_OPEN
        '
        Me.grbPS_OPEN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPS_OPEN.Controls.Add(Me.gridPS)
        Me.grbPS_OPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPS_OPEN.Location = New System.Drawing.Point(8, 204)
        Me.grbPS_OPEN.Name = "grbPS_OPEN"
        Me.grbPS_OPEN.Size = New System.Drawing.Size(730, 214)
        Me.grbPS_OPEN.TabIndex = 13
        Me.grbPS_OPEN.TabStop = False
        Me.grbPS_OPEN.Text = "Список УК для формирования ВБК"
        '
        'gridPS
        '
        Me.gridPS.AllowUserToAddRows = False
        Me.gridPS.AllowUserToDeleteRows = False
        Me.gridPS.AllowUserToOrderColumns = True
        Me.gridPS.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightGray
        Me.gridPS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gridPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gridPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PS_ID, Me.D_PS, Me.N_PS, Me.NAMER, Me.D_CLOSE, Me.O_CLOSE, Me.N_KONTR, Me.D_KONTR, Me.D_END, Me.KVALK, Me.SUMK})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPS.DefaultCellStyle = DataGridViewCellStyle16
        Me.gridPS.Legend = Nothing
        Me.gridPS.Location = New System.Drawing.Point(11, 20)
        Me.gridPS.Name = "gridPS"
        Me.gridPS.ReadOnly = True
        Me.gridPS.RowHeadersVisible = False
        Me.gridPS.RowHeadersWidth = 25
        Me.gridPS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPS.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.gridPS.RowTemplate.Height = 19
        Me.gridPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPS.Size = New System.Drawing.Size(709, 188)
        Me.gridPS.TabIndex = 14
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle8
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'D_PS
        '
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_PS.HeaderText = "Дата постановки на учет"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Width = 80
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle10
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 140
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 230
        '
        'D_CLOSE
        '
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle12
        Me.D_CLOSE.HeaderText = "Дата снятия с учета"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Width = 80
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle25
        Me.O_CLOSE.HeaderText = "Основание снятия с учета"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Width = 90
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle26
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Visible = False
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle19
        Me.D_KONTR.HeaderText = "Дата подписания контракта"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Visible = False
        '
        'D_END
        '
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle20
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств по контракту"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Visible = False
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle21
        Me.KVALK.HeaderText = "Код валюты цены контракта"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Visible = False
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle29
        Me.SUMK.HeaderText = "Сумма контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Visible = False
        '
        'grbUsl
        '
        Me.grbUsl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbUsl.Controls.Add(Me.chkChekingArchive)
        Me.grbUsl.Controls.Add(Me.chkAllPS)
        Me.grbUsl.Controls.Add(Me.btnUsl)
        Me.grbUsl.Controls.Add(Me.Label7)
        Me.grbUsl.Controls.Add(Me.Label1)
        Me.grbUsl.Controls.Add(Me.tbD_CLOSE_BEG)
        Me.grbUsl.Controls.Add(Me.Label9)
        Me.grbUsl.Controls.Add(Me.btnMonth_D_CLOSE_PO)
        Me.grbUsl.Controls.Add(Me.Label10)
        Me.grbUsl.Controls.Add(Me.btnMonth_D_CLOSE_C)
        Me.grbUsl.Controls.Add(Me.tbD_CLOSE_END)
        Me.grbUsl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbUsl.Location = New System.Drawing.Point(8, 12)
        Me.grbUsl.Name = "grbUsl"
        Me.grbUsl.Size = New System.Drawing.Size(730, 137)
        Me.grbUsl.TabIndex = 0
        Me.grbUsl.TabStop = False
        Me.grbUsl.Text = "Условия отбора информации"
        '
        'chkAllPS
        '
        Me.chkAllPS.AutoSize = True
        Me.chkAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllPS.Location = New System.Drawing.Point(8, 42)
        Me.chkAllPS.Name = "chkAllPS"
        Me.chkAllPS.Size = New System.Drawing.Size(718, 17)
        Me.chkAllPS.TabIndex = 8
        Me.chkAllPS.Text = "Включить все УК, снятые с учета по основаниям, указанным в пунктах 6.1.1 и 6.1.3 " & _
            "Инструкции №181-И, и не переданные в ЦБ России"
        Me.chkAllPS.UseVisualStyleBackColor = True
        '
        'btnUsl
        '
        Me.btnUsl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUsl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUsl.Location = New System.Drawing.Point(631, 17)
        Me.btnUsl.Name = "btnUsl"
        Me.btnUsl.Size = New System.Drawing.Size(89, 22)
        Me.btnUsl.TabIndex = 10
        Me.btnUsl.Text = "Применить"
        Me.btnUsl.UseVisualStyleBackColor = True
        '
        'gbNotes
        '
        Me.gbNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotes.Controls.Add(Me.tbPrim)
        Me.gbNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbNotes.Location = New System.Drawing.Point(8, 155)
        Me.gbNotes.Name = "gbNotes"
        Me.gbNotes.Size = New System.Drawing.Size(730, 44)
        Me.gbNotes.TabIndex = 11
        Me.gbNotes.TabStop = False
        Me.gbNotes.Text = "Примечание для сопроводительного письма в ЦБ России"
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(8, 16)
        Me.tbPrim.MaxLength = 108
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(712, 20)
        Me.tbPrim.TabIndex = 12
        '
        'gbGauge
        '
        Me.gbGauge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGauge.Controls.Add(Me.ProgressBar1)
        Me.gbGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbGauge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbGauge.Location = New System.Drawing.Point(8, 425)
        Me.gbGauge.Name = "gbGauge"
        Me.gbGauge.Size = New System.Drawing.Size(730, 46)
        Me.gbGauge.TabIndex = 15
        Me.gbGauge.TabStop = False
        Me.gbGauge.Text = "Индикатор состояния процесса"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(716, 24)
        Me.ProgressBar1.TabIndex = 16
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(645, 485)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "Закрыть"
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtocol.Location = New System.Drawing.Point(172, 485)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(93, 23)
        Me.btnProtocol.TabIndex = 18
        Me.btnProtocol.Text = "Протокол"
        '
        'btnGo
        '
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnGo.Location = New System.Drawing.Point(546, 485)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(93, 23)
        Me.btnGo.TabIndex = 17
        Me.btnGo.Text = "Выполнить"
        '
        'btnSEND_LOG_VBK
        '
        Me.btnSEND_LOG_VBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSEND_LOG_VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSEND_LOG_VBK.Location = New System.Drawing.Point(8, 485)
        Me.btnSEND_LOG_VBK.Name = "btnSEND_LOG_VBK"
        Me.btnSEND_LOG_VBK.Size = New System.Drawing.Size(158, 23)
        Me.btnSEND_LOG_VBK.TabIndex = 19
        Me.btnSEND_LOG_VBK.Text = "Журнал регистрации ВБК"
        '
        'chkChekingArchive
        '
        Me.chkChekingArchive.AutoSize = True
        Me.chkChekingArchive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChekingArchive.Location = New System.Drawing.Point(8, 62)
        Me.chkChekingArchive.Name = "chkChekingArchive"
        Me.chkChekingArchive.Size = New System.Drawing.Size(275, 17)
        Me.chkChekingArchive.TabIndex = 39
        Me.chkChekingArchive.Text = "Проверить созданный архив на наличие файлов "
        Me.chkChekingArchive.UseVisualStyleBackColor = True
        '
        'FrmSendCB_s102
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 516)
        Me.Controls.Add(Me.btnSEND_LOG_VBK)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProtocol)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.gbGauge)
        Me.Controls.Add(Me.gbNotes)
        Me.Controls.Add(Me.grbUsl)
        Me.Controls.Add(Me.grbPS_OPEN)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(735, 554)
        Me.Name = "FrmSendCB_s102"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подготовка информации ВБК (контракты) для передачи в ЦБ России"
        Me.grbPS_OPEN.ResumeLayout(False)
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbUsl.ResumeLayout(False)
        Me.grbUsl.PerformLayout()
        Me.gbNotes.ResumeLayout(False)
        Me.gbNotes.PerformLayout()
        Me.gbGauge.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_CLOSE_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_CLOSE_C As System.Windows.Forms.Button
    Friend WithEvents tbD_CLOSE_END As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grbPS_OPEN As System.Windows.Forms.GroupBox
    Friend WithEvents gridPS As BCCAS.Data.GridView
    Friend WithEvents grbUsl As System.Windows.Forms.GroupBox
    Friend WithEvents gbNotes As System.Windows.Forms.GroupBox
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents gbGauge As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnProtocol As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents chkAllPS As System.Windows.Forms.CheckBox
    Friend WithEvents btnUsl As System.Windows.Forms.Button
    Friend WithEvents btnSEND_LOG_VBK As System.Windows.Forms.Button
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents chkChekingArchive As System.Windows.Forms.CheckBox
End Class
