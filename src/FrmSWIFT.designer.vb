<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSWIFT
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSWIFT))
    Me.gbFilter = New System.Windows.Forms.GroupBox()
    Me.tbFilter = New System.Windows.Forms.TextBox()
    Me.panelButtons = New System.Windows.Forms.Panel()
    Me.btnSelect = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.Tabs = New System.Windows.Forms.TabControl()
    Me.TabSWIFT = New System.Windows.Forms.TabPage()
    Me.GridSWIFT = New BCCAS.Data.GridView()
    Me.SWIFT_KOD = New BCCAS.Data.GridViewTextBoxColumn()
    Me.SWIFT_NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
    Me.SWIFT_KODS = New BCCAS.Data.GridViewTextBoxColumn()
    Me.TabBIK = New System.Windows.Forms.TabPage()
    Me.GridBIK = New BCCAS.Data.GridView()
    Me.BIK_KOD = New BCCAS.Data.GridViewTextBoxColumn()
    Me.BIK_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
    Me.BIK_NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
    Me.BIK_NAMEB_S = New BCCAS.Data.GridViewTextBoxColumn()
    Me.gbFilter.SuspendLayout()
    Me.panelButtons.SuspendLayout()
    Me.Tabs.SuspendLayout()
    Me.TabSWIFT.SuspendLayout()
    CType(Me.GridSWIFT, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabBIK.SuspendLayout()
    CType(Me.GridBIK, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'gbFilter
    '
    Me.gbFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbFilter.Controls.Add(Me.tbFilter)
    Me.gbFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gbFilter.Location = New System.Drawing.Point(7, 12)
    Me.gbFilter.Name = "gbFilter"
    Me.gbFilter.Size = New System.Drawing.Size(570, 52)
    Me.gbFilter.TabIndex = 12
    Me.gbFilter.TabStop = False
    Me.gbFilter.Text = "Фильтр по контексту"
    '
    'tbFilter
    '
    Me.tbFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.tbFilter.Location = New System.Drawing.Point(9, 23)
    Me.tbFilter.MaxLength = 100
    Me.tbFilter.Name = "tbFilter"
    Me.tbFilter.Size = New System.Drawing.Size(552, 20)
    Me.tbFilter.TabIndex = 10
    '
    'panelButtons
    '
    Me.panelButtons.BackColor = System.Drawing.Color.White
    Me.panelButtons.Controls.Add(Me.btnSelect)
    Me.panelButtons.Controls.Add(Me.btnCancel)
    Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.panelButtons.Location = New System.Drawing.Point(0, 295)
    Me.panelButtons.Name = "panelButtons"
    Me.panelButtons.Size = New System.Drawing.Size(586, 58)
    Me.panelButtons.TabIndex = 13
    '
    'btnSelect
    '
    Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSelect.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnSelect.Location = New System.Drawing.Point(378, 13)
    Me.btnSelect.Name = "btnSelect"
    Me.btnSelect.Size = New System.Drawing.Size(93, 33)
    Me.btnSelect.TabIndex = 100
    Me.btnSelect.Text = "Выбрать"
    Me.btnSelect.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnCancel.Location = New System.Drawing.Point(477, 13)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(93, 33)
    Me.btnCancel.TabIndex = 101
    Me.btnCancel.Text = "Отмена"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'Tabs
    '
    Me.Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Tabs.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
    Me.Tabs.Controls.Add(Me.TabSWIFT)
    Me.Tabs.Controls.Add(Me.TabBIK)
    Me.Tabs.Location = New System.Drawing.Point(0, 76)
    Me.Tabs.Margin = New System.Windows.Forms.Padding(0)
    Me.Tabs.Name = "Tabs"
    Me.Tabs.SelectedIndex = 0
    Me.Tabs.Size = New System.Drawing.Size(586, 213)
    Me.Tabs.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
    Me.Tabs.TabIndex = 14
    '
    'TabSWIFT
    '
    Me.TabSWIFT.Controls.Add(Me.GridSWIFT)
    Me.TabSWIFT.Location = New System.Drawing.Point(4, 25)
    Me.TabSWIFT.Name = "TabSWIFT"
    Me.TabSWIFT.Padding = New System.Windows.Forms.Padding(3)
    Me.TabSWIFT.Size = New System.Drawing.Size(578, 184)
    Me.TabSWIFT.TabIndex = 0
    Me.TabSWIFT.Text = "TabSWIFT"
    Me.TabSWIFT.UseVisualStyleBackColor = True
    '
    'GridSWIFT
    '
    Me.GridSWIFT.AllowUserToAddRows = False
    Me.GridSWIFT.AllowUserToDeleteRows = False
    Me.GridSWIFT.AllowUserToOrderColumns = True
    Me.GridSWIFT.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
    Me.GridSWIFT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.GridSWIFT.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.GridSWIFT.BackgroundColor = System.Drawing.Color.LightGray
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridSWIFT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.GridSWIFT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.GridSWIFT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SWIFT_KOD, Me.SWIFT_NAMEB, Me.SWIFT_KODS})
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridSWIFT.DefaultCellStyle = DataGridViewCellStyle3
    Me.GridSWIFT.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridSWIFT.Legend = Nothing
    Me.GridSWIFT.Location = New System.Drawing.Point(3, 3)
    Me.GridSWIFT.Margin = New System.Windows.Forms.Padding(0)
    Me.GridSWIFT.Name = "GridSWIFT"
    Me.GridSWIFT.ReadOnly = True
    Me.GridSWIFT.RowHeadersVisible = False
    Me.GridSWIFT.RowHeadersWidth = 45
    Me.GridSWIFT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GridSWIFT.RowsDefaultCellStyle = DataGridViewCellStyle4
    Me.GridSWIFT.RowTemplate.Height = 19
    Me.GridSWIFT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridSWIFT.Size = New System.Drawing.Size(572, 178)
    Me.GridSWIFT.TabIndex = 4
    '
    'SWIFT_KOD
    '
    Me.SWIFT_KOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.SWIFT_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.SWIFT_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.SWIFT_KOD.DataPropertyName = "KOD"
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.SWIFT_KOD.DefaultCellStyle = DataGridViewCellStyle5
    Me.SWIFT_KOD.HeaderText = "Код СВИФТ"
    Me.SWIFT_KOD.IsPrimaryKey = True
    Me.SWIFT_KOD.Name = "SWIFT_KOD"
    Me.SWIFT_KOD.ReadOnly = True
    Me.SWIFT_KOD.Width = 106
    '
    'SWIFT_NAMEB
    '
    Me.SWIFT_NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.SWIFT_NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.SWIFT_NAMEB.DataPropertyName = "NAMEB"
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.SWIFT_NAMEB.DefaultCellStyle = DataGridViewCellStyle6
    Me.SWIFT_NAMEB.HeaderText = "Наименование участника системы СВИФТ"
    Me.SWIFT_NAMEB.Name = "SWIFT_NAMEB"
    Me.SWIFT_NAMEB.ReadOnly = True
    '
    'SWIFT_KODS
    '
    Me.SWIFT_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.SWIFT_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.SWIFT_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.SWIFT_KODS.DataPropertyName = "KODS"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.SWIFT_KODS.DefaultCellStyle = DataGridViewCellStyle7
    Me.SWIFT_KODS.HeaderText = "Код страны"
    Me.SWIFT_KODS.Name = "SWIFT_KODS"
    Me.SWIFT_KODS.ReadOnly = True
    Me.SWIFT_KODS.Width = 64
    '
    'TabBIK
    '
    Me.TabBIK.Controls.Add(Me.GridBIK)
    Me.TabBIK.Location = New System.Drawing.Point(4, 25)
    Me.TabBIK.Name = "TabBIK"
    Me.TabBIK.Padding = New System.Windows.Forms.Padding(3)
    Me.TabBIK.Size = New System.Drawing.Size(578, 184)
    Me.TabBIK.TabIndex = 1
    Me.TabBIK.Text = "TabBIK"
    Me.TabBIK.UseVisualStyleBackColor = True
    '
    'GridBIK
    '
    Me.GridBIK.AllowUserToAddRows = False
    Me.GridBIK.AllowUserToDeleteRows = False
    Me.GridBIK.AllowUserToOrderColumns = True
    Me.GridBIK.AllowUserToResizeRows = False
    DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
    Me.GridBIK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
    Me.GridBIK.BackgroundColor = System.Drawing.Color.LightGray
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridBIK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
    Me.GridBIK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.GridBIK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BIK_KOD, Me.BIK_REGNB, Me.BIK_NAMEB, Me.BIK_NAMEB_S})
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridBIK.DefaultCellStyle = DataGridViewCellStyle10
    Me.GridBIK.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridBIK.Legend = Nothing
    Me.GridBIK.Location = New System.Drawing.Point(3, 3)
    Me.GridBIK.Name = "GridBIK"
    Me.GridBIK.ReadOnly = True
    Me.GridBIK.RowHeadersVisible = False
    Me.GridBIK.RowHeadersWidth = 45
    Me.GridBIK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GridBIK.RowsDefaultCellStyle = DataGridViewCellStyle11
    Me.GridBIK.RowTemplate.Height = 19
    Me.GridBIK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridBIK.Size = New System.Drawing.Size(572, 178)
    Me.GridBIK.TabIndex = 5
    '
    'BIK_KOD
    '
    Me.BIK_KOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.BIK_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.BIK_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.BIK_KOD.DataPropertyName = "KOD"
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.BIK_KOD.DefaultCellStyle = DataGridViewCellStyle12
    Me.BIK_KOD.HeaderText = "БИК"
    Me.BIK_KOD.IsPrimaryKey = True
    Me.BIK_KOD.Name = "BIK_KOD"
    Me.BIK_KOD.ReadOnly = True
    Me.BIK_KOD.Width = 77
    '
    'BIK_REGNB
    '
    Me.BIK_REGNB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.BIK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.BIK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.BIK_REGNB.DataPropertyName = "REGNB"
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.BIK_REGNB.DefaultCellStyle = DataGridViewCellStyle13
    Me.BIK_REGNB.HeaderText = "Регистрационный номер банка"
    Me.BIK_REGNB.Name = "BIK_REGNB"
    Me.BIK_REGNB.ReadOnly = True
    Me.BIK_REGNB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.BIK_REGNB.Width = 120
    '
    'BIK_NAMEB
    '
    Me.BIK_NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.BIK_NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.BIK_NAMEB.DataPropertyName = "NAMEB"
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.BIK_NAMEB.DefaultCellStyle = DataGridViewCellStyle14
    Me.BIK_NAMEB.HeaderText = "Полное наименование банка"
    Me.BIK_NAMEB.Name = "BIK_NAMEB"
    Me.BIK_NAMEB.ReadOnly = True
    Me.BIK_NAMEB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.BIK_NAMEB.Width = 325
    '
    'BIK_NAMEB_S
    '
    Me.BIK_NAMEB_S.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.BIK_NAMEB_S.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
    Me.BIK_NAMEB_S.DataPropertyName = "NAMEB_S"
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    Me.BIK_NAMEB_S.DefaultCellStyle = DataGridViewCellStyle15
    Me.BIK_NAMEB_S.HeaderText = "Сокращенное наименование банка"
    Me.BIK_NAMEB_S.Name = "BIK_NAMEB_S"
    Me.BIK_NAMEB_S.ReadOnly = True
    Me.BIK_NAMEB_S.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.BIK_NAMEB_S.Width = 238
    '
    'FrmSWIFT
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(586, 353)
    Me.Controls.Add(Me.Tabs)
    Me.Controls.Add(Me.panelButtons)
    Me.Controls.Add(Me.gbFilter)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FrmSWIFT"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Выбор Банка из справочника СВИФТ"
    Me.gbFilter.ResumeLayout(False)
    Me.gbFilter.PerformLayout()
    Me.panelButtons.ResumeLayout(False)
    Me.Tabs.ResumeLayout(False)
    Me.TabSWIFT.ResumeLayout(False)
    CType(Me.GridSWIFT, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabBIK.ResumeLayout(False)
    CType(Me.GridBIK, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents gbFilter As System.Windows.Forms.GroupBox
  Friend WithEvents tbFilter As System.Windows.Forms.TextBox
  Friend WithEvents panelButtons As Panel
  Friend WithEvents btnSelect As Button
  Friend WithEvents btnCancel As Button
  Friend WithEvents Tabs As TabControl
  Friend WithEvents TabSWIFT As TabPage
  Friend WithEvents GridSWIFT As BCCAS.Data.GridView
  Friend WithEvents TabBIK As TabPage
  Friend WithEvents GridBIK As BCCAS.Data.GridView
  Friend WithEvents SWIFT_KOD As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents SWIFT_NAMEB As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents SWIFT_KODS As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents BIK_KOD As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents BIK_REGNB As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents BIK_NAMEB As BCCAS.Data.GridViewTextBoxColumn
  Friend WithEvents BIK_NAMEB_S As BCCAS.Data.GridViewTextBoxColumn
End Class
