<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUK_Perevod
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox
        Me.tbD_OFORM_PEREVOD = New System.Windows.Forms.TextBox
        Me.tbREGNB1 = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.ttPerevod = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbREGNB2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(8, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(292, 21)
        Me.Label48.TabIndex = 6
        Me.Label48.Text = "Основание снятия с учёта контракта"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(8, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(292, 20)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Дата снятия с учёта контракта"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Location = New System.Drawing.Point(8, 32)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(292, 20)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "Дата принятия на обслуживание при переводе"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(8, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(292, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Регистрационный номер банка УК"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(306, 80)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(185, 21)
        Me.cmbO_CLOSE.TabIndex = 7
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Location = New System.Drawing.Point(306, 56)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(81, 20)
        Me.tbD_CLOSE.TabIndex = 5
        '
        'tbD_OFORM_PEREVOD
        '
        Me.tbD_OFORM_PEREVOD.Location = New System.Drawing.Point(306, 32)
        Me.tbD_OFORM_PEREVOD.MaxLength = 10
        Me.tbD_OFORM_PEREVOD.Name = "tbD_OFORM_PEREVOD"
        Me.tbD_OFORM_PEREVOD.Size = New System.Drawing.Size(81, 20)
        Me.tbD_OFORM_PEREVOD.TabIndex = 3
        '
        'tbREGNB1
        '
        Me.tbREGNB1.Location = New System.Drawing.Point(306, 8)
        Me.tbREGNB1.MaxLength = 4
        Me.tbREGNB1.Name = "tbREGNB1"
        Me.tbREGNB1.Size = New System.Drawing.Size(81, 20)
        Me.tbREGNB1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(416, 109)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(335, 109)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Location = New System.Drawing.Point(410, 8)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(81, 20)
        Me.tbREGNB2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(392, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "/"
        '
        'FrmUK_Perevod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(497, 140)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbREGNB2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.cmbO_CLOSE)
        Me.Controls.Add(Me.tbD_CLOSE)
        Me.Controls.Add(Me.tbD_OFORM_PEREVOD)
        Me.Controls.Add(Me.tbREGNB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUK_Perevod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Сведения о постановке на учет, переводе и снятии с учета"
        Me.Icon = My.Resources.ico_UK
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cmbO_CLOSE As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_CLOSE As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OFORM_PEREVOD As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB1 As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ttPerevod As System.Windows.Forms.ToolTip
    Friend WithEvents tbREGNB2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
