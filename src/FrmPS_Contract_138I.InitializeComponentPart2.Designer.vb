Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(811, 98)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о Контракте"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(748, 70)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnEditDogovor.TabIndex = 83
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnEditDogovor, "Изменить Контракт (дополнительное соглашение)")
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(716, 70)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnAddDogovor.TabIndex = 82
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnAddDogovor, "Добавить Контракт (дополнительное соглашение)")
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(780, 70)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDogovor.TabIndex = 81
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Контракте (дополнительном соглашении)")
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(717, 18)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_KONTR.TabIndex = 10
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(563, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(147, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(171, 18)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(380, 20)
        Me.tbN_KONTR.TabIndex = 9
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 18)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(7, 70)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(704, 22)
        Me.btnFindDogovor.TabIndex = 13
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Контракт (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(717, 42)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(88, 20)
        Me.tbD_DOPSOGL.TabIndex = 12
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(563, 42)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(147, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Дата доп. соглашения"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(171, 42)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(380, 20)
        Me.tbN_DOPSOGL.TabIndex = 11
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 42)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(157, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 201)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(484, 31)
        Me.Label52.TabIndex = 69
        Me.Label52.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(498, 201)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(290, 21)
        Me.cmbVID_USLUG.TabIndex = 20
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(498, 176)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(321, 20)
        Me.tbD_END.TabIndex = 15
        Me.tbD_END.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(8, 176)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(484, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(498, 151)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.ReadOnly = True
        Me.tbSUMK.Size = New System.Drawing.Size(321, 20)
        Me.tbSUMK.TabIndex = 14
        Me.tbSUMK.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(8, 151)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(484, 20)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Сумма контракта"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(179, 126)
        Me.tbKVALK.MaxLength = 3
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(93, 20)
        Me.tbKVALK.TabIndex = 13
        Me.tbKVALK.TabStop = False
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(280, 126)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(539, 20)
        Me.tbNameValw.TabIndex = 4
        Me.tbNameValw.TabStop = False
        '
        'TabPerevod
        '
        Me.TabPerevod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPerevod.Controls.Add(Me.chkPerevod)
        Me.TabPerevod.Controls.Add(Me.GroupBox3)
        Me.TabPerevod.Controls.Add(Me.lbPR_PS)
        Me.TabPerevod.Controls.Add(Me.PnlPerevod)
        Me.TabPerevod.Location = New System.Drawing.Point(4, 85)
        Me.TabPerevod.Name = "TabPerevod"
        Me.TabPerevod.Size = New System.Drawing.Size(829, 362)
        Me.TabPerevod.TabIndex = 3
        Me.TabPerevod.Text = "4. Сведения об оформлении, переводе и закрытии ПС"
        Me.TabPerevod.ToolTipText = "4. Сведения об оформлении, переводе и закрытии паспорта сделки"
        '
        'chkPerevod
        '
        Me.chkPerevod.AutoSize = True
        Me.chkPerevod.BackColor = System.Drawing.Color.Silver
        Me.chkPerevod.Enabled = False
        Me.chkPerevod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPerevod.Location = New System.Drawing.Point(8, 53)
        Me.chkPerevod.Name = "chkPerevod"
        Me.chkPerevod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPerevod.Size = New System.Drawing.Size(436, 17)
        Me.chkPerevod.TabIndex = 50
        Me.chkPerevod.Text = "Оформление переводного ПС по пункту 20.9 Инструкции Банка России № 138-И" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkPerevod.UseVisualStyleBackColor = False
        Me.chkPerevod.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnFillNAMEB_OFORM)
        Me.GroupBox3.Controls.Add(Me.tbNAMEB_OFORM)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(813, 40)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Наименование банка, впервые оформившего ПС"
        '
        'btnFillNAMEB_OFORM
        '
        Me.btnFillNAMEB_OFORM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillNAMEB_OFORM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillNAMEB_OFORM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFillNAMEB_OFORM.Image = My.Resources.Resources.img_Bank_16x16
        Me.btnFillNAMEB_OFORM.Location = New System.Drawing.Point(780, 14)
        Me.btnFillNAMEB_OFORM.Name = "btnFillNAMEB_OFORM"
        Me.btnFillNAMEB_OFORM.Size = New System.Drawing.Size(26, 22)
        Me.btnFillNAMEB_OFORM.TabIndex = 84
        Me.btnFillNAMEB_OFORM.TabStop = False
        Me.btnFillNAMEB_OFORM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnFillNAMEB_OFORM, "Заполнить")
        '
        'tbNAMEB_OFORM
        '
        Me.tbNAMEB_OFORM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_OFORM.Location = New System.Drawing.Point(6, 15)
        Me.tbNAMEB_OFORM.MaxLength = 300
        Me.tbNAMEB_OFORM.Name = "tbNAMEB_OFORM"
        Me.tbNAMEB_OFORM.Size = New System.Drawing.Size(768, 20)
        Me.tbNAMEB_OFORM.TabIndex = 43
        '
        'lbPR_PS
        '
        Me.lbPR_PS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPR_PS.AutoSize = True
        Me.lbPR_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPR_PS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbPR_PS.Location = New System.Drawing.Point(5, 388)
        Me.lbPR_PS.Name = "lbPR_PS"
        Me.lbPR_PS.Size = New System.Drawing.Size(0, 13)
        Me.lbPR_PS.TabIndex = 50
        Me.TTKodUsl.SetToolTip(Me.lbPR_PS, "Запись содержит информацию об оформлении, переводе и закрытии ПС в вашем банке и" & _
                " доступна только для коррекции")
        '
        'PnlPerevod
        '
        Me.PnlPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlPerevod.Controls.Add(Me.Label48)
        Me.PnlPerevod.Controls.Add(Me.Label47)
        Me.PnlPerevod.Controls.Add(Me.Label11)
        Me.PnlPerevod.Controls.Add(Me.Label46)
        Me.PnlPerevod.Controls.Add(Me.Label45)
        Me.PnlPerevod.Controls.Add(Me.btnUpPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnDownPerevod)
        Me.PnlPerevod.Controls.Add(Me.GridPerevod)
        Me.PnlPerevod.Controls.Add(Me.lbStar)
        Me.PnlPerevod.Controls.Add(Me.btnDelPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnEditPerevod)
        Me.PnlPerevod.Controls.Add(Me.btnAddPerevod)
        Me.PnlPerevod.Controls.Add(Me.cmbO_CLOSE)
        Me.PnlPerevod.Controls.Add(Me.tbD_CLOSE)
        Me.PnlPerevod.Controls.Add(Me.tbD_OFORM_PEREVOD)
        Me.PnlPerevod.Controls.Add(Me.tbREGNB2)
        Me.PnlPerevod.Controls.Add(Me.mtbREGNB1)
        Me.PnlPerevod.Location = New System.Drawing.Point(8, 74)
        Me.PnlPerevod.Name = "PnlPerevod"
        Me.PnlPerevod.Size = New System.Drawing.Size(813, 325)
        Me.PnlPerevod.TabIndex = 49
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(0, 78)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(305, 20)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Основание закрытия ПС"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(0, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(305, 20)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Дата закрытия ПС"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(240, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 17)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "/"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Location = New System.Drawing.Point(0, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(305, 20)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Дата принятия ПС при его переводе"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(0, 6)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Рег. номер банка ПС"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpPerevod
        '
        Me.btnUpPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPerevod.Location = New System.Drawing.Point(781, 192)
        Me.btnUpPerevod.Name = "btnUpPerevod"
        Me.btnUpPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPerevod.TabIndex = 35
        Me.btnUpPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnUpPerevod, "Поднять")
        '
        'btnDownPerevod
        '
        Me.btnDownPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPerevod.Location = New System.Drawing.Point(781, 220)
        Me.btnDownPerevod.Name = "btnDownPerevod"
        Me.btnDownPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPerevod.TabIndex = 36
        Me.btnDownPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDownPerevod, "Опустить")
        '
        'GridPerevod
        '
        Me.GridPerevod.AllowUserToAddRows = False
        Me.GridPerevod.AllowUserToDeleteRows = False
        Me.GridPerevod.AllowUserToOrderColumns = True
        Me.GridPerevod.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        Me.GridPerevod.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPerevod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridPerevod.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPerevod.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.GridPerevod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPerevod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREVOD_ID, Me.PR_PS, Me.REGNB, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPerevod.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridPerevod.Legend = Nothing
        Me.GridPerevod.Location = New System.Drawing.Point(0, 105)
        Me.GridPerevod.Name = "GridPerevod"
        Me.GridPerevod.ReadOnly = True
        Me.GridPerevod.RowHeadersWidth = 50
        Me.GridPerevod.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPerevod.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridPerevod.RowsNumbering = True
        Me.GridPerevod.RowTemplate.Height = 19
        Me.GridPerevod.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPerevod.Size = New System.Drawing.Size(774, 209)
        Me.GridPerevod.TabIndex = 49
        Me.GridPerevod.TabStop = False
        '
        'PEREVOD_ID
        '
        Me.PEREVOD_ID.AllowUserToSee = False
        Me.PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PEREVOD_ID.DataPropertyName = "PEREVOD_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.PEREVOD_ID.HeaderText = "PEREVOD_ID"
        Me.PEREVOD_ID.IsPrimaryKey = True
        Me.PEREVOD_ID.Name = "PEREVOD_ID"
        Me.PEREVOD_ID.ReadOnly = True
        Me.PEREVOD_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PEREVOD_ID.Visible = False
        '
        'PR_PS
        '
        Me.PR_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PS.DataPropertyName = "PR_PS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PR_PS.DefaultCellStyle = DataGridViewCellStyle6
        Me.PR_PS.HeaderText = "Информация из таблицы PS"
        Me.PR_PS.Name = "PR_PS"
        Me.PR_PS.ReadOnly = True
        Me.PR_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PS.Visible = False
        '
        'REGNB
        '
        Me.REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.NullValue = Nothing
        Me.REGNB.DefaultCellStyle = DataGridViewCellStyle13
        Me.REGNB.HeaderText = "Рег. номер банка ПС"
        Me.REGNB.Name = "REGNB"
        Me.REGNB.ReadOnly = True
        Me.REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle14
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия ПС при его переводе"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_CLOSE
        '
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_CLOSE.HeaderText = "Дата закрытия ПС"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.NullValue = Nothing
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle16
        Me.O_CLOSE.HeaderText = "Основание закрытия ПС"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lbStar
        '
        Me.lbStar.AutoSize = True
        Me.lbStar.Location = New System.Drawing.Point(311, 8)
        Me.lbStar.Name = "lbStar"
        Me.lbStar.Size = New System.Drawing.Size(0, 13)
        Me.lbStar.TabIndex = 51
        '
        'btnDelPerevod
        '
        Me.btnDelPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelPerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelPerevod.Location = New System.Drawing.Point(781, 163)
        Me.btnDelPerevod.Name = "btnDelPerevod"
        Me.btnDelPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDelPerevod.TabIndex = 8
        Me.btnDelPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDelPerevod, "Удалить")
        '
        'btnEditPerevod
        '
        Me.btnEditPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPerevod.Location = New System.Drawing.Point(781, 134)
        Me.btnEditPerevod.Name = "btnEditPerevod"
        Me.btnEditPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPerevod.TabIndex = 43
        Me.btnEditPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnEditPerevod, "Изменить")
        '
        'btnAddPerevod
        '
        Me.btnAddPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPerevod.Location = New System.Drawing.Point(781, 105)
        Me.btnAddPerevod.Name = "btnAddPerevod"
        Me.btnAddPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPerevod.TabIndex = 6
        Me.btnAddPerevod.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddPerevod, "Добавить")
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(311, 78)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(499, 21)
        Me.cmbO_CLOSE.TabIndex = 48
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Location = New System.Drawing.Point(311, 54)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(81, 20)
        Me.tbD_CLOSE.TabIndex = 47
        '
        'tbD_OFORM_PEREVOD
        '
        Me.tbD_OFORM_PEREVOD.Location = New System.Drawing.Point(311, 30)
        Me.tbD_OFORM_PEREVOD.MaxLength = 10
        Me.tbD_OFORM_PEREVOD.Name = "tbD_OFORM_PEREVOD"
        Me.tbD_OFORM_PEREVOD.Size = New System.Drawing.Size(81, 20)
        Me.tbD_OFORM_PEREVOD.TabIndex = 46
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Location = New System.Drawing.Point(254, 6)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(51, 20)
        Me.tbREGNB2.TabIndex = 45
        '
        'mtbREGNB1
        '
        Me.mtbREGNB1.Location = New System.Drawing.Point(186, 6)
        Me.mtbREGNB1.Mask = "0000"
        Me.mtbREGNB1.Name = "mtbREGNB1"
        Me.mtbREGNB1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbREGNB1.Size = New System.Drawing.Size(50, 20)
        Me.mtbREGNB1.TabIndex = 44
        '
        'TabPS_MOD
        '
        Me.TabPS_MOD.AutoScroll = True
        Me.TabPS_MOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPS_MOD.Controls.Add(Me.tbN_DOC_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.Label19)
        Me.TabPS_MOD.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.Label23)
        Me.TabPS_MOD.Controls.Add(Me.tbD_PS_MOD)
        Me.TabPS_MOD.Controls.Add(Me.Label59)
        Me.TabPS_MOD.Controls.Add(Me.Label55)
        Me.TabPS_MOD.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.TabPS_MOD.Controls.Add(Me.BtnPS_MOD)
        Me.TabPS_MOD.Controls.Add(Me.Label22)
        Me.TabPS_MOD.Controls.Add(Me.tbN_PS_MOD)
        Me.TabPS_MOD.Location = New System.Drawing.Point(4, 85)
        Me.TabPS_MOD.Name = "TabPS_MOD"
        Me.TabPS_MOD.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPS_MOD.Size = New System.Drawing.Size(829, 362)
        Me.TabPS_MOD.TabIndex = 9
        Me.TabPS_MOD.Text = "5. Сведения о переоформлении ПС"
        Me.TabPS_MOD.ToolTipText = "5. Сведения о переоформлении паспорта сделки"
        '
        'tbN_DOC_PEREOF
        '
        Me.tbN_DOC_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOC_PEREOF.Location = New System.Drawing.Point(480, 85)
        Me.tbN_DOC_PEREOF.MaxLength = 100
        Me.tbN_DOC_PEREOF.Name = "tbN_DOC_PEREOF"
        Me.tbN_DOC_PEREOF.ReadOnly = True
        Me.tbN_DOC_PEREOF.Size = New System.Drawing.Size(341, 20)
        Me.tbN_DOC_PEREOF.TabIndex = 40
        Me.tbN_DOC_PEREOF.TabStop = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(8, 85)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(464, 20)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Номер документа-основания для переоформления ПС"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(480, 60)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.ReadOnly = True
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(144, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 38
        Me.tbD_SIGN_PEREOF.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(8, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(179, 20)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Дата переоформления ПС"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(193, 35)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.ReadOnly = True
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(108, 20)
        Me.tbD_PS_MOD.TabIndex = 10
        Me.tbD_PS_MOD.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(8, 60)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(464, 20)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "Дата документа-основания для переоформления ПС"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.Location = New System.Drawing.Point(8, 110)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(464, 20)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "Дата представления документов для переоформления ПС"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(480, 111)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.ReadOnly = True
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(144, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 11
        Me.tbD_PRED_PEREOF.TabStop = False
        '
        'BtnPS_MOD
        '
        Me.BtnPS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnPS_MOD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BtnPS_MOD.Location = New System.Drawing.Point(7, 156)
        Me.BtnPS_MOD.Name = "BtnPS_MOD"
        Me.BtnPS_MOD.Size = New System.Drawing.Size(815, 31)
        Me.BtnPS_MOD.TabIndex = 14
        Me.BtnPS_MOD.Text = "Переоформления ПС"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(8, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(179, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Номер переоформления ПС"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(193, 10)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.ReadOnly = True
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(108, 20)
        Me.tbN_PS_MOD.TabIndex = 9
        Me.tbN_PS_MOD.TabStop = False
        '
        'TabPS_DR
        '
        Me.TabPS_DR.AutoScroll = True
        Me.TabPS_DR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPS_DR.Controls.Add(Me.Label58)
        Me.TabPS_DR.Controls.Add(Me.tbN_PS_DR)
        Me.TabPS_DR.Location = New System.Drawing.Point(4, 85)
        Me.TabPS_DR.Name = "TabPS_DR"
        Me.TabPS_DR.Size = New System.Drawing.Size(829, 362)
        Me.TabPS_DR.TabIndex = 7
        Me.TabPS_DR.Text = "6. Сведения о ранее оформленном ПС по контракту"
        Me.TabPS_DR.ToolTipText = "6. Сведения о ранее оформленном паспорте сделки по контракту"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 10)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(149, 20)
        Me.Label58.TabIndex = 11
        Me.Label58.Text = "Номер ПС"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Location = New System.Drawing.Point(166, 10)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(654, 20)
        Me.tbN_PS_DR.TabIndex = 4
        '
        'TabDopInformation
        '
        Me.TabDopInformation.AutoScroll = True
        Me.TabDopInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInformation.Controls.Add(Me.GroupBox11)
        Me.TabDopInformation.Controls.Add(Me.GroupBox10)
        Me.TabDopInformation.Controls.Add(Me.LbForFocus_7)
        Me.TabDopInformation.Controls.Add(Me.GroupBox1)
        Me.TabDopInformation.Controls.Add(Me.tbDATE_PS_NAPRAV)
        Me.TabDopInformation.Controls.Add(Me.cmbTYPE_PS_NAPRAV)
        Me.TabDopInformation.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.TabDopInformation.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.TabDopInformation.Controls.Add(Me.Label25)
        Me.TabDopInformation.Controls.Add(Me.Label24)
        Me.TabDopInformation.Location = New System.Drawing.Point(4, 85)
        Me.TabDopInformation.Name = "TabDopInformation"
        Me.TabDopInformation.Size = New System.Drawing.Size(829, 362)
        Me.TabDopInformation.TabIndex = 4
        Me.TabDopInformation.Text = "7. Справочная информация"
        Me.TabDopInformation.ToolTipText = "7. Справочная информация"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbU_ISB_ID)
        Me.GroupBox11.Controls.Add(Me.Label70)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.tbD_LOAD)
        Me.GroupBox11.Controls.Add(Me.tbD_AUTHORISE)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(8, 250)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(812, 75)
        Me.GroupBox11.TabIndex = 24
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Загрузка информации из информационной системы Банка"
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(212, 44)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(333, 20)
        Me.tbU_ISB_ID.TabIndex = 25
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(8, 44)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(198, 20)
        Me.Label70.TabIndex = 85
        Me.Label70.Text = "Уникальный идентификатор ПС"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(352, 17)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(193, 20)
        Me.Label71.TabIndex = 76
        Me.Label71.Text = "Дата и время авторизации"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(8, 17)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(198, 20)
        Me.Label72.TabIndex = 75
        Me.Label72.Text = "Дата и время загрузки"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(212, 17)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(134, 20)
        Me.tbD_LOAD.TabIndex = 6
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(551, 17)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(134, 20)
        Me.tbD_AUTHORISE.TabIndex = 7
        Me.tbD_AUTHORISE.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.chkPR_SALDO)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 205)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(812, 40)
        Me.GroupBox10.TabIndex = 22
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Информация для приёма ДТ из ФТС России"
        '
        'chkPR_SALDO
        '
        Me.chkPR_SALDO.AutoSize = True
        Me.chkPR_SALDO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_SALDO.Location = New System.Drawing.Point(11, 19)
        Me.chkPR_SALDO.Name = "chkPR_SALDO"
        Me.chkPR_SALDO.Size = New System.Drawing.Size(394, 17)
        Me.chkPR_SALDO.TabIndex = 23
        Me.chkPR_SALDO.Text = "Учитывать в расчёте сальдо все ДТ, загружающиеся в раздел III.II ВБК"
        Me.chkPR_SALDO.UseVisualStyleBackColor = True
        '
        'LbForFocus_7
        '
        Me.LbForFocus_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus_7.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus_7.Location = New System.Drawing.Point(342, 352)
        Me.LbForFocus_7.Name = "LbForFocus_7"
        Me.LbForFocus_7.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus_7.TabIndex = 27
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_PROJECT_DOG)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_SIGNED_DOG)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(812, 74)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация для выявления нарушений по 308-П"
        '
        'tbD_PRED_PROJECT_DOG
        '
        Me.tbD_PRED_PROJECT_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PROJECT_DOG.Location = New System.Drawing.Point(551, 20)
        Me.tbD_PRED_PROJECT_DOG.MaxLength = 10
        Me.tbD_PRED_PROJECT_DOG.Name = "tbD_PRED_PROJECT_DOG"
        Me.tbD_PRED_PROJECT_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_PROJECT_DOG.TabIndex = 20
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(6, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(539, 20)
        Me.Label57.TabIndex = 16
        Me.Label57.Text = "Дата представления проекта договора для оформления ПС"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_SIGNED_DOG
        '
        Me.tbD_PRED_SIGNED_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_SIGNED_DOG.Location = New System.Drawing.Point(551, 47)
        Me.tbD_PRED_SIGNED_DOG.MaxLength = 10
        Me.tbD_PRED_SIGNED_DOG.Name = "tbD_PRED_SIGNED_DOG"
        Me.tbD_PRED_SIGNED_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_SIGNED_DOG.TabIndex = 21
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(6, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(539, 20)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Дата представления подписанного договора при оформлении ПС по проекту договора"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_PS_NAPRAV
        '
        Me.tbDATE_PS_NAPRAV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_PS_NAPRAV.Location = New System.Drawing.Point(727, 101)
        Me.tbDATE_PS_NAPRAV.MaxLength = 10
        Me.tbDATE_PS_NAPRAV.Name = "tbDATE_PS_NAPRAV"
        Me.tbDATE_PS_NAPRAV.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_PS_NAPRAV.TabIndex = 18
        '
        'cmbTYPE_PS_NAPRAV
        '
        Me.cmbTYPE_PS_NAPRAV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_PS_NAPRAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_PS_NAPRAV.Items.AddRange(New Object() {"", "1 - ПС направлен банком ПС резиденту на бумажном носителе", "2 - ПС направлен банком ПС резиденту в электронном виде "})
        Me.cmbTYPE_PS_NAPRAV.Location = New System.Drawing.Point(8, 101)
        Me.cmbTYPE_PS_NAPRAV.Name = "cmbTYPE_PS_NAPRAV"
        Me.cmbTYPE_PS_NAPRAV.Size = New System.Drawing.Size(713, 21)
        Me.cmbTYPE_PS_NAPRAV.TabIndex = 17
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(727, 38)
        Me.tbDATE_DOC_PRED.MaxLength = 10
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(93, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 16
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"", "1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде "})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(8, 38)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(713, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(812, 28)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Способ и дата направления резиденту оформленного (переоформленного, принятого на " & _
            "обслуживание, закрытого) ПС "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(812, 28)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Способ и дата представления резидентом документов для оформления (переоформления," & _
            " принятия на обслуживание, закрытия) ПС"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabVBK
        '
        Me.TabVBK.AutoScroll = True
        Me.TabVBK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabVBK.Controls.Add(Me.PnlBVK)
        Me.TabVBK.Location = New System.Drawing.Point(4, 85)
        Me.TabVBK.Name = "TabVBK"
    End Sub

End Class
