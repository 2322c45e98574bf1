<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerSPR_CONFIRMD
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerSPR_CONFIRMD))
        Me.TabTuner = New System.Windows.Forms.TabControl()
        Me.TabMsg = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkViewMsgPR_NOT_CALC = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_PS = New System.Windows.Forms.CheckBox()
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK = New System.Windows.Forms.Button()
        Me.chkViewMsgCHECK_D_CLOSE_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_SUMK_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_END_PS = New System.Windows.Forms.CheckBox()
        Me.TabDouble = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkViewMsgDoubleSUMP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleN_GTD = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleDIRECTION = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleKODD = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleD_DOC = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleSUMK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoublePS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALK = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.TabTuner.SuspendLayout()
        Me.TabMsg.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabDouble.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTuner
        '
        Me.TabTuner.Controls.Add(Me.TabMsg)
        Me.TabTuner.Controls.Add(Me.TabDouble)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.ItemSize = New System.Drawing.Size(250, 25)
        Me.TabTuner.Location = New System.Drawing.Point(8, 40)
        Me.TabTuner.Multiline = True
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(584, 296)
        Me.TabTuner.TabIndex = 0
        '
        'TabMsg
        '
        Me.TabMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabMsg.Controls.Add(Me.GroupBox2)
        Me.TabMsg.Location = New System.Drawing.Point(4, 29)
        Me.TabMsg.Name = "TabMsg"
        Me.TabMsg.Size = New System.Drawing.Size(576, 263)
        Me.TabMsg.TabIndex = 1
        Me.TabMsg.Text = "Предупредительный контроль"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(560, 248)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Показывать предупреждающее сообщение в случае, если :"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.chkViewMsgPR_NOT_CALC)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_PS)
        Me.Panel2.Controls.Add(Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_CLOSE_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_SUMK_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_END_PS)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(554, 229)
        Me.Panel2.TabIndex = 0
        '
        'chkViewMsgPR_NOT_CALC
        '
        Me.chkViewMsgPR_NOT_CALC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgPR_NOT_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgPR_NOT_CALC.Location = New System.Drawing.Point(8, 120)
        Me.chkViewMsgPR_NOT_CALC.Name = "chkViewMsgPR_NOT_CALC"
        Me.chkViewMsgPR_NOT_CALC.Size = New System.Drawing.Size(504, 20)
        Me.chkViewMsgPR_NOT_CALC.TabIndex = 9
        Me.chkViewMsgPR_NOT_CALC.Text = "Указан признак корректировки записи "
        '
        'chkViewMsgCHECK_D_PS
        '
        Me.chkViewMsgCHECK_D_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_PS.Location = New System.Drawing.Point(8, 95)
        Me.chkViewMsgCHECK_D_PS.Name = "chkViewMsgCHECK_D_PS"
        Me.chkViewMsgCHECK_D_PS.Size = New System.Drawing.Size(504, 20)
        Me.chkViewMsgCHECK_D_PS.TabIndex = 8
        Me.chkViewMsgCHECK_D_PS.Text = "Дата подтверждающего документа  меньше даты УК"
        '
        'btnHelp_TunerSPR_CONFIRMDCheckSUMK
        '
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Image = CType(resources.GetObject("btnHelp_TunerSPR_CONFIRMDCheckSUMK.Image"), System.Drawing.Image)
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Location = New System.Drawing.Point(520, 60)
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Name = "btnHelp_TunerSPR_CONFIRMDCheckSUMK"
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Size = New System.Drawing.Size(26, 26)
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.TabIndex = 8
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.TabStop = False
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp_TunerSPR_CONFIRMDCheckSUMK.Visible = False
        '
        'chkViewMsgCHECK_D_CLOSE_PS
        '
        Me.chkViewMsgCHECK_D_CLOSE_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_CLOSE_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_CLOSE_PS.Location = New System.Drawing.Point(8, 35)
        Me.chkViewMsgCHECK_D_CLOSE_PS.Name = "chkViewMsgCHECK_D_CLOSE_PS"
        Me.chkViewMsgCHECK_D_CLOSE_PS.Size = New System.Drawing.Size(504, 20)
        Me.chkViewMsgCHECK_D_CLOSE_PS.TabIndex = 5
        Me.chkViewMsgCHECK_D_CLOSE_PS.Text = "Дата подтверждающего документа превышает дату снятия с учёта УК"
        '
        'chkViewMsgCHECK_SUMK_PS
        '
        Me.chkViewMsgCHECK_SUMK_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_SUMK_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_SUMK_PS.Location = New System.Drawing.Point(8, 60)
        Me.chkViewMsgCHECK_SUMK_PS.Name = "chkViewMsgCHECK_SUMK_PS"
        Me.chkViewMsgCHECK_SUMK_PS.Size = New System.Drawing.Size(504, 32)
        Me.chkViewMsgCHECK_SUMK_PS.TabIndex = 6
        Me.chkViewMsgCHECK_SUMK_PS.Text = "Общая сумма подтверждающих документов превышает сумму контракта"
        '
        'chkViewMsgCHECK_D_END_PS
        '
        Me.chkViewMsgCHECK_D_END_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_END_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_END_PS.Location = New System.Drawing.Point(8, 0)
        Me.chkViewMsgCHECK_D_END_PS.Name = "chkViewMsgCHECK_D_END_PS"
        Me.chkViewMsgCHECK_D_END_PS.Size = New System.Drawing.Size(504, 32)
        Me.chkViewMsgCHECK_D_END_PS.TabIndex = 3
        Me.chkViewMsgCHECK_D_END_PS.Text = "Дата подтверждающего документа превышает дату завершения исполнения обязательств по контракту (кредитному договору)"
        '
        'TabDouble
        '
        Me.TabDouble.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDouble.Controls.Add(Me.GroupBox3)
        Me.TabDouble.Location = New System.Drawing.Point(4, 29)
        Me.TabDouble.Name = "TabDouble"
        Me.TabDouble.Size = New System.Drawing.Size(576, 263)
        Me.TabDouble.TabIndex = 2
        Me.TabDouble.Text = "Контроль на дублирование информации"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(560, 248)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Показывать предупреждающее сообщение в случае совпадения следующих реквизитов :"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleSUMP)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleVALP)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleN_GTD)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleDIRECTION)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleKODD)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleD_DOC)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleSUMK)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoublePS)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleVALK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(3, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(554, 229)
        Me.Panel3.TabIndex = 0
        '
        'chkViewMsgDoubleSUMP
        '
        Me.chkViewMsgDoubleSUMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMP.Location = New System.Drawing.Point(8, 150)
        Me.chkViewMsgDoubleSUMP.Name = "chkViewMsgDoubleSUMP"
        Me.chkViewMsgDoubleSUMP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleSUMP.TabIndex = 7
        Me.chkViewMsgDoubleSUMP.Text = "Сумма документа"
        '
        'chkViewMsgDoubleVALP
        '
        Me.chkViewMsgDoubleVALP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALP.Location = New System.Drawing.Point(8, 125)
        Me.chkViewMsgDoubleVALP.Name = "chkViewMsgDoubleVALP"
        Me.chkViewMsgDoubleVALP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALP.TabIndex = 6
        Me.chkViewMsgDoubleVALP.Text = "Валюта документа"
        '
        'chkViewMsgDoubleN_GTD
        '
        Me.chkViewMsgDoubleN_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleN_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleN_GTD.Location = New System.Drawing.Point(8, 100)
        Me.chkViewMsgDoubleN_GTD.Name = "chkViewMsgDoubleN_GTD"
        Me.chkViewMsgDoubleN_GTD.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleN_GTD.TabIndex = 5
        Me.chkViewMsgDoubleN_GTD.Text = "Номер подтверждающего документа"
        '
        'chkViewMsgDoubleDIRECTION
        '
        Me.chkViewMsgDoubleDIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleDIRECTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleDIRECTION.Location = New System.Drawing.Point(8, 75)
        Me.chkViewMsgDoubleDIRECTION.Name = "chkViewMsgDoubleDIRECTION"
        Me.chkViewMsgDoubleDIRECTION.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleDIRECTION.TabIndex = 4
        Me.chkViewMsgDoubleDIRECTION.Text = "Детализация кода вида документа"
        '
        'chkViewMsgDoubleKODD
        '
        Me.chkViewMsgDoubleKODD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleKODD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleKODD.Location = New System.Drawing.Point(8, 50)
        Me.chkViewMsgDoubleKODD.Name = "chkViewMsgDoubleKODD"
        Me.chkViewMsgDoubleKODD.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleKODD.TabIndex = 3
        Me.chkViewMsgDoubleKODD.Text = "Код вида документа"
        '
        'chkViewMsgDoubleD_DOC
        '
        Me.chkViewMsgDoubleD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleD_DOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleD_DOC.Location = New System.Drawing.Point(8, 25)
        Me.chkViewMsgDoubleD_DOC.Name = "chkViewMsgDoubleD_DOC"
        Me.chkViewMsgDoubleD_DOC.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleD_DOC.TabIndex = 2
        Me.chkViewMsgDoubleD_DOC.Text = "Дата подтверждающего документа"
        '
        'chkViewMsgDoubleSUMK
        '
        Me.chkViewMsgDoubleSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMK.Location = New System.Drawing.Point(8, 200)
        Me.chkViewMsgDoubleSUMK.Name = "chkViewMsgDoubleSUMK"
        Me.chkViewMsgDoubleSUMK.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleSUMK.TabIndex = 9
        Me.chkViewMsgDoubleSUMK.Text = "Сумма в валюте цены контракта "
        '
        'chkViewMsgDoublePS
        '
        Me.chkViewMsgDoublePS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoublePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoublePS.Location = New System.Drawing.Point(8, 0)
        Me.chkViewMsgDoublePS.Name = "chkViewMsgDoublePS"
        Me.chkViewMsgDoublePS.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoublePS.TabIndex = 1
        Me.chkViewMsgDoublePS.Text = "Номер УК"
        '
        'chkViewMsgDoubleVALK
        '
        Me.chkViewMsgDoubleVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALK.Location = New System.Drawing.Point(8, 175)
        Me.chkViewMsgDoubleVALK.Name = "chkViewMsgDoubleVALK"
        Me.chkViewMsgDoubleVALK.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALK.TabIndex = 8
        Me.chkViewMsgDoubleVALK.Text = "Валюта цены контракта "
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(498, 344)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(7, 344)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 29
        Me.btnSave.Text = "Сохранить"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 23)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Использовать настройки в режиме"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Items.AddRange(New Object() {"Добавления ", "Коррекции", "Авторизации"})
        Me.cmbMode.Location = New System.Drawing.Point(200, 8)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(232, 21)
        Me.cmbMode.TabIndex = 0
        '
        'FrmTunerSPR_CONFIRMD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(610, 374)
        Me.Controls.Add(Me.cmbMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerSPR_CONFIRMD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка формы добавления, коррекции и авторизации информации "
        Me.TabTuner.ResumeLayout(False)
        Me.TabMsg.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabDouble.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TabMsg As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabDouble As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox

    Friend WithEvents chkViewMsgCHECK_D_END_PS As CheckBox
    Friend WithEvents chkViewMsgCHECK_D_CLOSE_PS As CheckBox
    Friend WithEvents chkViewMsgCHECK_SUMK_PS As CheckBox
    Friend WithEvents chkViewMsgDoublePS As CheckBox
    Friend WithEvents chkViewMsgDoubleD_DOC As CheckBox
    Friend WithEvents chkViewMsgDoubleKODD As CheckBox
    Friend WithEvents chkViewMsgDoubleDIRECTION As CheckBox
    Friend WithEvents chkViewMsgDoubleN_GTD As CheckBox
    Friend WithEvents chkViewMsgDoubleVALK As CheckBox
    Friend WithEvents chkViewMsgDoubleVALP As CheckBox
    Friend WithEvents chkViewMsgDoubleSUMK As CheckBox
    Friend WithEvents chkViewMsgDoubleSUMP As CheckBox
    Friend WithEvents btnHelp_TunerSPR_CONFIRMDCheckSUMK As Button
    Friend WithEvents chkViewMsgCHECK_D_PS As CheckBox
    Friend WithEvents chkViewMsgPR_NOT_CALC As CheckBox
End Class
