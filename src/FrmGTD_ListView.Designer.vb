<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGTD_ListView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGTD_ListView))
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
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.gvDocs = New BCCAS.Data.GridView()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GD0_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_LOAD_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbSPR_CONFIRM = New System.Windows.Forms.RadioButton()
        Me.rbGTD = New System.Windows.Forms.RadioButton()
        Me.rbSPR_CONFIRM_VBK = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkNotSPR = New System.Windows.Forms.CheckBox()
        CType(Me.gvDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(813, 413)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(32, 23)
        Me.btnExit.TabIndex = 18
        Me.toolTip.SetToolTip(Me.btnExit, "Выйти")
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleName = ""
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.BackColor = System.Drawing.Color.Transparent
        Me.btnSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelect.Enabled = False
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.Location = New System.Drawing.Point(813, 119)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(32, 23)
        Me.btnSelect.TabIndex = 16
        Me.toolTip.SetToolTip(Me.btnSelect, "Выбрать ДТ")
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'gvDocs
        '
        Me.gvDocs.AllowUserToAddRows = False
        Me.gvDocs.AllowUserToDeleteRows = False
        Me.gvDocs.AllowUserToOrderColumns = True
        Me.gvDocs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvDocs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvDocs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvDocs.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvDocs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvDocs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvDocs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_ID, Me.N_GTD, Me.D_DOC, Me.VALP, Me.SUMP, Me.GD0_NAME, Me.LAST_D_LOAD_GTD})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvDocs.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvDocs.Legend = Nothing
        Me.gvDocs.Location = New System.Drawing.Point(12, 119)
        Me.gvDocs.Name = "gvDocs"
        Me.gvDocs.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvDocs.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvDocs.RowHeadersVisible = False
        Me.gvDocs.RowHeadersWidth = 35
        Me.gvDocs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvDocs.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvDocs.RowTemplate.Height = 19
        Me.gvDocs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvDocs.Size = New System.Drawing.Size(795, 317)
        Me.gvDocs.TabIndex = 14
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle7
        Me.N_GTD.FillWeight = 166.62!
        Me.N_GTD.HeaderText = "Номер ДТ"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        '
        'D_DOC
        '
        Me.D_DOC.AllowUserToSee = False
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_DOC.FillWeight = 74.05332!
        Me.D_DOC.HeaderText = "Дата ДТ"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle9
        Me.VALP.FillWeight = 55.54!
        Me.VALP.HeaderText = "Код валюты документа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle10
        Me.SUMP.FillWeight = 92.56665!
        Me.SUMP.HeaderText = "Сумма документа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'GD0_NAME
        '
        Me.GD0_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GD0_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GD0_NAME.DataPropertyName = "GD0_NAME"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GD0_NAME.DefaultCellStyle = DataGridViewCellStyle11
        Me.GD0_NAME.FillWeight = 111.08!
        Me.GD0_NAME.HeaderText = "Cведения о принятом решении таможенного органа"
        Me.GD0_NAME.Name = "GD0_NAME"
        Me.GD0_NAME.ReadOnly = True
        '
        'LAST_D_LOAD_GTD
        '
        Me.LAST_D_LOAD_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_LOAD_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_LOAD_GTD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.LAST_D_LOAD_GTD.DataPropertyName = "LAST_D_LOAD_GTD"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.LAST_D_LOAD_GTD.DefaultCellStyle = DataGridViewCellStyle12
        Me.LAST_D_LOAD_GTD.FillWeight = 144.67!
        Me.LAST_D_LOAD_GTD.HeaderText = "Дата последней загрузки"
        Me.LAST_D_LOAD_GTD.Name = "LAST_D_LOAD_GTD"
        Me.LAST_D_LOAD_GTD.ReadOnly = True
        '
        'rbSPR_CONFIRM
        '
        Me.rbSPR_CONFIRM.AutoSize = True
        Me.rbSPR_CONFIRM.Checked = True
        Me.rbSPR_CONFIRM.Location = New System.Drawing.Point(6, 14)
        Me.rbSPR_CONFIRM.Name = "rbSPR_CONFIRM"
        Me.rbSPR_CONFIRM.Size = New System.Drawing.Size(383, 17)
        Me.rbSPR_CONFIRM.TabIndex = 19
        Me.rbSPR_CONFIRM.TabStop = True
        Me.rbSPR_CONFIRM.Text = "ДТ, присланные из ФТС с 01.10.2013 и успешно перенесённые в ВБК"
        Me.rbSPR_CONFIRM.UseVisualStyleBackColor = True
        '
        'rbGTD
        '
        Me.rbGTD.AutoSize = True
        Me.rbGTD.Location = New System.Drawing.Point(6, 58)
        Me.rbGTD.Name = "rbGTD"
        Me.rbGTD.Size = New System.Drawing.Size(224, 17)
        Me.rbGTD.TabIndex = 20
        Me.rbGTD.Text = "ДТ, присланные из ФТС до 01.10.2013"
        Me.rbGTD.UseVisualStyleBackColor = True
        '
        'rbSPR_CONFIRM_VBK
        '
        Me.rbSPR_CONFIRM_VBK.AutoSize = True
        Me.rbSPR_CONFIRM_VBK.Location = New System.Drawing.Point(6, 81)
        Me.rbSPR_CONFIRM_VBK.Name = "rbSPR_CONFIRM_VBK"
        Me.rbSPR_CONFIRM_VBK.Size = New System.Drawing.Size(232, 17)
        Me.rbSPR_CONFIRM_VBK.TabIndex = 21
        Me.rbSPR_CONFIRM_VBK.Text = "ДТ из других Банков по переводным ПС"
        Me.rbSPR_CONFIRM_VBK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkNotSPR)
        Me.GroupBox1.Controls.Add(Me.rbSPR_CONFIRM_VBK)
        Me.GroupBox1.Controls.Add(Me.rbSPR_CONFIRM)
        Me.GroupBox1.Controls.Add(Me.rbGTD)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 109)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'chkNotSPR
        '
        Me.chkNotSPR.AutoSize = True
        Me.chkNotSPR.Checked = True
        Me.chkNotSPR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNotSPR.Location = New System.Drawing.Point(25, 35)
        Me.chkNotSPR.Name = "chkNotSPR"
        Me.chkNotSPR.Size = New System.Drawing.Size(408, 17)
        Me.chkNotSPR.TabIndex = 22
        Me.chkNotSPR.Text = "Не показывать ДТ, включенные в справку о подтверждающих документах"
        Me.chkNotSPR.UseVisualStyleBackColor = True
        '
        'FrmGTD_ListView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(857, 448)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.gvDocs)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 451)
        Me.Name = "FrmGTD_ListView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Список ДТ, принятых из ФТС России"
        CType(Me.gvDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents gvDocs As BCCAS.Data.GridView
    Friend WithEvents toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GD0_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LAST_D_LOAD_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents rbSPR_CONFIRM As System.Windows.Forms.RadioButton
    Friend WithEvents rbGTD As System.Windows.Forms.RadioButton
    Friend WithEvents rbSPR_CONFIRM_VBK As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotSPR As System.Windows.Forms.CheckBox
End Class
