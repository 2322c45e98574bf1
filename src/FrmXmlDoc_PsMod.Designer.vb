<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_PsMod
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
        Me.gbPS_MOD = New System.Windows.Forms.GroupBox()
        Me.tbTIP = New System.Windows.Forms.TextBox()
        Me.txtTIP = New System.Windows.Forms.Label()
        Me.tbD117 = New System.Windows.Forms.TextBox()
        Me.tbD115 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD118 = New System.Windows.Forms.Label()
        Me.txtD117 = New System.Windows.Forms.Label()
        Me.tbD118 = New System.Windows.Forms.MaskedTextBox()
        Me.tbD116 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD116 = New System.Windows.Forms.Label()
        Me.txtD115 = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.gbPS_MOD.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPS_MOD
        '
        Me.gbPS_MOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS_MOD.Controls.Add(Me.tbTIP)
        Me.gbPS_MOD.Controls.Add(Me.txtTIP)
        Me.gbPS_MOD.Controls.Add(Me.tbD117)
        Me.gbPS_MOD.Controls.Add(Me.tbD115)
        Me.gbPS_MOD.Controls.Add(Me.txtD118)
        Me.gbPS_MOD.Controls.Add(Me.txtD117)
        Me.gbPS_MOD.Controls.Add(Me.tbD118)
        Me.gbPS_MOD.Controls.Add(Me.tbD116)
        Me.gbPS_MOD.Controls.Add(Me.txtD116)
        Me.gbPS_MOD.Controls.Add(Me.txtD115)
        Me.gbPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPS_MOD.Location = New System.Drawing.Point(12, 12)
        Me.gbPS_MOD.Name = "gbPS_MOD"
        Me.gbPS_MOD.Size = New System.Drawing.Size(520, 155)
        Me.gbPS_MOD.TabIndex = 0
        Me.gbPS_MOD.TabStop = False
        Me.gbPS_MOD.Text = "Сведения о внесении изменений в раздел I «Учетная информация»"
        '
        'tbTIP
        '
        Me.tbTIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTIP.Location = New System.Drawing.Point(220, 127)
        Me.tbTIP.MaxLength = 14
        Me.tbTIP.Name = "tbTIP"
        Me.tbTIP.Size = New System.Drawing.Size(294, 20)
        Me.tbTIP.TabIndex = 9
        '
        'txtTIP
        '
        Me.txtTIP.BackColor = System.Drawing.Color.Silver
        Me.txtTIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTIP.Location = New System.Drawing.Point(8, 127)
        Me.txtTIP.Name = "txtTIP"
        Me.txtTIP.Size = New System.Drawing.Size(206, 20)
        Me.txtTIP.TabIndex = 19
        Me.txtTIP.Text = "Признак внесения изменений"
        Me.txtTIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD117
        '
        Me.tbD117.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD117.Location = New System.Drawing.Point(220, 75)
        Me.tbD117.MaxLength = 200
        Me.tbD117.Name = "tbD117"
        Me.tbD117.Size = New System.Drawing.Size(294, 20)
        Me.tbD117.TabIndex = 5
        '
        'tbD115
        '
        Me.tbD115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD115.HidePromptOnLeave = True
        Me.tbD115.Location = New System.Drawing.Point(220, 23)
        Me.tbD115.Name = "tbD115"
        Me.tbD115.Size = New System.Drawing.Size(97, 20)
        Me.tbD115.TabIndex = 1
        '
        'txtD118
        '
        Me.txtD118.BackColor = System.Drawing.Color.Silver
        Me.txtD118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD118.Location = New System.Drawing.Point(8, 101)
        Me.txtD118.Name = "txtD118"
        Me.txtD118.Size = New System.Drawing.Size(206, 20)
        Me.txtD118.TabIndex = 18
        Me.txtD118.Text = "Дата документа - основания"
        Me.txtD118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD117
        '
        Me.txtD117.BackColor = System.Drawing.Color.Silver
        Me.txtD117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD117.Location = New System.Drawing.Point(8, 75)
        Me.txtD117.Name = "txtD117"
        Me.txtD117.Size = New System.Drawing.Size(206, 20)
        Me.txtD117.TabIndex = 16
        Me.txtD117.Text = "Номер документа - основания"
        Me.txtD117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD118
        '
        Me.tbD118.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD118.HidePromptOnLeave = True
        Me.tbD118.Location = New System.Drawing.Point(220, 101)
        Me.tbD118.Mask = "00\/00\/0000"
        Me.tbD118.Name = "tbD118"
        Me.tbD118.Size = New System.Drawing.Size(97, 20)
        Me.tbD118.TabIndex = 7
        '
        'tbD116
        '
        Me.tbD116.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD116.HidePromptOnLeave = True
        Me.tbD116.Location = New System.Drawing.Point(220, 49)
        Me.tbD116.Mask = "00\/00\/0000"
        Me.tbD116.Name = "tbD116"
        Me.tbD116.Size = New System.Drawing.Size(97, 20)
        Me.tbD116.TabIndex = 3
        '
        'txtD116
        '
        Me.txtD116.BackColor = System.Drawing.Color.Silver
        Me.txtD116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD116.Location = New System.Drawing.Point(8, 49)
        Me.txtD116.Name = "txtD116"
        Me.txtD116.Size = New System.Drawing.Size(206, 20)
        Me.txtD116.TabIndex = 13
        Me.txtD116.Text = "Дата внесения изменений"
        Me.txtD116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD115
        '
        Me.txtD115.BackColor = System.Drawing.Color.Silver
        Me.txtD115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD115.Location = New System.Drawing.Point(8, 23)
        Me.txtD115.Name = "txtD115"
        Me.txtD115.Size = New System.Drawing.Size(206, 20)
        Me.txtD115.TabIndex = 9
        Me.txtD115.Text = "Порядковый номер изменений"
        Me.txtD115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.Location = New System.Drawing.Point(323, 184)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(102, 31)
        Me.bSave.TabIndex = 20
        Me.bSave.Text = "Добавить"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(431, 184)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 21
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'FrmXmlDoc_PsMod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(544, 226)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.gbPS_MOD)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(443, 265)
        Me.Name = "FrmXmlDoc_PsMod"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Сведения о внесении изменений в раздел I «Учетная информация»"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.gbPS_MOD.ResumeLayout(False)
        Me.gbPS_MOD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPS_MOD As System.Windows.Forms.GroupBox
    Friend WithEvents tbD115 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtD118 As System.Windows.Forms.Label
    Friend WithEvents txtD117 As System.Windows.Forms.Label
    Friend WithEvents tbD118 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbD116 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtD116 As System.Windows.Forms.Label
    Friend WithEvents txtD115 As System.Windows.Forms.Label
    Friend WithEvents tbD117 As System.Windows.Forms.TextBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents tbTIP As System.Windows.Forms.TextBox
    Friend WithEvents txtTIP As System.Windows.Forms.Label
End Class
