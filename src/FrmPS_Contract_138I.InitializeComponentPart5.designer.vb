Partial Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle245 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle246 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle247 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GridViewTextBoxColumn31.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn31.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn31.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Num2
        Me.GridViewTextBoxColumn31.DataPropertyName = "SUM_PD_G7"
        DataGridViewCellStyle245.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle245.Format = "N2"
        Me.GridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle245
        Me.GridViewTextBoxColumn31.HeaderText = "Сумма ПД (уменьшающим обязательства нерезидента перед резидентом)"
        Me.GridViewTextBoxColumn31.Name = "GridViewTextBoxColumn31"
        Me.GridViewTextBoxColumn31.ReadOnly = True
        Me.GridViewTextBoxColumn31.Width = 140
        Me.GridViewTextBoxColumn32.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn32.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn32.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Num2
        Me.GridViewTextBoxColumn32.DataPropertyName = "SUM_PD_G8"
        DataGridViewCellStyle246.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle246.Format = "N2"
        Me.GridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle246
        Me.GridViewTextBoxColumn32.HeaderText = "Сумма ПД (уменьшающим обязательства резидента перед нерезидентом)"
        Me.GridViewTextBoxColumn32.Name = "GridViewTextBoxColumn32"
        Me.GridViewTextBoxColumn32.ReadOnly = True
        Me.GridViewTextBoxColumn32.Width = 140
        Me.GridViewTextBoxColumn33.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn33.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn33.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Num2
        Me.GridViewTextBoxColumn33.DataPropertyName = "SUM_SALDO"
        DataGridViewCellStyle247.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle247.Format = "N2"
        Me.GridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle247
        Me.GridViewTextBoxColumn33.HeaderText = "Сальдо расчётов"
        Me.GridViewTextBoxColumn33.Name = "GridViewTextBoxColumn33"
        Me.GridViewTextBoxColumn33.ReadOnly = True
        Me.GridViewTextBoxColumn33.Width = 140
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(738, 558)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(106, 31)
        Me.cmbExit.TabIndex = 46
        Me.cmbExit.TabStop = False
        Me.cmbExit.Text = "Закрыть"
        '
        'cmbSave
        '
        Me.cmbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(13, 558)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(102, 31)
        Me.cmbSave.TabIndex = 43
        Me.cmbSave.TabStop = False
        Me.cmbSave.Text = "Сохранить"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(166, 20)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Паспорт сделки от"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(321, 50)
        Me.tbN_PS.MaxLength = 8
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(312, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(635, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 24)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(651, 50)
        Me.tbRegN1.Mask = "0000"
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.tbRegN1.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN1.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(691, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(707, 50)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN2.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(747, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 24)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "/"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(787, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 24)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "/"
        '
        'cmbRezerv
        '
        Me.cmbRezerv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRezerv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRezerv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbRezerv.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmbRezerv.Location = New System.Drawing.Point(803, 49)
        Me.cmbRezerv.Name = "cmbRezerv"
        Me.cmbRezerv.Size = New System.Drawing.Size(42, 21)
        Me.cmbRezerv.TabIndex = 6
        '
        'tbKodContract
        '
        Me.tbKodContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKodContract.Location = New System.Drawing.Point(763, 50)
        Me.tbKodContract.Name = "tbKodContract"
        Me.tbKodContract.ReadOnly = True
        Me.tbKodContract.Size = New System.Drawing.Size(24, 20)
        Me.tbKodContract.TabIndex = 5
        Me.tbKodContract.TabStop = False
        '
        'tbD_PS
        '
        Me.tbD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS.Location = New System.Drawing.Point(181, 50)
        Me.tbD_PS.MaxLength = 10
        Me.tbD_PS.Name = "tbD_PS"
        Me.tbD_PS.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label50.Location = New System.Drawing.Point(284, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(24, 20)
        Me.Label50.TabIndex = 37
        Me.Label50.Text = "№"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(121, 558)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(200, 31)
        Me.BtnAutor.TabIndex = 44
        Me.BtnAutor.TabStop = False
        Me.BtnAutor.Text = "Авторизовать"
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 15000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label54.Location = New System.Drawing.Point(10, 75)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(563, 20)
        Me.Label54.TabIndex = 38
        Me.Label54.Text = "Дата представления документов для оформления (принятия на обслуживание) ПС"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED.Location = New System.Drawing.Point(579, 75)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(266, 20)
        Me.tbD_PRED.TabIndex = 7
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKodContract.Location = New System.Drawing.Point(181, 23)
        Me.cmbKodContract.MinimumSize = New System.Drawing.Size(592, 0)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(664, 21)
        Me.cmbKodContract.TabIndex = 0
        '
        'chkPRIZ_NOT_USE
        '
        Me.chkPRIZ_NOT_USE.AutoSize = True
        Me.chkPRIZ_NOT_USE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_NOT_USE.ForeColor = System.Drawing.Color.DimGray
        Me.chkPRIZ_NOT_USE.Location = New System.Drawing.Point(10, 3)
        Me.chkPRIZ_NOT_USE.Name = "chkPRIZ_NOT_USE"
        Me.chkPRIZ_NOT_USE.Size = New System.Drawing.Size(493, 17)
        Me.chkPRIZ_NOT_USE.TabIndex = 47
        Me.chkPRIZ_NOT_USE.Text = "ПС не используется. Есть другой (более новый) экземпляр ПС, принятый на обслужив" & _
    "ание"
        Me.chkPRIZ_NOT_USE.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label56.Location = New System.Drawing.Point(10, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(151, 21)
        Me.Label56.TabIndex = 48
        Me.Label56.Text = "Код вида контракта"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPS_Contract_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(856, 596)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.cmbKodContract)
        Me.Controls.Add(Me.chkPRIZ_NOT_USE)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbD_PS)
        Me.Controls.Add(Me.tbKodContract)
        Me.Controls.Add(Me.cmbRezerv)
        Me.Controls.Add(Me.tbRegN2)
        Me.Controls.Add(Me.tbRegN1)
        Me.Controls.Add(Me.tbN_PS)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbSave)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.TabPS_Contract)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 634)
        Me.Name = "FrmPS_Contract_138I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmPS_Contract_138I"
        Me.TabPS_Contract.ResumeLayout(False)
        Me.TabResidentRekvizit.ResumeLayout(False)
        Me.TabResidentRekvizit.PerformLayout()
        Me.TabIn_PartnerRekvizit.ResumeLayout(False)
        Me.TabIn_PartnerRekvizit.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpbIN_PART.ResumeLayout(False)
        Me.GpbIN_PART.PerformLayout()
        Me.TabContractRekvizit.ResumeLayout(False)
        Me.TabContractRekvizit.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPerevod.ResumeLayout(False)
        Me.TabPerevod.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.PnlPerevod.ResumeLayout(False)
        Me.PnlPerevod.PerformLayout()
        CType(Me.GridPerevod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPS_MOD.ResumeLayout(False)
        Me.TabPS_MOD.PerformLayout()
        Me.TabPS_DR.ResumeLayout(False)
        Me.TabPS_DR.PerformLayout()
        Me.TabDopInformation.ResumeLayout(False)
        Me.TabDopInformation.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabVBK.ResumeLayout(False)
        Me.PnlBVK.ResumeLayout(False)
        Me.PnlBVK.PerformLayout()
        Me.TabPodpisi.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabOplata_VBK.ResumeLayout(False)
        CType(Me.gridOplata_VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM_VBK.ResumeLayout(False)
        CType(Me.gridSPR_CONFIRM_VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSaldo.ResumeLayout(False)
        Me.pnlZadolFormula.ResumeLayout(False)
        Me.pnlZadolFormula.PerformLayout()
        CType(Me.gridSaldo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
