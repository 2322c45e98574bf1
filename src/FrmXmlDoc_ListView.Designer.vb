<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_ListView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXmlDoc_ListView))
        Me.bDelete = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.gridVBK = New BCCAS.Data.GridView()
        Me.XML_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_MOVE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PASPORT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_STATUS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE___D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REG_NUM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IS_CONTRACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbPS_STATUS = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPS_STATUS = New System.Windows.Forms.Label()
        Me.cbAccepted = New System.Windows.Forms.CheckBox()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn11 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bAccept = New System.Windows.Forms.Button()
        CType(Me.gridVBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bDelete
        '
        Me.bDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDelete.Enabled = False
        Me.bDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDelete.Image = My.Resources.Resources.img_Delete_16x16
        Me.bDelete.Location = New System.Drawing.Point(744, 118)
        Me.bDelete.Name = "bDelete"
        Me.bDelete.Size = New System.Drawing.Size(32, 23)
        Me.bDelete.TabIndex = 18
        Me.toolTip.SetToolTip(Me.bDelete, "Удаление предварительно загруженной ВБК")
        Me.bDelete.UseVisualStyleBackColor = True
        '
        'bAdd
        '
        Me.bAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        Me.bAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd.Location = New System.Drawing.Point(744, 89)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(32, 23)
        Me.bAdd.TabIndex = 16
        Me.toolTip.SetToolTip(Me.bAdd, "Предварительная загрузка ВБК" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(загрузка XML-файла)")
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'gridVBK
        '
        Me.gridVBK.AllowUserToAddRows = False
        Me.gridVBK.AllowUserToDeleteRows = False
        Me.gridVBK.AllowUserToOrderColumns = True
        Me.gridVBK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridVBK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridVBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVBK.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVBK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridVBK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVBK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_ID, Me.DATE_LOAD, Me.ACT, Me.DATE_MOVE, Me.PASPORT, Me.PS_STATUS_NAME, Me.DATE___D_PS, Me.O_CLOSE, Me.D_CLOSE, Me.RESIDENT, Me.INN, Me.REG_NUM, Me.BANK, Me.IS_CONTRACT})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVBK.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridVBK.Legend = Nothing
        Me.gridVBK.Location = New System.Drawing.Point(12, 89)
        Me.gridVBK.Name = "gridVBK"
        Me.gridVBK.ReadOnly = True
        Me.gridVBK.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVBK.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridVBK.RowHeadersVisible = False
        Me.gridVBK.RowHeadersWidth = 35
        Me.gridVBK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridVBK.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridVBK.RowTemplate.Height = 19
        Me.gridVBK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVBK.Size = New System.Drawing.Size(726, 271)
        Me.gridVBK.TabIndex = 14
        '
        'XML_VBK_ID
        '
        Me.XML_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_ID.DataPropertyName = "XML_VBK_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.XML_VBK_ID.HeaderText = "XML_VBK_ID"
        Me.XML_VBK_ID.IsPrimaryKey = True
        Me.XML_VBK_ID.Name = "XML_VBK_ID"
        Me.XML_VBK_ID.ReadOnly = True
        Me.XML_VBK_ID.Visible = False
        '
        'DATE_LOAD
        '
        Me.DATE_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_LOAD.DataPropertyName = "DATE_LOAD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.DATE_LOAD.DefaultCellStyle = DataGridViewCellStyle7
        Me.DATE_LOAD.HeaderText = "Дата загрузки ВБК"
        Me.DATE_LOAD.Name = "DATE_LOAD"
        Me.DATE_LOAD.ReadOnly = True
        Me.DATE_LOAD.Width = 121
        '
        'ACT
        '
        Me.ACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACT.DataPropertyName = "ACT"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.DefaultCellStyle = DataGridViewCellStyle8
        Me.ACT.HeaderText = "Формат ВБК"
        Me.ACT.Name = "ACT"
        Me.ACT.ReadOnly = True
        Me.ACT.Width = 80
        '
        'DATE_MOVE
        '
        Me.DATE_MOVE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_MOVE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_MOVE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_MOVE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_MOVE.DataPropertyName = "DATE_MOVE_TO_BCC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.DATE_MOVE.DefaultCellStyle = DataGridViewCellStyle9
        Me.DATE_MOVE.HeaderText = "Дата принятия на обслуживание"
        Me.DATE_MOVE.Name = "DATE_MOVE"
        Me.DATE_MOVE.ReadOnly = True
        Me.DATE_MOVE.Width = 142
        '
        'PASPORT
        '
        Me.PASPORT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PASPORT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PASPORT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PASPORT.DataPropertyName = "PASPORT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PASPORT.DefaultCellStyle = DataGridViewCellStyle10
        Me.PASPORT.HeaderText = "Номер УК"
        Me.PASPORT.Name = "PASPORT"
        Me.PASPORT.ReadOnly = True
        Me.PASPORT.Width = 155
        '
        'PS_STATUS_NAME
        '
        Me.PS_STATUS_NAME.AllowUserToSee = False
        Me.PS_STATUS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_STATUS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_STATUS_NAME.DataPropertyName = "PS_STATUS_NAME"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_STATUS_NAME.DefaultCellStyle = DataGridViewCellStyle11
        Me.PS_STATUS_NAME.HeaderText = "Результат проверки"
        Me.PS_STATUS_NAME.Name = "PS_STATUS_NAME"
        Me.PS_STATUS_NAME.ReadOnly = True
        Me.PS_STATUS_NAME.Visible = False
        Me.PS_STATUS_NAME.Width = 200
        '
        'DATE___D_PS
        '
        Me.DATE___D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE___D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE___D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE___D_PS.DataPropertyName = "DATE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE___D_PS.DefaultCellStyle = DataGridViewCellStyle12
        Me.DATE___D_PS.HeaderText = "Дата УК"
        Me.DATE___D_PS.Name = "DATE___D_PS"
        Me.DATE___D_PS.ReadOnly = True
        Me.DATE___D_PS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DATE___D_PS.Visible = False
        Me.DATE___D_PS.Width = 76
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle13
        Me.O_CLOSE.FillWeight = 50.0!
        Me.O_CLOSE.HeaderText = "Основание снятия с учета"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Width = 120
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle14
        Me.D_CLOSE.HeaderText = "Дата снятия с учета"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D_CLOSE.Width = 108
        '
        'RESIDENT
        '
        Me.RESIDENT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.RESIDENT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT.DataPropertyName = "RESIDENT"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.RESIDENT.DefaultCellStyle = DataGridViewCellStyle15
        Me.RESIDENT.HeaderText = "Наименование резидента"
        Me.RESIDENT.Name = "RESIDENT"
        Me.RESIDENT.ReadOnly = True
        Me.RESIDENT.Width = 250
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.DefaultCellStyle = DataGridViewCellStyle16
        Me.INN.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.HeaderText = "ИНН / КПП резидента"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Width = 166
        '
        'REG_NUM
        '
        Me.REG_NUM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.REG_NUM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REG_NUM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REG_NUM.DataPropertyName = "REG_NUM"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REG_NUM.DefaultCellStyle = DataGridViewCellStyle17
        Me.REG_NUM.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.REG_NUM.HeaderText = "ОГРН резидента"
        Me.REG_NUM.Name = "REG_NUM"
        Me.REG_NUM.ReadOnly = True
        Me.REG_NUM.Visible = False
        Me.REG_NUM.Width = 134
        '
        'BANK
        '
        Me.BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK.DataPropertyName = "BANK"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BANK.DefaultCellStyle = DataGridViewCellStyle18
        Me.BANK.HeaderText = "Наименование банка УК"
        Me.BANK.Name = "BANK"
        Me.BANK.ReadOnly = True
        Me.BANK.Width = 250
        '
        'IS_CONTRACT
        '
        Me.IS_CONTRACT.AllowUserToSee = False
        Me.IS_CONTRACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IS_CONTRACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IS_CONTRACT.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IS_CONTRACT.DefaultCellStyle = DataGridViewCellStyle19
        Me.IS_CONTRACT.HeaderText = "IS_CONTRACT"
        Me.IS_CONTRACT.Name = "IS_CONTRACT"
        Me.IS_CONTRACT.ReadOnly = True
        Me.IS_CONTRACT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IS_CONTRACT.Visible = False
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 30000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.ReshowDelay = 100
        '
        'cmbPS_STATUS
        '
        Me.cmbPS_STATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS_STATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS_STATUS.FormattingEnabled = True
        Me.cmbPS_STATUS.Items.AddRange(New Object() {"Все ВБК", "ВБК, которые не направлялись в ДФМиВК", "ВБК без заключения", "Сведения подтверждены", "Сведения неподтверждены", "ВБК отсутствует в ДФМиВК", "Несоответствие формата и структуры"})
        Me.cmbPS_STATUS.Location = New System.Drawing.Point(463, 23)
        Me.cmbPS_STATUS.Name = "cmbPS_STATUS"
        Me.cmbPS_STATUS.Size = New System.Drawing.Size(295, 21)
        Me.cmbPS_STATUS.TabIndex = 35
        Me.toolTip.SetToolTip(Me.cmbPS_STATUS, "Результат проверки достоверности информации в ВБК")
        Me.cmbPS_STATUS.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbPS_STATUS)
        Me.GroupBox1.Controls.Add(Me.txtPS_STATUS)
        Me.GroupBox1.Controls.Add(Me.cbAccepted)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 58)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Фильтр по предварительно загруженным ВБК"
        '
        'txtPS_STATUS
        '
        Me.txtPS_STATUS.AutoSize = True
        Me.txtPS_STATUS.ForeColor = System.Drawing.Color.Black
        Me.txtPS_STATUS.Location = New System.Drawing.Point(347, 26)
        Me.txtPS_STATUS.Name = "txtPS_STATUS"
        Me.txtPS_STATUS.Size = New System.Drawing.Size(110, 13)
        Me.txtPS_STATUS.TabIndex = 34
        Me.txtPS_STATUS.Text = "Результат проверки"
        Me.txtPS_STATUS.Visible = False
        '
        'cbAccepted
        '
        Me.cbAccepted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAccepted.ForeColor = System.Drawing.Color.Black
        Me.cbAccepted.Location = New System.Drawing.Point(8, 26)
        Me.cbAccepted.Name = "cbAccepted"
        Me.cbAccepted.Size = New System.Drawing.Size(198, 17)
        Me.cbAccepted.TabIndex = 32
        Me.cbAccepted.Text = "Принятые на обслуживание"
        Me.cbAccepted.UseVisualStyleBackColor = True
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.AllowUserToSee = False
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.DataPropertyName = "XML_VBK_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle20
        Me.GridViewTextBoxColumn1.HeaderText = "XML_VBK_ID"
        Me.GridViewTextBoxColumn1.IsPrimaryKey = True
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Visible = False
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "TYPE"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.GridViewTextBoxColumn2.FillWeight = 55.0!
        Me.GridViewTextBoxColumn2.HeaderText = "Состав"
        Me.GridViewTextBoxColumn2.IsPrimaryKey = True
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridViewTextBoxColumn2.Width = 107
        '
        'GridViewTextBoxColumn3
        '
        Me.GridViewTextBoxColumn3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn3.DataPropertyName = "DATE_MOVE_TO_BCC"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "dd'/'MM'/'yyyy"
        Me.GridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridViewTextBoxColumn3.FillWeight = 90.0!
        Me.GridViewTextBoxColumn3.HeaderText = "Дата переноса"
        Me.GridViewTextBoxColumn3.Name = "GridViewTextBoxColumn3"
        Me.GridViewTextBoxColumn3.ReadOnly = True
        Me.GridViewTextBoxColumn3.Width = 110
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.DataPropertyName = "DATE_LOAD"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd'/'MM'/'yyyy"
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridViewTextBoxColumn4.FillWeight = 90.0!
        Me.GridViewTextBoxColumn4.HeaderText = "Дата загрузки"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.Visible = False
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.DataPropertyName = "BANK"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle24
        Me.GridViewTextBoxColumn5.FillWeight = 200.0!
        Me.GridViewTextBoxColumn5.HeaderText = "Наименование банка ПС"
        Me.GridViewTextBoxColumn5.Name = "GridViewTextBoxColumn5"
        Me.GridViewTextBoxColumn5.ReadOnly = True
        Me.GridViewTextBoxColumn5.Width = 204
        '
        'GridViewTextBoxColumn6
        '
        Me.GridViewTextBoxColumn6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn6.DataPropertyName = "PASPORT"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle25
        Me.GridViewTextBoxColumn6.FillWeight = 145.0!
        Me.GridViewTextBoxColumn6.HeaderText = "Номер ПС"
        Me.GridViewTextBoxColumn6.Name = "GridViewTextBoxColumn6"
        Me.GridViewTextBoxColumn6.ReadOnly = True
        Me.GridViewTextBoxColumn6.Width = 158
        '
        'GridViewTextBoxColumn7
        '
        Me.GridViewTextBoxColumn7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn7.DataPropertyName = "DATE"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd'/'MM'/'yyyy"
        Me.GridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle26
        Me.GridViewTextBoxColumn7.FillWeight = 90.0!
        Me.GridViewTextBoxColumn7.HeaderText = "Дата подписания ПС"
        Me.GridViewTextBoxColumn7.Name = "GridViewTextBoxColumn7"
        Me.GridViewTextBoxColumn7.ReadOnly = True
        Me.GridViewTextBoxColumn7.Width = 110
        '
        'GridViewTextBoxColumn8
        '
        Me.GridViewTextBoxColumn8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn8.DataPropertyName = "RESIDENT"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle27
        Me.GridViewTextBoxColumn8.FillWeight = 200.0!
        Me.GridViewTextBoxColumn8.HeaderText = "Наименование резидента"
        Me.GridViewTextBoxColumn8.Name = "GridViewTextBoxColumn8"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn8.Visible = False
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.DataPropertyName = "REG_NUM"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle28
        Me.GridViewTextBoxColumn9.HeaderText = "Код ОГРН резидента"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Visible = False
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.DataPropertyName = "INN"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle29
        Me.GridViewTextBoxColumn10.FillWeight = 150.0!
        Me.GridViewTextBoxColumn10.HeaderText = "Код ИНН/КПП резидента"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Visible = False
        '
        'GridViewTextBoxColumn11
        '
        Me.GridViewTextBoxColumn11.AllowUserToSee = False
        Me.GridViewTextBoxColumn11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn11.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle30
        Me.GridViewTextBoxColumn11.HeaderText = "IS_CONTRACT"
        Me.GridViewTextBoxColumn11.Name = "GridViewTextBoxColumn11"
        Me.GridViewTextBoxColumn11.ReadOnly = True
        Me.GridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn11.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.bCancel)
        Me.Panel1.Controls.Add(Me.bAccept)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 366)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 52)
        Me.Panel1.TabIndex = 29
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(656, 11)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(114, 30)
        Me.bCancel.TabIndex = 30
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bAccept
        '
        Me.bAccept.Location = New System.Drawing.Point(11, 11)
        Me.bAccept.Name = "bAccept"
        Me.bAccept.Size = New System.Drawing.Size(380, 30)
        Me.bAccept.TabIndex = 29
        Me.bAccept.Text = "Просмотр ВБК и принятие контракта (договора) на обслуживание"
        Me.bAccept.UseVisualStyleBackColor = True
        '
        'FrmXmlDoc_ListView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(788, 418)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bDelete)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.gridVBK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 451)
        Me.Name = "FrmXmlDoc_ListView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Предварительно загруженные электронные документы переводных УК и ПС"
        CType(Me.gridVBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bDelete As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents gridVBK As BCCAS.Data.GridView
    Friend WithEvents toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAccepted As System.Windows.Forms.CheckBox
    Friend WithEvents GridViewTextBoxColumn1 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn2 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn3 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn4 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn5 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn6 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn7 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn8 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn9 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn10 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn11 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bAccept As System.Windows.Forms.Button
    Friend WithEvents cmbPS_STATUS As System.Windows.Forms.ComboBox
    Friend WithEvents txtPS_STATUS As System.Windows.Forms.Label
    Friend WithEvents XML_VBK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ACT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MOVE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PASPORT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_STATUS_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE___D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REG_NUM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents IS_CONTRACT As BCCAS.Data.GridViewTextBoxColumn
End Class
