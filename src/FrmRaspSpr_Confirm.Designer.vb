<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRaspSpr_Confirm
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
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRaspSpr_Confirm))
        Me.grbPD = New System.Windows.Forms.GroupBox()
        Me.gridPD = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PERERAB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_RASP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_OSTATOK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_POST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_SALDO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VEKSEL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_911 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_134 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.cntGridMnu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnFindGroup = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.btnRasp = New System.Windows.Forms.Button()
        Me.cmbDogovor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.cmbUK = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFindUK = New System.Windows.Forms.Button()
        Me.grbPD.SuspendLayout()
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntGridMnu.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbPD
        '
        Me.grbPD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPD.Controls.Add(Me.gridPD)
        Me.grbPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPD.Location = New System.Drawing.Point(6, 108)
        Me.grbPD.Name = "grbPD"
        Me.grbPD.Size = New System.Drawing.Size(825, 321)
        Me.grbPD.TabIndex = 81
        Me.grbPD.TabStop = False
        Me.grbPD.Text = "Список подтверждающих документов, участвующих в распределении"
        '
        'gridPD
        '
        Me.gridPD.AllowUserToAddRows = False
        Me.gridPD.AllowUserToDeleteRows = False
        Me.gridPD.AllowUserToOrderColumns = True
        Me.gridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.LightGray
        Me.gridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.gridPD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle62
        Me.gridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PD_ID, Me.PR_CLOSE, Me.TYPE, Me.PR_PERERAB, Me.N_GTD, Me.D_DOC, Me.KODD, Me.N_PS, Me.N_KONTR, Me.D_KONTR, Me.VID_KONTR, Me.VALK, Me.SUMK, Me.SUMK_RASP, Me.SUMK_OSTATOK, Me.VALP, Me.SUMP, Me.PRIZ_POST, Me.KOR, Me.N_KOR, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.DIRECTION, Me.SUMP_OZHID, Me.SUMK_OZHID, Me.D_OZHID, Me.KODS, Me.PRIM_VBK, Me.VEKSEL, Me.PR_911, Me.PR_134, Me.DKOR})
        Me.gridPD.ContextMenuOnRows = Me.cntGridMnu
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPD.DefaultCellStyle = DataGridViewCellStyle63
        Me.gridPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPD.Legend = Nothing
        Me.gridPD.Location = New System.Drawing.Point(3, 16)
        Me.gridPD.Name = "gridPD"
        Me.gridPD.ReadOnly = True
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.RowHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.gridPD.RowHeadersWidth = 35
        Me.gridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPD.RowsDefaultCellStyle = DataGridViewCellStyle65
        Me.gridPD.RowsNumbering = True
        Me.gridPD.RowTemplate.Height = 19
        Me.gridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPD.Size = New System.Drawing.Size(819, 302)
        Me.gridPD.TabIndex = 5
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle66
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle67
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AllowUserToSee = False
        Me.PR_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle68
        Me.PR_CLOSE.HeaderText = "PR_CLOSE"
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Visible = False
        '
        'TYPE
        '
        Me.TYPE.AllowUserToSee = False
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle69
        Me.TYPE.HeaderText = "TYPE"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Visible = False
        '
        'PR_PERERAB
        '
        Me.PR_PERERAB.AllowUserToSee = False
        Me.PR_PERERAB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PERERAB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PERERAB.DataPropertyName = "PR_PERERAB"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PERERAB.DefaultCellStyle = DataGridViewCellStyle70
        Me.PR_PERERAB.HeaderText = "PR_PERERAB"
        Me.PR_PERERAB.Name = "PR_PERERAB"
        Me.PR_PERERAB.ReadOnly = True
        Me.PR_PERERAB.Visible = False
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle71
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 150
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.Format = "dd.MM.yyyy"
        DataGridViewCellStyle72.NullValue = Nothing
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle72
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
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle73
        Me.KODD.HeaderText = "Код вида ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 60
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle74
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
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle75
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 200
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle76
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
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle77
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
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle78
        Me.VALK.HeaderText = "Код валюты контракта"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle79.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle79
        Me.SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 120
        '
        'SUMK_RASP
        '
        Me.SUMK_RASP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_RASP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_RASP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK_RASP.DataPropertyName = "SUMK_RASP"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle80.Format = "N2"
        Me.SUMK_RASP.DefaultCellStyle = DataGridViewCellStyle80
        Me.SUMK_RASP.HeaderText = "Распределено на платежи в валюте контракта"
        Me.SUMK_RASP.Name = "SUMK_RASP"
        Me.SUMK_RASP.ReadOnly = True
        Me.SUMK_RASP.Width = 120
        '
        'SUMK_OSTATOK
        '
        Me.SUMK_OSTATOK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OSTATOK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OSTATOK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK_OSTATOK.DataPropertyName = "SUMK_OSTATOK"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle81.Format = "N2"
        Me.SUMK_OSTATOK.DefaultCellStyle = DataGridViewCellStyle81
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
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle82
        Me.VALP.HeaderText = "Код валюты ПД"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 120
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle83
        Me.SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 120
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle84
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 130
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle85
        Me.KOR.HeaderText = "Признак изменения записи"
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Width = 142
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle86
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle87
        Me.PR_NOT_CALC.HeaderText = "Не учитывать в расчёте сальдо"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Width = 164
        '
        'PR_NOT_SALDO
        '
        Me.PR_NOT_SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle88
        Me.PR_NOT_SALDO.HeaderText = "Не использовать в расчёте сальдо, но показывать в ВБК"
        Me.PR_NOT_SALDO.Name = "PR_NOT_SALDO"
        Me.PR_NOT_SALDO.ReadOnly = True
        Me.PR_NOT_SALDO.Width = 191
        '
        'DIRECTION
        '
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle89
        Me.DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 126
        '
        'SUMP_OZHID
        '
        Me.SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP_OZHID.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle90.Format = "N2"
        Me.SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle90
        Me.SUMP_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте ПД"
        Me.SUMP_OZHID.Name = "SUMP_OZHID"
        Me.SUMP_OZHID.ReadOnly = True
        Me.SUMP_OZHID.Visible = False
        Me.SUMP_OZHID.Width = 134
        '
        'SUMK_OZHID
        '
        Me.SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OZHID.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle91.Format = "N2"
        Me.SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle91
        Me.SUMK_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте контракта"
        Me.SUMK_OZHID.Name = "SUMK_OZHID"
        Me.SUMK_OZHID.ReadOnly = True
        Me.SUMK_OZHID.Visible = False
        Me.SUMK_OZHID.Width = 165
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle92.Format = "dd.MM.yyyy"
        DataGridViewCellStyle92.NullValue = Nothing
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle92
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Visible = False
        Me.D_OZHID.Width = 123
        '
        'KODS
        '
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle93
        Me.KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Visible = False
        Me.KODS.Width = 197
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle94
        Me.PRIM_VBK.HeaderText = "Иная дополнительная информация (примечание)"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Visible = False
        Me.PRIM_VBK.Width = 105
        '
        'VEKSEL
        '
        Me.VEKSEL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VEKSEL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VEKSEL.DataPropertyName = "VEKSEL"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VEKSEL.DefaultCellStyle = DataGridViewCellStyle95
        Me.VEKSEL.HeaderText = "Информация о векселе"
        Me.VEKSEL.Name = "VEKSEL"
        Me.VEKSEL.ReadOnly = True
        Me.VEKSEL.Visible = False
        Me.VEKSEL.Width = 105
        '
        'PR_911
        '
        Me.PR_911.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle96
        Me.PR_911.HeaderText = "Оформление на основании 181-И пункта 8.1.1"
        Me.PR_911.Name = "PR_911"
        Me.PR_911.ReadOnly = True
        Me.PR_911.Visible = False
        Me.PR_911.Width = 161
        '
        'PR_134
        '
        Me.PR_134.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle97
        Me.PR_134.HeaderText = "Оформление на основании 181-И пункта 11.3"
        Me.PR_134.Name = "PR_134"
        Me.PR_134.ReadOnly = True
        Me.PR_134.Visible = False
        Me.PR_134.Width = 161
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle98.Format = "dd.MM.yyyy"
        DataGridViewCellStyle98.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle98
        Me.DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 176
        '
        'cntGridMnu
        '
        Me.cntGridMnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOplata})
        Me.cntGridMnu.Name = "cntGridMnu"
        Me.cntGridMnu.Size = New System.Drawing.Size(245, 26)
        '
        'mnuOplata
        '
        Me.mnuOplata.Name = "mnuOplata"
        Me.mnuOplata.Size = New System.Drawing.Size(244, 22)
        Me.mnuOplata.Text = "Распределение ПД на платежи"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(756, 437)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 80
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnFindGroup
        '
        Me.btnFindGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindGroup.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindGroup.Location = New System.Drawing.Point(805, 8)
        Me.btnFindGroup.Name = "btnFindGroup"
        Me.btnFindGroup.Size = New System.Drawing.Size(26, 23)
        Me.btnFindGroup.TabIndex = 78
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
        Me.Label29.TabIndex = 77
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
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(805, 33)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 76
        Me.btnFindResident.TabStop = False
        '
        'btnRasp
        '
        Me.btnRasp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRasp.Location = New System.Drawing.Point(6, 437)
        Me.btnRasp.Name = "btnRasp"
        Me.btnRasp.Size = New System.Drawing.Size(182, 23)
        Me.btnRasp.TabIndex = 82
        Me.btnRasp.TabStop = False
        Me.btnRasp.Text = "Распределение ПД на платежи"
        Me.btnRasp.UseVisualStyleBackColor = True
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
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Номер контракта"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(805, 58)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 88
        Me.btnFindDogovor.TabStop = False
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
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindUK
        '
        Me.btnFindUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindUK.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindUK.Location = New System.Drawing.Point(805, 83)
        Me.btnFindUK.Name = "btnFindUK"
        Me.btnFindUK.Size = New System.Drawing.Size(26, 23)
        Me.btnFindUK.TabIndex = 86
        Me.btnFindUK.TabStop = False
        '
        'FrmRaspSpr_Confirm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 466)
        Me.Controls.Add(Me.cmbDogovor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFindDogovor)
        Me.Controls.Add(Me.cmbUK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnFindUK)
        Me.Controls.Add(Me.btnRasp)
        Me.Controls.Add(Me.grbPD)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFindGroup)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cmbResidents)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFindResident)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmRaspSpr_Confirm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Распределение подтверждающих документов"
        Me.grbPD.ResumeLayout(False)
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntGridMnu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbPD As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFindGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents gridPD As BCCAS.Data.GridView
    Friend WithEvents cntGridMnu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOplata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_PERERAB As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VID_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_RASP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_OSTATOK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_POST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_NOT_CALC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_NOT_SALDO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VEKSEL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_911 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_134 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnRasp As Button
    Friend WithEvents cmbDogovor As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnFindDogovor As Button
    Friend WithEvents cmbUK As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnFindUK As Button
End Class
