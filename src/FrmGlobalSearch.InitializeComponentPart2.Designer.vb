Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11_1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'OKPOR
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OKPOR.DefaultCellStyle = DataGridViewCellStyle20
        Me.OKPOR.HeaderText = "ОКПО"
        Me.OKPOR.Name = "OKPOR"
        Me.OKPOR.ReadOnly = True
        Me.OKPOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OKPOR.Width = 73
        '
        'KSTR_NAME
        '
        Me.KSTR_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KSTR_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KSTR_NAME.DataPropertyName = "NAME_KSTR"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KSTR_NAME.DefaultCellStyle = DataGridViewCellStyle21
        Me.KSTR_NAME.HeaderText = "Страна регистрации"
        Me.KSTR_NAME.Name = "KSTR_NAME"
        Me.KSTR_NAME.ReadOnly = True
        Me.KSTR_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KSTR_NAME.Width = 150
        '
        'KSTR
        '
        Me.KSTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KSTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KSTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KSTR.DataPropertyName = "KSTR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KSTR.DefaultCellStyle = DataGridViewCellStyle26
        Me.KSTR.HeaderText = "Код страны регистрации"
        Me.KSTR.Name = "KSTR"
        Me.KSTR.ReadOnly = True
        Me.KSTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KSTR.Visible = False
        Me.KSTR.Width = 96
        '
        'DGREG
        '
        Me.DGREG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DGREG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGREG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DGREG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.DGREG.DataPropertyName = "DGREG"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.DGREG.DefaultCellStyle = DataGridViewCellStyle28
        Me.DGREG.HeaderText = "Дата гос. регистрации"
        Me.DGREG.Name = "DGREG"
        Me.DGREG.ReadOnly = True
        Me.DGREG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGREG.Visible = False
        '
        'OGRN
        '
        Me.OGRN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OGRN.DataPropertyName = "OGRN"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.DefaultCellStyle = DataGridViewCellStyle31
        Me.OGRN.HeaderText = "ОГРН"
        Me.OGRN.Name = "OGRN"
        Me.OGRN.ReadOnly = True
        Me.OGRN.Width = 105
        '
        'DGR
        '
        Me.DGR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DGR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DGR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.DGR.DataPropertyName = "DGR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "dd.MM.yyyy"
        Me.DGR.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGR.HeaderText = "Дата присвоения ОГРН"
        Me.DGR.Name = "DGR"
        Me.DGR.ReadOnly = True
        Me.DGR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGR.Width = 124
        '
        'CHECK321P
        '
        Me.CHECK321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHECK321P.DataPropertyName = "CHECK321P"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.CHECK321P.DefaultCellStyle = DataGridViewCellStyle40
        Me.CHECK321P.HeaderText = "Включать в 321-П"
        Me.CHECK321P.Image = My.Resources.Resources.img_Check_16x16
        Me.CHECK321P.Name = "CHECK321P"
        Me.CHECK321P.ReadOnly = True
        Me.CHECK321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CHECK321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CHECK321P.Width = 65
        '
        'DREG_BANK
        '
        Me.DREG_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DREG_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DREG_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DREG_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.DREG_BANK.DataPropertyName = "DREG_BANK"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.Format = "dd.MM.yyyy"
        Me.DREG_BANK.DefaultCellStyle = DataGridViewCellStyle41
        Me.DREG_BANK.HeaderText = "Дата регистрации в Банке"
        Me.DREG_BANK.Name = "DREG_BANK"
        Me.DREG_BANK.ReadOnly = True
        Me.DREG_BANK.Width = 128
        '
        'NSET
        '
        Me.NSET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NSET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NSET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NSET.DataPropertyName = "NSET"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NSET.DefaultCellStyle = DataGridViewCellStyle42
        Me.NSET.HeaderText = "Сетевой номер Операциониста"
        Me.NSET.Name = "NSET"
        Me.NSET.ReadOnly = True
        Me.NSET.Width = 101
        '
        'SERVICE_OFFICE
        '
        Me.SERVICE_OFFICE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SERVICE_OFFICE.DataPropertyName = "SERVICE_OFFICE"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.DefaultCellStyle = DataGridViewCellStyle43
        Me.SERVICE_OFFICE.HeaderText = "Обслуживающий офис Банка"
        Me.SERVICE_OFFICE.Name = "SERVICE_OFFICE"
        Me.SERVICE_OFFICE.ReadOnly = True
        Me.SERVICE_OFFICE.Width = 300
        '
        'FIO_OPER1
        '
        Me.FIO_OPER1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_OPER1.DataPropertyName = "FIO_OPER1"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER1.DefaultCellStyle = DataGridViewCellStyle44
        Me.FIO_OPER1.HeaderText = "ФИО Операциониста 1"
        Me.FIO_OPER1.Name = "FIO_OPER1"
        Me.FIO_OPER1.ReadOnly = True
        Me.FIO_OPER1.Width = 140
        '
        'FIO_OPER2
        '
        Me.FIO_OPER2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_OPER2.DataPropertyName = "FIO_OPER2"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER2.DefaultCellStyle = DataGridViewCellStyle45
        Me.FIO_OPER2.HeaderText = "ФИО Операциониста 2"
        Me.FIO_OPER2.Name = "FIO_OPER2"
        Me.FIO_OPER2.ReadOnly = True
        Me.FIO_OPER2.Visible = False
        Me.FIO_OPER2.Width = 140
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle46
        Me.PRIM.HeaderText = "Особые отметки"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 250
        '
        'PATH_TO_SELNEZO
        '
        Me.PATH_TO_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH_TO_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PATH_TO_SELNEZO.DataPropertyName = "PATH_TO_SELNEZO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH_TO_SELNEZO.DefaultCellStyle = DataGridViewCellStyle1
        Me.PATH_TO_SELNEZO.HeaderText = "Каталог для выгрузки ВК УВЭД"
        Me.PATH_TO_SELNEZO.Name = "PATH_TO_SELNEZO"
        Me.PATH_TO_SELNEZO.ReadOnly = True
        Me.PATH_TO_SELNEZO.Visible = False
        Me.PATH_TO_SELNEZO.Width = 250
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.GridViewTextBoxColumn1.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridViewTextBoxColumn1.HeaderText = "Дата загрузки из АБС"
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Visible = False
        Me.GridViewTextBoxColumn1.Width = 108
        '
        'TELEX
        '
        Me.TELEX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TELEX.DataPropertyName = "TELEX"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEX.DefaultCellStyle = DataGridViewCellStyle3
        Me.TELEX.HeaderText = "Базовый идентификатор"
        Me.TELEX.Name = "TELEX"
        Me.TELEX.ReadOnly = True
        Me.TELEX.Visible = False
        Me.TELEX.Width = 141
        '
        'cntMnuGrid
        '
        Me.cntMnuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShow, Me.mnuEdit, Me.mnuDelete, Me.mnuDeleteAll, Me.sepMnuGrid, Me.mnuLock, Me.mnuAuthorization})
        Me.cntMnuGrid.Name = "cntMnuGrid"
        Me.cntMnuGrid.Size = New System.Drawing.Size(285, 142)
        '
        'mnuShow
        '
        Me.mnuShow.Name = "mnuShow"
        Me.mnuShow.Size = New System.Drawing.Size(284, 22)
        Me.mnuShow.Text = "Перейти к документу"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = My.Resources.Resources.img_actionEDIT_24x24
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(284, 22)
        Me.mnuEdit.Text = "Изменить"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(284, 22)
        Me.mnuDelete.Text = "Удалить"
        '
        'mnuDeleteAll
        '
        Me.mnuDeleteAll.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.mnuDeleteAll.Name = "mnuDeleteAll"
        Me.mnuDeleteAll.Size = New System.Drawing.Size(284, 22)
        Me.mnuDeleteAll.Text = "Удалить досье"
        '
        'sepMnuGrid
        '
        Me.sepMnuGrid.Name = "sepMnuGrid"
        Me.sepMnuGrid.Size = New System.Drawing.Size(281, 6)
        '
        'mnuLock
        '
        Me.mnuLock.Name = "mnuLock"
        Me.mnuLock.Size = New System.Drawing.Size(284, 22)
        Me.mnuLock.Text = "Открыть/закрыть для редактирования"
        '
        'mnuAuthorization
        '
        Me.mnuAuthorization.Name = "mnuAuthorization"
        Me.mnuAuthorization.Size = New System.Drawing.Size(284, 22)
        Me.mnuAuthorization.Text = "Авторизовать/отменить авторизацию"
        '
        'tbTELEX
        '
        Me.tbTELEX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTELEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTELEX.ForeColor = System.Drawing.Color.Black
        Me.tbTELEX.Location = New System.Drawing.Point(188, 7)
        Me.tbTELEX.MaxLength = 40
        Me.tbTELEX.Name = "tbTELEX"
        Me.tbTELEX.Size = New System.Drawing.Size(675, 20)
        Me.tbTELEX.TabIndex = 1
        '
        'lbTELEX
        '
        Me.lbTELEX.BackColor = System.Drawing.Color.Silver
        Me.lbTELEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbTELEX.ForeColor = System.Drawing.Color.Black
        Me.lbTELEX.Location = New System.Drawing.Point(6, 7)
        Me.lbTELEX.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbTELEX.Name = "lbTELEX"
        Me.lbTELEX.Size = New System.Drawing.Size(176, 20)
        Me.lbTELEX.TabIndex = 10
        Me.lbTELEX.Text = "Базовый идентификатор"
        Me.lbTELEX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbOKPOR
        '
        Me.lbOKPOR.BackColor = System.Drawing.Color.Silver
        Me.lbOKPOR.ForeColor = System.Drawing.Color.Black
        Me.lbOKPOR.Location = New System.Drawing.Point(6, 103)
        Me.lbOKPOR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbOKPOR.Name = "lbOKPOR"
        Me.lbOKPOR.Size = New System.Drawing.Size(176, 20)
        Me.lbOKPOR.TabIndex = 14
        Me.lbOKPOR.Text = "ОКПО"
        Me.lbOKPOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOKPOR
        '
        Me.tbOKPOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOKPOR.ForeColor = System.Drawing.Color.Black
        Me.tbOKPOR.Location = New System.Drawing.Point(188, 103)
        Me.tbOKPOR.MaxLength = 10
        Me.tbOKPOR.Name = "tbOKPOR"
        Me.tbOKPOR.Size = New System.Drawing.Size(129, 20)
        Me.tbOKPOR.TabIndex = 7
        '
        'lbInnKppSeparator
        '
        Me.lbInnKppSeparator.BackColor = System.Drawing.Color.Silver
        Me.lbInnKppSeparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbInnKppSeparator.ForeColor = System.Drawing.Color.Black
        Me.lbInnKppSeparator.Location = New System.Drawing.Point(323, 79)
        Me.lbInnKppSeparator.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbInnKppSeparator.Name = "lbInnKppSeparator"
        Me.lbInnKppSeparator.Size = New System.Drawing.Size(28, 20)
        Me.lbInnKppSeparator.TabIndex = 13
        Me.lbInnKppSeparator.Text = "/"
        Me.lbInnKppSeparator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbKPP
        '
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.ForeColor = System.Drawing.Color.Black
        Me.tbKPP.Location = New System.Drawing.Point(357, 79)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(100, 20)
        Me.tbKPP.TabIndex = 6
        '
        'tbINN
        '
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.ForeColor = System.Drawing.Color.Black
        Me.tbINN.Location = New System.Drawing.Point(188, 79)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(129, 20)
        Me.tbINN.TabIndex = 5
        '
        'lbINN_KPP
        '
        Me.lbINN_KPP.BackColor = System.Drawing.Color.Silver
        Me.lbINN_KPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbINN_KPP.ForeColor = System.Drawing.Color.Black
        Me.lbINN_KPP.Location = New System.Drawing.Point(6, 79)
        Me.lbINN_KPP.Name = "lbINN_KPP"
        Me.lbINN_KPP.Size = New System.Drawing.Size(176, 20)
        Me.lbINN_KPP.TabIndex = 12
        Me.lbINN_KPP.Text = "ИНН / КПП"
        Me.lbINN_KPP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.ForeColor = System.Drawing.Color.Black
        Me.tbOGRN.Location = New System.Drawing.Point(188, 127)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(129, 20)
        Me.tbOGRN.TabIndex = 8
        '
        'lbOGRN
        '
        Me.lbOGRN.BackColor = System.Drawing.Color.Silver
        Me.lbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbOGRN.ForeColor = System.Drawing.Color.Black
        Me.lbOGRN.Location = New System.Drawing.Point(6, 127)
        Me.lbOGRN.Name = "lbOGRN"
        Me.lbOGRN.Size = New System.Drawing.Size(176, 20)
        Me.lbOGRN.TabIndex = 15
        Me.lbOGRN.Text = "ОГРН"
        Me.lbOGRN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNAMER
        '
        Me.lbNAMER.BackColor = System.Drawing.Color.Silver
        Me.lbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbNAMER.ForeColor = System.Drawing.Color.Black
        Me.lbNAMER.Location = New System.Drawing.Point(6, 55)
        Me.lbNAMER.Name = "lbNAMER"
        Me.lbNAMER.Size = New System.Drawing.Size(176, 20)
        Me.lbNAMER.TabIndex = 11
        Me.lbNAMER.Text = "Наименование"
        Me.lbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDogovor
        '
        Me.tabDogovor.BackColor = System.Drawing.SystemColors.Control
        Me.tabDogovor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDogovor.Controls.Add(Me.btnClearDogovor)
        Me.tabDogovor.Controls.Add(Me.btnFindDogovor)
        Me.tabDogovor.Controls.Add(Me.linkRangeDOG_D_LOAD)
        Me.tabDogovor.Controls.Add(Me.lbSeparatorDOG_D_LOAD)
        Me.tabDogovor.Controls.Add(Me.btnSelDOG_D_LOAD_END)
        Me.tabDogovor.Controls.Add(Me.tbDOG_D_LOAD_END)
        Me.tabDogovor.Controls.Add(Me.btnSelDOG_D_LOAD)
        Me.tabDogovor.Controls.Add(Me.tbDOG_D_LOAD)
        Me.tabDogovor.Controls.Add(Me.lbDOG_D_LOAD)
        Me.tabDogovor.Controls.Add(Me.gbDogovor)
        Me.tabDogovor.Controls.Add(Me.linkRangeD_END)
        Me.tabDogovor.Controls.Add(Me.lbSeparatorD_END)
        Me.tabDogovor.Controls.Add(Me.btnSelD_END_END)
        Me.tabDogovor.Controls.Add(Me.tbD_END_END)
        Me.tabDogovor.Controls.Add(Me.linkRangeD_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.lbSeparatorD_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.btnSelD_DOPSOGL_END)
        Me.tabDogovor.Controls.Add(Me.tbD_DOPSOGL_END)
        Me.tabDogovor.Controls.Add(Me.linkRangeD_KONTR)
        Me.tabDogovor.Controls.Add(Me.lbSeparatorD_KONTR)
        Me.tabDogovor.Controls.Add(Me.btnSelD_KONTR_END)
        Me.tabDogovor.Controls.Add(Me.tbD_KONTR_END)
        Me.tabDogovor.Controls.Add(Me.btnSelD_END)
        Me.tabDogovor.Controls.Add(Me.btnSelD_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.btnSelD_KONTR)
        Me.tabDogovor.Controls.Add(Me.tbD_END)
        Me.tabDogovor.Controls.Add(Me.lbD_END)
        Me.tabDogovor.Controls.Add(Me.tbSUMK)
        Me.tabDogovor.Controls.Add(Me.lbSUMK)
        Me.tabDogovor.Controls.Add(Me.cmbNAMEV)
        Me.tabDogovor.Controls.Add(Me.cmbKVALK)
        Me.tabDogovor.Controls.Add(Me.lbKVALK)
        Me.tabDogovor.Controls.Add(Me.tbD_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.lbD_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.tbN_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.lbN_DOPSOGL)
        Me.tabDogovor.Controls.Add(Me.tbD_KONTR)
        Me.tabDogovor.Controls.Add(Me.lbD_KONTR)
        Me.tabDogovor.Controls.Add(Me.tbN_KONTR)
        Me.tabDogovor.Controls.Add(Me.lbN_KONTR)
        Me.tabDogovor.Controls.Add(Me.tbD_U_ISB_ID)
        Me.tabDogovor.Controls.Add(Me.lbD_U_ISB_ID)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 25)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(871, 457)
        Me.tabDogovor.TabIndex = 1
        Me.tabDogovor.Text = "Контракт (договор)"
        '
        'btnClearDogovor
        '
        Me.btnClearDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearDogovor.Location = New System.Drawing.Point(789, 180)
        Me.btnClearDogovor.Name = "btnClearDogovor"
        Me.btnClearDogovor.Size = New System.Drawing.Size(75, 23)
        Me.btnClearDogovor.TabIndex = 15
        Me.btnClearDogovor.TabStop = False
        Me.btnClearDogovor.Text = "Очистить"
        Me.btnClearDogovor.UseVisualStyleBackColor = True
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Location = New System.Drawing.Point(708, 180)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(75, 23)
        Me.btnFindDogovor.TabIndex = 14
        Me.btnFindDogovor.Text = "Найти"
        Me.btnFindDogovor.UseVisualStyleBackColor = True
        '
        'linkRangeDOG_D_LOAD
        '
        Me.linkRangeDOG_D_LOAD.AutoSize = True
        Me.linkRangeDOG_D_LOAD.Location = New System.Drawing.Point(338, 35)
        Me.linkRangeDOG_D_LOAD.Name = "linkRangeDOG_D_LOAD"
        Me.linkRangeDOG_D_LOAD.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeDOG_D_LOAD.TabIndex = 46
        Me.linkRangeDOG_D_LOAD.TabStop = True
        Me.linkRangeDOG_D_LOAD.Text = "указать диапазон"
        '
        'lbSeparatorDOG_D_LOAD
        '
        Me.lbSeparatorDOG_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorDOG_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorDOG_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorDOG_D_LOAD.Location = New System.Drawing.Point(338, 31)
        Me.lbSeparatorDOG_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorDOG_D_LOAD.Name = "lbSeparatorDOG_D_LOAD"
        Me.lbSeparatorDOG_D_LOAD.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorDOG_D_LOAD.TabIndex = 45
        Me.lbSeparatorDOG_D_LOAD.Text = "—"
        Me.lbSeparatorDOG_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorDOG_D_LOAD.Visible = False
        '
        'btnSelDOG_D_LOAD_END
        '
        Me.btnSelDOG_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelDOG_D_LOAD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelDOG_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDOG_D_LOAD_END.Location = New System.Drawing.Point(478, 30)
        Me.btnSelDOG_D_LOAD_END.Name = "btnSelDOG_D_LOAD_END"
        Me.btnSelDOG_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDOG_D_LOAD_END.TabIndex = 43
        Me.btnSelDOG_D_LOAD_END.TabStop = False
        Me.btnSelDOG_D_LOAD_END.Visible = False
        '
        'tbDOG_D_LOAD_END
        '
        Me.tbDOG_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOG_D_LOAD_END.ForeColor = System.Drawing.Color.Black
        Me.tbDOG_D_LOAD_END.Location = New System.Drawing.Point(372, 31)
        Me.tbDOG_D_LOAD_END.MaxLength = 10
        Me.tbDOG_D_LOAD_END.Name = "tbDOG_D_LOAD_END"
        Me.tbDOG_D_LOAD_END.Size = New System.Drawing.Size(100, 20)
        Me.tbDOG_D_LOAD_END.TabIndex = 3
        Me.tbDOG_D_LOAD_END.Visible = False
        '
        'btnSelDOG_D_LOAD
        '
        Me.btnSelDOG_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelDOG_D_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelDOG_D_LOAD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDOG_D_LOAD.Location = New System.Drawing.Point(309, 30)
        Me.btnSelDOG_D_LOAD.Name = "btnSelDOG_D_LOAD"
        Me.btnSelDOG_D_LOAD.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDOG_D_LOAD.TabIndex = 41
        Me.btnSelDOG_D_LOAD.TabStop = False
        '
        'tbDOG_D_LOAD
        '
        Me.tbDOG_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOG_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.tbDOG_D_LOAD.Location = New System.Drawing.Point(203, 31)
        Me.tbDOG_D_LOAD.MaxLength = 10
        Me.tbDOG_D_LOAD.Name = "tbDOG_D_LOAD"
        Me.tbDOG_D_LOAD.Size = New System.Drawing.Size(100, 20)
        Me.tbDOG_D_LOAD.TabIndex = 2
        '
        'lbDOG_D_LOAD
        '
        Me.lbDOG_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbDOG_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbDOG_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbDOG_D_LOAD.Location = New System.Drawing.Point(6, 31)
        Me.lbDOG_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbDOG_D_LOAD.Name = "lbDOG_D_LOAD"
        Me.lbDOG_D_LOAD.Size = New System.Drawing.Size(191, 20)
        Me.lbDOG_D_LOAD.TabIndex = 44
        Me.lbDOG_D_LOAD.Text = "Дата загрузки из АБС"
        Me.lbDOG_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbDogovor
        '
        Me.gbDogovor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDogovor.Controls.Add(Me.GridDogovor)
        Me.gbDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDogovor.Location = New System.Drawing.Point(2, 203)
        Me.gbDogovor.Name = "gbDogovor"
        Me.gbDogovor.Size = New System.Drawing.Size(865, 250)
        Me.gbDogovor.TabIndex = 39
        Me.gbDogovor.TabStop = False
        Me.gbDogovor.Text = "Список соответствующих контрактов (договоров)"
        '
        'GridDogovor
        '
        Me.GridDogovor.AllowUserToAddRows = False
        Me.GridDogovor.AllowUserToDeleteRows = False
        Me.GridDogovor.AllowUserToOrderColumns = True
        Me.GridDogovor.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightGray
        Me.GridDogovor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.GridDogovor.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridDogovor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridDogovor.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDogovor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.GridDogovor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDogovor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOGOVOR_RESIDENT_ID, Me.DOG_ID, Me.DOG_NPP, Me.DOGOVOR_PR_CLOSE, Me.DOGOVOR_PR_LOAD, Me.DOGOVOR_NAMER, Me.N_KONTR, Me.D_KONTR, Me.N_DOPSOGL, Me.D_DOPSOGL, Me.VID_KONTR, Me.NAMEVID, Me.IN_PART_NAMEP, Me.IN_PART_KODS, Me.IN_PART_KODS_NAME, Me.VALK, Me.SUMK, Me.D_BEGIN, Me.D_END, Me.N_PS, Me.D_PS, Me.D_CLOSE, Me.R3_G7, Me.F2_R3_G8, Me.F2_R3_G10___F2_R3_1_G9, Me.CHECK_321P, Me.PRIM_PREDMET, Me.PRIM_FIO_OTV, Me.DOGOVOR_PRIM, Me.D_LOAD, Me.DOGOVOR_D_AUTHORISE, Me.U_ISB_ID})
        Me.GridDogovor.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDogovor.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridDogovor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDogovor.Legend = Nothing
        Me.GridDogovor.Location = New System.Drawing.Point(3, 16)
        Me.GridDogovor.Name = "GridDogovor"
        Me.GridDogovor.ReadOnly = True
        Me.GridDogovor.RowHeadersVisible = False
        Me.GridDogovor.RowHeadersWidth = 45
        Me.GridDogovor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDogovor.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GridDogovor.RowTemplate.Height = 19
        Me.GridDogovor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDogovor.Size = New System.Drawing.Size(859, 231)
        Me.GridDogovor.TabIndex = 2
        Me.GridDogovor.TabStop = False
        '
        'DOGOVOR_RESIDENT_ID
        '
        Me.DOGOVOR_RESIDENT_ID.AllowUserToSee = False
        Me.DOGOVOR_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOGOVOR_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOGOVOR_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOGOVOR_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.DOGOVOR_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.DOGOVOR_RESIDENT_ID.IsPrimaryKey = True
        Me.DOGOVOR_RESIDENT_ID.Name = "DOGOVOR_RESIDENT_ID"
        Me.DOGOVOR_RESIDENT_ID.ReadOnly = True
        Me.DOGOVOR_RESIDENT_ID.Visible = False
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.DOG_ID.HeaderText = "DOG_ID"
        Me.DOG_ID.IsPrimaryKey = True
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.DOG_NPP.HeaderText = "DOG_NPP"
        Me.DOG_NPP.IsPrimaryKey = True
        Me.DOG_NPP.Name = "DOG_NPP"
        Me.DOG_NPP.ReadOnly = True
        Me.DOG_NPP.Visible = False
        '
        'DOGOVOR_PR_CLOSE
        '
        Me.DOGOVOR_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOGOVOR_PR_CLOSE.ColumnHeaderVisible = False
        Me.DOGOVOR_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = "Nothing"
        Me.DOGOVOR_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle10
        Me.DOGOVOR_PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.DOGOVOR_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.DOGOVOR_PR_CLOSE.Name = "DOGOVOR_PR_CLOSE"
        Me.DOGOVOR_PR_CLOSE.ReadOnly = True
        Me.DOGOVOR_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DOGOVOR_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DOGOVOR_PR_CLOSE.Width = 30
        '
        'DOGOVOR_PR_LOAD
        '
        Me.DOGOVOR_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOGOVOR_PR_LOAD.ColumnHeaderVisible = False
        Me.DOGOVOR_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = "System.Drawing.Bitmap"
        Me.DOGOVOR_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle11
        Me.DOGOVOR_PR_LOAD.HeaderText = "Загружен из АБС"
        Me.DOGOVOR_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.DOGOVOR_PR_LOAD.Name = "DOGOVOR_PR_LOAD"
        Me.DOGOVOR_PR_LOAD.ReadOnly = True
        Me.DOGOVOR_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DOGOVOR_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DOGOVOR_PR_LOAD.Width = 30
        '
        'DOGOVOR_NAMER
        '
        Me.DOGOVOR_NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOGOVOR_NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOGOVOR_NAMER.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOGOVOR_NAMER.DefaultCellStyle = DataGridViewCellStyle15
        Me.DOGOVOR_NAMER.HeaderText = "Наименование Клиента Банка"
        Me.DOGOVOR_NAMER.Name = "DOGOVOR_NAMER"
        Me.DOGOVOR_NAMER.ReadOnly = True
        Me.DOGOVOR_NAMER.Width = 240
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle16
        Me.N_KONTR.HeaderText = "Номер контракта (договора)"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_KONTR.Width = 130
        '
        'D_KONTR
        '
        Me.D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle18
        Me.D_KONTR.HeaderText = "Дата контракта (договора)"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_KONTR.Width = 83
        '
        'N_DOPSOGL
        '
        Me.N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle19
        Me.N_DOPSOGL.HeaderText = "Номер доп. соглашения"
        Me.N_DOPSOGL.Name = "N_DOPSOGL"
        Me.N_DOPSOGL.ReadOnly = True
        Me.N_DOPSOGL.Width = 127
        '
        'D_DOPSOGL
        '
        Me.D_DOPSOGL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Font
        Me.D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Format = "dd.MM.yyyy"
        Me.D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle32
        Me.D_DOPSOGL.HeaderText = "Дата доп. соглашения"
        Me.D_DOPSOGL.Name = "D_DOPSOGL"
        Me.D_DOPSOGL.ReadOnly = True
        Me.D_DOPSOGL.Width = 83
        '
        'VID_KONTR
        '
        Me.VID_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle8
        Me.VID_KONTR.HeaderText = "Вид контракта (договора)"
        Me.VID_KONTR.Name = "VID_KONTR"
        Me.VID_KONTR.ReadOnly = True
        Me.VID_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VID_KONTR.Width = 72
        '
        'NAMEVID
        '
        Me.NAMEVID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEVID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEVID.DataPropertyName = "NAMEVID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEVID.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMEVID.HeaderText = "Наименование вида контракта (договора)"
        Me.NAMEVID.Name = "NAMEVID"
        Me.NAMEVID.ReadOnly = True
        Me.NAMEVID.Visible = False
        Me.NAMEVID.Width = 258
        '
        'IN_PART_NAMEP
        '
        Me.IN_PART_NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle20_1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.DefaultCellStyle = DataGridViewCellStyle20_1
        Me.IN_PART_NAMEP.HeaderText = "Наименование основного нерезидента"
        Me.IN_PART_NAMEP.Name = "IN_PART_NAMEP"
        Me.IN_PART_NAMEP.ReadOnly = True
        Me.IN_PART_NAMEP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IN_PART_NAMEP.Width = 195
        '
        'IN_PART_KODS
        '
        Me.IN_PART_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IN_PART_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_KODS.DataPropertyName = "IN_PART_KODS"
        DataGridViewCellStyle10_1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.DefaultCellStyle = DataGridViewCellStyle10_1
        Me.IN_PART_KODS.HeaderText = "Код страны основного нерезидента"
        Me.IN_PART_KODS.Name = "IN_PART_KODS"
        Me.IN_PART_KODS.ReadOnly = True
        Me.IN_PART_KODS.Visible = False
        Me.IN_PART_KODS.Width = 90
        '
        'IN_PART_KODS_NAME
        '
        Me.IN_PART_KODS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_KODS_NAME.DataPropertyName = "IN_PART_KODS_NAME"
        DataGridViewCellStyle11_1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.DefaultCellStyle = DataGridViewCellStyle11_1
        Me.IN_PART_KODS_NAME.HeaderText = "Наименование страны основного нерезидента"
        Me.IN_PART_KODS_NAME.Name = "IN_PART_KODS_NAME"
        Me.IN_PART_KODS_NAME.ReadOnly = True
        Me.IN_PART_KODS_NAME.Visible = False
        Me.IN_PART_KODS_NAME.Width = 192
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "KVALK"
    End Sub

End Class
