<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm402DetailsCalc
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm402DetailsCalc))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbR2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbF402_KODOP = New System.Windows.Forms.ComboBox()
        Me.gbR1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.lbSchetOrPS = New System.Windows.Forms.Label()
        Me.tbNameVal = New System.Windows.Forms.TextBox()
        Me.cmbVAL = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnFindBank = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.TTKod402 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.gbR2.SuspendLayout()
        Me.gbR1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.gbR2)
        Me.GroupBox2.Controls.Add(Me.gbR1)
        Me.GroupBox2.Controls.Add(Me.cmbBank)
        Me.GroupBox2.Controls.Add(Me.lbSchetOrPS)
        Me.GroupBox2.Controls.Add(Me.tbNameVal)
        Me.GroupBox2.Controls.Add(Me.cmbVAL)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.btnFindBank)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 214)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'gbR2
        '
        Me.gbR2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbR2.Controls.Add(Me.Label2)
        Me.gbR2.Controls.Add(Me.cmbF402_KODOP)
        Me.gbR2.Location = New System.Drawing.Point(0, 152)
        Me.gbR2.Name = "gbR2"
        Me.gbR2.Size = New System.Drawing.Size(520, 61)
        Me.gbR2.TabIndex = 10
        Me.gbR2.TabStop = False
        Me.gbR2.Text = "Раздел 2 "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(360, 20)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Код вида операции"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbF402_KODOP
        '
        Me.cmbF402_KODOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbF402_KODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbF402_KODOP.Location = New System.Drawing.Point(376, 24)
        Me.cmbF402_KODOP.MaxLength = 3
        Me.cmbF402_KODOP.Name = "cmbF402_KODOP"
        Me.cmbF402_KODOP.Size = New System.Drawing.Size(136, 21)
        Me.cmbF402_KODOP.TabIndex = 11
        '
        'gbR1
        '
        Me.gbR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbR1.Controls.Add(Me.Label1)
        Me.gbR1.Controls.Add(Me.cmbVID_USLUG)
        Me.gbR1.Location = New System.Drawing.Point(0, 80)
        Me.gbR1.Name = "gbR1"
        Me.gbR1.Size = New System.Drawing.Size(520, 80)
        Me.gbR1.TabIndex = 8
        Me.gbR1.TabStop = False
        Me.gbR1.Text = "Раздел 1 "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 40)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера "
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(376, 24)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(136, 21)
        Me.cmbVID_USLUG.TabIndex = 9
        '
        'cmbBank
        '
        Me.cmbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBank.Location = New System.Drawing.Point(160, 15)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(322, 21)
        Me.cmbBank.TabIndex = 4
        '
        'lbSchetOrPS
        '
        Me.lbSchetOrPS.BackColor = System.Drawing.Color.Silver
        Me.lbSchetOrPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSchetOrPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbSchetOrPS.Location = New System.Drawing.Point(8, 15)
        Me.lbSchetOrPS.Name = "lbSchetOrPS"
        Me.lbSchetOrPS.Size = New System.Drawing.Size(144, 20)
        Me.lbSchetOrPS.TabIndex = 30
        Me.lbSchetOrPS.Text = "Банк"
        Me.lbSchetOrPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameVal
        '
        Me.tbNameVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVal.Enabled = False
        Me.tbNameVal.Location = New System.Drawing.Point(376, 40)
        Me.tbNameVal.Name = "tbNameVal"
        Me.tbNameVal.Size = New System.Drawing.Size(136, 20)
        Me.tbNameVal.TabIndex = 7
        '
        'cmbVAL
        '
        Me.cmbVAL.Location = New System.Drawing.Point(280, 40)
        Me.cmbVAL.MaxLength = 3
        Me.cmbVAL.Name = "cmbVAL"
        Me.cmbVAL.Size = New System.Drawing.Size(88, 21)
        Me.cmbVAL.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(264, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Код валюты корреспондентского счёта"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindBank
        '
        Me.btnFindBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindBank.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindBank.Location = New System.Drawing.Point(488, 14)
        Me.btnFindBank.Name = "btnFindBank"
        Me.btnFindBank.Size = New System.Drawing.Size(25, 23)
        Me.btnFindBank.TabIndex = 5
        Me.btnFindBank.TabStop = False
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRun.Location = New System.Drawing.Point(16, 286)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(199, 23)
        Me.btnRun.TabIndex = 12
        Me.btnRun.Text = "Просмотреть подробности расчёта"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(224, 286)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(158, 23)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(432, 286)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbYear)
        Me.GroupBox1.Controls.Add(Me.cmbMonth)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(256, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(256, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(8, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(240, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'TTKod402
        '
        Me.TTKod402.AutoPopDelay = 15000
        Me.TTKod402.InitialDelay = 500
        Me.TTKod402.ReshowDelay = 100
        Me.TTKod402.ShowAlways = True
        '
        'Frm402DetailsCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(536, 314)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm402DetailsCalc"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Подробности расчёта  отчёта по форме 0409402"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbR2.ResumeLayout(False)
        Me.gbR1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbSchetOrPS As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents cmbVID_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents tbNameVal As System.Windows.Forms.TextBox
    Friend WithEvents cmbVAL As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindBank As System.Windows.Forms.Button
    Friend WithEvents gbR1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbR2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbF402_KODOP As System.Windows.Forms.ComboBox
    Friend WithEvents TTKod402 As System.Windows.Forms.ToolTip
End Class
