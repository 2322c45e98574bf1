<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPS_REPORT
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.BtnRun = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(518, 19)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'cmbResidents
        '
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(8, 20)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(502, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "УК"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(518, 19)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        '
        'cmbPS
        '
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(8, 20)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(502, 21)
        Me.cmbPS.TabIndex = 4
        '
        'BtnRun
        '
        Me.BtnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRun.Location = New System.Drawing.Point(7, 120)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(93, 23)
        Me.BtnRun.TabIndex = 6
        Me.BtnRun.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(470, 120)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "Закрыть"
        '
        'FrmPS_REPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(569, 149)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPS_REPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Основная информация по учтённому контракту (договору)"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
