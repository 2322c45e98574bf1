<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCancelRaspredAll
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCancelRaspredAll))
        Me.GbPS = New System.Windows.Forms.GroupBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.GbDate = New System.Windows.Forms.GroupBox()
        Me.dtpEND = New System.Windows.Forms.DateTimePicker()
        Me.dtpBEG = New System.Windows.Forms.DateTimePicker()
        Me.lbTimeEnd = New System.Windows.Forms.Label()
        Me.lbTimeBeg = New System.Windows.Forms.Label()
        Me.tbEND = New System.Windows.Forms.TextBox()
        Me.lbDateEnd = New System.Windows.Forms.Label()
        Me.tbBEG = New System.Windows.Forms.TextBox()
        Me.lbDateBeg = New System.Windows.Forms.Label()
        Me.GbDogovor = New System.Windows.Forms.GroupBox()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.cmbDogovor = New System.Windows.Forms.ComboBox()
        Me.GbPS.SuspendLayout()
        Me.GbResidents.SuspendLayout()
        Me.GbDate.SuspendLayout()
        Me.GbDogovor.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbPS
        '
        Me.GbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbPS.Controls.Add(Me.btnFindPS)
        Me.GbPS.Controls.Add(Me.cmbPS)
        Me.GbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbPS.Location = New System.Drawing.Point(8, 104)
        Me.GbPS.Name = "GbPS"
        Me.GbPS.Size = New System.Drawing.Size(554, 48)
        Me.GbPS.TabIndex = 7
        Me.GbPS.TabStop = False
        Me.GbPS.Text = "Номер УК ( ПС )"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(518, 15)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 9
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Items.AddRange(New Object() {"< все >"})
        Me.cmbPS.Location = New System.Drawing.Point(8, 16)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(502, 21)
        Me.cmbPS.TabIndex = 8
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 8)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(554, 48)
        Me.GbResidents.TabIndex = 1
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(518, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(8, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(502, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(472, 242)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Закрыть"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRun.Location = New System.Drawing.Point(373, 242)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 19
        Me.btnRun.Text = "Выполнить"
        '
        'GbDate
        '
        Me.GbDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDate.Controls.Add(Me.dtpEND)
        Me.GbDate.Controls.Add(Me.dtpBEG)
        Me.GbDate.Controls.Add(Me.lbTimeEnd)
        Me.GbDate.Controls.Add(Me.lbTimeBeg)
        Me.GbDate.Controls.Add(Me.tbEND)
        Me.GbDate.Controls.Add(Me.lbDateEnd)
        Me.GbDate.Controls.Add(Me.tbBEG)
        Me.GbDate.Controls.Add(Me.lbDateBeg)
        Me.GbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDate.Location = New System.Drawing.Point(8, 152)
        Me.GbDate.Name = "GbDate"
        Me.GbDate.Size = New System.Drawing.Size(554, 80)
        Me.GbDate.TabIndex = 10
        Me.GbDate.TabStop = False
        Me.GbDate.Text = "Диапазон дат и времени выполнения распределения"
        '
        'dtpEND
        '
        Me.dtpEND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpEND.Checked = False
        Me.dtpEND.CustomFormat = "HH:mm"
        Me.dtpEND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dtpEND.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEND.Location = New System.Drawing.Point(392, 48)
        Me.dtpEND.MaxDate = New Date(2079, 1, 1, 0, 0, 0, 0)
        Me.dtpEND.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEND.Name = "dtpEND"
        Me.dtpEND.ShowUpDown = True
        Me.dtpEND.Size = New System.Drawing.Size(150, 20)
        Me.dtpEND.TabIndex = 18
        Me.dtpEND.Value = New Date(2011, 2, 10, 0, 0, 0, 0)
        '
        'dtpBEG
        '
        Me.dtpBEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpBEG.Checked = False
        Me.dtpBEG.CustomFormat = "HH:mm"
        Me.dtpBEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dtpBEG.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBEG.Location = New System.Drawing.Point(392, 21)
        Me.dtpBEG.MaxDate = New Date(2079, 1, 1, 0, 0, 0, 0)
        Me.dtpBEG.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpBEG.Name = "dtpBEG"
        Me.dtpBEG.ShowUpDown = True
        Me.dtpBEG.Size = New System.Drawing.Size(150, 20)
        Me.dtpBEG.TabIndex = 14
        Me.dtpBEG.Value = New Date(2011, 2, 10, 0, 0, 0, 0)
        '
        'lbTimeEnd
        '
        Me.lbTimeEnd.BackColor = System.Drawing.Color.Silver
        Me.lbTimeEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbTimeEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTimeEnd.Location = New System.Drawing.Point(272, 48)
        Me.lbTimeEnd.Name = "lbTimeEnd"
        Me.lbTimeEnd.Size = New System.Drawing.Size(112, 20)
        Me.lbTimeEnd.TabIndex = 17
        Me.lbTimeEnd.Text = "Время окончания"
        Me.lbTimeEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTimeBeg
        '
        Me.lbTimeBeg.BackColor = System.Drawing.Color.Silver
        Me.lbTimeBeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbTimeBeg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTimeBeg.Location = New System.Drawing.Point(272, 21)
        Me.lbTimeBeg.Name = "lbTimeBeg"
        Me.lbTimeBeg.Size = New System.Drawing.Size(112, 20)
        Me.lbTimeBeg.TabIndex = 13
        Me.lbTimeBeg.Text = "Время начала"
        Me.lbTimeBeg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbEND
        '
        Me.tbEND.Location = New System.Drawing.Point(130, 48)
        Me.tbEND.MaxLength = 10
        Me.tbEND.Name = "tbEND"
        Me.tbEND.Size = New System.Drawing.Size(128, 20)
        Me.tbEND.TabIndex = 16
        '
        'lbDateEnd
        '
        Me.lbDateEnd.BackColor = System.Drawing.Color.Silver
        Me.lbDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbDateEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbDateEnd.Location = New System.Drawing.Point(8, 48)
        Me.lbDateEnd.Name = "lbDateEnd"
        Me.lbDateEnd.Size = New System.Drawing.Size(112, 20)
        Me.lbDateEnd.TabIndex = 15
        Me.lbDateEnd.Text = "Дата окончания"
        Me.lbDateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBEG
        '
        Me.tbBEG.Location = New System.Drawing.Point(130, 21)
        Me.tbBEG.MaxLength = 10
        Me.tbBEG.Name = "tbBEG"
        Me.tbBEG.Size = New System.Drawing.Size(128, 20)
        Me.tbBEG.TabIndex = 12
        '
        'lbDateBeg
        '
        Me.lbDateBeg.BackColor = System.Drawing.Color.Silver
        Me.lbDateBeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbDateBeg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbDateBeg.Location = New System.Drawing.Point(8, 21)
        Me.lbDateBeg.Name = "lbDateBeg"
        Me.lbDateBeg.Size = New System.Drawing.Size(112, 20)
        Me.lbDateBeg.TabIndex = 11
        Me.lbDateBeg.Text = "Дата начала"
        Me.lbDateBeg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbDogovor
        '
        Me.GbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbDogovor.Controls.Add(Me.btnFindDogovor)
        Me.GbDogovor.Controls.Add(Me.cmbDogovor)
        Me.GbDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbDogovor.Location = New System.Drawing.Point(7, 56)
        Me.GbDogovor.Name = "GbDogovor"
        Me.GbDogovor.Size = New System.Drawing.Size(554, 48)
        Me.GbDogovor.TabIndex = 4
        Me.GbDogovor.TabStop = False
        Me.GbDogovor.Text = "Номер контракта"
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(518, 15)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 6
        '
        'cmbDogovor
        '
        Me.cmbDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDogovor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDogovor.Items.AddRange(New Object() {"< все >"})
        Me.cmbDogovor.Location = New System.Drawing.Point(8, 16)
        Me.cmbDogovor.Name = "cmbDogovor"
        Me.cmbDogovor.Size = New System.Drawing.Size(502, 21)
        Me.cmbDogovor.TabIndex = 5
        '
        'FrmCancelRaspredAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(577, 278)
        Me.Controls.Add(Me.GbDogovor)
        Me.Controls.Add(Me.GbDate)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GbPS)
        Me.Controls.Add(Me.GbResidents)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(585, 312)
        Me.Name = "FrmCancelRaspredAll"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Массовая отмена распределения ПД на Платежи"
        Me.GbPS.ResumeLayout(False)
        Me.GbResidents.ResumeLayout(False)
        Me.GbDate.ResumeLayout(False)
        Me.GbDate.PerformLayout()
        Me.GbDogovor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents GbPS As System.Windows.Forms.GroupBox
    Friend WithEvents GbResidents As System.Windows.Forms.GroupBox
    Friend WithEvents GbDate As System.Windows.Forms.GroupBox
    Friend WithEvents tbEND As System.Windows.Forms.TextBox
    Friend WithEvents tbBEG As System.Windows.Forms.TextBox
    Friend WithEvents lbDateEnd As System.Windows.Forms.Label
    Friend WithEvents lbDateBeg As System.Windows.Forms.Label
    Friend WithEvents lbTimeEnd As System.Windows.Forms.Label
    Friend WithEvents lbTimeBeg As System.Windows.Forms.Label
    Friend WithEvents dtpEND As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBEG As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDogovor As System.Windows.Forms.ComboBox
    Friend WithEvents GbDogovor As System.Windows.Forms.GroupBox
End Class
