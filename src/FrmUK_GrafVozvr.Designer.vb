<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUK_GrafVozvr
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
        Me.tbOS_USL = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbSUM_PROC = New System.Windows.Forms.TextBox()
        Me.tbD_PROC = New System.Windows.Forms.TextBox()
        Me.tbSUM_VOZV = New System.Windows.Forms.TextBox()
        Me.tbD_VOZV = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbOS_USL
        '
        Me.tbOS_USL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOS_USL.Location = New System.Drawing.Point(268, 80)
        Me.tbOS_USL.MaxLength = 3000
        Me.tbOS_USL.Multiline = True
        Me.tbOS_USL.Name = "tbOS_USL"
        Me.tbOS_USL.Size = New System.Drawing.Size(382, 20)
        Me.tbOS_USL.TabIndex = 12
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label59.Location = New System.Drawing.Point(8, 80)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(254, 20)
        Me.Label59.TabIndex = 11
        Me.Label59.Text = "Описание особых условий "
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUM_PROC
        '
        Me.tbSUM_PROC.Location = New System.Drawing.Point(399, 56)
        Me.tbSUM_PROC.MaxLength = 20
        Me.tbSUM_PROC.Name = "tbSUM_PROC"
        Me.tbSUM_PROC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROC.Size = New System.Drawing.Size(251, 20)
        Me.tbSUM_PROC.TabIndex = 10
        '
        'tbD_PROC
        '
        Me.tbD_PROC.Location = New System.Drawing.Point(268, 56)
        Me.tbD_PROC.MaxLength = 10
        Me.tbD_PROC.Name = "tbD_PROC"
        Me.tbD_PROC.Size = New System.Drawing.Size(70, 20)
        Me.tbD_PROC.TabIndex = 8
        '
        'tbSUM_VOZV
        '
        Me.tbSUM_VOZV.Location = New System.Drawing.Point(399, 32)
        Me.tbSUM_VOZV.MaxLength = 20
        Me.tbSUM_VOZV.Name = "tbSUM_VOZV"
        Me.tbSUM_VOZV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_VOZV.Size = New System.Drawing.Size(251, 20)
        Me.tbSUM_VOZV.TabIndex = 6
        '
        'tbD_VOZV
        '
        Me.tbD_VOZV.Location = New System.Drawing.Point(268, 32)
        Me.tbD_VOZV.MaxLength = 10
        Me.tbD_VOZV.Name = "tbD_VOZV"
        Me.tbD_VOZV.Size = New System.Drawing.Size(70, 20)
        Me.tbD_VOZV.TabIndex = 4
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label73.Location = New System.Drawing.Point(345, 56)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(49, 20)
        Me.Label73.TabIndex = 9
        Me.Label73.Text = "Сумма"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label72.Location = New System.Drawing.Point(8, 56)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(208, 20)
        Me.Label72.TabIndex = 7
        Me.Label72.Text = "В счёт процентных платежей:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label71.Location = New System.Drawing.Point(345, 32)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 20)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "Сумма "
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label70.Location = New System.Drawing.Point(8, 32)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(208, 20)
        Me.Label70.TabIndex = 3
        Me.Label70.Text = "По погашению основного долга:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.Location = New System.Drawing.Point(8, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(254, 21)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Код валюты"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(494, 109)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(575, 109)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DisplayMember = "NAMEV"
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.DropDownWidth = 500
        Me.cmbNameVALK.FormattingEnabled = True
        Me.cmbNameVALK.Location = New System.Drawing.Point(345, 8)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(305, 21)
        Me.cmbNameVALK.Sorted = True
        Me.cmbNameVALK.TabIndex = 2
        Me.cmbNameVALK.ValueMember = "KOD"
        '
        'cmbVALK
        '
        Me.cmbVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVALK.DisplayMember = "KOD"
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.FormattingEnabled = True
        Me.cmbVALK.Location = New System.Drawing.Point(268, 8)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALK.Sorted = True
        Me.cmbVALK.TabIndex = 1
        Me.cmbVALK.ValueMember = "KOD"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(209, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Дата"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(209, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 20)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Дата"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmUK_GrafVozvr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(657, 140)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNameVALK)
        Me.Controls.Add(Me.cmbVALK)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbOS_USL)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.tbSUM_PROC)
        Me.Controls.Add(Me.tbD_PROC)
        Me.Controls.Add(Me.tbSUM_VOZV)
        Me.Controls.Add(Me.tbD_VOZV)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "FrmUK_GrafVozvr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmUK_GrafVozvr"
        Me.Icon = My.Resources.ico_UK
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbOS_USL As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents tbSUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PROC As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents tbD_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
