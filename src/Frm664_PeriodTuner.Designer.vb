<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm664_PeriodTuner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664_PeriodTuner))
        Me.gridInfo = New BCCAS.Data.GridView()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lbPeriod = New System.Windows.Forms.Label()
        Me.btnRecalcRest = New System.Windows.Forms.Button()
        Me.KVAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REST_BEGIN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REST_END = New BCCAS.Data.GridViewTextBoxColumn()
        CType(Me.gridInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridInfo
        '
        Me.gridInfo.AllowUserToAddRows = False
        Me.gridInfo.AllowUserToDeleteRows = False
        Me.gridInfo.AllowUserToOrderColumns = True
        Me.gridInfo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridInfo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridInfo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.gridInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridInfo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KVAL, Me.NAMEV, Me.REST_BEGIN, Me.REST_END})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridInfo.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridInfo.Legend = Nothing
        Me.gridInfo.Location = New System.Drawing.Point(12, 38)
        Me.gridInfo.Name = "gridInfo"
        Me.gridInfo.ReadOnly = True
        Me.gridInfo.RowHeadersVisible = False
        Me.gridInfo.RowHeadersWidth = 45
        Me.gridInfo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridInfo.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridInfo.RowTemplate.Height = 19
        Me.gridInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridInfo.Size = New System.Drawing.Size(509, 159)
        Me.gridInfo.TabIndex = 4
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(527, 67)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 51
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemove.Location = New System.Drawing.Point(527, 96)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnRemove.TabIndex = 52
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(527, 38)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 50
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(403, 207)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 53
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(484, 207)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 54
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lbPeriod
        '
        Me.lbPeriod.AutoSize = True
        Me.lbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbPeriod.Location = New System.Drawing.Point(12, 9)
        Me.lbPeriod.Name = "lbPeriod"
        Me.lbPeriod.Size = New System.Drawing.Size(143, 16)
        Me.lbPeriod.TabIndex = 55
        Me.lbPeriod.Text = "Отчётный период:"
        '
        'btnRecalcRest
        '
        Me.btnRecalcRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRecalcRest.Location = New System.Drawing.Point(12, 207)
        Me.btnRecalcRest.Name = "btnRecalcRest"
        Me.btnRecalcRest.Size = New System.Drawing.Size(353, 24)
        Me.btnRecalcRest.TabIndex = 56
        Me.btnRecalcRest.Text = "Заполнить информацией из предыдущего отчётного периода"
        '
        'KVAL
        '
        Me.KVAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVAL.DataPropertyName = "KVAL"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVAL.DefaultCellStyle = DataGridViewCellStyle5
        Me.KVAL.HeaderText = "Код валюты"
        Me.KVAL.IsPrimaryKey = True
        Me.KVAL.Name = "KVAL"
        Me.KVAL.ReadOnly = True
        '
        'NAMEV
        '
        Me.NAMEV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEV.DataPropertyName = "NAMEV"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEV.DefaultCellStyle = DataGridViewCellStyle6
        Me.NAMEV.HeaderText = "Наименование валюты"
        Me.NAMEV.Name = "NAMEV"
        Me.NAMEV.ReadOnly = True
        Me.NAMEV.Width = 200
        '
        'REST_BEGIN
        '
        Me.REST_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REST_BEGIN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REST_BEGIN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Num3Digits
        Me.REST_BEGIN.DataPropertyName = "REST_BEGIN"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.REST_BEGIN.DefaultCellStyle = DataGridViewCellStyle7
        Me.REST_BEGIN.HeaderText = "Остатки на начало отчётого периода"
        Me.REST_BEGIN.Name = "REST_BEGIN"
        Me.REST_BEGIN.ReadOnly = True
        Me.REST_BEGIN.Width = 200
        '
        'REST_END
        '
        Me.REST_END.AllowUserToSee = False
        Me.REST_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REST_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REST_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Num3Digits
        Me.REST_END.DataPropertyName = "REST_END"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N3"
        Me.REST_END.DefaultCellStyle = DataGridViewCellStyle8
        Me.REST_END.HeaderText = "REST_END"
        Me.REST_END.Name = "REST_END"
        Me.REST_END.ReadOnly = True
        Me.REST_END.Visible = False
        '
        'Frm664_PeriodTuner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 242)
        Me.Controls.Add(Me.btnRecalcRest)
        Me.Controls.Add(Me.lbPeriod)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gridInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm664_PeriodTuner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Остатки на начало отчётного периода"
        CType(Me.gridInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gridInfo As BCCAS.Data.GridView
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lbPeriod As System.Windows.Forms.Label
    Friend WithEvents btnRecalcRest As System.Windows.Forms.Button
    Friend WithEvents KVAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REST_BEGIN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REST_END As BCCAS.Data.GridViewTextBoxColumn
End Class
