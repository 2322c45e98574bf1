<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDT_12MR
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tbDataDT_PO As System.Windows.Forms.TextBox
    Friend WithEvents tbDataDT_C As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnMonth_DataDT_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DataDT_C = New System.Windows.Forms.Button()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.lbPS = New System.Windows.Forms.Label()
        Me.tbDataDT_PO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbDataDT_C = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton()
        Me.RadioBtnView = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DataDT_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DataDT_C)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.lbPS)
        Me.GroupBox2.Controls.Add(Me.tbDataDT_PO)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tbDataDT_C)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(552, 126)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(517, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 62
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(191, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(319, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(177, 20)
        Me.Label29.TabIndex = 60
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DataDT_PO
        '
        Me.btnMonth_DataDT_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DataDT_PO.Location = New System.Drawing.Point(488, 95)
        Me.btnMonth_DataDT_PO.Name = "btnMonth_DataDT_PO"
        Me.btnMonth_DataDT_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DataDT_PO.TabIndex = 47
        Me.btnMonth_DataDT_PO.TabStop = False
        '
        'btnMonth_DataDT_C
        '
        Me.btnMonth_DataDT_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DataDT_C.Location = New System.Drawing.Point(319, 95)
        Me.btnMonth_DataDT_C.Name = "btnMonth_DataDT_C"
        Me.btnMonth_DataDT_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DataDT_C.TabIndex = 46
        Me.btnMonth_DataDT_C.TabStop = False
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(517, 69)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 11
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(191, 70)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(319, 21)
        Me.cmbPS.TabIndex = 10
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(8, 70)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(177, 20)
        Me.lbPS.TabIndex = 9
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDataDT_PO
        '
        Me.tbDataDT_PO.Location = New System.Drawing.Point(375, 96)
        Me.tbDataDT_PO.MaxLength = 10
        Me.tbDataDT_PO.Name = "tbDataDT_PO"
        Me.tbDataDT_PO.Size = New System.Drawing.Size(108, 20)
        Me.tbDataDT_PO.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(351, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(194, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDataDT_C
        '
        Me.tbDataDT_C.Location = New System.Drawing.Point(214, 96)
        Me.tbDataDT_C.MaxLength = 10
        Me.tbDataDT_C.Name = "tbDataDT_C"
        Me.tbDataDT_C.Size = New System.Drawing.Size(100, 20)
        Me.tbDataDT_C.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(177, 20)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Дата ДТ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(191, 44)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(319, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(517, 43)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(553, 48)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(136, 18)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 16)
        Me.RadioBtnPrint.TabIndex = 56
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(8, 18)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 16)
        Me.RadioBtnView.TabIndex = 55
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(7, 200)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 57
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(106, 200)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 58
        Me.btnClear.Text = "Очистить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(468, 200)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 59
        Me.btnExit.Text = "Закрыть"
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'FrmDT_12MR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(566, 230)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmDT_12MR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmOplata_12MR"
        Me.Text = " Список ДТ с завышенной стоимостью ввозимых товаров"
        Me.Icon = My.Resources.Resources.ico_PD
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMonth_DataDT_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DataDT_C As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button

End Class
