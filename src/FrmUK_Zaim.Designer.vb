<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUK_Zaim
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
        Me.tbNameVALK = New System.Windows.Forms.TextBox()
        Me.tbVALK = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.tbNameSTR = New System.Windows.Forms.TextBox()
        Me.tbSUM_PROC = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.tbKODStr = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cmbPartners = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbNameVALK
        '
        Me.tbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameVALK.Location = New System.Drawing.Point(332, 93)
        Me.tbNameVALK.Name = "tbNameVALK"
        Me.tbNameVALK.ReadOnly = True
        Me.tbNameVALK.Size = New System.Drawing.Size(342, 20)
        Me.tbNameVALK.TabIndex = 7
        Me.tbNameVALK.TabStop = False
        '
        'tbVALK
        '
        Me.tbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbVALK.Location = New System.Drawing.Point(265, 93)
        Me.tbVALK.MaxLength = 3
        Me.tbVALK.Name = "tbVALK"
        Me.tbVALK.Size = New System.Drawing.Size(61, 20)
        Me.tbVALK.TabIndex = 6
        Me.tbVALK.TabStop = False
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label75.Location = New System.Drawing.Point(8, 93)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(251, 20)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "Код валюты"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameSTR
        '
        Me.tbNameSTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameSTR.Location = New System.Drawing.Point(182, 46)
        Me.tbNameSTR.Name = "tbNameSTR"
        Me.tbNameSTR.ReadOnly = True
        Me.tbNameSTR.Size = New System.Drawing.Size(484, 20)
        Me.tbNameSTR.TabIndex = 4
        '
        'tbSUM_PROC
        '
        Me.tbSUM_PROC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUM_PROC.Location = New System.Drawing.Point(265, 141)
        Me.tbSUM_PROC.MaxLength = 20
        Me.tbSUM_PROC.Name = "tbSUM_PROC"
        Me.tbSUM_PROC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROC.Size = New System.Drawing.Size(197, 20)
        Me.tbSUM_PROC.TabIndex = 11
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Silver
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 141)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(251, 20)
        Me.Label77.TabIndex = 10
        Me.Label77.Text = "Доля в общей сумме кредита (займа), %"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP
        '
        Me.tbSUMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMP.Location = New System.Drawing.Point(265, 117)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUMP.Size = New System.Drawing.Size(197, 20)
        Me.tbSUMP.TabIndex = 9
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Silver
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.Location = New System.Drawing.Point(8, 117)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(251, 20)
        Me.Label76.TabIndex = 8
        Me.Label76.Text = "Предоставляемая сумма "
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKODStr
        '
        Me.tbKODStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODStr.Location = New System.Drawing.Point(116, 46)
        Me.tbKODStr.Name = "tbKODStr"
        Me.tbKODStr.ReadOnly = True
        Me.tbKODStr.Size = New System.Drawing.Size(61, 20)
        Me.tbKODStr.TabIndex = 3
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(8, 46)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(102, 20)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "Код страны"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.cmbPartners)
        Me.GroupBox9.Controls.Add(Me.Label74)
        Me.GroupBox9.Controls.Add(Me.tbKODStr)
        Me.GroupBox9.Controls.Add(Me.tbNameSTR)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(674, 75)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Нерезидент"
        '
        'cmbPartners
        '
        Me.cmbPartners.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPartners.DisplayMember = "NAMEP"
        Me.cmbPartners.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPartners.Location = New System.Drawing.Point(8, 18)
        Me.cmbPartners.Name = "cmbPartners"
        Me.cmbPartners.Size = New System.Drawing.Size(658, 21)
        Me.cmbPartners.TabIndex = 1
        Me.cmbPartners.ValueMember = "PARTNER_ID"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(518, 172)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(599, 172)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmUK_Zaim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(687, 200)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.tbNameVALK)
        Me.Controls.Add(Me.tbVALK)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.tbSUM_PROC)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.tbSUMP)
        Me.Controls.Add(Me.Label76)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUK_Zaim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmUK_Zaim"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbNameVALK As System.Windows.Forms.TextBox
    Friend WithEvents tbVALK As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents tbNameSTR As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents tbKODStr As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPartners As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
