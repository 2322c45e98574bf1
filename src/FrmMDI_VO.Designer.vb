<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_VO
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
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator6 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator7 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator5 As System.Windows.Forms.ToolStripSeparator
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
        Me.GridVO = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAdd138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAdd117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAddSeparatorVO = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAddVO = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuToOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterUKOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_138_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_N_DOG_D_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR_DR_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewImageColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_IZM_FOR_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_UVED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UVED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_BCARD = New BCCAS.Data.GridViewImageColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_GUID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UNLOAD_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.DocumentsContextMenuAdd.SuspendLayout()
        Me.DocumentsContextMenuFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator1"
        menuSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator2
        '
        menuSeparator2.Name = "menuSeparator2"
        menuSeparator2.Size = New System.Drawing.Size(336, 6)
        '
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'menuMassSeparator2
        '
        menuMassSeparator2.Name = "menuMassSeparator2"
        menuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'menuSeparator3
        '
        menuSeparator3.Name = "menuSeparator3"
        menuSeparator3.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator6
        '
        menuSeparator6.Name = "menuSeparator6"
        menuSeparator6.Size = New System.Drawing.Size(336, 6)
        '
        'menuFilterSeparator1
        '
        menuFilterSeparator1.Name = "menuFilterSeparator1"
        menuFilterSeparator1.Size = New System.Drawing.Size(242, 6)
        '
        'menuFilterSeparator4
        '
        menuFilterSeparator4.Name = "menuFilterSeparator4"
        menuFilterSeparator4.Size = New System.Drawing.Size(242, 6)
        '
        'menuSeparator7
        '
        menuSeparator7.Name = "menuSeparator7"
        menuSeparator7.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator4
        '
        menuSeparator4.Name = "menuSeparator4"
        menuSeparator4.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator5
        '
        menuSeparator5.Name = "menuSeparator5"
        menuSeparator5.Size = New System.Drawing.Size(336, 6)
        '
        'GridVO
        '
        Me.GridVO.AllowUserToAddRows = False
        Me.GridVO.AllowUserToChooseRows = True
        Me.GridVO.AllowUserToDeleteRows = False
        Me.GridVO.AllowUserToOrderColumns = True
        Me.GridVO.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridVO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridVO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridVO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridVO.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridVO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.VO_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.PRIZ_138_TEXT, Me.N_PS_N_DOG_D_DOG, Me.N_PS, Me.N_DOG, Me.D_DOG, Me.D_PRED, Me.D_PRED_BANK, Me.D_ACCEPT, Me.D_SPR_DR_BANK, Me.N_SCHET, Me.KODS_IN_BANK, Me.KOR, Me.N_KOR, Me.D_IZM_FOR_KOR, Me.SPR_ID, Me.NPP, Me.N_UVED, Me.D_UVED, Me.D_SPR, Me.DIRECTION, Me.KODOP, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.D_AVANS, Me.D_OZHID, Me.PR_PRED_DOC, Me.PRIM, Me.PRIZ_BCARD, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.U_ISB_ID, Me.SPR_GUID, Me.D_UNLOAD_SELNEZO, Me.SPR_ID_SELNEZO, Me.NPP_SELNEZO, Me.UNI_ID, Me.PRIZ_138, Me.SCHET_ID})
        Me.GridVO.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridVO.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridVO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVO.Legend = Nothing
        Me.GridVO.Location = New System.Drawing.Point(0, 0)
        Me.GridVO.Name = "GridVO"
        Me.GridVO.ReadOnly = True
        Me.GridVO.RowHeadersVisible = False
        Me.GridVO.RowHeadersWidth = 45
        Me.GridVO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridVO.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridVO.RowTemplate.Height = 19
        Me.GridVO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridVO.Size = New System.Drawing.Size(905, 512)
        Me.GridVO.TabIndex = 3
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, menuSeparator1, Me.menuLock, Me.menuAuthorisation, menuSeparator2, Me.menuMass, menuSeparator3, Me.menuView, Me.menuPrint, menuSeparator4, Me.menuToOplata, menuSeparator5, Me.menuCopyValue, Me.menuSearch, menuSeparator6, Me.menuFilter, menuSeparator7, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(340, 332)
        '
        'menuAdd
        '
        Me.menuAdd.DropDown = Me.DocumentsContextMenuAdd
        Me.menuAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(339, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'DocumentsContextMenuAdd
        '
        Me.DocumentsContextMenuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd181, Me.menuAdd138, Me.menuAdd117, Me.menuAddSeparatorVO, Me.menuAddVO})
        Me.DocumentsContextMenuAdd.Name = "SPDContextMenuAdd"
        Me.DocumentsContextMenuAdd.OwnerItem = Me.menuAdd
        Me.DocumentsContextMenuAdd.Size = New System.Drawing.Size(294, 98)
        '
        'menuAdd181
        '
        Me.menuAdd181.Name = "menuAdd181"
        Me.menuAdd181.Size = New System.Drawing.Size(293, 22)
        Me.menuAdd181.Text = "Справка по форме АСВКБ"
        '
        'menuAdd138
        '
        Me.menuAdd138.Name = "menuAdd138"
        Me.menuAdd138.Size = New System.Drawing.Size(293, 22)
        Me.menuAdd138.Text = "Справка по форме Инструкции 138-И"
        '
        'menuAdd117
        '
        Me.menuAdd117.Name = "menuAdd117"
        Me.menuAdd117.Size = New System.Drawing.Size(293, 22)
        Me.menuAdd117.Text = "Справка по форме Инструкции 117-И"
        '
        'menuAddSeparatorVO
        '
        Me.menuAddSeparatorVO.Name = "menuAddSeparatorVO"
        Me.menuAddSeparatorVO.Size = New System.Drawing.Size(290, 6)
        '
        'menuAddVO
        '
        Me.menuAddVO.Name = "menuAddVO"
        Me.menuAddVO.Size = New System.Drawing.Size(293, 22)
        Me.menuAddVO.Text = "Валютная операция в текущую справку"
        '
        'menuEdit
        '
        Me.menuEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(339, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(339, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuLock
        '
        Me.menuLock.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(339, 22)
        Me.menuLock.Text = "Открыть/закрыть документ для редактирования"
        '
        'menuAuthorisation
        '
        Me.menuAuthorisation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuAuthorisation.Name = "menuAuthorisation"
        Me.menuAuthorisation.Size = New System.Drawing.Size(339, 22)
        Me.menuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock, menuMassSeparator2, Me.menuMassAuthorisation, Me.menuMassUnauthorisation})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(339, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuMassUnlock
        '
        Me.menuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.menuMassUnlock.Name = "menuMassUnlock"
        Me.menuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnlock.Text = "Открыть для редактирования"
        '
        'menuMassLock
        '
        Me.menuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.menuMassLock.Name = "menuMassLock"
        Me.menuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassLock.Text = "Закрыть для редактирования"
        '
        'menuMassAuthorisation
        '
        Me.menuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.menuMassAuthorisation.Name = "menuMassAuthorisation"
        Me.menuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.menuMassAuthorisation.Text = "Авторизовать"
        '
        'menuMassUnauthorisation
        '
        Me.menuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.menuMassUnauthorisation.Name = "menuMassUnauthorisation"
        Me.menuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'menuView
        '
        Me.menuView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuView.Name = "menuView"
        Me.menuView.Size = New System.Drawing.Size(339, 22)
        Me.menuView.Text = "Просмотр справки"
        '
        'menuPrint
        '
        Me.menuPrint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuPrint.Name = "menuPrint"
        Me.menuPrint.Size = New System.Drawing.Size(339, 22)
        Me.menuPrint.Text = "Печать справки"
        '
        'menuToOplata
        '
        Me.menuToOplata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuToOplata.Image = My.Resources.Resources.img_Oplata
        Me.menuToOplata.Name = "menuToOplata"
        Me.menuToOplata.Size = New System.Drawing.Size(339, 22)
        Me.menuToOplata.Text = "Перенос данных в платеж"
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(339, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(339, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuFilter
        '
        Me.menuFilter.DropDown = Me.DocumentsContextMenuFilter
        Me.menuFilter.Name = "menuFilter"
        Me.menuFilter.Size = New System.Drawing.Size(339, 22)
        Me.menuFilter.Text = "Фильтр"
        '
        'DocumentsContextMenuFilter
        '
        Me.DocumentsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, menuFilterSeparator1, Me.menuFilterContractOptions, Me.menuFilterUKOptions, menuFilterSeparator4, Me.menuFilterNoAuthorise})
        Me.DocumentsContextMenuFilter.Name = "ContextMenuFilter"
        Me.DocumentsContextMenuFilter.OwnerItem = Me.menuFilter
        Me.DocumentsContextMenuFilter.Size = New System.Drawing.Size(246, 104)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(245, 22)
        Me.menuFilterAll.Text = "Все ВО"
        '
        'menuFilterContractOptions
        '
        Me.menuFilterContractOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContract})
        Me.menuFilterContractOptions.Name = "menuFilterContractOptions"
        Me.menuFilterContractOptions.Size = New System.Drawing.Size(245, 22)
        Me.menuFilterContractOptions.Text = "ВО по контрактам (договорам)"
        '
        'menuFilterContract
        '
        Me.menuFilterContract.Name = "menuFilterContract"
        Me.menuFilterContract.Size = New System.Drawing.Size(92, 22)
        Me.menuFilterContract.Text = "все"
        '
        'menuFilterUKOptions
        '
        Me.menuFilterUKOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterUK, Me.menuFilterCurrentUK})
        Me.menuFilterUKOptions.Name = "menuFilterUKOptions"
        Me.menuFilterUKOptions.Size = New System.Drawing.Size(245, 22)
        Me.menuFilterUKOptions.Text = "ВО по УК"
        '
        'menuFilterUK
        '
        Me.menuFilterUK.Name = "menuFilterUK"
        Me.menuFilterUK.Size = New System.Drawing.Size(163, 22)
        Me.menuFilterUK.Text = "все"
        '
        'menuFilterCurrentUK
        '
        Me.menuFilterCurrentUK.Name = "menuFilterCurrentUK"
        Me.menuFilterCurrentUK.Size = New System.Drawing.Size(163, 22)
        Me.menuFilterCurrentUK.Text = "по текущему УК"
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(245, 22)
        Me.menuFilterNoAuthorise.Text = "ВО неавторизованные"
        '
        'menuLog
        '
        Me.menuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuLog.Name = "menuLog"
        Me.menuLog.Size = New System.Drawing.Size(339, 22)
        Me.menuLog.Text = "Журнал событий"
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
        'VO_ID
        '
        Me.VO_ID.AllowUserToSee = False
        Me.VO_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_ID.DataPropertyName = "VO_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.VO_ID.HeaderText = "VO_ID"
        Me.VO_ID.IsPrimaryKey = True
        Me.VO_ID.Name = "VO_ID"
        Me.VO_ID.ReadOnly = True
        Me.VO_ID.Visible = False
        Me.VO_ID.Width = 60
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle8
        Me.PR_CLOSE.HeaderText = "Документ закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'PR_LOAD
        '
        Me.PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_LOAD.ColumnHeaderVisible = False
        Me.PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle9
        Me.PR_LOAD.HeaderText = "Документ загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'PRIZ_138_TEXT
        '
        Me.PRIZ_138_TEXT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_138_TEXT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138_TEXT.DataPropertyName = "PRIZ_138_TEXT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRIZ_138_TEXT.HeaderText = "Нормативный правовой акт Банка России"
        Me.PRIZ_138_TEXT.Name = "PRIZ_138_TEXT"
        Me.PRIZ_138_TEXT.ReadOnly = True
        Me.PRIZ_138_TEXT.Width = 90
        '
        'N_PS_N_DOG_D_DOG
        '
        Me.N_PS_N_DOG_D_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_N_DOG_D_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_N_DOG_D_DOG.DataPropertyName = "N_PS_N_DOG_D_DOG"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_N_DOG_D_DOG.DefaultCellStyle = DataGridViewCellStyle11
        Me.N_PS_N_DOG_D_DOG.HeaderText = "Номер УК или номер / дата контракта (договора)"
        Me.N_PS_N_DOG_D_DOG.Name = "N_PS_N_DOG_D_DOG"
        Me.N_PS_N_DOG_D_DOG.ReadOnly = True
        Me.N_PS_N_DOG_D_DOG.Width = 148
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle12
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Visible = False
        Me.N_PS.Width = 150
        '
        'N_DOG
        '
        Me.N_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOG.DataPropertyName = "N_DOG"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOG.DefaultCellStyle = DataGridViewCellStyle13
        Me.N_DOG.HeaderText = "Номер контракта (договора)"
        Me.N_DOG.Name = "N_DOG"
        Me.N_DOG.ReadOnly = True
        Me.N_DOG.Visible = False
        Me.N_DOG.Width = 130
        '
        'D_DOG
        '
        Me.D_DOG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_DOG.DataPropertyName = "D_DOG"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.D_DOG.DefaultCellStyle = DataGridViewCellStyle14
        Me.D_DOG.HeaderText = "Дата контракта (договора)"
        Me.D_DOG.Name = "D_DOG"
        Me.D_DOG.ReadOnly = True
        Me.D_DOG.Visible = False
        Me.D_DOG.Width = 84
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_PRED.HeaderText = "Дата заполнения справки"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Width = 81
        '
        'D_PRED_BANK
        '
        Me.D_PRED_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_PRED_BANK.HeaderText = "Дата представления справки"
        Me.D_PRED_BANK.Name = "D_PRED_BANK"
        Me.D_PRED_BANK.ReadOnly = True
        Me.D_PRED_BANK.Visible = False
        Me.D_PRED_BANK.Width = 98
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle17
        Me.D_ACCEPT.HeaderText = "Дата принятия справки"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Visible = False
        Me.D_ACCEPT.Width = 79
        '
        'D_SPR_DR_BANK
        '
        Me.D_SPR_DR_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_DR_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_DR_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_SPR_DR_BANK.DataPropertyName = "D_SPR_DR_BANK"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.D_SPR_DR_BANK.DefaultCellStyle = DataGridViewCellStyle18
        Me.D_SPR_DR_BANK.HeaderText = "Дата принятия СВО Банком третьего лица" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.D_SPR_DR_BANK.Name = "D_SPR_DR_BANK"
        Me.D_SPR_DR_BANK.ReadOnly = True
        Me.D_SPR_DR_BANK.Visible = False
        Me.D_SPR_DR_BANK.Width = 112
        '
        'N_SCHET
        '
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle19
        Me.N_SCHET.HeaderText = "Номер счета резидента"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Width = 137
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle20
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 120
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle21
        Me.KOR.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.HeaderText = "Признак корректировки"
        Me.KOR.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR.Width = 97
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle22
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle23
        Me.D_IZM_FOR_KOR.HeaderText = "Дата документа-основания корректировки ВО"
        Me.D_IZM_FOR_KOR.Name = "D_IZM_FOR_KOR"
        Me.D_IZM_FOR_KOR.ReadOnly = True
        Me.D_IZM_FOR_KOR.Visible = False
        Me.D_IZM_FOR_KOR.Width = 137
        '
        'SPR_ID
        '
        Me.SPR_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle24
        Me.SPR_ID.HeaderText = "Номер справки"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 60
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle25
        Me.NPP.HeaderText = "Номер строки"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 60
        '
        'N_UVED
        '
        Me.N_UVED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_UVED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_UVED.DataPropertyName = "N_UVED"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_UVED.DefaultCellStyle = DataGridViewCellStyle26
        Me.N_UVED.HeaderText = "Номер документа"
        Me.N_UVED.Name = "N_UVED"
        Me.N_UVED.ReadOnly = True
        Me.N_UVED.Width = 150
        '
        'D_UVED
        '
        Me.D_UVED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UVED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UVED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UVED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_UVED.DataPropertyName = "D_UVED"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.Format = "dd.MM.yyyy"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.D_UVED.DefaultCellStyle = DataGridViewCellStyle27
        Me.D_UVED.HeaderText = "Дата документа"
        Me.D_UVED.Name = "D_UVED"
        Me.D_UVED.ReadOnly = True
        Me.D_UVED.Width = 80
        '
        'D_SPR
        '
        Me.D_SPR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_SPR.DataPropertyName = "D_SPR"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_SPR.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_SPR.HeaderText = "Дата операции"
        Me.D_SPR.Name = "D_SPR"
        Me.D_SPR.ReadOnly = True
        Me.D_SPR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_SPR.Width = 80
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle29
        Me.DIRECTION.HeaderText = "Направление платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 85
        '
        'KODOP
        '
        Me.KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle30
        Me.KODOP.HeaderText = "Код вида операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 75
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle31
        Me.VALP.HeaderText = "Код валюты операции"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 72
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle32
        Me.SUMP.HeaderText = "Сумма операции"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 80
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle33
        Me.VALK.HeaderText = "Код валюты контракта (договора)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 97
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle34
        Me.SUMK.HeaderText = "Сумма операции в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 133
        '
        'D_AVANS
        '
        Me.D_AVANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle35
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Width = 88
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle36
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 88
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle37
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle38
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 165
        '
        'PRIZ_BCARD
        '
        Me.PRIZ_BCARD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_BCARD.DataPropertyName = "PRIZ_BCARD"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.NullValue = Nothing
        Me.PRIZ_BCARD.DefaultCellStyle = DataGridViewCellStyle39
        Me.PRIZ_BCARD.HeaderText = "Признак использования банковской карты при списании"
        Me.PRIZ_BCARD.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_BCARD.Name = "PRIZ_BCARD"
        Me.PRIZ_BCARD.ReadOnly = True
        Me.PRIZ_BCARD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_BCARD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_BCARD.Visible = False
        Me.PRIZ_BCARD.Width = 162
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle40
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 110
        '
        'D_LOAD
        '
        Me.D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.Format = "dd.MM.yyyy"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle41
        Me.D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Visible = False
        Me.D_LOAD.Width = 69
        '
        'D_AUTHORISE
        '
        Me.D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle42
        Me.D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Visible = False
        Me.D_AUTHORISE.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle43
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор строки СВО"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'SPR_GUID
        '
        Me.SPR_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_GUID.DataPropertyName = "SPR_GUID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.DefaultCellStyle = DataGridViewCellStyle44
        Me.SPR_GUID.HeaderText = "Уникальный идентификатор СВО"
        Me.SPR_GUID.Name = "SPR_GUID"
        Me.SPR_GUID.ReadOnly = True
        Me.SPR_GUID.Visible = False
        Me.SPR_GUID.Width = 260
        '
        'D_UNLOAD_SELNEZO
        '
        Me.D_UNLOAD_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UNLOAD_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UNLOAD_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UNLOAD_SELNEZO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.ShortDate
        Me.D_UNLOAD_SELNEZO.DataPropertyName = "D_UNLOAD_SELNEZO"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.Format = "dd.MM.yyyy"
        Me.D_UNLOAD_SELNEZO.DefaultCellStyle = DataGridViewCellStyle45
        Me.D_UNLOAD_SELNEZO.HeaderText = "Дата выгрузки в ВК УВЭД"
        Me.D_UNLOAD_SELNEZO.Name = "D_UNLOAD_SELNEZO"
        Me.D_UNLOAD_SELNEZO.ReadOnly = True
        Me.D_UNLOAD_SELNEZO.Visible = False
        Me.D_UNLOAD_SELNEZO.Width = 88
        '
        'SPR_ID_SELNEZO
        '
        Me.SPR_ID_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID_SELNEZO.DataPropertyName = "SPR_ID_SELNEZO"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.DefaultCellStyle = DataGridViewCellStyle46
        Me.SPR_ID_SELNEZO.HeaderText = "Номер СВО в ВК УВЭД"
        Me.SPR_ID_SELNEZO.Name = "SPR_ID_SELNEZO"
        Me.SPR_ID_SELNEZO.ReadOnly = True
        Me.SPR_ID_SELNEZO.Visible = False
        Me.SPR_ID_SELNEZO.Width = 78
        '
        'NPP_SELNEZO
        '
        Me.NPP_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_SELNEZO.DataPropertyName = "NPP_SELNEZO"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.DefaultCellStyle = DataGridViewCellStyle47
        Me.NPP_SELNEZO.HeaderText = "Номер строки СВО в ВК УВЭД"
        Me.NPP_SELNEZO.Name = "NPP_SELNEZO"
        Me.NPP_SELNEZO.ReadOnly = True
        Me.NPP_SELNEZO.Visible = False
        Me.NPP_SELNEZO.Width = 96
        '
        'UNI_ID
        '
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle48
        Me.UNI_ID.HeaderText = "Уникальный идентификатор строки СВО в ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 221
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle49
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle50
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
        '
        'FrmMDI_VO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 512)
        Me.Controls.Add(Me.GridVO)
        Me.Icon = My.Resources.Resources.ico_VO
        Me.Name = "FrmMDI_VO"
        Me.Text = "Валютные операции"
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuAdd.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridVO As BCCAS.Data.GridView
    Friend WithEvents DocumentsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAuthorisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassAuthorisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMassUnauthorisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsContextMenuFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuFilterAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterContractOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterUKOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterUK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterCurrentUK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFilterNoAuthorise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsContextMenuAdd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuAdd181 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAdd138 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAdd117 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAddSeparatorVO As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAddVO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuToOplata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VO_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn 'Колонка картинки - закрыт/открыт
    Friend WithEvents PR_LOAD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PRIZ_138_TEXT As BCCAS.Data.GridViewTextBoxColumn 'Нормативный правовой акт Банка России
    Friend WithEvents N_PS_N_DOG_D_DOG As BCCAS.Data.GridViewTextBoxColumn 'Номер УК или номер контракта (договора)
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_ACCEPT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SPR_DR_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS_IN_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR As BCCAS.Data.GridViewImageColumn
    Friend WithEvents N_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_IZM_FOR_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_UVED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_UVED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SPR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_AVANS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_PRED_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_BCARD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_AUTHORISE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_GUID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_UNLOAD_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UNI_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SCHET_ID As BCCAS.Data.GridViewTextBoxColumn
End Class
