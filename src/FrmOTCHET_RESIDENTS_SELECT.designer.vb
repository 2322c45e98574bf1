<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTCHET_RESIDENTS_SELECT
    Inherits System.Windows.Forms.Form

    'Обязательно для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnFindG As System.Windows.Forms.Button

    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox

    Friend WithEvents tbNSET As System.Windows.Forms.TextBox
    Friend WithEvents txtNSET As Label
    Friend WithEvents Label29 As Label

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnFindResident As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton()
        Me.RadioBtnView = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tbNSET = New System.Windows.Forms.TextBox()
        Me.txtNSET = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbNSET)
        Me.GroupBox2.Controls.Add(Me.txtNSET)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(627, 94)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(594, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 141
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(197, 15)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(390, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(7, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(184, 21)
        Me.Label29.TabIndex = 142
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(594, 40)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(197, 40)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(390, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(627, 48)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(136, 18)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 16)
        Me.RadioBtnPrint.TabIndex = 12
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(8, 18)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 16)
        Me.RadioBtnView.TabIndex = 11
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 160)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(106, 160)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 14
        Me.btnClear.Text = "Очистить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(543, 160)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 15
        Me.btnExit.Text = "Закрыть"
        '
        'tbNSET
        '
        Me.tbNSET.Location = New System.Drawing.Point(197, 65)
        Me.tbNSET.MaxLength = 3
        Me.tbNSET.Name = "tbNSET"
        Me.tbNSET.Size = New System.Drawing.Size(54, 20)
        Me.tbNSET.TabIndex = 2
        Me.tbNSET.Text = "000"
        '
        'txtNSET
        '
        Me.txtNSET.BackColor = System.Drawing.Color.Silver
        Me.txtNSET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNSET.ForeColor = System.Drawing.Color.Black
        Me.txtNSET.Location = New System.Drawing.Point(7, 65)
        Me.txtNSET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNSET.Name = "txtNSET"
        Me.txtNSET.Size = New System.Drawing.Size(184, 20)
        Me.txtNSET.TabIndex = 144
        Me.txtNSET.Text = "Сетевой номер Операциониста"
        Me.txtNSET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmOTCHET_RESIDENTS_SELECT
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(640, 190)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = My.Resources.ico_SPD
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmOTCHET_RESIDENTS_SELECT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
