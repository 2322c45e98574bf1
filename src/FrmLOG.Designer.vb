<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLOG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLOG))
        Me.gridLOG = New BCCAS.Data.GridView()
        Me.ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.EVENT_TIME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.EVENT_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LOGIN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LOGIN_FULL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_PC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.APPL_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelButtons.SuspendLayout()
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
        Me.gridLOG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridLOG.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridLOG.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.gridLOG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridLOG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLOG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridLOG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLOG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.EVENT_TIME, Me.EVENT_NAME, Me.LOGIN, Me.LOGIN_FULL, Me.NAME_PC, Me.APPL_NAME})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLOG.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridLOG.Legend = Nothing
        Me.gridLOG.Location = New System.Drawing.Point(0, 0)
        Me.gridLOG.Name = "gridLOG"
        Me.gridLOG.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLOG.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridLOG.RowHeadersVisible = False
        Me.gridLOG.RowHeadersWidth = 45
        Me.gridLOG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridLOG.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridLOG.RowTemplate.Height = 19
        Me.gridLOG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridLOG.Size = New System.Drawing.Size(883, 246)
        Me.gridLOG.TabIndex = 0
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.ID.HeaderText = "Номер записи"
        Me.ID.IsPrimaryKey = True
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 55
        '
        'EVENT_TIME
        '
        Me.EVENT_TIME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EVENT_TIME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EVENT_TIME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.EVENT_TIME.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.EVENT_TIME.DataPropertyName = "EVENT_TIME"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy    HH:mm:ss"
        Me.EVENT_TIME.DefaultCellStyle = DataGridViewCellStyle7
        Me.EVENT_TIME.HeaderText = "Дата и время события"
        Me.EVENT_TIME.Name = "EVENT_TIME"
        Me.EVENT_TIME.ReadOnly = True
        Me.EVENT_TIME.Width = 133
        '
        'EVENT_NAME
        '
        Me.EVENT_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EVENT_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.EVENT_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.EVENT_NAME.DataPropertyName = "EVENT_NAME"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.EVENT_NAME.DefaultCellStyle = DataGridViewCellStyle8
        Me.EVENT_NAME.HeaderText = "Тип события"
        Me.EVENT_NAME.Name = "EVENT_NAME"
        Me.EVENT_NAME.ReadOnly = True
        Me.EVENT_NAME.Width = 180
        '
        'LOGIN
        '
        Me.LOGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LOGIN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LOGIN.DataPropertyName = "LOGIN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LOGIN.DefaultCellStyle = DataGridViewCellStyle9
        Me.LOGIN.FillWeight = 130.0!
        Me.LOGIN.HeaderText = "Имя Пользователя"
        Me.LOGIN.Name = "LOGIN"
        Me.LOGIN.ReadOnly = True
        '
        'LOGIN_FULL
        '
        Me.LOGIN_FULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LOGIN_FULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LOGIN_FULL.DataPropertyName = "LOGIN_FULL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LOGIN_FULL.DefaultCellStyle = DataGridViewCellStyle10
        Me.LOGIN_FULL.FillWeight = 130.0!
        Me.LOGIN_FULL.HeaderText = "Полное имя Пользователя"
        Me.LOGIN_FULL.Name = "LOGIN_FULL"
        Me.LOGIN_FULL.ReadOnly = True
        '
        'NAME_PC
        '
        Me.NAME_PC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_PC.DataPropertyName = "NAME_PC"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_PC.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAME_PC.FillWeight = 130.0!
        Me.NAME_PC.HeaderText = "Имя рабочей станции"
        Me.NAME_PC.Name = "NAME_PC"
        Me.NAME_PC.ReadOnly = True
        '
        'APPL_NAME
        '
        Me.APPL_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.APPL_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.APPL_NAME.DataPropertyName = "APPL_NAME"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.APPL_NAME.DefaultCellStyle = DataGridViewCellStyle12
        Me.APPL_NAME.FillWeight = 178.0!
        Me.APPL_NAME.HeaderText = "Клиентское приложение"
        Me.APPL_NAME.Name = "APPL_NAME"
        Me.APPL_NAME.ReadOnly = True
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnRefresh)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 250)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(883, 58)
        Me.panelButtons.TabIndex = 1
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnRefresh.Location = New System.Drawing.Point(600, 13)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(168, 33)
        Me.btnRefresh.TabIndex = 102
        Me.btnRefresh.Text = "Обновить информацию"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCancel.Location = New System.Drawing.Point(774, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 33)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FrmLOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(883, 308)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.gridLOG)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmLOG_RESIDENTS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал событий"
        CType(Me.gridLOG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridLOG As BCCAS.Data.GridView
    Friend WithEvents NAME_ As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents EVENT_TIME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents EVENT_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LOGIN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LOGIN_FULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAME_PC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents APPL_NAME As BCCAS.Data.GridViewTextBoxColumn
End Class
