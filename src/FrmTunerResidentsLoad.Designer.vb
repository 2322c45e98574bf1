<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerResidentsLoad
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabAutoFill As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    Friend WithEvents TabControl As System.Windows.Forms.TabPage
    Friend WithEvents GridControl As System.Windows.Forms.DataGrid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkMoveToPS As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnMoveToAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMoveToOpenPS As System.Windows.Forms.RadioButton
    Friend WithEvents chkPLACE_LOCATION As System.Windows.Forms.CheckBox
    Friend WithEvents chkPLACE_LIVE_ADRESS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerResidentsLoad))
        Me.TabTuner = New System.Windows.Forms.TabControl
        Me.TabControl = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GridControl = New System.Windows.Forms.DataGrid
        Me.TabAutoFill = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkPLACE_LIVE_ADRESS = New System.Windows.Forms.CheckBox
        Me.chkPLACE_LOCATION = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbtnMoveToOpenPS = New System.Windows.Forms.RadioButton
        Me.rbtnMoveToAllPS = New System.Windows.Forms.RadioButton
        Me.chkMoveToPS = New System.Windows.Forms.CheckBox
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabTuner.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAutoFill.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTuner
        '
        Me.TabTuner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabTuner.Controls.Add(Me.TabControl)
        Me.TabTuner.Controls.Add(Me.TabAutoFill)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.ItemSize = New System.Drawing.Size(250, 25)
        Me.TabTuner.Location = New System.Drawing.Point(8, 8)
        Me.TabTuner.Multiline = True
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(646, 278)
        Me.TabTuner.TabIndex = 0
        '
        'TabControl
        '
        Me.TabControl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabControl.Controls.Add(Me.Panel2)
        Me.TabControl.Location = New System.Drawing.Point(4, 29)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(638, 245)
        Me.TabControl.TabIndex = 1
        Me.TabControl.Text = "Логический контроль"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(634, 241)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GridControl)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(622, 230)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GridControl
        '
        Me.GridControl.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridControl.BackColor = System.Drawing.Color.White
        Me.GridControl.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridControl.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GridControl.CaptionForeColor = System.Drawing.Color.White
        Me.GridControl.CaptionVisible = False
        Me.GridControl.DataMember = ""
        Me.GridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridControl.ForeColor = System.Drawing.Color.Black
        Me.GridControl.GridLineColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridControl.HeaderForeColor = System.Drawing.Color.Black
        Me.GridControl.LinkColor = System.Drawing.Color.Maroon
        Me.GridControl.Location = New System.Drawing.Point(3, 16)
        Me.GridControl.Name = "GridControl"
        Me.GridControl.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridControl.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridControl.PreferredRowHeight = 25
        Me.GridControl.ReadOnly = True
        Me.GridControl.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridControl.SelectionForeColor = System.Drawing.Color.White
        Me.GridControl.Size = New System.Drawing.Size(616, 211)
        Me.GridControl.TabIndex = 13
        Me.GridControl.TabStop = False
        '
        'TabAutoFill
        '
        Me.TabAutoFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabAutoFill.Controls.Add(Me.GroupBox3)
        Me.TabAutoFill.Controls.Add(Me.Label7)
        Me.TabAutoFill.Controls.Add(Me.GroupBox1)
        Me.TabAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabAutoFill.Location = New System.Drawing.Point(4, 29)
        Me.TabAutoFill.Name = "TabAutoFill"
        Me.TabAutoFill.Size = New System.Drawing.Size(638, 245)
        Me.TabAutoFill.TabIndex = 0
        Me.TabAutoFill.Text = "Автоматическое заполнение полей*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(624, 96)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Адреса Клиента Банка"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.Controls.Add(Me.chkPLACE_LIVE_ADRESS)
        Me.Panel3.Controls.Add(Me.chkPLACE_LOCATION)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(3, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(618, 77)
        Me.Panel3.TabIndex = 0
        '
        'chkPLACE_LIVE_ADRESS
        '
        Me.chkPLACE_LIVE_ADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPLACE_LIVE_ADRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPLACE_LIVE_ADRESS.Location = New System.Drawing.Point(8, 32)
        Me.chkPLACE_LIVE_ADRESS.Name = "chkPLACE_LIVE_ADRESS"
        Me.chkPLACE_LIVE_ADRESS.Size = New System.Drawing.Size(600, 39)
        Me.chkPLACE_LIVE_ADRESS.TabIndex = 5
        Me.chkPLACE_LIVE_ADRESS.Text = "Полный адрес фактического нахождения / места пребывания"
        '
        'chkPLACE_LOCATION
        '
        Me.chkPLACE_LOCATION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPLACE_LOCATION.Location = New System.Drawing.Point(8, 8)
        Me.chkPLACE_LOCATION.Name = "chkPLACE_LOCATION"
        Me.chkPLACE_LOCATION.Size = New System.Drawing.Size(600, 32)
        Me.chkPLACE_LOCATION.TabIndex = 4
        Me.chkPLACE_LOCATION.Text = "Полный адрес местонахождения / места жительства"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(672, 23)
        Me.Label7.TabIndex = 6
        Me.Label7.Tag = ""
        Me.Label7.Text = "(* автоматическое заполнение полей осуществляется в случае отсутствия соответстви" & _
            "ующих полей в XML документе)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(624, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "в УК (ПС)"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.rbtnMoveToOpenPS)
        Me.Panel1.Controls.Add(Me.rbtnMoveToAllPS)
        Me.Panel1.Controls.Add(Me.chkMoveToPS)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(618, 69)
        Me.Panel1.TabIndex = 0
        '
        'rbtnMoveToOpenPS
        '
        Me.rbtnMoveToOpenPS.Enabled = False
        Me.rbtnMoveToOpenPS.Location = New System.Drawing.Point(144, 32)
        Me.rbtnMoveToOpenPS.Name = "rbtnMoveToOpenPS"
        Me.rbtnMoveToOpenPS.Size = New System.Drawing.Size(247, 24)
        Me.rbtnMoveToOpenPS.TabIndex = 3
        Me.rbtnMoveToOpenPS.Text = "в не снятых с учёта (открытых) УК (ПС)"
        '
        'rbtnMoveToAllPS
        '
        Me.rbtnMoveToAllPS.Checked = True
        Me.rbtnMoveToAllPS.Enabled = False
        Me.rbtnMoveToAllPS.Location = New System.Drawing.Point(32, 32)
        Me.rbtnMoveToAllPS.Name = "rbtnMoveToAllPS"
        Me.rbtnMoveToAllPS.Size = New System.Drawing.Size(104, 24)
        Me.rbtnMoveToAllPS.TabIndex = 2
        Me.rbtnMoveToAllPS.TabStop = True
        Me.rbtnMoveToAllPS.Text = "во всех УК (ПС)"
        '
        'chkMoveToPS
        '
        Me.chkMoveToPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkMoveToPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMoveToPS.Location = New System.Drawing.Point(8, 8)
        Me.chkMoveToPS.Name = "chkMoveToPS"
        Me.chkMoveToPS.Size = New System.Drawing.Size(544, 20)
        Me.chkMoveToPS.TabIndex = 1
        Me.chkMoveToPS.Text = "Обновить информацию о Клиенте Банка в УК (ПС) доступных для редактирования"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(560, 302)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(7, 302)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Сохранить"
        '
        'FrmTunerResidentsLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(664, 334)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerResidentsLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка загрузки Клиентов Банка"
        Me.TabTuner.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAutoFill.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
