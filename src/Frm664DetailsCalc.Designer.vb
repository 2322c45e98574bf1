<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm664DetailsCalc
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnDec As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMon As System.Windows.Forms.RadioButton
    Friend WithEvents grDec As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDec As System.Windows.Forms.ComboBox
    Friend WithEvents rbtnPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_PO As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_C As System.Windows.Forms.Button
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents btnPeriodSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grMon As System.Windows.Forms.GroupBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents tbNameVal As System.Windows.Forms.TextBox
    Friend WithEvents cmbVAL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODOP As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664DetailsCalc))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbKODOP = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbNameVal = New System.Windows.Forms.TextBox()
        Me.cmbVAL = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grMon = New System.Windows.Forms.GroupBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbtnPeriod = New System.Windows.Forms.RadioButton()
        Me.rbtnDec = New System.Windows.Forms.RadioButton()
        Me.rbtnMon = New System.Windows.Forms.RadioButton()
        Me.grDec = New System.Windows.Forms.GroupBox()
        Me.cmbDec = New System.Windows.Forms.ComboBox()
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.btnPeriodSelect = New System.Windows.Forms.Button()
        Me.tbD_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMonth_D_PO = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnMonth_D_C = New System.Windows.Forms.Button()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.grMon.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grDec.SuspendLayout()
        Me.grbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbKODOP)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbNameVal)
        Me.GroupBox2.Controls.Add(Me.cmbVAL)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(682, 78)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'cmbKODOP
        '
        Me.cmbKODOP.Location = New System.Drawing.Point(224, 48)
        Me.cmbKODOP.MaxLength = 5
        Me.cmbKODOP.Name = "cmbKODOP"
        Me.cmbKODOP.Size = New System.Drawing.Size(88, 21)
        Me.cmbKODOP.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Код вида валютной операции"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameVal
        '
        Me.tbNameVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVal.Enabled = False
        Me.tbNameVal.Location = New System.Drawing.Point(320, 22)
        Me.tbNameVal.Name = "tbNameVal"
        Me.tbNameVal.Size = New System.Drawing.Size(354, 20)
        Me.tbNameVal.TabIndex = 6
        '
        'cmbVAL
        '
        Me.cmbVAL.Location = New System.Drawing.Point(224, 22)
        Me.cmbVAL.MaxLength = 3
        Me.cmbVAL.Name = "cmbVAL"
        Me.cmbVAL.Size = New System.Drawing.Size(88, 21)
        Me.cmbVAL.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Код валюты счёта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(11, 188)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(199, 23)
        Me.btnRun.TabIndex = 12
        Me.btnRun.Text = "Просмотреть подробности расчёта"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(217, 188)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(158, 23)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(594, 188)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Закрыть"
        '
        'grMon
        '
        Me.grMon.Controls.Add(Me.cmbYear)
        Me.grMon.Controls.Add(Me.cmbMonth)
        Me.grMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grMon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grMon.Location = New System.Drawing.Point(8, 59)
        Me.grMon.Name = "grMon"
        Me.grMon.Size = New System.Drawing.Size(292, 44)
        Me.grMon.TabIndex = 2
        Me.grMon.TabStop = False
        Me.grMon.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(204, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(82, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 4
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(8, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(188, 21)
        Me.cmbMonth.TabIndex = 3
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.rbtnPeriod)
        Me.GroupBox7.Controls.Add(Me.rbtnDec)
        Me.GroupBox7.Controls.Add(Me.rbtnMon)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(682, 48)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Вид отчётности"
        '
        'rbtnPeriod
        '
        Me.rbtnPeriod.AutoSize = True
        Me.rbtnPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPeriod.Location = New System.Drawing.Point(253, 19)
        Me.rbtnPeriod.Name = "rbtnPeriod"
        Me.rbtnPeriod.Size = New System.Drawing.Size(409, 17)
        Me.rbtnPeriod.TabIndex = 4
        Me.rbtnPeriod.Text = "за указанный отчётный период (письмо ЦБ № ИН-019-12/18 от 28.02.2022) "
        Me.rbtnPeriod.UseVisualStyleBackColor = True
        '
        'rbtnDec
        '
        Me.rbtnDec.AutoSize = True
        Me.rbtnDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDec.Location = New System.Drawing.Point(137, 19)
        Me.rbtnDec.Name = "rbtnDec"
        Me.rbtnDec.Size = New System.Drawing.Size(73, 17)
        Me.rbtnDec.TabIndex = 1
        Me.rbtnDec.Text = "декадная"
        Me.rbtnDec.UseVisualStyleBackColor = True
        '
        'rbtnMon
        '
        Me.rbtnMon.AutoSize = True
        Me.rbtnMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnMon.Location = New System.Drawing.Point(11, 18)
        Me.rbtnMon.Name = "rbtnMon"
        Me.rbtnMon.Size = New System.Drawing.Size(74, 17)
        Me.rbtnMon.TabIndex = 0
        Me.rbtnMon.Text = "месячная"
        Me.rbtnMon.UseVisualStyleBackColor = True
        '
        'grDec
        '
        Me.grDec.Controls.Add(Me.cmbDec)
        Me.grDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grDec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grDec.Location = New System.Drawing.Point(306, 59)
        Me.grDec.Name = "grDec"
        Me.grDec.Size = New System.Drawing.Size(78, 44)
        Me.grDec.TabIndex = 31
        Me.grDec.TabStop = False
        Me.grDec.Text = "Декада"
        '
        'cmbDec
        '
        Me.cmbDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDec.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbDec.Location = New System.Drawing.Point(8, 16)
        Me.cmbDec.Name = "cmbDec"
        Me.cmbDec.Size = New System.Drawing.Size(65, 21)
        Me.cmbDec.TabIndex = 3
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.btnPeriodSelect)
        Me.grbPeriod.Controls.Add(Me.tbD_BEG)
        Me.grbPeriod.Controls.Add(Me.Label9)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_PO)
        Me.grbPeriod.Controls.Add(Me.Label10)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_C)
        Me.grbPeriod.Controls.Add(Me.tbD_END)
        Me.grbPeriod.Enabled = False
        Me.grbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(385, 59)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(305, 44)
        Me.grbPeriod.TabIndex = 32
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчётный период"
        '
        'btnPeriodSelect
        '
        Me.btnPeriodSelect.Image = My.Resources.Resources.img_Load_16x16
        Me.btnPeriodSelect.Location = New System.Drawing.Point(277, 16)
        Me.btnPeriodSelect.Name = "btnPeriodSelect"
        Me.btnPeriodSelect.Size = New System.Drawing.Size(23, 22)
        Me.btnPeriodSelect.TabIndex = 92
        Me.btnPeriodSelect.UseVisualStyleBackColor = True
        '
        'tbD_BEG
        '
        Me.tbD_BEG.Location = New System.Drawing.Point(24, 16)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "с"
        '
        'btnMonth_D_PO
        '
        Me.btnMonth_D_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PO.Location = New System.Drawing.Point(251, 16)
        Me.btnMonth_D_PO.Name = "btnMonth_D_PO"
        Me.btnMonth_D_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PO.TabIndex = 7
        Me.btnMonth_D_PO.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(141, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "по"
        '
        'btnMonth_D_C
        '
        Me.btnMonth_D_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_C.Location = New System.Drawing.Point(111, 16)
        Me.btnMonth_D_C.Name = "btnMonth_D_C"
        Me.btnMonth_D_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_C.TabIndex = 4
        Me.btnMonth_D_C.TabStop = False
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(165, 16)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_END.TabIndex = 6
        '
        'Frm664DetailsCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(698, 216)
        Me.Controls.Add(Me.grbPeriod)
        Me.Controls.Add(Me.grDec)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.grMon)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm664DetailsCalc"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Подробности расчёта  отчёта по форме 0409664"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grMon.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.grDec.ResumeLayout(False)
        Me.grbPeriod.ResumeLayout(False)
        Me.grbPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
