<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_GROUP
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEDIT_GROUP))
        Me.gbGroup = New System.Windows.Forms.GroupBox()
        Me.gbPublic = New System.Windows.Forms.GroupBox()
        Me.txtChangeAccess = New System.Windows.Forms.Label()
        Me.cbCanChangeResidents = New System.Windows.Forms.CheckBox()
        Me.cbCanControl = New System.Windows.Forms.CheckBox()
        Me.cbGroupPublic = New System.Windows.Forms.CheckBox()
        Me.tbGROUP_DESCRIPTION = New System.Windows.Forms.TextBox()
        Me.txtGROUP_DESCRIPTION = New System.Windows.Forms.Label()
        Me.tbGROUP_NAME = New System.Windows.Forms.TextBox()
        Me.txtGROUP_NAME = New System.Windows.Forms.Label()
        Me.gbResidents = New System.Windows.Forms.GroupBox()
        Me.rbResidentsNotInGroup = New System.Windows.Forms.RadioButton()
        Me.rbResidentsInGroup = New System.Windows.Forms.RadioButton()
        Me.rbResidentsAll = New System.Windows.Forms.RadioButton()
        Me.gridResidents = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER_FOR_LIST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER_S = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER_B = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_PR_REZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OGRN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.imagelistGroup = New System.Windows.Forms.ImageList(Me.components)
        Me.ttGroup = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnBecomeOwner = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbGroup.SuspendLayout()
        Me.gbPublic.SuspendLayout()
        Me.gbResidents.SuspendLayout()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbGroup
        '
        Me.gbGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGroup.Controls.Add(Me.gbPublic)
        Me.gbGroup.Controls.Add(Me.tbGROUP_DESCRIPTION)
        Me.gbGroup.Controls.Add(Me.txtGROUP_DESCRIPTION)
        Me.gbGroup.Controls.Add(Me.tbGROUP_NAME)
        Me.gbGroup.Controls.Add(Me.txtGROUP_NAME)
        Me.gbGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbGroup.Location = New System.Drawing.Point(13, 13)
        Me.gbGroup.Name = "gbGroup"
        Me.gbGroup.Size = New System.Drawing.Size(763, 174)
        Me.gbGroup.TabIndex = 0
        Me.gbGroup.TabStop = False
        Me.gbGroup.Text = "Группа"
        '
        'gbPublic
        '
        Me.gbPublic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPublic.Controls.Add(Me.txtChangeAccess)
        Me.gbPublic.Controls.Add(Me.cbCanChangeResidents)
        Me.gbPublic.Controls.Add(Me.cbCanControl)
        Me.gbPublic.Controls.Add(Me.cbGroupPublic)
        Me.gbPublic.ForeColor = System.Drawing.Color.Black
        Me.gbPublic.Location = New System.Drawing.Point(9, 97)
        Me.gbPublic.Name = "gbPublic"
        Me.gbPublic.Size = New System.Drawing.Size(746, 68)
        Me.gbPublic.TabIndex = 3
        Me.gbPublic.TabStop = False
        Me.gbPublic.Text = "      Общая группа"
        '
        'txtChangeAccess
        '
        Me.txtChangeAccess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChangeAccess.AutoSize = True
        Me.txtChangeAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtChangeAccess.ForeColor = System.Drawing.Color.Red
        Me.txtChangeAccess.Location = New System.Drawing.Point(470, 21)
        Me.txtChangeAccess.Name = "txtChangeAccess"
        Me.txtChangeAccess.Size = New System.Drawing.Size(219, 39)
        Me.txtChangeAccess.TabIndex = 3
        Me.txtChangeAccess.Text = "Внимание!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Изменять настройки управления группой" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "м" & _
    "ожет только её владелец."
        Me.txtChangeAccess.Visible = False
        '
        'cbCanChangeResidents
        '
        Me.cbCanChangeResidents.AutoSize = True
        Me.cbCanChangeResidents.Enabled = False
        Me.cbCanChangeResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbCanChangeResidents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCanChangeResidents.Location = New System.Drawing.Point(23, 46)
        Me.cbCanChangeResidents.Name = "cbCanChangeResidents"
        Me.cbCanChangeResidents.Size = New System.Drawing.Size(388, 17)
        Me.cbCanChangeResidents.TabIndex = 6
        Me.cbCanChangeResidents.Text = "Разрешить другим Пользователям изменение списка Клиентов Банка"
        Me.cbCanChangeResidents.UseVisualStyleBackColor = True
        '
        'cbCanControl
        '
        Me.cbCanControl.AutoSize = True
        Me.cbCanControl.Enabled = False
        Me.cbCanControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbCanControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCanControl.Location = New System.Drawing.Point(23, 24)
        Me.cbCanControl.Name = "cbCanControl"
        Me.cbCanControl.Size = New System.Drawing.Size(310, 17)
        Me.cbCanControl.TabIndex = 5
        Me.cbCanControl.Text = "Разрешить другим Пользователям управление группой"
        Me.ttGroup.SetToolTip(Me.cbCanControl, "Коррекция наименования / описания, удаление группы Клиентов Банка")
        Me.cbCanControl.UseVisualStyleBackColor = True
        '
        'cbGroupPublic
        '
        Me.cbGroupPublic.AutoSize = True
        Me.cbGroupPublic.Location = New System.Drawing.Point(12, 0)
        Me.cbGroupPublic.Name = "cbGroupPublic"
        Me.cbGroupPublic.Size = New System.Drawing.Size(15, 14)
        Me.cbGroupPublic.TabIndex = 4
        Me.ttGroup.SetToolTip(Me.cbGroupPublic, "Группа Клиентов Банка будет доступна другим Пользователям АСВКБ")
        Me.cbGroupPublic.UseVisualStyleBackColor = True
        '
        'tbGROUP_DESCRIPTION
        '
        Me.tbGROUP_DESCRIPTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGROUP_DESCRIPTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGROUP_DESCRIPTION.Location = New System.Drawing.Point(140, 49)
        Me.tbGROUP_DESCRIPTION.MaxLength = 300
        Me.tbGROUP_DESCRIPTION.Multiline = True
        Me.tbGROUP_DESCRIPTION.Name = "tbGROUP_DESCRIPTION"
        Me.tbGROUP_DESCRIPTION.Size = New System.Drawing.Size(615, 39)
        Me.tbGROUP_DESCRIPTION.TabIndex = 2
        Me.tbGROUP_DESCRIPTION.Text = "Группа для VIP пользователей"
        '
        'txtGROUP_DESCRIPTION
        '
        Me.txtGROUP_DESCRIPTION.BackColor = System.Drawing.Color.Silver
        Me.txtGROUP_DESCRIPTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtGROUP_DESCRIPTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGROUP_DESCRIPTION.Location = New System.Drawing.Point(9, 49)
        Me.txtGROUP_DESCRIPTION.Name = "txtGROUP_DESCRIPTION"
        Me.txtGROUP_DESCRIPTION.Size = New System.Drawing.Size(126, 20)
        Me.txtGROUP_DESCRIPTION.TabIndex = 5
        Me.txtGROUP_DESCRIPTION.Text = "Описание"
        Me.txtGROUP_DESCRIPTION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbGROUP_NAME
        '
        Me.tbGROUP_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGROUP_NAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGROUP_NAME.Location = New System.Drawing.Point(140, 23)
        Me.tbGROUP_NAME.MaxLength = 100
        Me.tbGROUP_NAME.Name = "tbGROUP_NAME"
        Me.tbGROUP_NAME.Size = New System.Drawing.Size(615, 20)
        Me.tbGROUP_NAME.TabIndex = 1
        Me.tbGROUP_NAME.Text = "VIP"
        '
        'txtGROUP_NAME
        '
        Me.txtGROUP_NAME.BackColor = System.Drawing.Color.Silver
        Me.txtGROUP_NAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtGROUP_NAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGROUP_NAME.Location = New System.Drawing.Point(9, 23)
        Me.txtGROUP_NAME.Name = "txtGROUP_NAME"
        Me.txtGROUP_NAME.Size = New System.Drawing.Size(126, 20)
        Me.txtGROUP_NAME.TabIndex = 3
        Me.txtGROUP_NAME.Text = "Наименование"
        Me.txtGROUP_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbResidents
        '
        Me.gbResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbResidents.Controls.Add(Me.rbResidentsNotInGroup)
        Me.gbResidents.Controls.Add(Me.rbResidentsInGroup)
        Me.gbResidents.Controls.Add(Me.rbResidentsAll)
        Me.gbResidents.Controls.Add(Me.gridResidents)
        Me.gbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbResidents.Location = New System.Drawing.Point(13, 199)
        Me.gbResidents.Name = "gbResidents"
        Me.gbResidents.Size = New System.Drawing.Size(763, 268)
        Me.gbResidents.TabIndex = 1
        Me.gbResidents.TabStop = False
        Me.gbResidents.Text = "Клиенты Банка"
        '
        'rbResidentsNotInGroup
        '
        Me.rbResidentsNotInGroup.AutoSize = True
        Me.rbResidentsNotInGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbResidentsNotInGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbResidentsNotInGroup.Location = New System.Drawing.Point(399, 23)
        Me.rbResidentsNotInGroup.Name = "rbResidentsNotInGroup"
        Me.rbResidentsNotInGroup.Size = New System.Drawing.Size(219, 17)
        Me.rbResidentsNotInGroup.TabIndex = 9
        Me.rbResidentsNotInGroup.TabStop = True
        Me.rbResidentsNotInGroup.Text = "Клиенты Банка, не входящие в группу"
        Me.rbResidentsNotInGroup.UseVisualStyleBackColor = True
        '
        'rbResidentsInGroup
        '
        Me.rbResidentsInGroup.AutoSize = True
        Me.rbResidentsInGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbResidentsInGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbResidentsInGroup.Location = New System.Drawing.Point(163, 23)
        Me.rbResidentsInGroup.Name = "rbResidentsInGroup"
        Me.rbResidentsInGroup.Size = New System.Drawing.Size(204, 17)
        Me.rbResidentsInGroup.TabIndex = 8
        Me.rbResidentsInGroup.TabStop = True
        Me.rbResidentsInGroup.Text = "Клиенты Банка, входящие в группу"
        Me.rbResidentsInGroup.UseVisualStyleBackColor = True
        '
        'rbResidentsAll
        '
        Me.rbResidentsAll.AutoSize = True
        Me.rbResidentsAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbResidentsAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbResidentsAll.Location = New System.Drawing.Point(9, 23)
        Me.rbResidentsAll.Name = "rbResidentsAll"
        Me.rbResidentsAll.Size = New System.Drawing.Size(125, 17)
        Me.rbResidentsAll.TabIndex = 7
        Me.rbResidentsAll.TabStop = True
        Me.rbResidentsAll.Text = "Все Клиенты Банка"
        Me.rbResidentsAll.UseVisualStyleBackColor = True
        '
        'gridResidents
        '
        Me.gridResidents.AllowUserToAddRows = False
        Me.gridResidents.AllowUserToChooseRows = True
        Me.gridResidents.AllowUserToDeleteRows = False
        Me.gridResidents.AllowUserToOrderColumns = True
        Me.gridResidents.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridResidents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridResidents.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridResidents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.gridResidents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridResidents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.NAMER_FOR_LIST, Me.NAMER, Me.NAMER_S, Me.NAMER_B, Me.NAME_TYPE, Me.NAME_PR_REZ, Me.INN, Me.KPP, Me.OGRN})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResidents.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridResidents.Legend = Nothing
        Me.gridResidents.Location = New System.Drawing.Point(9, 56)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.ReadOnly = True
        Me.gridResidents.RowHeadersVisible = False
        Me.gridResidents.RowHeadersWidth = 45
        Me.gridResidents.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridResidents.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridResidents.RowTemplate.Height = 19
        Me.gridResidents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridResidents.Size = New System.Drawing.Size(746, 204)
        Me.gridResidents.TabIndex = 12
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'NAMER_FOR_LIST
        '
        Me.NAMER_FOR_LIST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_FOR_LIST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_FOR_LIST.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_FOR_LIST.DefaultCellStyle = DataGridViewCellStyle5
        Me.NAMER_FOR_LIST.HeaderText = "Наименование"
        Me.NAMER_FOR_LIST.Name = "NAMER_FOR_LIST"
        Me.NAMER_FOR_LIST.ReadOnly = True
        Me.NAMER_FOR_LIST.Width = 240
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle7
        Me.NAMER.HeaderText = "Полное наименование"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Visible = False
        Me.NAMER.Width = 355
        '
        'NAMER_S
        '
        Me.NAMER_S.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_S.DataPropertyName = "NAMER_S"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMER_S.HeaderText = "Сокращенное наименование"
        Me.NAMER_S.Name = "NAMER_S"
        Me.NAMER_S.ReadOnly = True
        Me.NAMER_S.Visible = False
        Me.NAMER_S.Width = 240
        '
        'NAMER_B
        '
        Me.NAMER_B.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_B.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_B.DataPropertyName = "NAMER_B"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_B.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMER_B.HeaderText = "Фирменное наименование"
        Me.NAMER_B.Name = "NAMER_B"
        Me.NAMER_B.ReadOnly = True
        Me.NAMER_B.Visible = False
        Me.NAMER_B.Width = 240
        '
        'NAME_TYPE
        '
        Me.NAME_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_TYPE.DataPropertyName = "NAME_TYPE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAME_TYPE.HeaderText = "Тип Клиента"
        Me.NAME_TYPE.Name = "NAME_TYPE"
        Me.NAME_TYPE.ReadOnly = True
        Me.NAME_TYPE.Width = 220
        '
        'NAME_PR_REZ
        '
        Me.NAME_PR_REZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NAME_PR_REZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PR_REZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_PR_REZ.DataPropertyName = "NAME_PR_REZ"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PR_REZ.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAME_PR_REZ.HeaderText = "Статус"
        Me.NAME_PR_REZ.Name = "NAME_PR_REZ"
        Me.NAME_PR_REZ.ReadOnly = True
        Me.NAME_PR_REZ.Width = 79
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.DefaultCellStyle = DataGridViewCellStyle12
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Width = 94
        '
        'KPP
        '
        Me.KPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KPP.DataPropertyName = "KPP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KPP.DefaultCellStyle = DataGridViewCellStyle13
        Me.KPP.HeaderText = "КПП"
        Me.KPP.Name = "KPP"
        Me.KPP.ReadOnly = True
        Me.KPP.Width = 77
        '
        'OGRN
        '
        Me.OGRN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OGRN.DataPropertyName = "OGRN"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OGRN.DefaultCellStyle = DataGridViewCellStyle14
        Me.OGRN.HeaderText = "ОГРН"
        Me.OGRN.Name = "OGRN"
        Me.OGRN.ReadOnly = True
        Me.OGRN.Width = 105
        '
        'imagelistGroup
        '
        Me.imagelistGroup.ImageStream = CType(resources.GetObject("imagelistGroup.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelistGroup.TransparentColor = System.Drawing.Color.Transparent
        Me.imagelistGroup.Images.SetKeyName(0, "accept_8714.ico")
        Me.imagelistGroup.Images.SetKeyName(1, "dialog-close_7223.ico")
        Me.imagelistGroup.Images.SetKeyName(2, "viewmag_4191.ico")
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnBecomeOwner)
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 473)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(788, 58)
        Me.panelButtons.TabIndex = 15
        '
        'btnBecomeOwner
        '
        Me.btnBecomeOwner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBecomeOwner.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnBecomeOwner.Location = New System.Drawing.Point(12, 13)
        Me.btnBecomeOwner.Name = "btnBecomeOwner"
        Me.btnBecomeOwner.Size = New System.Drawing.Size(177, 33)
        Me.btnBecomeOwner.TabIndex = 102
        Me.btnBecomeOwner.Text = "Стать владельцем группы"
        Me.btnBecomeOwner.UseVisualStyleBackColor = True
        Me.btnBecomeOwner.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSave.Location = New System.Drawing.Point(580, 13)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 33)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCancel.Location = New System.Drawing.Point(679, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 33)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FrmEDIT_GROUP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(788, 531)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.gbResidents)
        Me.Controls.Add(Me.gbGroup)
        Me.MinimumSize = New System.Drawing.Size(804, 539)
        Me.Name = "FrmEDIT_GROUP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Группа Клиентов Банка"
        Me.Icon = My.Resources.ico_ResidentGroups
        Me.gbGroup.ResumeLayout(False)
        Me.gbGroup.PerformLayout()
        Me.gbPublic.ResumeLayout(False)
        Me.gbPublic.PerformLayout()
        Me.gbResidents.ResumeLayout(False)
        Me.gbResidents.PerformLayout()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbGroup As System.Windows.Forms.GroupBox
    Friend WithEvents gbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents gridResidents As BCCAS.Data.GridView
    Friend WithEvents imagelistGroup As System.Windows.Forms.ImageList
    Friend WithEvents tbGROUP_DESCRIPTION As System.Windows.Forms.TextBox
    Friend WithEvents txtGROUP_DESCRIPTION As System.Windows.Forms.Label
    Friend WithEvents tbGROUP_NAME As System.Windows.Forms.TextBox
    Friend WithEvents txtGROUP_NAME As System.Windows.Forms.Label
    Friend WithEvents rbResidentsNotInGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rbResidentsInGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rbResidentsAll As System.Windows.Forms.RadioButton
    Friend WithEvents gbPublic As System.Windows.Forms.GroupBox
    Friend WithEvents cbCanChangeResidents As System.Windows.Forms.CheckBox
    Friend WithEvents cbCanControl As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroupPublic As System.Windows.Forms.CheckBox
    Friend WithEvents txtChangeAccess As System.Windows.Forms.Label
    Friend WithEvents ttGroup As System.Windows.Forms.ToolTip
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBecomeOwner As System.Windows.Forms.Button
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_FOR_LIST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_B As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_PR_REZ As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OGRN As BCCAS.Data.GridViewTextBoxColumn
End Class
