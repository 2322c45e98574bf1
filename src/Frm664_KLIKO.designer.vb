<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm664_KLIKO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664_KLIKO))
        Me.grMon = New System.Windows.Forms.GroupBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblMsg = New System.Windows.Forms.Label()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.btnCalcDop = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbtnPeriod = New System.Windows.Forms.RadioButton()
        Me.rbtnDec = New System.Windows.Forms.RadioButton()
        Me.rbtnMon = New System.Windows.Forms.RadioButton()
        Me.grDec = New System.Windows.Forms.GroupBox()
        Me.cmbDec = New System.Windows.Forms.ComboBox()
        Me.btnFillRest = New System.Windows.Forms.Button()
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.btnPeriodSelect = New System.Windows.Forms.Button()
        Me.tbD_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMonth_D_PO = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnMonth_D_C = New System.Windows.Forms.Button()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.grMon.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.grDec.SuspendLayout()
        Me.grbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grMon
        '
        Me.grMon.Controls.Add(Me.cmbYear)
        Me.grMon.Controls.Add(Me.cmbMonth)
        Me.grMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grMon.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.grMon.Location = New System.Drawing.Point(8, 65)
        Me.grMon.Name = "grMon"
        Me.grMon.Size = New System.Drawing.Size(258, 48)
        Me.grMon.TabIndex = 0
        Me.grMon.TabStop = False
        Me.grMon.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(184, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(67, 21)
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(8, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(170, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(651, 14)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 8
        Me.btnRun.Text = "Выполнить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(652, 306)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Закрыть"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnFind)
        Me.GroupBox2.Controls.Add(Me.tbPath)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 117)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(634, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Полный путь к файлу"
        '
        'BtnFind
        '
        Me.BtnFind.Image = My.Resources.img_Folder_16x16
        Me.BtnFind.Location = New System.Drawing.Point(604, 14)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(24, 22)
        Me.BtnFind.TabIndex = 5
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPath
        '
        Me.tbPath.Location = New System.Drawing.Point(8, 16)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(591, 20)
        Me.tbPath.TabIndex = 4
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Location = New System.Drawing.Point(651, 48)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(93, 23)
        Me.btnProtokol.TabIndex = 9
        Me.btnProtokol.Text = "Протокол"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblMsg)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 169)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(634, 160)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'LblMsg
        '
        Me.LblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LblMsg.Location = New System.Drawing.Point(16, 16)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(612, 61)
        Me.LblMsg.TabIndex = 7
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 335)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(753, 24)
        Me.StatusBar1.TabIndex = 17
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 579
        '
        'btnCalcDop
        '
        Me.btnCalcDop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalcDop.Location = New System.Drawing.Point(652, 83)
        Me.btnCalcDop.Name = "btnCalcDop"
        Me.btnCalcDop.Size = New System.Drawing.Size(93, 109)
        Me.btnCalcDop.TabIndex = 30
        Me.btnCalcDop.Text = "Выявление предыдущих отчётных периодов, в которых произошли изменения"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.rbtnPeriod)
        Me.GroupBox7.Controls.Add(Me.rbtnDec)
        Me.GroupBox7.Controls.Add(Me.rbtnMon)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(634, 48)
        Me.GroupBox7.TabIndex = 31
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Вид отчётности"
        '
        'rbtnPeriod
        '
        Me.rbtnPeriod.AutoSize = True
        Me.rbtnPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPeriod.Location = New System.Drawing.Point(184, 19)
        Me.rbtnPeriod.Name = "rbtnPeriod"
        Me.rbtnPeriod.Size = New System.Drawing.Size(409, 17)
        Me.rbtnPeriod.TabIndex = 5
        Me.rbtnPeriod.Text = "за указанный отчётный период (письмо ЦБ № ИН-019-12/18 от 28.02.2022) "
        Me.rbtnPeriod.UseVisualStyleBackColor = True
        '
        'rbtnDec
        '
        Me.rbtnDec.AutoSize = True
        Me.rbtnDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDec.Location = New System.Drawing.Point(105, 19)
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
        Me.grDec.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.grDec.Location = New System.Drawing.Point(270, 65)
        Me.grDec.Name = "grDec"
        Me.grDec.Size = New System.Drawing.Size(74, 48)
        Me.grDec.TabIndex = 32
        Me.grDec.TabStop = False
        Me.grDec.Text = "Декада"
        '
        'cmbDec
        '
        Me.cmbDec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDec.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbDec.Location = New System.Drawing.Point(8, 16)
        Me.cmbDec.Name = "cmbDec"
        Me.cmbDec.Size = New System.Drawing.Size(55, 21)
        Me.cmbDec.TabIndex = 3
        '
        'btnFillRest
        '
        Me.btnFillRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillRest.Location = New System.Drawing.Point(652, 198)
        Me.btnFillRest.Name = "btnFillRest"
        Me.btnFillRest.Size = New System.Drawing.Size(93, 83)
        Me.btnFillRest.TabIndex = 35
        Me.btnFillRest.TabStop = False
        Me.btnFillRest.Text = "Заполнить остатки на начало отчётного периода"
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.btnPeriodSelect)
        Me.grbPeriod.Controls.Add(Me.tbD_BEG)
        Me.grbPeriod.Controls.Add(Me.Label9)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_PO)
        Me.grbPeriod.Controls.Add(Me.Label10)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_C)
        Me.grbPeriod.Controls.Add(Me.tbD_END)
        Me.grbPeriod.Enabled = False
        Me.grbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.grbPeriod.Location = New System.Drawing.Point(350, 65)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(292, 48)
        Me.grbPeriod.TabIndex = 36
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчётный период"
        '
        'btnPeriodSelect
        '
        Me.btnPeriodSelect.Image = My.Resources.img_Load_16x16
        Me.btnPeriodSelect.Location = New System.Drawing.Point(266, 16)
        Me.btnPeriodSelect.Name = "btnPeriodSelect"
        Me.btnPeriodSelect.Size = New System.Drawing.Size(23, 22)
        Me.btnPeriodSelect.TabIndex = 91
        Me.btnPeriodSelect.UseVisualStyleBackColor = True
        '
        'tbD_BEG
        '
        Me.tbD_BEG.Location = New System.Drawing.Point(19, 18)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "с"
        '
        'btnMonth_D_PO
        '
        Me.btnMonth_D_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_PO.Image = My.Resources.img_Calendar_16x16
        Me.btnMonth_D_PO.Location = New System.Drawing.Point(239, 16)
        Me.btnMonth_D_PO.Name = "btnMonth_D_PO"
        Me.btnMonth_D_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PO.TabIndex = 7
        Me.btnMonth_D_PO.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(129, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "по"
        '
        'btnMonth_D_C
        '
        Me.btnMonth_D_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_C.Image = My.Resources.img_Calendar_16x16
        Me.btnMonth_D_C.Location = New System.Drawing.Point(103, 17)
        Me.btnMonth_D_C.Name = "btnMonth_D_C"
        Me.btnMonth_D_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_C.TabIndex = 4
        Me.btnMonth_D_C.TabStop = False
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(155, 18)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_END.TabIndex = 6
        '
        'Frm664_KLIKO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(753, 359)
        Me.Controls.Add(Me.grbPeriod)
        Me.Controls.Add(Me.btnFillRest)
        Me.Controls.Add(Me.grDec)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.btnCalcDop)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.grMon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm664_KLIKO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmOTHET_CB"
        Me.Text = "Экспорт информации в программу подготовки отчётности KLIKO"
        Me.grMon.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.grDec.ResumeLayout(False)
        Me.grbPeriod.ResumeLayout(False)
        Me.grbPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grMon As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnProtokol As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblMsg As System.Windows.Forms.Label
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents btnCalcDop As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnDec As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMon As System.Windows.Forms.RadioButton
    Friend WithEvents grDec As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDec As System.Windows.Forms.ComboBox
    Friend WithEvents btnFillRest As System.Windows.Forms.Button
    Friend WithEvents rbtnPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_PO As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_C As System.Windows.Forms.Button
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents btnPeriodSelect As System.Windows.Forms.Button
End Class
