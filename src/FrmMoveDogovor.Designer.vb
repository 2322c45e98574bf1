<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMoveDogovor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMoveDogovor))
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
        Me.gbFiltr = New System.Windows.Forms.GroupBox()
        Me.dateSelectD_DOPSOGL_TO = New System.Windows.Forms.Button()
        Me.dateSelectD_DOPSOGL_FROM = New System.Windows.Forms.Button()
        Me.txtGroup = New System.Windows.Forms.Label()
        Me.btnFindGroup = New System.Windows.Forms.Button()
        Me.cmbGroup = New System.Windows.Forms.ComboBox()
        Me.cbD_END = New System.Windows.Forms.CheckBox()
        Me.btnClearFiltr = New System.Windows.Forms.Button()
        Me.txtD_DOPSOGL_TO = New System.Windows.Forms.Label()
        Me.btnFiltr = New System.Windows.Forms.Button()
        Me.tbD_DOPSOGL_TO = New System.Windows.Forms.TextBox()
        Me.txtD_DOPSOGL_FROM = New System.Windows.Forms.Label()
        Me.tbD_DOPSOGL_FROM = New System.Windows.Forms.TextBox()
        Me.txtD_DOPSOGL = New System.Windows.Forms.Label()
        Me.txtResident = New System.Windows.Forms.Label()
        Me.cmbResident = New System.Windows.Forms.ComboBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.txtMoveHelp = New System.Windows.Forms.Label()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbFilial = New System.Windows.Forms.ComboBox()
        Me.txtFilial = New System.Windows.Forms.Label()
        Me.btnOpenProtocol = New System.Windows.Forms.Button()
        Me.pgMoveDogovor = New System.Windows.Forms.ProgressBar()
        Me.txtGrid = New System.Windows.Forms.Label()
        Me.gvDogovor = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.cmbEqualResidents = New System.Windows.Forms.ComboBox()
        Me.txtEqualResidents = New System.Windows.Forms.Label()
        Me.txtMoveSchet = New System.Windows.Forms.Label()
        Me.cbMoveSchet = New System.Windows.Forms.CheckBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.gbFiltr.SuspendLayout()
        CType(Me.gvDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbFiltr
        '
        Me.gbFiltr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFiltr.Controls.Add(Me.dateSelectD_DOPSOGL_TO)
        Me.gbFiltr.Controls.Add(Me.dateSelectD_DOPSOGL_FROM)
        Me.gbFiltr.Controls.Add(Me.txtGroup)
        Me.gbFiltr.Controls.Add(Me.btnFindGroup)
        Me.gbFiltr.Controls.Add(Me.cmbGroup)
        Me.gbFiltr.Controls.Add(Me.cbD_END)
        Me.gbFiltr.Controls.Add(Me.btnClearFiltr)
        Me.gbFiltr.Controls.Add(Me.txtD_DOPSOGL_TO)
        Me.gbFiltr.Controls.Add(Me.btnFiltr)
        Me.gbFiltr.Controls.Add(Me.tbD_DOPSOGL_TO)
        Me.gbFiltr.Controls.Add(Me.txtD_DOPSOGL_FROM)
        Me.gbFiltr.Controls.Add(Me.tbD_DOPSOGL_FROM)
        Me.gbFiltr.Controls.Add(Me.txtD_DOPSOGL)
        Me.gbFiltr.Controls.Add(Me.txtResident)
        Me.gbFiltr.Controls.Add(Me.cmbResident)
        Me.gbFiltr.Controls.Add(Me.btnFindResident)
        Me.gbFiltr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbFiltr.Location = New System.Drawing.Point(12, 38)
        Me.gbFiltr.Name = "gbFiltr"
        Me.gbFiltr.Size = New System.Drawing.Size(746, 170)
        Me.gbFiltr.TabIndex = 1
        Me.gbFiltr.TabStop = False
        Me.gbFiltr.Text = "Условия отбора информации "
        '
        'dateSelectD_DOPSOGL_TO
        '
        Me.dateSelectD_DOPSOGL_TO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateSelectD_DOPSOGL_TO.Image = CType(resources.GetObject("dateSelectD_DOPSOGL_TO.Image"), System.Drawing.Image)
        Me.dateSelectD_DOPSOGL_TO.Location = New System.Drawing.Point(507, 76)
        Me.dateSelectD_DOPSOGL_TO.Name = "dateSelectD_DOPSOGL_TO"
        Me.dateSelectD_DOPSOGL_TO.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectD_DOPSOGL_TO.TabIndex = 46
        Me.dateSelectD_DOPSOGL_TO.TabStop = False
        '
        'dateSelectD_DOPSOGL_FROM
        '
        Me.dateSelectD_DOPSOGL_FROM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateSelectD_DOPSOGL_FROM.Image = CType(resources.GetObject("dateSelectD_DOPSOGL_FROM.Image"), System.Drawing.Image)
        Me.dateSelectD_DOPSOGL_FROM.Location = New System.Drawing.Point(334, 76)
        Me.dateSelectD_DOPSOGL_FROM.Name = "dateSelectD_DOPSOGL_FROM"
        Me.dateSelectD_DOPSOGL_FROM.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectD_DOPSOGL_FROM.TabIndex = 45
        Me.dateSelectD_DOPSOGL_FROM.TabStop = False
        '
        'txtGroup
        '
        Me.txtGroup.AutoSize = True
        Me.txtGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGroup.Location = New System.Drawing.Point(6, 24)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(130, 13)
        Me.txtGroup.TabIndex = 44
        Me.txtGroup.Text = "Группа Клиентов Банка "
        '
        'btnFindGroup
        '
        Me.btnFindGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindGroup.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindGroup.Location = New System.Drawing.Point(710, 20)
        Me.btnFindGroup.Name = "btnFindGroup"
        Me.btnFindGroup.Size = New System.Drawing.Size(30, 23)
        Me.btnFindGroup.TabIndex = 43
        Me.btnFindGroup.TabStop = False
        '
        'cmbGroup
        '
        Me.cmbGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroup.DisplayMember = "GROUP_NAME"
        Me.cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroup.Location = New System.Drawing.Point(157, 21)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(547, 21)
        Me.cmbGroup.TabIndex = 1
        Me.cmbGroup.ValueMember = "GROUP_ID"
        '
        'cbD_END
        '
        Me.cbD_END.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbD_END.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbD_END.Location = New System.Drawing.Point(6, 108)
        Me.cbD_END.Name = "cbD_END"
        Me.cbD_END.Size = New System.Drawing.Size(223, 17)
        Me.cbD_END.TabIndex = 5
        Me.cbD_END.Text = "Действующие контракты (договоры)"
        Me.cbD_END.UseVisualStyleBackColor = True
        '
        'btnClearFiltr
        '
        Me.btnClearFiltr.ForeColor = System.Drawing.Color.Black
        Me.btnClearFiltr.Location = New System.Drawing.Point(8, 141)
        Me.btnClearFiltr.Name = "btnClearFiltr"
        Me.btnClearFiltr.Size = New System.Drawing.Size(203, 23)
        Me.btnClearFiltr.TabIndex = 11
        Me.btnClearFiltr.Text = "Очистить условия отбора"
        Me.btnClearFiltr.UseVisualStyleBackColor = True
        '
        'txtD_DOPSOGL_TO
        '
        Me.txtD_DOPSOGL_TO.AutoSize = True
        Me.txtD_DOPSOGL_TO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_DOPSOGL_TO.Location = New System.Drawing.Point(380, 80)
        Me.txtD_DOPSOGL_TO.Name = "txtD_DOPSOGL_TO"
        Me.txtD_DOPSOGL_TO.Size = New System.Drawing.Size(19, 13)
        Me.txtD_DOPSOGL_TO.TabIndex = 36
        Me.txtD_DOPSOGL_TO.Text = "по"
        '
        'btnFiltr
        '
        Me.btnFiltr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFiltr.Location = New System.Drawing.Point(537, 141)
        Me.btnFiltr.Name = "btnFiltr"
        Me.btnFiltr.Size = New System.Drawing.Size(203, 23)
        Me.btnFiltr.TabIndex = 10
        Me.btnFiltr.Text = "Применить условия отбора"
        Me.btnFiltr.UseVisualStyleBackColor = True
        '
        'tbD_DOPSOGL_TO
        '
        Me.tbD_DOPSOGL_TO.Location = New System.Drawing.Point(404, 77)
        Me.tbD_DOPSOGL_TO.Name = "tbD_DOPSOGL_TO"
        Me.tbD_DOPSOGL_TO.Size = New System.Drawing.Size(100, 20)
        Me.tbD_DOPSOGL_TO.TabIndex = 4
        '
        'txtD_DOPSOGL_FROM
        '
        Me.txtD_DOPSOGL_FROM.AutoSize = True
        Me.txtD_DOPSOGL_FROM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_DOPSOGL_FROM.Location = New System.Drawing.Point(213, 80)
        Me.txtD_DOPSOGL_FROM.Name = "txtD_DOPSOGL_FROM"
        Me.txtD_DOPSOGL_FROM.Size = New System.Drawing.Size(13, 13)
        Me.txtD_DOPSOGL_FROM.TabIndex = 34
        Me.txtD_DOPSOGL_FROM.Text = "с"
        '
        'tbD_DOPSOGL_FROM
        '
        Me.tbD_DOPSOGL_FROM.Location = New System.Drawing.Point(231, 77)
        Me.tbD_DOPSOGL_FROM.Name = "tbD_DOPSOGL_FROM"
        Me.tbD_DOPSOGL_FROM.Size = New System.Drawing.Size(100, 20)
        Me.tbD_DOPSOGL_FROM.TabIndex = 3
        '
        'txtD_DOPSOGL
        '
        Me.txtD_DOPSOGL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_DOPSOGL.Location = New System.Drawing.Point(6, 80)
        Me.txtD_DOPSOGL.Name = "txtD_DOPSOGL"
        Me.txtD_DOPSOGL.Size = New System.Drawing.Size(183, 13)
        Me.txtD_DOPSOGL.TabIndex = 32
        Me.txtD_DOPSOGL.Text = "Дата последнего доп. соглашения"
        '
        'txtResident
        '
        Me.txtResident.AutoSize = True
        Me.txtResident.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtResident.Location = New System.Drawing.Point(6, 52)
        Me.txtResident.Name = "txtResident"
        Me.txtResident.Size = New System.Drawing.Size(80, 13)
        Me.txtResident.TabIndex = 26
        Me.txtResident.Text = "Клиент Банка "
        '
        'cmbResident
        '
        Me.cmbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResident.DisplayMember = "NAMER"
        Me.cmbResident.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResident.Location = New System.Drawing.Point(157, 49)
        Me.cmbResident.Name = "cmbResident"
        Me.cmbResident.Size = New System.Drawing.Size(547, 21)
        Me.cmbResident.TabIndex = 2
        Me.cmbResident.ValueMember = "RESIDENT_ID"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(710, 48)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(30, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'txtMoveHelp
        '
        Me.txtMoveHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMoveHelp.AutoSize = True
        Me.txtMoveHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtMoveHelp.ForeColor = System.Drawing.Color.DimGray
        Me.txtMoveHelp.Location = New System.Drawing.Point(9, 471)
        Me.txtMoveHelp.Name = "txtMoveHelp"
        Me.txtMoveHelp.Size = New System.Drawing.Size(564, 13)
        Me.txtMoveHelp.TabIndex = 33
        Me.txtMoveHelp.Text = "При приёме на обслуживание контракт (договор) будет загружен со всеми дополнитель" & _
            "ными соглашениями"
        '
        'btnMove
        '
        Me.btnMove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMove.Location = New System.Drawing.Point(11, 572)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(271, 33)
        Me.btnMove.TabIndex = 50
        Me.btnMove.Text = "Перенести выбранные контракты (договоры)"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(645, 14)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(114, 33)
        Me.btnClose.TabIndex = 55
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'cmbFilial
        '
        Me.cmbFilial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFilial.DisplayMember = "REGNB_NAMEB"
        Me.cmbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilial.Location = New System.Drawing.Point(169, 8)
        Me.cmbFilial.Name = "cmbFilial"
        Me.cmbFilial.Size = New System.Drawing.Size(589, 21)
        Me.cmbFilial.TabIndex = 0
        Me.cmbFilial.ValueMember = "BANK_ID"
        '
        'txtFilial
        '
        Me.txtFilial.AutoSize = True
        Me.txtFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFilial.Location = New System.Drawing.Point(16, 11)
        Me.txtFilial.Name = "txtFilial"
        Me.txtFilial.Size = New System.Drawing.Size(94, 13)
        Me.txtFilial.TabIndex = 41
        Me.txtFilial.Text = "Филиал Банка"
        '
        'btnOpenProtocol
        '
        Me.btnOpenProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenProtocol.BackColor = System.Drawing.SystemColors.Control
        Me.btnOpenProtocol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnOpenProtocol.Location = New System.Drawing.Point(286, 14)
        Me.btnOpenProtocol.Name = "btnOpenProtocol"
        Me.btnOpenProtocol.Size = New System.Drawing.Size(176, 33)
        Me.btnOpenProtocol.TabIndex = 52
        Me.btnOpenProtocol.Text = "Открыть протокол приёма"
        Me.btnOpenProtocol.UseVisualStyleBackColor = False
        Me.btnOpenProtocol.Visible = False
        '
        'pgMoveDogovor
        '
        Me.pgMoveDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgMoveDogovor.Location = New System.Drawing.Point(12, 559)
        Me.pgMoveDogovor.Name = "pgMoveDogovor"
        Me.pgMoveDogovor.Size = New System.Drawing.Size(746, 13)
        Me.pgMoveDogovor.TabIndex = 53
        Me.pgMoveDogovor.Visible = False
        '
        'txtGrid
        '
        Me.txtGrid.AutoSize = True
        Me.txtGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtGrid.Location = New System.Drawing.Point(12, 221)
        Me.txtGrid.Name = "txtGrid"
        Me.txtGrid.Size = New System.Drawing.Size(345, 13)
        Me.txtGrid.TabIndex = 55
        Me.txtGrid.Text = "Список контрактов (договоров) без постановки на учет:"
        '
        'gvDogovor
        '
        Me.gvDogovor.AllowUserToAddRows = False
        Me.gvDogovor.AllowUserToChooseRows = True
        Me.gvDogovor.AllowUserToDeleteRows = False
        Me.gvDogovor.AllowUserToOrderColumns = True
        Me.gvDogovor.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvDogovor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvDogovor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvDogovor.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvDogovor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvDogovor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvDogovor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.DOG_ID, Me.DOG_NPP, Me.N_KONTR, Me.D_KONTR, Me.N_DOPSOGL, Me.D_DOPSOGL, Me.NAMER, Me.NAMEP, Me.KVALK, Me.SUMK, Me.D_END})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvDogovor.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvDogovor.Legend = Nothing
        Me.gvDogovor.Location = New System.Drawing.Point(12, 238)
        Me.gvDogovor.Name = "gvDogovor"
        Me.gvDogovor.ReadOnly = True
        Me.gvDogovor.RowHeadersWidth = 45
        Me.gvDogovor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gvDogovor.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gvDogovor.RowsNumbering = True
        Me.gvDogovor.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gvDogovor.RowTemplate.Height = 19
        Me.gvDogovor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvDogovor.Size = New System.Drawing.Size(746, 230)
        Me.gvDogovor.TabIndex = 2
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        Me.BANK_ID.Width = 85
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
        Me.RESIDENT_ID.Width = 115
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.DOG_ID.HeaderText = "DOG_ID"
        Me.DOG_ID.IsPrimaryKey = True
        Me.DOG_ID.Name = "DOG_ID"
        Me.DOG_ID.ReadOnly = True
        Me.DOG_ID.Visible = False
        Me.DOG_ID.Width = 79
        '
        'DOG_NPP
        '
        Me.DOG_NPP.AllowUserToSee = False
        Me.DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle8
        Me.DOG_NPP.HeaderText = "DOG_NPP"
        Me.DOG_NPP.IsPrimaryKey = True
        Me.DOG_NPP.Name = "DOG_NPP"
        Me.DOG_NPP.ReadOnly = True
        Me.DOG_NPP.Visible = False
        Me.DOG_NPP.Width = 91
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle9
        Me.N_KONTR.HeaderText = "Номер договора"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 119
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle10
        Me.D_KONTR.HeaderText = "Дата договора"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 111
        '
        'N_DOPSOGL
        '
        Me.N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle11
        Me.N_DOPSOGL.HeaderText = "№ последнего доп. соглашения"
        Me.N_DOPSOGL.Name = "N_DOPSOGL"
        Me.N_DOPSOGL.ReadOnly = True
        Me.N_DOPSOGL.Width = 121
        '
        'D_DOPSOGL
        '
        Me.D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle12
        Me.D_DOPSOGL.HeaderText = "Дата последнего доп. соглашения"
        Me.D_DOPSOGL.Name = "D_DOPSOGL"
        Me.D_DOPSOGL.ReadOnly = True
        Me.D_DOPSOGL.Width = 153
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle13
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 105
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle14
        Me.NAMEP.HeaderText = "Иностранный контрагент"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.Width = 167
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle15
        Me.KVALK.HeaderText = "Код валюты контракта"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KVALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUMK.HeaderText = "Сумма  контракта"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 128
        '
        'D_END
        '
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle17
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Width = 171
        '
        'cmbEqualResidents
        '
        Me.cmbEqualResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEqualResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEqualResidents.Items.AddRange(New Object() {"ИНН / КПП", "ИНН / КПП и ОГРН", "Базового идентификатора", "Всех реквизитов"})
        Me.cmbEqualResidents.Location = New System.Drawing.Point(379, 500)
        Me.cmbEqualResidents.MaxLength = 50
        Me.cmbEqualResidents.Name = "cmbEqualResidents"
        Me.cmbEqualResidents.Size = New System.Drawing.Size(379, 21)
        Me.cmbEqualResidents.TabIndex = 61
        '
        'txtEqualResidents
        '
        Me.txtEqualResidents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEqualResidents.AutoSize = True
        Me.txtEqualResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtEqualResidents.Location = New System.Drawing.Point(9, 503)
        Me.txtEqualResidents.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtEqualResidents.Name = "txtEqualResidents"
        Me.txtEqualResidents.Size = New System.Drawing.Size(326, 13)
        Me.txtEqualResidents.TabIndex = 60
        Me.txtEqualResidents.Text = "Сопоставлять одинаковых Клиентов в филиалах на основании"
        '
        'txtMoveSchet
        '
        Me.txtMoveSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMoveSchet.AutoSize = True
        Me.txtMoveSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtMoveSchet.Location = New System.Drawing.Point(9, 531)
        Me.txtMoveSchet.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.txtMoveSchet.Name = "txtMoveSchet"
        Me.txtMoveSchet.Size = New System.Drawing.Size(338, 13)
        Me.txtMoveSchet.TabIndex = 63
        Me.txtMoveSchet.Text = "Переносить счета Клиентов, открытые в уполномоченном Банке"
        '
        'cbMoveSchet
        '
        Me.cbMoveSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMoveSchet.AutoSize = True
        Me.cbMoveSchet.BackColor = System.Drawing.Color.Transparent
        Me.cbMoveSchet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbMoveSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbMoveSchet.Location = New System.Drawing.Point(379, 531)
        Me.cbMoveSchet.Name = "cbMoveSchet"
        Me.cbMoveSchet.Size = New System.Drawing.Size(15, 14)
        Me.cbMoveSchet.TabIndex = 62
        Me.cbMoveSchet.UseVisualStyleBackColor = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.White
        Me.panelFooter.Controls.Add(Me.btnOpenProtocol)
        Me.panelFooter.Controls.Add(Me.btnClose)
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Location = New System.Drawing.Point(0, 558)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(770, 56)
        Me.panelFooter.TabIndex = 64
        '
        'FrmMoveDogovor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 614)
        Me.Controls.Add(Me.txtMoveSchet)
        Me.Controls.Add(Me.cbMoveSchet)
        Me.Controls.Add(Me.cmbEqualResidents)
        Me.Controls.Add(Me.txtEqualResidents)
        Me.Controls.Add(Me.txtMoveHelp)
        Me.Controls.Add(Me.txtGrid)
        Me.Controls.Add(Me.gvDogovor)
        Me.Controls.Add(Me.pgMoveDogovor)
        Me.Controls.Add(Me.cmbFilial)
        Me.Controls.Add(Me.txtFilial)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.gbFiltr)
        Me.Controls.Add(Me.panelFooter)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(786, 550)
        Me.Name = "FrmMoveDogovor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Перенос контрактов (договоров) без уникального номера из другого филиала Банка"
        Me.gbFiltr.ResumeLayout(False)
        Me.gbFiltr.PerformLayout()
        CType(Me.gvDogovor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbFiltr As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResident As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents txtResident As System.Windows.Forms.Label
    Friend WithEvents txtD_DOPSOGL As System.Windows.Forms.Label
    Friend WithEvents txtD_DOPSOGL_TO As System.Windows.Forms.Label
    Friend WithEvents tbD_DOPSOGL_TO As System.Windows.Forms.TextBox
    Friend WithEvents txtD_DOPSOGL_FROM As System.Windows.Forms.Label
    Friend WithEvents tbD_DOPSOGL_FROM As System.Windows.Forms.TextBox
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFiltr As System.Windows.Forms.Button
    Friend WithEvents cmbFilial As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilial As System.Windows.Forms.Label
    Friend WithEvents btnClearFiltr As System.Windows.Forms.Button
    Friend WithEvents btnOpenProtocol As System.Windows.Forms.Button
    Friend WithEvents pgMoveDogovor As System.Windows.Forms.ProgressBar
    Friend WithEvents cbD_END As System.Windows.Forms.CheckBox
    Friend WithEvents txtMoveHelp As System.Windows.Forms.Label
    Friend WithEvents txtGrid As System.Windows.Forms.Label
    Friend WithEvents gvDogovor As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents cmbEqualResidents As System.Windows.Forms.ComboBox
    Friend WithEvents txtEqualResidents As System.Windows.Forms.Label
    Friend WithEvents txtMoveSchet As System.Windows.Forms.Label
    Friend WithEvents cbMoveSchet As System.Windows.Forms.CheckBox
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents txtGroup As System.Windows.Forms.Label
    Friend WithEvents btnFindGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents dateSelectD_DOPSOGL_FROM As System.Windows.Forms.Button
    Friend WithEvents dateSelectD_DOPSOGL_TO As System.Windows.Forms.Button
End Class
