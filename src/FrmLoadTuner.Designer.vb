<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLoadTuner
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents tabOPLATA As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents cmbTypeDoc As System.Windows.Forms.ComboBox
    Friend WithEvents rbtnDontEdit As System.Windows.Forms.RadioButton
    Friend WithEvents btnEditLoadRekv As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEditAll As System.Windows.Forms.RadioButton
    Friend WithEvents chkOnlyError As System.Windows.Forms.CheckBox
    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoadTuner))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbTypeDoc = New System.Windows.Forms.ComboBox
        Me.rbtnDontEdit = New System.Windows.Forms.RadioButton
        Me.btnEditLoadRekv = New System.Windows.Forms.RadioButton
        Me.rbtnEditAll = New System.Windows.Forms.RadioButton
        Me.TabTuner = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.tabOPLATA = New System.Windows.Forms.TabPage
        Me.chkOnlyError = New System.Windows.Forms.CheckBox
        Me.GroupBox2.SuspendLayout()
        Me.TabTuner.SuspendLayout()
        Me.tabOPLATA.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(519, 245)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Сохранить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(618, 245)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Закрыть"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbTypeDoc)
        Me.GroupBox2.Controls.Add(Me.rbtnDontEdit)
        Me.GroupBox2.Controls.Add(Me.btnEditLoadRekv)
        Me.GroupBox2.Controls.Add(Me.rbtnEditAll)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(677, 152)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Корректировка записи в базе данных валютного контроля"
        '
        'cmbTypeDoc
        '
        Me.cmbTypeDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTypeDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeDoc.Location = New System.Drawing.Point(24, 24)
        Me.cmbTypeDoc.Name = "cmbTypeDoc"
        Me.cmbTypeDoc.Size = New System.Drawing.Size(645, 21)
        Me.cmbTypeDoc.TabIndex = 18
        '
        'rbtnDontEdit
        '
        Me.rbtnDontEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDontEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDontEdit.Location = New System.Drawing.Point(24, 112)
        Me.rbtnDontEdit.Name = "rbtnDontEdit"
        Me.rbtnDontEdit.Size = New System.Drawing.Size(600, 20)
        Me.rbtnDontEdit.TabIndex = 4
        Me.rbtnDontEdit.Text = "не производить корректировку записи в базе данных "
        '
        'btnEditLoadRekv
        '
        Me.btnEditLoadRekv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEditLoadRekv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditLoadRekv.Location = New System.Drawing.Point(24, 88)
        Me.btnEditLoadRekv.Name = "btnEditLoadRekv"
        Me.btnEditLoadRekv.Size = New System.Drawing.Size(600, 20)
        Me.btnEditLoadRekv.TabIndex = 3
        Me.btnEditLoadRekv.Text = "произвести корректировку записи в базе данных только по переданным, не пустым рек" & _
            "визитам"
        '
        'rbtnEditAll
        '
        Me.rbtnEditAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnEditAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnEditAll.Location = New System.Drawing.Point(24, 64)
        Me.rbtnEditAll.Name = "rbtnEditAll"
        Me.rbtnEditAll.Size = New System.Drawing.Size(640, 20)
        Me.rbtnEditAll.TabIndex = 2
        Me.rbtnEditAll.Text = "произвести корректировку записи в базе данных по всем реквизитам (непереданные ре" & _
            "квизиты будут вычищены) "
        '
        'TabTuner
        '
        Me.TabTuner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTuner.Controls.Add(Me.TabNotVisible)
        Me.TabTuner.Controls.Add(Me.tabOPLATA)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.Location = New System.Drawing.Point(8, 8)
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(704, 224)
        Me.TabTuner.TabIndex = 33
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(696, 198)
        Me.TabNotVisible.TabIndex = 0
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'tabOPLATA
        '
        Me.tabOPLATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOPLATA.Controls.Add(Me.chkOnlyError)
        Me.tabOPLATA.Controls.Add(Me.GroupBox2)
        Me.tabOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabOPLATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabOPLATA.Location = New System.Drawing.Point(4, 22)
        Me.tabOPLATA.Name = "tabOPLATA"
        Me.tabOPLATA.Size = New System.Drawing.Size(696, 198)
        Me.tabOPLATA.TabIndex = 1
        Me.tabOPLATA.Text = "Настройка загрузки информации из XML (WORD) файлов формата АСВКБ"
        Me.tabOPLATA.ToolTipText = "Настройка загрузки информации из XML-файлов формата АСВКБ"
        '
        'chkOnlyError
        '
        Me.chkOnlyError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkOnlyError.Location = New System.Drawing.Point(32, 168)
        Me.chkOnlyError.Name = "chkOnlyError"
        Me.chkOnlyError.Size = New System.Drawing.Size(632, 24)
        Me.chkOnlyError.TabIndex = 2
        Me.chkOnlyError.Text = "Отображать информацию в протоколе только об ошибках в процессе загрузки"
        '
        'FrmLoadTuner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(722, 277)
        Me.Controls.Add(Me.TabTuner)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLoadTuner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка загрузки информации из XML (WORD) файлов формата АСВКБ"
        Me.GroupBox2.ResumeLayout(False)
        Me.TabTuner.ResumeLayout(False)
        Me.tabOPLATA.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
