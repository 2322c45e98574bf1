<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVK_INFORMER_Filtr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVK_INFORMER_Filtr))
        Me.tabFiltr = New System.Windows.Forms.TabControl()
        Me.tpDOC_TYPE = New System.Windows.Forms.TabPage()
        Me.gridDOC_TYPE = New BCCAS.Data.GridView()
        Me.DOC_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOC_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tpMSG_TYPE = New System.Windows.Forms.TabPage()
        Me.gridMSG_TYPE = New BCCAS.Data.GridView()
        Me.MSG_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MSG_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tpResidents = New System.Windows.Forms.TabPage()
        Me.gridResidents = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tabFiltr.SuspendLayout()
        Me.tpDOC_TYPE.SuspendLayout()
        CType(Me.gridDOC_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMSG_TYPE.SuspendLayout()
        CType(Me.gridMSG_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpResidents.SuspendLayout()
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabFiltr
        '
        Me.tabFiltr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabFiltr.Controls.Add(Me.tpDOC_TYPE)
        Me.tabFiltr.Controls.Add(Me.tpMSG_TYPE)
        Me.tabFiltr.Controls.Add(Me.tpResidents)
        Me.tabFiltr.Location = New System.Drawing.Point(13, 13)
        Me.tabFiltr.Name = "tabFiltr"
        Me.tabFiltr.SelectedIndex = 0
        Me.tabFiltr.Size = New System.Drawing.Size(590, 253)
        Me.tabFiltr.TabIndex = 0
        '
        'tpDOC_TYPE
        '
        Me.tpDOC_TYPE.Controls.Add(Me.gridDOC_TYPE)
        Me.tpDOC_TYPE.Location = New System.Drawing.Point(4, 22)
        Me.tpDOC_TYPE.Name = "tpDOC_TYPE"
        Me.tpDOC_TYPE.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDOC_TYPE.Size = New System.Drawing.Size(582, 227)
        Me.tpDOC_TYPE.TabIndex = 0
        Me.tpDOC_TYPE.Text = "Типы документов"
        Me.tpDOC_TYPE.UseVisualStyleBackColor = True
        '
        'gridDOC_TYPE
        '
        Me.gridDOC_TYPE.AllowUserToAddRows = False
        Me.gridDOC_TYPE.AllowUserToChooseRows = True
        Me.gridDOC_TYPE.AllowUserToDeleteRows = False
        Me.gridDOC_TYPE.AllowUserToOrderColumns = True
        Me.gridDOC_TYPE.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridDOC_TYPE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridDOC_TYPE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridDOC_TYPE.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDOC_TYPE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridDOC_TYPE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDOC_TYPE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOC_TYPE, Me.DOC_NAME})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDOC_TYPE.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridDOC_TYPE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDOC_TYPE.Legend = Nothing
        Me.gridDOC_TYPE.Location = New System.Drawing.Point(3, 3)
        Me.gridDOC_TYPE.Name = "gridDOC_TYPE"
        Me.gridDOC_TYPE.ReadOnly = True
        Me.gridDOC_TYPE.ResetSettinsOnVersion = "20.0"
        Me.gridDOC_TYPE.RowHeadersVisible = False
        Me.gridDOC_TYPE.RowHeadersWidth = 45
        Me.gridDOC_TYPE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDOC_TYPE.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDOC_TYPE.RowTemplate.Height = 19
        Me.gridDOC_TYPE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDOC_TYPE.Size = New System.Drawing.Size(576, 221)
        Me.gridDOC_TYPE.TabIndex = 0
        '
        'DOC_TYPE
        '
        Me.DOC_TYPE.AllowUserToSee = False
        Me.DOC_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOC_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOC_TYPE.DataPropertyName = "DOC_TYPE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOC_TYPE.DefaultCellStyle = DataGridViewCellStyle5
        Me.DOC_TYPE.HeaderText = "DOC_TYPE"
        Me.DOC_TYPE.IsPrimaryKey = True
        Me.DOC_TYPE.Name = "DOC_TYPE"
        Me.DOC_TYPE.ReadOnly = True
        Me.DOC_TYPE.Visible = False
        '
        'DOC_NAME
        '
        Me.DOC_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOC_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOC_NAME.DataPropertyName = "DOC_NAME"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOC_NAME.DefaultCellStyle = DataGridViewCellStyle6
        Me.DOC_NAME.HeaderText = "Наименование"
        Me.DOC_NAME.Name = "DOC_NAME"
        Me.DOC_NAME.ReadOnly = True
        '
        'tpMSG_TYPE
        '
        Me.tpMSG_TYPE.Controls.Add(Me.gridMSG_TYPE)
        Me.tpMSG_TYPE.Location = New System.Drawing.Point(4, 22)
        Me.tpMSG_TYPE.Name = "tpMSG_TYPE"
        Me.tpMSG_TYPE.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMSG_TYPE.Size = New System.Drawing.Size(582, 227)
        Me.tpMSG_TYPE.TabIndex = 1
        Me.tpMSG_TYPE.Text = "Типы информационных сообщений"
        Me.tpMSG_TYPE.UseVisualStyleBackColor = True
        '
        'gridMSG_TYPE
        '
        Me.gridMSG_TYPE.AllowUserToAddRows = False
        Me.gridMSG_TYPE.AllowUserToChooseRows = True
        Me.gridMSG_TYPE.AllowUserToDeleteRows = False
        Me.gridMSG_TYPE.AllowUserToOrderColumns = True
        Me.gridMSG_TYPE.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        Me.gridMSG_TYPE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridMSG_TYPE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridMSG_TYPE.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMSG_TYPE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gridMSG_TYPE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMSG_TYPE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MSG_TYPE, Me.MSG_NAME})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridMSG_TYPE.DefaultCellStyle = DataGridViewCellStyle9
        Me.gridMSG_TYPE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMSG_TYPE.Legend = Nothing
        Me.gridMSG_TYPE.Location = New System.Drawing.Point(3, 3)
        Me.gridMSG_TYPE.Name = "gridMSG_TYPE"
        Me.gridMSG_TYPE.ReadOnly = True
        Me.gridMSG_TYPE.ResetSettinsOnVersion = "20.0"
        Me.gridMSG_TYPE.RowHeadersVisible = False
        Me.gridMSG_TYPE.RowHeadersWidth = 45
        Me.gridMSG_TYPE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMSG_TYPE.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.gridMSG_TYPE.RowTemplate.Height = 19
        Me.gridMSG_TYPE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridMSG_TYPE.Size = New System.Drawing.Size(576, 221)
        Me.gridMSG_TYPE.TabIndex = 0
        '
        'MSG_TYPE
        '
        Me.MSG_TYPE.AllowUserToSee = False
        Me.MSG_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MSG_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MSG_TYPE.DataPropertyName = "MSG_TYPE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MSG_TYPE.DefaultCellStyle = DataGridViewCellStyle11
        Me.MSG_TYPE.HeaderText = "MSG_TYPE"
        Me.MSG_TYPE.IsPrimaryKey = True
        Me.MSG_TYPE.Name = "MSG_TYPE"
        Me.MSG_TYPE.ReadOnly = True
        Me.MSG_TYPE.Visible = False
        '
        'MSG_NAME
        '
        Me.MSG_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MSG_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MSG_NAME.DataPropertyName = "MSG_NAME"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MSG_NAME.DefaultCellStyle = DataGridViewCellStyle12
        Me.MSG_NAME.HeaderText = "Наименование"
        Me.MSG_NAME.Name = "MSG_NAME"
        Me.MSG_NAME.ReadOnly = True
        '
        'tpResidents
        '
        Me.tpResidents.Controls.Add(Me.gridResidents)
        Me.tpResidents.Location = New System.Drawing.Point(4, 22)
        Me.tpResidents.Name = "tpResidents"
        Me.tpResidents.Padding = New System.Windows.Forms.Padding(3)
        Me.tpResidents.Size = New System.Drawing.Size(582, 227)
        Me.tpResidents.TabIndex = 2
        Me.tpResidents.Text = "Клиенты Банка"
        Me.tpResidents.UseVisualStyleBackColor = True
        '
        'gridResidents
        '
        Me.gridResidents.AllowUserToAddRows = False
        Me.gridResidents.AllowUserToChooseRows = True
        Me.gridResidents.AllowUserToDeleteRows = False
        Me.gridResidents.AllowUserToOrderColumns = True
        Me.gridResidents.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightGray
        Me.gridResidents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gridResidents.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridResidents.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridResidents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gridResidents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridResidents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.NAMER})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResidents.DefaultCellStyle = DataGridViewCellStyle15
        Me.gridResidents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResidents.Legend = Nothing
        Me.gridResidents.Location = New System.Drawing.Point(3, 3)
        Me.gridResidents.Name = "gridResidents"
        Me.gridResidents.ReadOnly = True
        Me.gridResidents.ResetSettinsOnVersion = "20.0"
        Me.gridResidents.RowHeadersVisible = False
        Me.gridResidents.RowHeadersWidth = 45
        Me.gridResidents.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridResidents.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gridResidents.RowTemplate.Height = 19
        Me.gridResidents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridResidents.Size = New System.Drawing.Size(576, 221)
        Me.gridResidents.TabIndex = 0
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
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle18
        Me.NAMER.HeaderText = "Наименование"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.ImageIndex = 0
        Me.btnOK.Location = New System.Drawing.Point(428, 277)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Применить"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(527, 277)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmVK_INFORMER_Filtr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(615, 308)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabFiltr)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmVK_INFORMER_Filtr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Фильтр результатов анализа документов ВК"
        Me.tabFiltr.ResumeLayout(False)
        Me.tpDOC_TYPE.ResumeLayout(False)
        CType(Me.gridDOC_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMSG_TYPE.ResumeLayout(False)
        CType(Me.gridMSG_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpResidents.ResumeLayout(False)
        CType(Me.gridResidents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabFiltr As System.Windows.Forms.TabControl
    Friend WithEvents tpDOC_TYPE As System.Windows.Forms.TabPage
    Friend WithEvents gridDOC_TYPE As BCCAS.Data.GridView
    Friend WithEvents tpMSG_TYPE As System.Windows.Forms.TabPage
    Friend WithEvents gridMSG_TYPE As BCCAS.Data.GridView
    Friend WithEvents tpResidents As System.Windows.Forms.TabPage
    Friend WithEvents gridResidents As BCCAS.Data.GridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DOC_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOC_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MSG_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MSG_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn

End Class
