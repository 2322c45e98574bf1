Partial Class FrmPS_MODD_138I
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cbD_SIGN_EQ_D_BEGIN = New System.Windows.Forms.CheckBox
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox
        Me.gbPEREOF_OSN = New System.Windows.Forms.GroupBox
        Me.rbPEREOF_OSN_XmlChangeKVALK = New System.Windows.Forms.RadioButton
        Me.rbPEREOF_OSN_p8_4_a1 = New System.Windows.Forms.RadioButton
        Me.tbD_END_PREV = New System.Windows.Forms.TextBox
        Me.txtPEREOF_OSN_p8_8 = New System.Windows.Forms.Label
        Me.rbPEREOF_OSN_p8_9 = New System.Windows.Forms.RadioButton
        Me.rbPEREOF_OSN_p7_10 = New System.Windows.Forms.RadioButton
        Me.rbPEREOF_OSN_p8_8 = New System.Windows.Forms.RadioButton
        Me.rbPEREOF_OSN_p8_4_a3 = New System.Windows.Forms.RadioButton
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox
        Me.txtD_PRED_PEREOF = New System.Windows.Forms.Label
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox
        Me.tbN_DOC_PEREOF = New System.Windows.Forms.TextBox
        Me.txtD_SIGN_PEREOF = New System.Windows.Forms.Label
        Me.txtN_DOC_PEREOF = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbPEREOF_OSN.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(566, 438)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 29)
        Me.btnAdd.TabIndex = 100
        Me.btnAdd.Text = "Добавить"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(672, 438)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 29)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Закрыть"
        '
        'cbD_SIGN_EQ_D_BEGIN
        '
        Me.cbD_SIGN_EQ_D_BEGIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbD_SIGN_EQ_D_BEGIN.AutoSize = True
        Me.cbD_SIGN_EQ_D_BEGIN.Location = New System.Drawing.Point(415, 118)
        Me.cbD_SIGN_EQ_D_BEGIN.Name = "cbD_SIGN_EQ_D_BEGIN"
        Me.cbD_SIGN_EQ_D_BEGIN.Size = New System.Drawing.Size(337, 17)
        Me.cbD_SIGN_EQ_D_BEGIN.TabIndex = 22
        Me.cbD_SIGN_EQ_D_BEGIN.Text = "Совпадает с датой вступления в силу документа - основания"
        Me.cbD_SIGN_EQ_D_BEGIN.UseVisualStyleBackColor = True
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(205, 15)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(47, 20)
        Me.tbN_PS_MOD.TabIndex = 10
        '
        'gbPEREOF_OSN
        '
        Me.gbPEREOF_OSN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_XmlChangeKVALK)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_4_a1)
        Me.gbPEREOF_OSN.Controls.Add(Me.tbD_END_PREV)
        Me.gbPEREOF_OSN.Controls.Add(Me.txtPEREOF_OSN_p8_8)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_9)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p7_10)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_8)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbPEREOF_OSN_p8_4_a3)
        Me.gbPEREOF_OSN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPEREOF_OSN.Location = New System.Drawing.Point(10, 190)
        Me.gbPEREOF_OSN.Name = "gbPEREOF_OSN"
        Me.gbPEREOF_OSN.Size = New System.Drawing.Size(762, 234)
        Me.gbPEREOF_OSN.TabIndex = 31
        Me.gbPEREOF_OSN.TabStop = False
        Me.gbPEREOF_OSN.Text = "Основание для переоформления ПС ( учитывается при контроле нарушений и формирова" & _
            "нии электронных документов ПС и ВБК )"
        '
        'rbPEREOF_OSN_XmlChangeKVALK
        '
        Me.rbPEREOF_OSN_XmlChangeKVALK.AutoSize = True
        Me.rbPEREOF_OSN_XmlChangeKVALK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_XmlChangeKVALK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_XmlChangeKVALK.Location = New System.Drawing.Point(5, 173)
        Me.rbPEREOF_OSN_XmlChangeKVALK.Name = "rbPEREOF_OSN_XmlChangeKVALK"
        Me.rbPEREOF_OSN_XmlChangeKVALK.Size = New System.Drawing.Size(242, 17)
        Me.rbPEREOF_OSN_XmlChangeKVALK.TabIndex = 26
        Me.rbPEREOF_OSN_XmlChangeKVALK.TabStop = True
        Me.rbPEREOF_OSN_XmlChangeKVALK.Tag = "5"
        Me.rbPEREOF_OSN_XmlChangeKVALK.Text = "Изменение валюты контракта ( договора )"
        Me.rbPEREOF_OSN_XmlChangeKVALK.UseVisualStyleBackColor = True
        '
        'rbPEREOF_OSN_p8_4_a1
        '
        Me.rbPEREOF_OSN_p8_4_a1.AutoSize = True
        Me.rbPEREOF_OSN_p8_4_a1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_4_a1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p8_4_a1.Location = New System.Drawing.Point(6, 203)
        Me.rbPEREOF_OSN_p8_4_a1.Name = "rbPEREOF_OSN_p8_4_a1"
        Me.rbPEREOF_OSN_p8_4_a1.Size = New System.Drawing.Size(88, 17)
        Me.rbPEREOF_OSN_p8_4_a1.TabIndex = 25
        Me.rbPEREOF_OSN_p8_4_a1.TabStop = True
        Me.rbPEREOF_OSN_p8_4_a1.Tag = "0"
        Me.rbPEREOF_OSN_p8_4_a1.Text = "Иной случай"
        Me.rbPEREOF_OSN_p8_4_a1.UseVisualStyleBackColor = True
        '
        'tbD_END_PREV
        '
        Me.tbD_END_PREV.Enabled = False
        Me.tbD_END_PREV.Location = New System.Drawing.Point(485, 80)
        Me.tbD_END_PREV.MaxLength = 10
        Me.tbD_END_PREV.Name = "tbD_END_PREV"
        Me.tbD_END_PREV.Size = New System.Drawing.Size(103, 20)
        Me.tbD_END_PREV.TabIndex = 9
        Me.tbD_END_PREV.TabStop = False
        '
        'txtPEREOF_OSN_p8_8
        '
        Me.txtPEREOF_OSN_p8_8.AutoSize = True
        Me.txtPEREOF_OSN_p8_8.Enabled = False
        Me.txtPEREOF_OSN_p8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPEREOF_OSN_p8_8.Location = New System.Drawing.Point(21, 83)
        Me.txtPEREOF_OSN_p8_8.Name = "txtPEREOF_OSN_p8_8"
        Me.txtPEREOF_OSN_p8_8.Size = New System.Drawing.Size(434, 13)
        Me.txtPEREOF_OSN_p8_8.TabIndex = 24
        Me.txtPEREOF_OSN_p8_8.Text = "Дата завершения исполнения обязательств до пролонгации контракта ( договора )"
        '
        'rbPEREOF_OSN_p8_9
        '
        Me.rbPEREOF_OSN_p8_9.AutoSize = True
        Me.rbPEREOF_OSN_p8_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p8_9.Location = New System.Drawing.Point(5, 143)
        Me.rbPEREOF_OSN_p8_9.Name = "rbPEREOF_OSN_p8_9"
        Me.rbPEREOF_OSN_p8_9.Size = New System.Drawing.Size(326, 17)
        Me.rbPEREOF_OSN_p8_9.TabIndex = 12
        Me.rbPEREOF_OSN_p8_9.TabStop = True
        Me.rbPEREOF_OSN_p8_9.Tag = "4"
        Me.rbPEREOF_OSN_p8_9.Text = "Реорганизация банка ПС в форме преобразования ( п.8.9 )"
        Me.rbPEREOF_OSN_p8_9.UseVisualStyleBackColor = True
        '
        'rbPEREOF_OSN_p7_10
        '
        Me.rbPEREOF_OSN_p7_10.AutoSize = True
        Me.rbPEREOF_OSN_p7_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p7_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p7_10.Location = New System.Drawing.Point(5, 113)
        Me.rbPEREOF_OSN_p7_10.Name = "rbPEREOF_OSN_p7_10"
        Me.rbPEREOF_OSN_p7_10.Size = New System.Drawing.Size(663, 17)
        Me.rbPEREOF_OSN_p7_10.TabIndex = 11
        Me.rbPEREOF_OSN_p7_10.TabStop = True
        Me.rbPEREOF_OSN_p7_10.Tag = "3"
        Me.rbPEREOF_OSN_p7_10.Text = "Изменение в ранее закрытом ПС суммы обязательтв или срока завершения обязательтв" & _
            " по контракту ( договору ) ( п.7.10 )"
        Me.rbPEREOF_OSN_p7_10.UseVisualStyleBackColor = True
        '
        'rbPEREOF_OSN_p8_8
        '
        Me.rbPEREOF_OSN_p8_8.AutoSize = True
        Me.rbPEREOF_OSN_p8_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPEREOF_OSN_p8_8.Location = New System.Drawing.Point(5, 53)
        Me.rbPEREOF_OSN_p8_8.Name = "rbPEREOF_OSN_p8_8"
        Me.rbPEREOF_OSN_p8_8.Size = New System.Drawing.Size(753, 17)
        Me.rbPEREOF_OSN_p8_8.TabIndex = 8
        Me.rbPEREOF_OSN_p8_8.TabStop = True
        Me.rbPEREOF_OSN_p8_8.Tag = "2"
        Me.rbPEREOF_OSN_p8_8.Text = "Изменение даты завершения исполнения обязательств на основании условий контракта" & _
            " ( договора ) о возможности его пролонгации ( п.8.8 )"
        Me.rbPEREOF_OSN_p8_8.UseVisualStyleBackColor = True
        '
        'rbPEREOF_OSN_p8_4_a3
        '
        Me.rbPEREOF_OSN_p8_4_a3.AutoSize = True
        Me.rbPEREOF_OSN_p8_4_a3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbPEREOF_OSN_p8_4_a3.ForeColor = System.Drawing.Color.Black
        Me.rbPEREOF_OSN_p8_4_a3.Location = New System.Drawing.Point(6, 23)
        Me.rbPEREOF_OSN_p8_4_a3.Name = "rbPEREOF_OSN_p8_4_a3"
        Me.rbPEREOF_OSN_p8_4_a3.Size = New System.Drawing.Size(280, 17)
        Me.rbPEREOF_OSN_p8_4_a3.TabIndex = 7
        Me.rbPEREOF_OSN_p8_4_a3.TabStop = True
        Me.rbPEREOF_OSN_p8_4_a3.Tag = "1"
        Me.rbPEREOF_OSN_p8_4_a3.Text = "Изменение сведений о резиденте ( п.8.4 абзац 3 )"
        Me.rbPEREOF_OSN_p8_4_a3.UseVisualStyleBackColor = True
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(205, 160)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(567, 20)
        Me.tbPRIM.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(10, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(189, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Примечание"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(674, 49)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(98, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 13
        '
        'txtD_PRED_PEREOF
        '
        Me.txtD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_PRED_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_PRED_PEREOF.Location = New System.Drawing.Point(415, 49)
        Me.txtD_PRED_PEREOF.Name = "txtD_PRED_PEREOF"
        Me.txtD_PRED_PEREOF.Size = New System.Drawing.Size(253, 20)
        Me.txtD_PRED_PEREOF.TabIndex = 36
        Me.txtD_PRED_PEREOF.Text = "Дата представления документов в Банк"
        Me.txtD_PRED_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(205, 116)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(103, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 18
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(205, 49)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(103, 20)
        Me.tbD_PS_MOD.TabIndex = 12
        '
        'tbN_DOC_PEREOF
        '
        Me.tbN_DOC_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOC_PEREOF.Location = New System.Drawing.Point(205, 83)
        Me.tbN_DOC_PEREOF.Name = "tbN_DOC_PEREOF"
        Me.tbN_DOC_PEREOF.Size = New System.Drawing.Size(567, 20)
        Me.tbN_DOC_PEREOF.TabIndex = 15
        '
        'txtD_SIGN_PEREOF
        '
        Me.txtD_SIGN_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_SIGN_PEREOF.Location = New System.Drawing.Point(10, 116)
        Me.txtD_SIGN_PEREOF.Name = "txtD_SIGN_PEREOF"
        Me.txtD_SIGN_PEREOF.Size = New System.Drawing.Size(189, 20)
        Me.txtD_SIGN_PEREOF.TabIndex = 35
        Me.txtD_SIGN_PEREOF.Text = "Дата документа - основания *"
        Me.txtD_SIGN_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_DOC_PEREOF
        '
        Me.txtN_DOC_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtN_DOC_PEREOF.Location = New System.Drawing.Point(10, 83)
        Me.txtN_DOC_PEREOF.Name = "txtN_DOC_PEREOF"
        Me.txtN_DOC_PEREOF.Size = New System.Drawing.Size(189, 20)
        Me.txtN_DOC_PEREOF.TabIndex = 34
        Me.txtN_DOC_PEREOF.Text = "Номер документа - основания"
        Me.txtN_DOC_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(10, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 20)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Дата переоформления"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(10, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(189, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Номер переоформления"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(38, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(551, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "* наиболее поздняя по сроку дата составления, подписания или вступления в силу до" & _
            "кумента - основания"
        '
        'FrmPS_MODD_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(784, 476)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbD_SIGN_EQ_D_BEGIN)
        Me.Controls.Add(Me.tbN_PS_MOD)
        Me.Controls.Add(Me.gbPEREOF_OSN)
        Me.Controls.Add(Me.tbPRIM)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.Controls.Add(Me.txtD_PRED_PEREOF)
        Me.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.Controls.Add(Me.tbD_PS_MOD)
        Me.Controls.Add(Me.tbN_DOC_PEREOF)
        Me.Controls.Add(Me.txtD_SIGN_PEREOF)
        Me.Controls.Add(Me.txtN_DOC_PEREOF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 515)
        Me.Name = "FrmPS_MODD_138I"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.gbPEREOF_OSN.ResumeLayout(False)
        Me.gbPEREOF_OSN.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cbD_SIGN_EQ_D_BEGIN As System.Windows.Forms.CheckBox
    Friend WithEvents tbN_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents gbPEREOF_OSN As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_END_PREV As System.Windows.Forms.TextBox
    Friend WithEvents txtPEREOF_OSN_p8_8 As System.Windows.Forms.Label
    Friend WithEvents rbPEREOF_OSN_p8_9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPEREOF_OSN_p7_10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPEREOF_OSN_p8_8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPEREOF_OSN_p8_4_a3 As System.Windows.Forms.RadioButton
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents txtD_PRED_PEREOF As System.Windows.Forms.Label
    Friend WithEvents tbD_SIGN_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents tbN_DOC_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents txtD_SIGN_PEREOF As System.Windows.Forms.Label
    Friend WithEvents txtN_DOC_PEREOF As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbPEREOF_OSN_XmlChangeKVALK As System.Windows.Forms.RadioButton
    Friend WithEvents rbPEREOF_OSN_p8_4_a1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
