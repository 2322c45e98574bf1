<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelectECopyForSPD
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridGF = New BCCAS.Data.GridView()
        Me.FILES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_SAVE_INF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PATH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_FILE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOCUMENT_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOCUMENT_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GRID_PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.EXTENSION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnView = New System.Windows.Forms.Button()
        Me.grbGF = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        CType(Me.gridGF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbGF.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridGF
        '
        Me.gridGF.AllowUserToAddRows = False
        Me.gridGF.AllowUserToDeleteRows = False
        Me.gridGF.AllowUserToOrderColumns = True
        Me.gridGF.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGray
        Me.gridGF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.gridGF.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridGF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.gridGF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridGF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FILES_ID, Me.SPR_ID, Me.NPP, Me.NAME_DOC, Me.TYPE_SAVE_INF, Me.PATH, Me.NAME_FILE, Me.DOCUMENT_NAME, Me.DOCUMENT_DATE, Me.GRID_PD_ID, Me.EXTENSION})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridGF.DefaultCellStyle = DataGridViewCellStyle11
        Me.gridGF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridGF.Legend = Nothing
        Me.gridGF.Location = New System.Drawing.Point(3, 16)
        Me.gridGF.Name = "gridGF"
        Me.gridGF.ReadOnly = True
        Me.gridGF.RowHeadersVisible = False
        Me.gridGF.RowHeadersWidth = 45
        Me.gridGF.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridGF.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gridGF.RowTemplate.Height = 19
        Me.gridGF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridGF.Size = New System.Drawing.Size(743, 322)
        Me.gridGF.TabIndex = 61
        '
        'FILES_ID
        '
        Me.FILES_ID.AllowUserToSee = False
        Me.FILES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILES_ID.DataPropertyName = "FILES_ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILES_ID.DefaultCellStyle = DataGridViewCellStyle14
        Me.FILES_ID.HeaderText = "FILES_ID"
        Me.FILES_ID.IsPrimaryKey = True
        Me.FILES_ID.Name = "FILES_ID"
        Me.FILES_ID.ReadOnly = True
        Me.FILES_ID.Visible = False
        '
        'SPR_ID
        '
        Me.SPR_ID.AllowUserToSee = False
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.SPR_ID.HeaderText = "SPR_ID"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Visible = False
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle3
        Me.NPP.FillWeight = 10.0!
        Me.NPP.HeaderText = "Номер строки"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 55
        '
        'NAME_DOC
        '
        Me.NAME_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_DOC.DataPropertyName = "NAME_DOC"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_DOC.DefaultCellStyle = DataGridViewCellStyle4
        Me.NAME_DOC.FillWeight = 50.0!
        Me.NAME_DOC.HeaderText = "Наименование документа"
        Me.NAME_DOC.Name = "NAME_DOC"
        Me.NAME_DOC.ReadOnly = True
        Me.NAME_DOC.Width = 200
        '
        'TYPE_SAVE_INF
        '
        Me.TYPE_SAVE_INF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_INF.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_SAVE_INF.DataPropertyName = "TYPE_SAVE_INF"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TYPE_SAVE_INF.DefaultCellStyle = DataGridViewCellStyle5
        Me.TYPE_SAVE_INF.FillWeight = 50.0!
        Me.TYPE_SAVE_INF.HeaderText = "Способ хранения"
        Me.TYPE_SAVE_INF.Name = "TYPE_SAVE_INF"
        Me.TYPE_SAVE_INF.ReadOnly = True
        Me.TYPE_SAVE_INF.Width = 200
        '
        'PATH
        '
        Me.PATH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PATH.DataPropertyName = "PATH"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PATH.DefaultCellStyle = DataGridViewCellStyle6
        Me.PATH.FillWeight = 50.0!
        Me.PATH.HeaderText = "Полный путь к файлу"
        Me.PATH.Name = "PATH"
        Me.PATH.ReadOnly = True
        Me.PATH.Width = 250
        '
        'NAME_FILE
        '
        Me.NAME_FILE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_FILE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_FILE.DataPropertyName = "NAME_FILE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_FILE.DefaultCellStyle = DataGridViewCellStyle7
        Me.NAME_FILE.FillWeight = 50.0!
        Me.NAME_FILE.HeaderText = "Наименование файла"
        Me.NAME_FILE.Name = "NAME_FILE"
        Me.NAME_FILE.ReadOnly = True
        Me.NAME_FILE.Width = 200
        '
        'DOCUMENT_NAME
        '
        Me.DOCUMENT_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOCUMENT_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOCUMENT_NAME.DataPropertyName = "DOCUMENT_NUMBER"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOCUMENT_NAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.DOCUMENT_NAME.FillWeight = 30.0!
        Me.DOCUMENT_NAME.HeaderText = "Номер документа"
        Me.DOCUMENT_NAME.Name = "DOCUMENT_NAME"
        Me.DOCUMENT_NAME.ReadOnly = True
        Me.DOCUMENT_NAME.Width = 150
        '
        'DOCUMENT_DATE
        '
        Me.DOCUMENT_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOCUMENT_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOCUMENT_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.DOCUMENT_DATE.DataPropertyName = "DOCUMENT_DATE"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "dd.MM.yyyy"
        Me.DOCUMENT_DATE.DefaultCellStyle = DataGridViewCellStyle1
        Me.DOCUMENT_DATE.FillWeight = 10.0!
        Me.DOCUMENT_DATE.HeaderText = "Дата документа"
        Me.DOCUMENT_DATE.Name = "DOCUMENT_DATE"
        Me.DOCUMENT_DATE.ReadOnly = True
        Me.DOCUMENT_DATE.Width = 80
        '
        'GRID_PD_ID
        '
        Me.GRID_PD_ID.AllowUserToSee = False
        Me.GRID_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRID_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRID_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRID_PD_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.GRID_PD_ID.HeaderText = "PD_ID"
        Me.GRID_PD_ID.Name = "GRID_PD_ID"
        Me.GRID_PD_ID.ReadOnly = True
        Me.GRID_PD_ID.Visible = False
        '
        'EXTENSION
        '
        Me.EXTENSION.AllowUserToSee = False
        Me.EXTENSION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EXTENSION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.EXTENSION.DataPropertyName = "EXTENSION"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EXTENSION.DefaultCellStyle = DataGridViewCellStyle15
        Me.EXTENSION.HeaderText = "EXTENSION"
        Me.EXTENSION.Name = "EXTENSION"
        Me.EXTENSION.ReadOnly = True
        Me.EXTENSION.Visible = False
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnView.Image = Global.ELSANOR.My.Resources.Resources.img_FileIMAGE_16x16
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.Location = New System.Drawing.Point(5, 350)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(108, 23)
        Me.btnView.TabIndex = 62
        Me.btnView.Text = "Просмотр"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'grbGF
        '
        Me.grbGF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbGF.Controls.Add(Me.gridGF)
        Me.grbGF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbGF.Location = New System.Drawing.Point(3, 3)
        Me.grbGF.Name = "grbGF"
        Me.grbGF.Size = New System.Drawing.Size(749, 341)
        Me.grbGF.TabIndex = 63
        Me.grbGF.TabStop = False
        Me.grbGF.Text = "Электронные копии"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(675, 350)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 64
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(594, 350)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 65
        Me.btnSelect.Text = "Выбрать"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'FrmSelectECopyForSPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 379)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grbGF)
        Me.Controls.Add(Me.btnView)
        Me.Name = "FrmSelectECopyForSPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Выбор электронной копии СПД"
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_GraficFiles
        CType(Me.gridGF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbGF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridGF As BCCAS.Data.GridView
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents grbGF As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents FILES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_SAVE_INF As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PATH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_FILE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOCUMENT_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOCUMENT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GRID_PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents EXTENSION As BCCAS.Data.GridViewTextBoxColumn
End Class
