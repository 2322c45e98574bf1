<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_PsPerevod
    Inherits System.Windows.Forms.Form

    'Форма переопределяет метод Dispose для очистки списка компонентов.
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
        Me.gbPS_PEREVOD = New System.Windows.Forms.GroupBox()
        Me.tbD111 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD114 = New System.Windows.Forms.Label()
        Me.cbD114 = New System.Windows.Forms.ComboBox()
        Me.txtD113 = New System.Windows.Forms.Label()
        Me.tbD113 = New System.Windows.Forms.MaskedTextBox()
        Me.tbD112 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD112 = New System.Windows.Forms.Label()
        Me.txtD111 = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.gbPS_PEREVOD.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPS_PEREVOD
        '
        Me.gbPS_PEREVOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS_PEREVOD.Controls.Add(Me.tbD111)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtD114)
        Me.gbPS_PEREVOD.Controls.Add(Me.cbD114)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtD113)
        Me.gbPS_PEREVOD.Controls.Add(Me.tbD113)
        Me.gbPS_PEREVOD.Controls.Add(Me.tbD112)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtD112)
        Me.gbPS_PEREVOD.Controls.Add(Me.txtD111)
        Me.gbPS_PEREVOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPS_PEREVOD.Location = New System.Drawing.Point(12, 12)
        Me.gbPS_PEREVOD.Name = "gbPS_PEREVOD"
        Me.gbPS_PEREVOD.Size = New System.Drawing.Size(456, 130)
        Me.gbPS_PEREVOD.TabIndex = 0
        Me.gbPS_PEREVOD.TabStop = False
        Me.gbPS_PEREVOD.Text = "Сведения о постановке на учет, переводе и снятии с учета"
        '
        'tbD111
        '
        Me.tbD111.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD111.HidePromptOnLeave = True
        Me.tbD111.Location = New System.Drawing.Point(243, 23)
        Me.tbD111.Name = "tbD111"
        Me.tbD111.Size = New System.Drawing.Size(207, 20)
        Me.tbD111.TabIndex = 1
        '
        'txtD114
        '
        Me.txtD114.BackColor = System.Drawing.Color.Silver
        Me.txtD114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD114.Location = New System.Drawing.Point(8, 102)
        Me.txtD114.Name = "txtD114"
        Me.txtD114.Size = New System.Drawing.Size(229, 21)
        Me.txtD114.TabIndex = 18
        Me.txtD114.Text = "Основание снятия с учета"
        Me.txtD114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbD114
        '
        Me.cbD114.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbD114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbD114.FormattingEnabled = True
        Me.cbD114.Location = New System.Drawing.Point(243, 102)
        Me.cbD114.Name = "cbD114"
        Me.cbD114.Size = New System.Drawing.Size(207, 21)
        Me.cbD114.TabIndex = 5
        '
        'txtD113
        '
        Me.txtD113.BackColor = System.Drawing.Color.Silver
        Me.txtD113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD113.Location = New System.Drawing.Point(8, 76)
        Me.txtD113.Name = "txtD113"
        Me.txtD113.Size = New System.Drawing.Size(229, 20)
        Me.txtD113.TabIndex = 16
        Me.txtD113.Text = "Дата снятия с учета"
        Me.txtD113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD113
        '
        Me.tbD113.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD113.HidePromptOnLeave = True
        Me.tbD113.Location = New System.Drawing.Point(243, 76)
        Me.tbD113.Mask = "00\/00\/0000"
        Me.tbD113.Name = "tbD113"
        Me.tbD113.Size = New System.Drawing.Size(97, 20)
        Me.tbD113.TabIndex = 4
        '
        'tbD112
        '
        Me.tbD112.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD112.HidePromptOnLeave = True
        Me.tbD112.Location = New System.Drawing.Point(243, 49)
        Me.tbD112.Mask = "00\/00\/0000"
        Me.tbD112.Name = "tbD112"
        Me.tbD112.Size = New System.Drawing.Size(97, 20)
        Me.tbD112.TabIndex = 3
        '
        'txtD112
        '
        Me.txtD112.BackColor = System.Drawing.Color.Silver
        Me.txtD112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD112.Location = New System.Drawing.Point(8, 49)
        Me.txtD112.Name = "txtD112"
        Me.txtD112.Size = New System.Drawing.Size(229, 20)
        Me.txtD112.TabIndex = 13
        Me.txtD112.Text = "Дата принятия на обслуживание"
        Me.txtD112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD111
        '
        Me.txtD111.BackColor = System.Drawing.Color.Silver
        Me.txtD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD111.Location = New System.Drawing.Point(8, 23)
        Me.txtD111.Name = "txtD111"
        Me.txtD111.Size = New System.Drawing.Size(229, 20)
        Me.txtD111.TabIndex = 9
        Me.txtD111.Text = "Регистрационный номер банка УК"
        Me.txtD111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.Location = New System.Drawing.Point(259, 160)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(102, 31)
        Me.bSave.TabIndex = 10
        Me.bSave.Text = "Добавить"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(367, 160)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 11
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'FrmXmlDoc_PsPerevod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(480, 203)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.gbPS_PEREVOD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmXmlDoc_PsPerevod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Сведения о постановке на учет, переводе и снятии с учета"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.gbPS_PEREVOD.ResumeLayout(False)
        Me.gbPS_PEREVOD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPS_PEREVOD As System.Windows.Forms.GroupBox
    Friend WithEvents cbD114 As System.Windows.Forms.ComboBox
    Friend WithEvents txtD113 As System.Windows.Forms.Label
    Friend WithEvents tbD113 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbD112 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtD112 As System.Windows.Forms.Label
    Friend WithEvents txtD111 As System.Windows.Forms.Label
    Friend WithEvents txtD114 As System.Windows.Forms.Label
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents tbD111 As System.Windows.Forms.MaskedTextBox
End Class
