<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGTD_ES_Tuner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGTD_ES_Tuner))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.lbText = New System.Windows.Forms.Label()
        Me.chkPR_TRANSFER_SPR = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.chkPR_TRANSFER_NOT_SALDO = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(453, 244)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(110, 23)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Закрыть"
        '
        'gb
        '
        Me.gb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb.Controls.Add(Me.Label1)
        Me.gb.Controls.Add(Me.chkPR_TRANSFER_NOT_SALDO)
        Me.gb.Controls.Add(Me.lbText)
        Me.gb.Controls.Add(Me.chkPR_TRANSFER_SPR)
        Me.gb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb.Location = New System.Drawing.Point(12, 12)
        Me.gb.Name = "gb"
        Me.gb.Size = New System.Drawing.Size(550, 206)
        Me.gb.TabIndex = 43
        Me.gb.TabStop = False
        '
        'lbText
        '
        Me.lbText.AutoSize = True
        Me.lbText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbText.Location = New System.Drawing.Point(48, 24)
        Me.lbText.Name = "lbText"
        Me.lbText.Size = New System.Drawing.Size(454, 91)
        Me.lbText.TabIndex = 1
        Me.lbText.Text = resources.GetString("lbText.Text")
        '
        'chkPR_TRANSFER_SPR
        '
        Me.chkPR_TRANSFER_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_TRANSFER_SPR.Location = New System.Drawing.Point(19, 59)
        Me.chkPR_TRANSFER_SPR.Name = "chkPR_TRANSFER_SPR"
        Me.chkPR_TRANSFER_SPR.Size = New System.Drawing.Size(23, 24)
        Me.chkPR_TRANSFER_SPR.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.Location = New System.Drawing.Point(11, 244)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 23)
        Me.btnSave.TabIndex = 44
        Me.btnSave.Text = "Сохранить"
        '
        'chkPR_TRANSFER_NOT_SALDO
        '
        Me.chkPR_TRANSFER_NOT_SALDO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_TRANSFER_NOT_SALDO.Location = New System.Drawing.Point(19, 137)
        Me.chkPR_TRANSFER_NOT_SALDO.Name = "chkPR_TRANSFER_NOT_SALDO"
        Me.chkPR_TRANSFER_NOT_SALDO.Size = New System.Drawing.Size(23, 24)
        Me.chkPR_TRANSFER_NOT_SALDO.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(48, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(482, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "- признак ""не использовать в расчётах показателей разделов IV и V ВБК и формы 0409" & _
    "665""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'FrmGTD_ES_Tuner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(574, 279)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gb)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGTD_ES_Tuner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Настройка загрузки ЭС из ФТС России, содержащих информацию о ДТ"
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents chkPR_TRANSFER_SPR As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lbText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkPR_TRANSFER_NOT_SALDO As System.Windows.Forms.CheckBox
End Class
