<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm321PRepDBFQuestion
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents rbtnAdd As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnChange As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDel As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm321PRepDBFQuestion))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnDel = New System.Windows.Forms.RadioButton()
        Me.rbtnChange = New System.Windows.Forms.RadioButton()
        Me.rbtnEdit = New System.Windows.Forms.RadioButton()
        Me.rbtnAdd = New System.Windows.Forms.RadioButton()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbtnDel)
        Me.GroupBox1.Controls.Add(Me.rbtnChange)
        Me.GroupBox1.Controls.Add(Me.rbtnEdit)
        Me.GroupBox1.Controls.Add(Me.rbtnAdd)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Тип операции с записью:"
        '
        'rbtnDel
        '
        Me.rbtnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDel.Location = New System.Drawing.Point(64, 96)
        Me.rbtnDel.Name = "rbtnDel"
        Me.rbtnDel.Size = New System.Drawing.Size(184, 24)
        Me.rbtnDel.TabIndex = 3
        Me.rbtnDel.Text = "Запрос удаления записи"
        '
        'rbtnChange
        '
        Me.rbtnChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnChange.Location = New System.Drawing.Point(64, 72)
        Me.rbtnChange.Name = "rbtnChange"
        Me.rbtnChange.Size = New System.Drawing.Size(184, 24)
        Me.rbtnChange.TabIndex = 2
        Me.rbtnChange.Text = "Запрос замены записи"
        '
        'rbtnEdit
        '
        Me.rbtnEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnEdit.Location = New System.Drawing.Point(64, 48)
        Me.rbtnEdit.Name = "rbtnEdit"
        Me.rbtnEdit.Size = New System.Drawing.Size(184, 24)
        Me.rbtnEdit.TabIndex = 1
        Me.rbtnEdit.Text = "Исправление записи"
        '
        'rbtnAdd
        '
        Me.rbtnAdd.Checked = True
        Me.rbtnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAdd.Location = New System.Drawing.Point(64, 24)
        Me.rbtnAdd.Name = "rbtnAdd"
        Me.rbtnAdd.Size = New System.Drawing.Size(184, 24)
        Me.rbtnAdd.TabIndex = 0
        Me.rbtnAdd.TabStop = True
        Me.rbtnAdd.Text = "Добавление новой записи"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRun.Location = New System.Drawing.Point(7, 152)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 1
        Me.btnRun.Text = "Применить"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(263, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Отмена"
        '
        'Frm321PRepDBFQuestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(363, 182)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm321PRepDBFQuestion"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Повторное формирование DBF-файла ОЭС"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
