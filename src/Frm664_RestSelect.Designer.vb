<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm664_RestSelect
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
Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664_RestSelect))
Me.gridPeriods = New BCCAS.Data.GridView()
Me.D_BEG = New BCCAS.Data.GridViewTextBoxColumn()
Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
CType(Me.gridPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'gridPeriods
'
Me.gridPeriods.AllowUserToAddRows = False
Me.gridPeriods.AllowUserToDeleteRows = False
Me.gridPeriods.AllowUserToOrderColumns = True
Me.gridPeriods.AllowUserToResizeRows = False
DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
Me.gridPeriods.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
Me.gridPeriods.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
Me.gridPeriods.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.gridPeriods.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.gridPeriods.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
Me.gridPeriods.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.gridPeriods.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D_BEG, Me.D_END})
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.gridPeriods.DefaultCellStyle = DataGridViewCellStyle3
Me.gridPeriods.Dock = System.Windows.Forms.DockStyle.Fill
Me.gridPeriods.Legend = Nothing
Me.gridPeriods.Location = New System.Drawing.Point(0, 0)
Me.gridPeriods.Name = "gridPeriods"
Me.gridPeriods.ReadOnly = True
Me.gridPeriods.RowHeadersVisible = False
Me.gridPeriods.RowHeadersWidth = 45
Me.gridPeriods.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
Me.gridPeriods.RowsDefaultCellStyle = DataGridViewCellStyle6
Me.gridPeriods.RowTemplate.Height = 19
Me.gridPeriods.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.gridPeriods.Size = New System.Drawing.Size(367, 155)
Me.gridPeriods.TabIndex = 5
'
'D_BEG
'
Me.D_BEG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
Me.D_BEG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.D_BEG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateYearMonthDay
Me.D_BEG.DataPropertyName = "D_BEG"
DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle4.Format = "dd.MM.yyyy"
Me.D_BEG.DefaultCellStyle = DataGridViewCellStyle4
Me.D_BEG.HeaderText = "Дата начала периода"
Me.D_BEG.Name = "D_BEG"
Me.D_BEG.ReadOnly = True
Me.D_BEG.Width = 150
'
'D_END
'
Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateYearMonthDay
Me.D_END.DataPropertyName = "D_END"
DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle5.Format = "dd.MM.yyyy"
Me.D_END.DefaultCellStyle = DataGridViewCellStyle5
Me.D_END.HeaderText = "Дата окончания периода"
Me.D_END.Name = "D_END"
Me.D_END.ReadOnly = True
Me.D_END.Width = 150
'
'Frm664_RestSelect
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(367, 155)
Me.Controls.Add(Me.gridPeriods)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Frm664_RestSelect"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Выбор предыдущего отчётного периода с остатками"
CType(Me.gridPeriods, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridPeriods As BCCAS.Data.GridView
    Friend WithEvents D_BEG As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
End Class
