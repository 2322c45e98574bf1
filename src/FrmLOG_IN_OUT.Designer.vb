<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLOG_IN_OUT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLOG_IN_OUT))
        Me.gridLOG = New BCCAS.Data.GridView()
        Me.LOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION_LOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUMBER_LOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_LOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FORMAT_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NUMBER_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PATH_FILE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UPOLNOMB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridLOG
        '
        Me.gridLOG.AllowUserToAddRows = False
        Me.gridLOG.AllowUserToDeleteRows = False
        Me.gridLOG.AllowUserToOrderColumns = True
        Me.gridLOG.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridLOG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridLOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.gridLOG.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLOG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridLOG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLOG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LOG_ID, Me.DIRECTION_LOG, Me.NUMBER_LOG, Me.DATE_LOG, Me.FORMAT_DOC, Me.NAME_DOC, Me.NUMBER_DOC, Me.DATE_DOC, Me.N_PS, Me.NAMER, Me.PRIM, Me.PATH_FILE, Me.RESIDENT_ID, Me.PS_ID, Me.TYPE_DOC, Me.OPL_ID, Me.SPR_ID, Me.NPP, Me.DOG_ID, Me.DOG_NPP, Me.PD_ID, Me.VO_ID, Me.UPOLNOMB_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLOG.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridLOG.Legend = Nothing
        Me.gridLOG.Location = New System.Drawing.Point(1, 0)
        Me.gridLOG.Name = "gridLOG"
        Me.gridLOG.ReadOnly = True
        Me.gridLOG.RowHeadersVisible = False
        Me.gridLOG.RowHeadersWidth = 45
        Me.gridLOG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridLOG.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridLOG.RowTemplate.Height = 19
        Me.gridLOG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridLOG.Size = New System.Drawing.Size(671, 255)
        Me.gridLOG.TabIndex = 0
        '
        'LOG_ID
        '
        Me.LOG_ID.AllowUserToSee = False
        Me.LOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LOG_ID.DataPropertyName = "LOG_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LOG_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.LOG_ID.HeaderText = "LOG_ID"
        Me.LOG_ID.IsPrimaryKey = True
        Me.LOG_ID.Name = "LOG_ID"
        Me.LOG_ID.ReadOnly = True
        Me.LOG_ID.Visible = False
        Me.LOG_ID.Width = 93
        '
        'DIRECTION_LOG
        '
        Me.DIRECTION_LOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DIRECTION_LOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION_LOG.DataPropertyName = "DIRECTION_LOG"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DIRECTION_LOG.DefaultCellStyle = DataGridViewCellStyle6
        Me.DIRECTION_LOG.HeaderText = "Направление"
        Me.DIRECTION_LOG.Name = "DIRECTION_LOG"
        Me.DIRECTION_LOG.ReadOnly = True
        Me.DIRECTION_LOG.Width = 120
        '
        'NUMBER_LOG
        '
        Me.NUMBER_LOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUMBER_LOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUMBER_LOG.DataPropertyName = "NUMBER_LOG"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NUMBER_LOG.DefaultCellStyle = DataGridViewCellStyle7
        Me.NUMBER_LOG.HeaderText = "Регистрационный номер "
        Me.NUMBER_LOG.Name = "NUMBER_LOG"
        Me.NUMBER_LOG.ReadOnly = True
        Me.NUMBER_LOG.Width = 129
        '
        'DATE_LOG
        '
        Me.DATE_LOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_LOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_LOG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_LOG.DataPropertyName = "DATE_LOG"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.DATE_LOG.DefaultCellStyle = DataGridViewCellStyle8
        Me.DATE_LOG.HeaderText = "Дата регистрации"
        Me.DATE_LOG.Name = "DATE_LOG"
        Me.DATE_LOG.ReadOnly = True
        '
        'FORMAT_DOC
        '
        Me.FORMAT_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FORMAT_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FORMAT_DOC.DataPropertyName = "FORMAT_DOC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FORMAT_DOC.DefaultCellStyle = DataGridViewCellStyle9
        Me.FORMAT_DOC.HeaderText = "Формат документа "
        Me.FORMAT_DOC.Name = "FORMAT_DOC"
        Me.FORMAT_DOC.ReadOnly = True
        Me.FORMAT_DOC.Width = 99
        '
        'NAME_DOC
        '
        Me.NAME_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_DOC.DataPropertyName = "NAME_DOC"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAME_DOC.HeaderText = "Наименование документа"
        Me.NAME_DOC.Name = "NAME_DOC"
        Me.NAME_DOC.ReadOnly = True
        Me.NAME_DOC.Width = 128
        '
        'NUMBER_DOC
        '
        Me.NUMBER_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NUMBER_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NUMBER_DOC.DataPropertyName = "NUMBER_DOC"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NUMBER_DOC.DefaultCellStyle = DataGridViewCellStyle11
        Me.NUMBER_DOC.HeaderText = "Номер документа"
        Me.NUMBER_DOC.Name = "NUMBER_DOC"
        Me.NUMBER_DOC.ReadOnly = True
        Me.NUMBER_DOC.Width = 95
        '
        'DATE_DOC
        '
        Me.DATE_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_DOC.DataPropertyName = "DATE_DOC"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.DATE_DOC.DefaultCellStyle = DataGridViewCellStyle12
        Me.DATE_DOC.HeaderText = "Дата документа"
        Me.DATE_DOC.Name = "DATE_DOC"
        Me.DATE_DOC.ReadOnly = True
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle13
        Me.N_PS.HeaderText = "Номер УК (ПС)"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 120
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle14
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 129
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle15
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 130
        '
        'PATH_FILE
        '
        Me.PATH_FILE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH_FILE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PATH_FILE.DataPropertyName = "PATH_FILE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH_FILE.DefaultCellStyle = DataGridViewCellStyle16
        Me.PATH_FILE.HeaderText = "Полный путь к файлу документа"
        Me.PATH_FILE.Name = "PATH_FILE"
        Me.PATH_FILE.ReadOnly = True
        Me.PATH_FILE.Width = 130
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle17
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
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'TYPE_DOC
        '
        Me.TYPE_DOC.AllowUserToSee = False
        Me.TYPE_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_DOC.DataPropertyName = "TYPE_DOC"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_DOC.DefaultCellStyle = DataGridViewCellStyle19
        Me.TYPE_DOC.HeaderText = "TYPE_DOC"
        Me.TYPE_DOC.Name = "TYPE_DOC"
        Me.TYPE_DOC.ReadOnly = True
        Me.TYPE_DOC.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        '
        'SPR_ID
        '
        Me.SPR_ID.AllowUserToSee = False
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle21
        Me.SPR_ID.HeaderText = "SPR_ID"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Visible = False
        '
        'NPP
        '
        Me.NPP.AllowUserToSee = False
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle22
        Me.NPP.HeaderText = "NPP"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Visible = False
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle23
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
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle24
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
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle25
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'VO_ID
        '
        Me.VO_ID.AllowUserToSee = False
        Me.VO_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_ID.DataPropertyName = "VO_ID"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.DefaultCellStyle = DataGridViewCellStyle26
        Me.VO_ID.HeaderText = "VO_ID"
        Me.VO_ID.Name = "VO_ID"
        Me.VO_ID.ReadOnly = True
        Me.VO_ID.Visible = False
        '
        'UPOLNOMB_ID
        '
        Me.UPOLNOMB_ID.AllowUserToSee = False
        Me.UPOLNOMB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMB_ID.DataPropertyName = "UPOLNOMB_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.DefaultCellStyle = DataGridViewCellStyle27
        Me.UPOLNOMB_ID.HeaderText = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.Name = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.ReadOnly = True
        Me.UPOLNOMB_ID.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelete.Location = New System.Drawing.Point(88, 261)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(32, 23)
        Me.btnDelete.TabIndex = 54
        Me.btnDelete.TabStop = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(50, 261)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 55
        Me.btnEdit.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(12, 261)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 53
        Me.btnAdd.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(586, 261)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 56
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmLOG_IN_OUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 292)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gridLOG)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmLOG_IN_OUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал регистрации входящих и исходящих документов валютного контроля"
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridLOG As BCCAS.Data.GridView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents LOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION_LOG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUMBER_LOG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_LOG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FORMAT_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NUMBER_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PATH_FILE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UPOLNOMB_ID As BCCAS.Data.GridViewTextBoxColumn

End Class
