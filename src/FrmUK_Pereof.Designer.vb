<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUK_Pereof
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbD_SIGN_EQ_D_BEGIN = New System.Windows.Forms.CheckBox()
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox()
        Me.gbPEREOF_OSN = New System.Windows.Forms.GroupBox()
        Me.tbD_MOD_EGRUL = New System.Windows.Forms.TextBox()
        Me.lbModEGRUL = New System.Windows.Forms.Label()
        Me.rbChangeKVALK = New System.Windows.Forms.RadioButton()
        Me.rbOther = New System.Windows.Forms.RadioButton()
        Me.tbD_END_PREV = New System.Windows.Forms.TextBox()
        Me.txtPEREOF_OSN_p8_8 = New System.Windows.Forms.Label()
        Me.rbBankReorganization = New System.Windows.Forms.RadioButton()
        Me.rbChangeCloseUK = New System.Windows.Forms.RadioButton()
        Me.rbChangeContractInfo = New System.Windows.Forms.RadioButton()
        Me.rbChangeResidentInfo = New System.Windows.Forms.RadioButton()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox()
        Me.txtD_PRED_PEREOF = New System.Windows.Forms.Label()
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox()
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox()
        Me.tbN_DOC_PEREOF = New System.Windows.Forms.TextBox()
        Me.txtD_SIGN_PEREOF = New System.Windows.Forms.Label()
        Me.txtN_DOC_PEREOF = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbPEREOF_OSN.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(38, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(551, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "* наиболее поздняя по сроку дата составления, подписания или вступления в силу до" & _
    "кумента - основания"
        '
        'cbD_SIGN_EQ_D_BEGIN
        '
        Me.cbD_SIGN_EQ_D_BEGIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbD_SIGN_EQ_D_BEGIN.AutoSize = True
        Me.cbD_SIGN_EQ_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbD_SIGN_EQ_D_BEGIN.Location = New System.Drawing.Point(418, 88)
        Me.cbD_SIGN_EQ_D_BEGIN.Name = "cbD_SIGN_EQ_D_BEGIN"
        Me.cbD_SIGN_EQ_D_BEGIN.Size = New System.Drawing.Size(337, 17)
        Me.cbD_SIGN_EQ_D_BEGIN.TabIndex = 10
        Me.cbD_SIGN_EQ_D_BEGIN.Text = "Совпадает с датой вступления в силу документа - основания"
        Me.cbD_SIGN_EQ_D_BEGIN.UseVisualStyleBackColor = True
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(210, 8)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(47, 20)
        Me.tbN_PS_MOD.TabIndex = 1
        '
        'gbPEREOF_OSN
        '
        Me.gbPEREOF_OSN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPEREOF_OSN.Controls.Add(Me.tbD_MOD_EGRUL)
        Me.gbPEREOF_OSN.Controls.Add(Me.lbModEGRUL)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbChangeKVALK)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbOther)
        Me.gbPEREOF_OSN.Controls.Add(Me.tbD_END_PREV)
        Me.gbPEREOF_OSN.Controls.Add(Me.txtPEREOF_OSN_p8_8)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbBankReorganization)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbChangeCloseUK)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbChangeContractInfo)
        Me.gbPEREOF_OSN.Controls.Add(Me.rbChangeResidentInfo)
        Me.gbPEREOF_OSN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPEREOF_OSN.Location = New System.Drawing.Point(8, 158)
        Me.gbPEREOF_OSN.Name = "gbPEREOF_OSN"
        Me.gbPEREOF_OSN.Size = New System.Drawing.Size(769, 259)
        Me.gbPEREOF_OSN.TabIndex = 13
        Me.gbPEREOF_OSN.TabStop = False
        Me.gbPEREOF_OSN.Text = "Основание для переоформления ПС ( учитывается при контроле нарушений и формирова" & _
    "нии электронных документов ПС и ВБК )"
        '
        'tbD_MOD_EGRUL
        '
        Me.tbD_MOD_EGRUL.Enabled = False
        Me.tbD_MOD_EGRUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_MOD_EGRUL.Location = New System.Drawing.Point(228, 49)
        Me.tbD_MOD_EGRUL.MaxLength = 10
        Me.tbD_MOD_EGRUL.Name = "tbD_MOD_EGRUL"
        Me.tbD_MOD_EGRUL.Size = New System.Drawing.Size(103, 20)
        Me.tbD_MOD_EGRUL.TabIndex = 15
        Me.tbD_MOD_EGRUL.TabStop = False
        '
        'lbModEGRUL
        '
        Me.lbModEGRUL.AutoSize = True
        Me.lbModEGRUL.Enabled = False
        Me.lbModEGRUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbModEGRUL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbModEGRUL.Location = New System.Drawing.Point(21, 52)
        Me.lbModEGRUL.Name = "lbModEGRUL"
        Me.lbModEGRUL.Size = New System.Drawing.Size(192, 13)
        Me.lbModEGRUL.TabIndex = 22
        Me.lbModEGRUL.Text = "Дата внесения изменений в ЕГРЮЛ"
        '
        'rbChangeKVALK
        '
        Me.rbChangeKVALK.AutoSize = True
        Me.rbChangeKVALK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbChangeKVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbChangeKVALK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbChangeKVALK.Location = New System.Drawing.Point(5, 202)
        Me.rbChangeKVALK.Name = "rbChangeKVALK"
        Me.rbChangeKVALK.Size = New System.Drawing.Size(242, 17)
        Me.rbChangeKVALK.TabIndex = 20
        Me.rbChangeKVALK.TabStop = True
        Me.rbChangeKVALK.Tag = "5"
        Me.rbChangeKVALK.Text = "Изменение валюты контракта ( договора )"
        Me.rbChangeKVALK.UseVisualStyleBackColor = True
        '
        'rbOther
        '
        Me.rbOther.AutoSize = True
        Me.rbOther.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOther.Location = New System.Drawing.Point(6, 232)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Size = New System.Drawing.Size(88, 17)
        Me.rbOther.TabIndex = 21
        Me.rbOther.TabStop = True
        Me.rbOther.Tag = "0"
        Me.rbOther.Text = "Иной случай"
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'tbD_END_PREV
        '
        Me.tbD_END_PREV.Enabled = False
        Me.tbD_END_PREV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_END_PREV.Location = New System.Drawing.Point(485, 109)
        Me.tbD_END_PREV.MaxLength = 10
        Me.tbD_END_PREV.Name = "tbD_END_PREV"
        Me.tbD_END_PREV.Size = New System.Drawing.Size(103, 20)
        Me.tbD_END_PREV.TabIndex = 17
        Me.tbD_END_PREV.TabStop = False
        '
        'txtPEREOF_OSN_p8_8
        '
        Me.txtPEREOF_OSN_p8_8.AutoSize = True
        Me.txtPEREOF_OSN_p8_8.Enabled = False
        Me.txtPEREOF_OSN_p8_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPEREOF_OSN_p8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPEREOF_OSN_p8_8.Location = New System.Drawing.Point(21, 112)
        Me.txtPEREOF_OSN_p8_8.Name = "txtPEREOF_OSN_p8_8"
        Me.txtPEREOF_OSN_p8_8.Size = New System.Drawing.Size(434, 13)
        Me.txtPEREOF_OSN_p8_8.TabIndex = 16
        Me.txtPEREOF_OSN_p8_8.Text = "Дата завершения исполнения обязательств до пролонгации контракта ( договора )"
        '
        'rbBankReorganization
        '
        Me.rbBankReorganization.AutoSize = True
        Me.rbBankReorganization.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbBankReorganization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbBankReorganization.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBankReorganization.Location = New System.Drawing.Point(5, 172)
        Me.rbBankReorganization.Name = "rbBankReorganization"
        Me.rbBankReorganization.Size = New System.Drawing.Size(326, 17)
        Me.rbBankReorganization.TabIndex = 19
        Me.rbBankReorganization.TabStop = True
        Me.rbBankReorganization.Tag = "4"
        Me.rbBankReorganization.Text = "Реорганизация банка ПС в форме преобразования ( п.8.9 )"
        Me.rbBankReorganization.UseVisualStyleBackColor = True
        '
        'rbChangeCloseUK
        '
        Me.rbChangeCloseUK.AutoSize = True
        Me.rbChangeCloseUK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbChangeCloseUK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbChangeCloseUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbChangeCloseUK.Location = New System.Drawing.Point(5, 142)
        Me.rbChangeCloseUK.Name = "rbChangeCloseUK"
        Me.rbChangeCloseUK.Size = New System.Drawing.Size(663, 17)
        Me.rbChangeCloseUK.TabIndex = 18
        Me.rbChangeCloseUK.TabStop = True
        Me.rbChangeCloseUK.Tag = "3"
        Me.rbChangeCloseUK.Text = "Изменение в ранее закрытом ПС суммы обязательтв или срока завершения обязательтв" & _
    " по контракту ( договору ) ( п.7.10 )"
        Me.rbChangeCloseUK.UseVisualStyleBackColor = True
        '
        'rbChangeContractInfo
        '
        Me.rbChangeContractInfo.AutoSize = True
        Me.rbChangeContractInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbChangeContractInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbChangeContractInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbChangeContractInfo.Location = New System.Drawing.Point(5, 82)
        Me.rbChangeContractInfo.Name = "rbChangeContractInfo"
        Me.rbChangeContractInfo.Size = New System.Drawing.Size(753, 17)
        Me.rbChangeContractInfo.TabIndex = 16
        Me.rbChangeContractInfo.TabStop = True
        Me.rbChangeContractInfo.Tag = "2"
        Me.rbChangeContractInfo.Text = "Изменение даты завершения исполнения обязательств на основании условий контракта" & _
    " ( договора ) о возможности его пролонгации ( п.8.8 )"
        Me.rbChangeContractInfo.UseVisualStyleBackColor = True
        '
        'rbChangeResidentInfo
        '
        Me.rbChangeResidentInfo.AutoSize = True
        Me.rbChangeResidentInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbChangeResidentInfo.ForeColor = System.Drawing.Color.Black
        Me.rbChangeResidentInfo.Location = New System.Drawing.Point(6, 23)
        Me.rbChangeResidentInfo.Name = "rbChangeResidentInfo"
        Me.rbChangeResidentInfo.Size = New System.Drawing.Size(280, 17)
        Me.rbChangeResidentInfo.TabIndex = 14
        Me.rbChangeResidentInfo.TabStop = True
        Me.rbChangeResidentInfo.Tag = "1"
        Me.rbChangeResidentInfo.Text = "Изменение сведений о резиденте ( п.8.4 абзац 3 )"
        Me.rbChangeResidentInfo.UseVisualStyleBackColor = True
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(210, 132)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(567, 20)
        Me.tbPRIM.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(196, 20)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Примечание"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(674, 34)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(103, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 5
        '
        'txtD_PRED_PEREOF
        '
        Me.txtD_PRED_PEREOF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_PRED_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_PRED_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_PRED_PEREOF.Location = New System.Drawing.Point(418, 34)
        Me.txtD_PRED_PEREOF.Name = "txtD_PRED_PEREOF"
        Me.txtD_PRED_PEREOF.Size = New System.Drawing.Size(250, 20)
        Me.txtD_PRED_PEREOF.TabIndex = 4
        Me.txtD_PRED_PEREOF.Text = "Дата представления документов в Банк"
        Me.txtD_PRED_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(210, 86)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(103, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 9
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(210, 34)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(103, 20)
        Me.tbD_PS_MOD.TabIndex = 3
        '
        'tbN_DOC_PEREOF
        '
        Me.tbN_DOC_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOC_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_DOC_PEREOF.Location = New System.Drawing.Point(210, 60)
        Me.tbN_DOC_PEREOF.Name = "tbN_DOC_PEREOF"
        Me.tbN_DOC_PEREOF.Size = New System.Drawing.Size(567, 20)
        Me.tbN_DOC_PEREOF.TabIndex = 7
        '
        'txtD_SIGN_PEREOF
        '
        Me.txtD_SIGN_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtD_SIGN_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_SIGN_PEREOF.Location = New System.Drawing.Point(10, 86)
        Me.txtD_SIGN_PEREOF.Name = "txtD_SIGN_PEREOF"
        Me.txtD_SIGN_PEREOF.Size = New System.Drawing.Size(194, 20)
        Me.txtD_SIGN_PEREOF.TabIndex = 8
        Me.txtD_SIGN_PEREOF.Text = "Дата документа - основания *"
        Me.txtD_SIGN_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_DOC_PEREOF
        '
        Me.txtN_DOC_PEREOF.BackColor = System.Drawing.Color.Silver
        Me.txtN_DOC_PEREOF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_DOC_PEREOF.Location = New System.Drawing.Point(8, 60)
        Me.txtN_DOC_PEREOF.Name = "txtN_DOC_PEREOF"
        Me.txtN_DOC_PEREOF.Size = New System.Drawing.Size(196, 20)
        Me.txtN_DOC_PEREOF.TabIndex = 6
        Me.txtN_DOC_PEREOF.Text = "Номер документа - основания"
        Me.txtN_DOC_PEREOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Дата внесения изменений"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Порядковый номер"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(621, 423)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 22
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(702, 423)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 23
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmUK_Pereof
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(784, 455)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "FrmUK_Pereof"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmUK_Pereof"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.gbPEREOF_OSN.ResumeLayout(False)
        Me.gbPEREOF_OSN.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbD_SIGN_EQ_D_BEGIN As System.Windows.Forms.CheckBox
    Friend WithEvents tbN_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents gbPEREOF_OSN As System.Windows.Forms.GroupBox
    Friend WithEvents rbChangeKVALK As System.Windows.Forms.RadioButton
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents tbD_END_PREV As System.Windows.Forms.TextBox
    Friend WithEvents txtPEREOF_OSN_p8_8 As System.Windows.Forms.Label
    Friend WithEvents rbBankReorganization As System.Windows.Forms.RadioButton
    Friend WithEvents rbChangeCloseUK As System.Windows.Forms.RadioButton
    Friend WithEvents rbChangeContractInfo As System.Windows.Forms.RadioButton
    Friend WithEvents rbChangeResidentInfo As System.Windows.Forms.RadioButton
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
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbD_MOD_EGRUL As System.Windows.Forms.TextBox
    Friend WithEvents lbModEGRUL As System.Windows.Forms.Label
End Class
