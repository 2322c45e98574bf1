<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerPSLoad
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

    Friend WithEvents TabAutoFill As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabPage
    Friend WithEvents GridControl As System.Windows.Forms.DataGrid
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_OFORM_PEREOFORM As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkN_PS As System.Windows.Forms.CheckBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerPSLoad))
        Me.TabTuner = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GridControl = New System.Windows.Forms.DataGrid()
        Me.TabAutoFill = New System.Windows.Forms.TabPage()
        Me.chkN_PS = New System.Windows.Forms.CheckBox()
        Me.gbDate = New System.Windows.Forms.GroupBox()
        Me.tbD_OFORM_PEREOFORM = New System.Windows.Forms.TextBox()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TabTuner.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAutoFill.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTuner
        '
        Me.TabTuner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTuner.Controls.Add(Me.TabNotVisible)
        Me.TabTuner.Controls.Add(Me.TabControl)
        Me.TabTuner.Controls.Add(Me.TabAutoFill)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.ItemSize = New System.Drawing.Size(250, 25)
        Me.TabTuner.Location = New System.Drawing.Point(8, 8)
        Me.TabTuner.Multiline = True
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(718, 178)
        Me.TabTuner.TabIndex = 0
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 29)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(710, 145)
        Me.TabNotVisible.TabIndex = 3
        Me.TabNotVisible.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabControl.Controls.Add(Me.Panel2)
        Me.TabControl.Location = New System.Drawing.Point(4, 29)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(710, 145)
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
        Me.Panel2.Size = New System.Drawing.Size(706, 141)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GridControl)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(694, 130)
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
        Me.GridControl.Size = New System.Drawing.Size(688, 111)
        Me.GridControl.TabIndex = 13
        Me.GridControl.TabStop = False
        '
        'TabAutoFill
        '
        Me.TabAutoFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabAutoFill.Controls.Add(Me.chkN_PS)
        Me.TabAutoFill.Controls.Add(Me.gbDate)
        Me.TabAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabAutoFill.Location = New System.Drawing.Point(4, 29)
        Me.TabAutoFill.Name = "TabAutoFill"
        Me.TabAutoFill.Size = New System.Drawing.Size(710, 145)
        Me.TabAutoFill.TabIndex = 0
        Me.TabAutoFill.Text = "Автоматическое заполнение полей"
        '
        'chkN_PS
        '
        Me.chkN_PS.Location = New System.Drawing.Point(8, 8)
        Me.chkN_PS.Name = "chkN_PS"
        Me.chkN_PS.Size = New System.Drawing.Size(688, 24)
        Me.chkN_PS.TabIndex = 42
        Me.chkN_PS.Text = "Автоматически назначать № УК"
        '
        'gbDate
        '
        Me.gbDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDate.Controls.Add(Me.tbD_OFORM_PEREOFORM)
        Me.gbDate.Controls.Add(Me.tbD_PRED_BANK)
        Me.gbDate.Controls.Add(Me.Label4)
        Me.gbDate.Controls.Add(Me.Label3)
        Me.gbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDate.Location = New System.Drawing.Point(8, 40)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(688, 88)
        Me.gbDate.TabIndex = 41
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Управление датами"
        '
        'tbD_OFORM_PEREOFORM
        '
        Me.tbD_OFORM_PEREOFORM.Location = New System.Drawing.Point(560, 56)
        Me.tbD_OFORM_PEREOFORM.MaxLength = 10
        Me.tbD_OFORM_PEREOFORM.Name = "tbD_OFORM_PEREOFORM"
        Me.tbD_OFORM_PEREOFORM.Size = New System.Drawing.Size(120, 20)
        Me.tbD_OFORM_PEREOFORM.TabIndex = 16
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(560, 24)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PRED_BANK.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(544, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Дата постановки на учёт, внесения изменений в УК"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(544, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Дата представления документов для постановки на учёт (принятия на обслуживание) "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(632, 202)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(7, 202)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Сохранить"
        '
        'FrmTunerPSLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 234)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerPSLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка загрузки УК"
        Me.TabTuner.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAutoFill.ResumeLayout(False)
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
