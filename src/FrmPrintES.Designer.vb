<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintES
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintES))
        Me.grbStampElements = New System.Windows.Forms.GroupBox()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.bEdit = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bUp = New System.Windows.Forms.Button()
        Me.bDown = New System.Windows.Forms.Button()
        Me.gridStamp = New BCCAS.Data.GridView()
        Me.STR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STR_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STR_TYPE_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STR_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FONT_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FONT_SIZE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FONT_STYLE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.picStamp = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grbImage = New System.Windows.Forms.GroupBox()
        Me.ttbuttons = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbStampInfo = New System.Windows.Forms.GroupBox()
        Me.grbColor = New System.Windows.Forms.GroupBox()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.btnSelColor = New System.Windows.Forms.Button()
        Me.grbDocTypes = New System.Windows.Forms.GroupBox()
        Me.chkSVO = New System.Windows.Forms.CheckBox()
        Me.chkSPD = New System.Windows.Forms.CheckBox()
        Me.chkVBK = New System.Windows.Forms.CheckBox()
        Me.chkPS = New System.Windows.Forms.CheckBox()
        Me.tbES_NAME = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sfdSaveStamp = New System.Windows.Forms.SaveFileDialog()
        Me.btnSaveStamp = New System.Windows.Forms.Button()
        Me.grbStampElements.SuspendLayout()
        CType(Me.gridStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbImage.SuspendLayout()
        Me.grbStampInfo.SuspendLayout()
        Me.grbColor.SuspendLayout()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDocTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbStampElements
        '
        Me.grbStampElements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbStampElements.Controls.Add(Me.bAdd)
        Me.grbStampElements.Controls.Add(Me.bEdit)
        Me.grbStampElements.Controls.Add(Me.bRemove)
        Me.grbStampElements.Controls.Add(Me.bUp)
        Me.grbStampElements.Controls.Add(Me.bDown)
        Me.grbStampElements.Controls.Add(Me.gridStamp)
        Me.grbStampElements.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbStampElements.Location = New System.Drawing.Point(8, 105)
        Me.grbStampElements.Name = "grbStampElements"
        Me.grbStampElements.Size = New System.Drawing.Size(663, 191)
        Me.grbStampElements.TabIndex = 0
        Me.grbStampElements.TabStop = False
        Me.grbStampElements.Text = "Элементы штампа электронного документа"
        '
        'bAdd
        '
        Me.bAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.ForeColor = System.Drawing.Color.Black
        Me.bAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd.Location = New System.Drawing.Point(620, 19)
        Me.bAdd.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(32, 23)
        Me.bAdd.TabIndex = 12
        Me.ttbuttons.SetToolTip(Me.bAdd, "Добавление строки в штамп")
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'bEdit
        '
        Me.bEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit.BackColor = System.Drawing.Color.Transparent
        Me.bEdit.Enabled = False
        Me.bEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit.ForeColor = System.Drawing.Color.Black
        Me.bEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit.Location = New System.Drawing.Point(620, 48)
        Me.bEdit.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(32, 23)
        Me.bEdit.TabIndex = 13
        Me.ttbuttons.SetToolTip(Me.bEdit, "Редактирование строки штампа")
        Me.bEdit.UseVisualStyleBackColor = False
        '
        'bRemove
        '
        Me.bRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove.Enabled = False
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.ForeColor = System.Drawing.Color.Black
        Me.bRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove.Location = New System.Drawing.Point(620, 77)
        Me.bRemove.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(32, 23)
        Me.bRemove.TabIndex = 14
        Me.ttbuttons.SetToolTip(Me.bRemove, "Удаление строки штампа")
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'bUp
        '
        Me.bUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bUp.Enabled = False
        Me.bUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp.ForeColor = System.Drawing.Color.Black
        Me.bUp.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp.Location = New System.Drawing.Point(620, 106)
        Me.bUp.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bUp.Name = "bUp"
        Me.bUp.Size = New System.Drawing.Size(32, 23)
        Me.bUp.TabIndex = 15
        Me.ttbuttons.SetToolTip(Me.bUp, "Перемещение строки штампа вверх")
        Me.bUp.UseVisualStyleBackColor = True
        '
        'bDown
        '
        Me.bDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDown.Enabled = False
        Me.bDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown.ForeColor = System.Drawing.Color.Black
        Me.bDown.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown.Location = New System.Drawing.Point(620, 135)
        Me.bDown.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bDown.Name = "bDown"
        Me.bDown.Size = New System.Drawing.Size(32, 23)
        Me.bDown.TabIndex = 16
        Me.ttbuttons.SetToolTip(Me.bDown, "Перемещение строки штампа вниз")
        Me.bDown.UseVisualStyleBackColor = True
        '
        'gridStamp
        '
        Me.gridStamp.AllowUserToAddRows = False
        Me.gridStamp.AllowUserToDeleteRows = False
        Me.gridStamp.AllowUserToOrderColumns = True
        Me.gridStamp.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGray
        Me.gridStamp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.gridStamp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridStamp.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStamp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.gridStamp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridStamp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STR_ID, Me.STR_TYPE, Me.STR_TYPE_NAME, Me.STR_TEXT, Me.FONT_NAME, Me.FONT_SIZE, Me.FONT_STYLE})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridStamp.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridStamp.Legend = Nothing
        Me.gridStamp.Location = New System.Drawing.Point(6, 19)
        Me.gridStamp.Name = "gridStamp"
        Me.gridStamp.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStamp.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridStamp.RowHeadersWidth = 50
        Me.gridStamp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridStamp.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridStamp.RowsNumbering = True
        Me.gridStamp.RowTemplate.Height = 19
        Me.gridStamp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStamp.Size = New System.Drawing.Size(601, 166)
        Me.gridStamp.TabIndex = 1
        '
        'STR_ID
        '
        Me.STR_ID.AllowUserToSee = False
        Me.STR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STR_ID.DataPropertyName = "STR_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STR_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.STR_ID.HeaderText = "STR_ID"
        Me.STR_ID.IsPrimaryKey = True
        Me.STR_ID.Name = "STR_ID"
        Me.STR_ID.ReadOnly = True
        Me.STR_ID.Visible = False
        '
        'STR_TYPE
        '
        Me.STR_TYPE.AllowUserToSee = False
        Me.STR_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STR_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STR_TYPE.DataPropertyName = "STR_TYPE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STR_TYPE.DefaultCellStyle = DataGridViewCellStyle5
        Me.STR_TYPE.HeaderText = "STR_TYPE"
        Me.STR_TYPE.Name = "STR_TYPE"
        Me.STR_TYPE.ReadOnly = True
        Me.STR_TYPE.Visible = False
        '
        'STR_TYPE_NAME
        '
        Me.STR_TYPE_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STR_TYPE_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STR_TYPE_NAME.DataPropertyName = "STR_TYPE_NAME"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STR_TYPE_NAME.DefaultCellStyle = DataGridViewCellStyle6
        Me.STR_TYPE_NAME.HeaderText = "Тип строки"
        Me.STR_TYPE_NAME.Name = "STR_TYPE_NAME"
        Me.STR_TYPE_NAME.ReadOnly = True
        Me.STR_TYPE_NAME.Width = 170
        '
        'STR_TEXT
        '
        Me.STR_TEXT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STR_TEXT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STR_TEXT.DataPropertyName = "STR_TEXT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STR_TEXT.DefaultCellStyle = DataGridViewCellStyle7
        Me.STR_TEXT.HeaderText = "Текст / Формат даты"
        Me.STR_TEXT.Name = "STR_TEXT"
        Me.STR_TEXT.ReadOnly = True
        Me.STR_TEXT.Width = 150
        '
        'FONT_NAME
        '
        Me.FONT_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FONT_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FONT_NAME.DataPropertyName = "FONT_NAME"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FONT_NAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.FONT_NAME.HeaderText = "Наименование шрифта"
        Me.FONT_NAME.Name = "FONT_NAME"
        Me.FONT_NAME.ReadOnly = True
        Me.FONT_NAME.Width = 150
        '
        'FONT_SIZE
        '
        Me.FONT_SIZE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FONT_SIZE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FONT_SIZE.DataPropertyName = "FONT_SIZE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FONT_SIZE.DefaultCellStyle = DataGridViewCellStyle9
        Me.FONT_SIZE.HeaderText = "Размер шрифта"
        Me.FONT_SIZE.Name = "FONT_SIZE"
        Me.FONT_SIZE.ReadOnly = True
        Me.FONT_SIZE.Width = 70
        '
        'FONT_STYLE
        '
        Me.FONT_STYLE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FONT_STYLE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FONT_STYLE.DataPropertyName = "FONT_STYLE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FONT_STYLE.DefaultCellStyle = DataGridViewCellStyle12
        Me.FONT_STYLE.HeaderText = "Стиль шрифта"
        Me.FONT_STYLE.Name = "FONT_STYLE"
        Me.FONT_STYLE.ReadOnly = True
        Me.FONT_STYLE.Visible = False
        '
        'picStamp
        '
        Me.picStamp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picStamp.Location = New System.Drawing.Point(3, 16)
        Me.picStamp.Name = "picStamp"
        Me.picStamp.Size = New System.Drawing.Size(491, 97)
        Me.picStamp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStamp.TabIndex = 1
        Me.picStamp.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(511, 401)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(596, 401)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grbImage
        '
        Me.grbImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbImage.Controls.Add(Me.picStamp)
        Me.grbImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbImage.Location = New System.Drawing.Point(8, 308)
        Me.grbImage.Name = "grbImage"
        Me.grbImage.Size = New System.Drawing.Size(497, 116)
        Me.grbImage.TabIndex = 9
        Me.grbImage.TabStop = False
        Me.grbImage.Text = "Пример штампа электронного документа"
        '
        'grbStampInfo
        '
        Me.grbStampInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbStampInfo.Controls.Add(Me.grbColor)
        Me.grbStampInfo.Controls.Add(Me.grbDocTypes)
        Me.grbStampInfo.Controls.Add(Me.tbES_NAME)
        Me.grbStampInfo.Controls.Add(Me.Label2)
        Me.grbStampInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbStampInfo.Location = New System.Drawing.Point(8, 5)
        Me.grbStampInfo.Name = "grbStampInfo"
        Me.grbStampInfo.Size = New System.Drawing.Size(663, 93)
        Me.grbStampInfo.TabIndex = 10
        Me.grbStampInfo.TabStop = False
        Me.grbStampInfo.Text = "Данные штампа"
        '
        'grbColor
        '
        Me.grbColor.Controls.Add(Me.picColor)
        Me.grbColor.Controls.Add(Me.btnSelColor)
        Me.grbColor.Location = New System.Drawing.Point(265, 45)
        Me.grbColor.Name = "grbColor"
        Me.grbColor.Size = New System.Drawing.Size(145, 43)
        Me.grbColor.TabIndex = 8
        Me.grbColor.TabStop = False
        Me.grbColor.Text = "Цвет"
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.SystemColors.ControlText
        Me.picColor.Location = New System.Drawing.Point(6, 15)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(46, 21)
        Me.picColor.TabIndex = 8
        Me.picColor.TabStop = False
        '
        'btnSelColor
        '
        Me.btnSelColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelColor.Location = New System.Drawing.Point(55, 14)
        Me.btnSelColor.Name = "btnSelColor"
        Me.btnSelColor.Size = New System.Drawing.Size(81, 23)
        Me.btnSelColor.TabIndex = 7
        Me.btnSelColor.Text = "Изменить"
        Me.btnSelColor.UseVisualStyleBackColor = True
        '
        'grbDocTypes
        '
        Me.grbDocTypes.Controls.Add(Me.chkSVO)
        Me.grbDocTypes.Controls.Add(Me.chkSPD)
        Me.grbDocTypes.Controls.Add(Me.chkVBK)
        Me.grbDocTypes.Controls.Add(Me.chkPS)
        Me.grbDocTypes.Location = New System.Drawing.Point(9, 45)
        Me.grbDocTypes.Name = "grbDocTypes"
        Me.grbDocTypes.Size = New System.Drawing.Size(243, 43)
        Me.grbDocTypes.TabIndex = 6
        Me.grbDocTypes.TabStop = False
        Me.grbDocTypes.Text = "Использовать при печати"
        '
        'chkSVO
        '
        Me.chkSVO.AutoSize = True
        Me.chkSVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSVO.Location = New System.Drawing.Point(173, 19)
        Me.chkSVO.Name = "chkSVO"
        Me.chkSVO.Size = New System.Drawing.Size(48, 17)
        Me.chkSVO.TabIndex = 3
        Me.chkSVO.Text = "СВО"
        Me.chkSVO.UseVisualStyleBackColor = True
        '
        'chkSPD
        '
        Me.chkSPD.AutoSize = True
        Me.chkSPD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSPD.Location = New System.Drawing.Point(117, 19)
        Me.chkSPD.Name = "chkSPD"
        Me.chkSPD.Size = New System.Drawing.Size(50, 17)
        Me.chkSPD.TabIndex = 2
        Me.chkSPD.Text = "СПД"
        Me.chkSPD.UseVisualStyleBackColor = True
        '
        'chkVBK
        '
        Me.chkVBK.AutoSize = True
        Me.chkVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVBK.Location = New System.Drawing.Point(64, 19)
        Me.chkVBK.Name = "chkVBK"
        Me.chkVBK.Size = New System.Drawing.Size(47, 17)
        Me.chkVBK.TabIndex = 1
        Me.chkVBK.Text = "ВБК"
        Me.chkVBK.UseVisualStyleBackColor = True
        '
        'chkPS
        '
        Me.chkPS.AutoSize = True
        Me.chkPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPS.Location = New System.Drawing.Point(17, 19)
        Me.chkPS.Name = "chkPS"
        Me.chkPS.Size = New System.Drawing.Size(41, 17)
        Me.chkPS.TabIndex = 0
        Me.chkPS.Text = "ПС"
        Me.chkPS.UseVisualStyleBackColor = True
        '
        'tbES_NAME
        '
        Me.tbES_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbES_NAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbES_NAME.Location = New System.Drawing.Point(138, 18)
        Me.tbES_NAME.MaxLength = 100
        Me.tbES_NAME.Name = "tbES_NAME"
        Me.tbES_NAME.Size = New System.Drawing.Size(519, 20)
        Me.tbES_NAME.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Наименование"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveStamp
        '
        Me.btnSaveStamp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveStamp.Location = New System.Drawing.Point(511, 313)
        Me.btnSaveStamp.Name = "btnSaveStamp"
        Me.btnSaveStamp.Size = New System.Drawing.Size(160, 35)
        Me.btnSaveStamp.TabIndex = 11
        Me.btnSaveStamp.Text = "Сохранить штамп на файловой системе"
        Me.btnSaveStamp.UseVisualStyleBackColor = True
        '
        'FrmPrintES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 436)
        Me.Controls.Add(Me.btnSaveStamp)
        Me.Controls.Add(Me.grbStampInfo)
        Me.Controls.Add(Me.grbImage)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grbStampElements)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(685, 370)
        Me.Name = "FrmPrintES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавление штампа электронного документа"
        Me.grbStampElements.ResumeLayout(False)
        CType(Me.gridStamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbImage.ResumeLayout(False)
        Me.grbImage.PerformLayout()
        Me.grbStampInfo.ResumeLayout(False)
        Me.grbStampInfo.PerformLayout()
        Me.grbColor.ResumeLayout(False)
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDocTypes.ResumeLayout(False)
        Me.grbDocTypes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbStampElements As System.Windows.Forms.GroupBox
    Friend WithEvents gridStamp As BCCAS.Data.GridView
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bUp As System.Windows.Forms.Button
    Friend WithEvents bDown As System.Windows.Forms.Button
    Friend WithEvents picStamp As System.Windows.Forms.PictureBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grbImage As System.Windows.Forms.GroupBox
    Friend WithEvents ttbuttons As System.Windows.Forms.ToolTip
    Friend WithEvents grbStampInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grbColor As System.Windows.Forms.GroupBox
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelColor As System.Windows.Forms.Button
    Friend WithEvents grbDocTypes As System.Windows.Forms.GroupBox
    Friend WithEvents chkSVO As System.Windows.Forms.CheckBox
    Friend WithEvents chkSPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkVBK As System.Windows.Forms.CheckBox
    Friend WithEvents chkPS As System.Windows.Forms.CheckBox
    Friend WithEvents tbES_NAME As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents STR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STR_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STR_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STR_TEXT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FONT_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FONT_SIZE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FONT_STYLE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents sfdSaveStamp As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveStamp As System.Windows.Forms.Button
End Class
