<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDOGOVOR_IN_PART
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
        Me.gbIN_PART = New System.Windows.Forms.GroupBox()
        Me.tbTYPE_IN_PART = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbPARTNER_NAMES = New System.Windows.Forms.TextBox()
        Me.tbPARTNER_KODS = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnFindIN_PART = New System.Windows.Forms.Button()
        Me.btnAddIN_PART = New System.Windows.Forms.Button()
        Me.cmbIN_PART = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkPRIZ_AFFILIATED = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbIN_PART.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbIN_PART
        '
        Me.gbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbIN_PART.Controls.Add(Me.chkPRIZ_AFFILIATED)
        Me.gbIN_PART.Controls.Add(Me.Label3)
        Me.gbIN_PART.Controls.Add(Me.tbTYPE_IN_PART)
        Me.gbIN_PART.Controls.Add(Me.Label25)
        Me.gbIN_PART.Controls.Add(Me.tbINN)
        Me.gbIN_PART.Controls.Add(Me.Label5)
        Me.gbIN_PART.Controls.Add(Me.tbPARTNER_NAMES)
        Me.gbIN_PART.Controls.Add(Me.tbPARTNER_KODS)
        Me.gbIN_PART.Controls.Add(Me.Label21)
        Me.gbIN_PART.Controls.Add(Me.btnFindIN_PART)
        Me.gbIN_PART.Controls.Add(Me.btnAddIN_PART)
        Me.gbIN_PART.Controls.Add(Me.cmbIN_PART)
        Me.gbIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbIN_PART.Location = New System.Drawing.Point(12, 12)
        Me.gbIN_PART.Name = "gbIN_PART"
        Me.gbIN_PART.Size = New System.Drawing.Size(500, 156)
        Me.gbIN_PART.TabIndex = 0
        Me.gbIN_PART.TabStop = False
        Me.gbIN_PART.Text = "Контрагент"
        '
        'tbTYPE_IN_PART
        '
        Me.tbTYPE_IN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTYPE_IN_PART.Location = New System.Drawing.Point(150, 100)
        Me.tbTYPE_IN_PART.Name = "tbTYPE_IN_PART"
        Me.tbTYPE_IN_PART.ReadOnly = True
        Me.tbTYPE_IN_PART.Size = New System.Drawing.Size(337, 20)
        Me.tbTYPE_IN_PART.TabIndex = 60
        Me.tbTYPE_IN_PART.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(134, 20)
        Me.Label25.TabIndex = 59
        Me.Label25.Text = "Тип"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN.Location = New System.Drawing.Point(150, 74)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.ReadOnly = True
        Me.tbINN.Size = New System.Drawing.Size(337, 20)
        Me.tbINN.TabIndex = 58
        Me.tbINN.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 20)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "ИНН"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPARTNER_NAMES
        '
        Me.tbPARTNER_NAMES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPARTNER_NAMES.Location = New System.Drawing.Point(262, 50)
        Me.tbPARTNER_NAMES.Name = "tbPARTNER_NAMES"
        Me.tbPARTNER_NAMES.ReadOnly = True
        Me.tbPARTNER_NAMES.Size = New System.Drawing.Size(225, 20)
        Me.tbPARTNER_NAMES.TabIndex = 56
        Me.tbPARTNER_NAMES.TabStop = False
        '
        'tbPARTNER_KODS
        '
        Me.tbPARTNER_KODS.Location = New System.Drawing.Point(150, 50)
        Me.tbPARTNER_KODS.Name = "tbPARTNER_KODS"
        Me.tbPARTNER_KODS.ReadOnly = True
        Me.tbPARTNER_KODS.Size = New System.Drawing.Size(104, 20)
        Me.tbPARTNER_KODS.TabIndex = 55
        Me.tbPARTNER_KODS.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(134, 20)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindIN_PART
        '
        Me.btnFindIN_PART.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFindIN_PART.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindIN_PART.Location = New System.Drawing.Point(431, 15)
        Me.btnFindIN_PART.Name = "btnFindIN_PART"
        Me.btnFindIN_PART.Size = New System.Drawing.Size(26, 23)
        Me.btnFindIN_PART.TabIndex = 3
        Me.btnFindIN_PART.TabStop = False
        '
        'btnAddIN_PART
        '
        Me.btnAddIN_PART.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAddIN_PART.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddIN_PART.Image = Global.ELSANOR.My.Resources.Resources.img_Add_16x16
        Me.btnAddIN_PART.Location = New System.Drawing.Point(462, 15)
        Me.btnAddIN_PART.Name = "btnAddIN_PART"
        Me.btnAddIN_PART.Size = New System.Drawing.Size(26, 23)
        Me.btnAddIN_PART.TabIndex = 2
        Me.btnAddIN_PART.TabStop = False
        '
        'cmbIN_PART
        '
        Me.cmbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIN_PART.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIN_PART.Location = New System.Drawing.Point(8, 16)
        Me.cmbIN_PART.Name = "cmbIN_PART"
        Me.cmbIN_PART.Size = New System.Drawing.Size(417, 21)
        Me.cmbIN_PART.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(321, 174)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Добавить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(420, 174)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Закрыть"
        '
        'chkPRIZ_AFFILIATED
        '
        Me.chkPRIZ_AFFILIATED.AutoSize = True
        Me.chkPRIZ_AFFILIATED.Enabled = False
        Me.chkPRIZ_AFFILIATED.Location = New System.Drawing.Point(356, 129)
        Me.chkPRIZ_AFFILIATED.Name = "chkPRIZ_AFFILIATED"
        Me.chkPRIZ_AFFILIATED.Size = New System.Drawing.Size(15, 14)
        Me.chkPRIZ_AFFILIATED.TabIndex = 120
        Me.chkPRIZ_AFFILIATED.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 21)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Признак аффилированного лица"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDOGOVOR_IN_PART
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(524, 204)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbIN_PART)
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_InPart
        Me.Name = "FrmDOGOVOR_IN_PART"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавление контрагента к контракту (договору)"
        Me.gbIN_PART.ResumeLayout(False)
        Me.gbIN_PART.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbIN_PART As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindIN_PART As System.Windows.Forms.Button
    Friend WithEvents btnAddIN_PART As System.Windows.Forms.Button
    Friend WithEvents cmbIN_PART As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbTYPE_IN_PART As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbPARTNER_NAMES As System.Windows.Forms.TextBox
    Friend WithEvents tbPARTNER_KODS As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkPRIZ_AFFILIATED As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
