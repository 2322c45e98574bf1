<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPerenosKl_to_Kl
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblResidentFrom = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbResidentTo = New System.Windows.Forms.ComboBox
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.BtnPerenos = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.rbAllPS = New System.Windows.Forms.RadioButton
        Me.rbSelectPS = New System.Windows.Forms.RadioButton
        Me.rbNoPS = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.ChkListPS = New System.Windows.Forms.CheckedListBox
        Me.btnProtokol = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblResidentFrom)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Клиент Банка, от которого переносится информация"
        '
        'lblResidentFrom
        '
        Me.lblResidentFrom.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblResidentFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblResidentFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResidentFrom.Location = New System.Drawing.Point(8, 16)
        Me.lblResidentFrom.Name = "lblResidentFrom"
        Me.lblResidentFrom.Size = New System.Drawing.Size(464, 64)
        Me.lblResidentFrom.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbResidentTo)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 48)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Клиент Банка, к которому переносится информация"
        '
        'cmbResidentTo
        '
        Me.cmbResidentTo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbResidentTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidentTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbResidentTo.Location = New System.Drawing.Point(8, 16)
        Me.cmbResidentTo.Name = "cmbResidentTo"
        Me.cmbResidentTo.Size = New System.Drawing.Size(433, 21)
        Me.cmbResidentTo.TabIndex = 2
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(447, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'BtnPerenos
        '
        Me.BtnPerenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPerenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnPerenos.Location = New System.Drawing.Point(281, 430)
        Me.BtnPerenos.Name = "BtnPerenos"
        Me.BtnPerenos.Size = New System.Drawing.Size(106, 28)
        Me.BtnPerenos.TabIndex = 13
        Me.BtnPerenos.Text = "Перенести"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(393, 430)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(96, 28)
        Me.BtnExit.TabIndex = 15
        Me.BtnExit.Text = "Закрыть"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.rbAllPS)
        Me.GroupBox3.Controls.Add(Me.rbSelectPS)
        Me.GroupBox3.Controls.Add(Me.rbNoPS)
        Me.GroupBox3.Controls.Add(Me.rbAll)
        Me.GroupBox3.Controls.Add(Me.ChkListPS)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 253)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Состав переносимой информации"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnUnSelectAll)
        Me.GroupBox4.Controls.Add(Me.btnSelectAll)
        Me.GroupBox4.Location = New System.Drawing.Point(328, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(144, 154)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(28, 48)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(93, 23)
        Me.btnUnSelectAll.TabIndex = 12
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(28, 19)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectAll.TabIndex = 11
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'rbAllPS
        '
        Me.rbAllPS.AutoSize = True
        Me.rbAllPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAllPS.Location = New System.Drawing.Point(9, 47)
        Me.rbAllPS.Name = "rbAllPS"
        Me.rbAllPS.Size = New System.Drawing.Size(234, 17)
        Me.rbAllPS.TabIndex = 7
        Me.rbAllPS.Text = "Информация по всем Паспортам сделок"
        '
        'rbSelectPS
        '
        Me.rbSelectPS.AutoSize = True
        Me.rbSelectPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbSelectPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSelectPS.Location = New System.Drawing.Point(9, 71)
        Me.rbSelectPS.Name = "rbSelectPS"
        Me.rbSelectPS.Size = New System.Drawing.Size(268, 17)
        Me.rbSelectPS.TabIndex = 8
        Me.rbSelectPS.Text = "Информация по выбранным Паспортам сделок"
        '
        'rbNoPS
        '
        Me.rbNoPS.Enabled = False
        Me.rbNoPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbNoPS.Location = New System.Drawing.Point(328, 19)
        Me.rbNoPS.Name = "rbNoPS"
        Me.rbNoPS.Size = New System.Drawing.Size(144, 63)
        Me.rbNoPS.TabIndex = 6
        Me.rbNoPS.Text = "Информация по непаспортизируемым контрактам"
        Me.rbNoPS.Visible = False
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAll.Location = New System.Drawing.Point(9, 23)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(125, 17)
        Me.rbAll.TabIndex = 5
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Вся информация"
        '
        'ChkListPS
        '
        Me.ChkListPS.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListPS.CheckOnClick = True
        Me.ChkListPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListPS.HorizontalScrollbar = True
        Me.ChkListPS.Location = New System.Drawing.Point(8, 94)
        Me.ChkListPS.Name = "ChkListPS"
        Me.ChkListPS.Size = New System.Drawing.Size(314, 148)
        Me.ChkListPS.TabIndex = 9
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Enabled = False
        Me.btnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtokol.Location = New System.Drawing.Point(8, 430)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(103, 28)
        Me.btnProtokol.TabIndex = 14
        Me.btnProtokol.Text = "Протокол"
        Me.btnProtokol.Visible = False
        '
        'FrmPerenosKl_to_Kl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(496, 465)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnPerenos)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPerenosKl_to_Kl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPerenosK1_to_K1"
        Me.Text = "Перенос информации от Клиента  к Клиенту"
        Me.Icon = My.Resources.Resources.ico_Resident
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoPS As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectPS As System.Windows.Forms.RadioButton
    Friend WithEvents ChkListPS As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblResidentFrom As System.Windows.Forms.Label
    Friend WithEvents cmbResidentTo As System.Windows.Forms.ComboBox
    Friend WithEvents rbAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPerenos As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnProtokol As System.Windows.Forms.Button

End Class
