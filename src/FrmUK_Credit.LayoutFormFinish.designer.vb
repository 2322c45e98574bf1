Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'D_PRED_PEREOF
        '
        Me.D_PRED_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_PEREOF.ContentSpaceChar = ControlChars.NullChar
        Me.D_PRED_PEREOF.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PRED_PEREOF.DataPropertyName = "D_PRED_PEREOF"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "dd.MM.yyyy"
        Me.D_PRED_PEREOF.DefaultCellStyle = DataGridViewCellStyle1
        Me.D_PRED_PEREOF.HeaderText = "Дата представления документов в Банк"
        Me.D_PRED_PEREOF.Name = "D_PRED_PEREOF"
        Me.D_PRED_PEREOF.ReadOnly = True
        Me.D_PRED_PEREOF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'N_DOC_PEREOF
        '
        Me.N_DOC_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOC_PEREOF.ContentSpaceChar = ControlChars.NullChar
        Me.N_DOC_PEREOF.DataPropertyName = "N_DOC_PEREOF"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOC_PEREOF.DefaultCellStyle = DataGridViewCellStyle2
        Me.N_DOC_PEREOF.FillWeight = 237.0!
        Me.N_DOC_PEREOF.HeaderText = "Номер документа, на основании которого внесены изменения"
        Me.N_DOC_PEREOF.Name = "N_DOC_PEREOF"
        Me.N_DOC_PEREOF.ReadOnly = True
        Me.N_DOC_PEREOF.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_DOC_PEREOF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_SIGN_PEREOF
        '
        Me.D_SIGN_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SIGN_PEREOF.ContentSpaceChar = ControlChars.NullChar
        Me.D_SIGN_PEREOF.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_SIGN_PEREOF.DataPropertyName = "D_SIGN_PEREOF"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "dd.MM.yyyy"
        Me.D_SIGN_PEREOF.DefaultCellStyle = DataGridViewCellStyle3
        Me.D_SIGN_PEREOF.FillWeight = 200.0!
        Me.D_SIGN_PEREOF.HeaderText = "Дата документа, на основании которого внесены изменения"
        Me.D_SIGN_PEREOF.Name = "D_SIGN_PEREOF"
        Me.D_SIGN_PEREOF.ReadOnly = True
        Me.D_SIGN_PEREOF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM.ContentSpaceChar = ControlChars.NullChar
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle4
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PRIZ_PEREOF
        '
        Me.PRIZ_PEREOF.AllowUserToSee = False
        Me.PRIZ_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_PEREOF.ContentSpaceChar = ControlChars.NullChar
        Me.PRIZ_PEREOF.DataPropertyName = "PRIZ_PEREOF"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_PEREOF.DefaultCellStyle = DataGridViewCellStyle5
        Me.PRIZ_PEREOF.FillWeight = 112.0!
        Me.PRIZ_PEREOF.HeaderText = "PRIZ_PEREOF"
        Me.PRIZ_PEREOF.Name = "PRIZ_PEREOF"
        Me.PRIZ_PEREOF.ReadOnly = True
        Me.PRIZ_PEREOF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PRIZ_PEREOF.Visible = False
        '
        'PRIZ_D_SIGN_EQ_D_BEGIN
        '
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.AllowUserToSee = False
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.ContentSpaceChar = ControlChars.NullChar
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.DataPropertyName = "PRIZ_D_SIGN_EQ_D_BEGIN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.DefaultCellStyle = DataGridViewCellStyle6
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.HeaderText = "PRIZ_D_SIGN_EQ_D_BEGIN"
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.Name = "PRIZ_D_SIGN_EQ_D_BEGIN"
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.ReadOnly = True
        Me.PRIZ_D_SIGN_EQ_D_BEGIN.Visible = False
        '
        'D_END_PREV
        '
        Me.D_END_PREV.AllowUserToSee = False
        Me.D_END_PREV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END_PREV.ContentSpaceChar = ControlChars.NullChar
        Me.D_END_PREV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_END_PREV.DataPropertyName = "D_END_PREV"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.D_END_PREV.DefaultCellStyle = DataGridViewCellStyle7
        Me.D_END_PREV.HeaderText = "D_END_PREV"
        Me.D_END_PREV.Name = "D_END_PREV"
        Me.D_END_PREV.ReadOnly = True
        Me.D_END_PREV.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_END_PREV.Visible = False
        '
        'D_MOD_EGRUL
        '
        Me.D_MOD_EGRUL.AllowUserToSee = False
        Me.D_MOD_EGRUL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_MOD_EGRUL.ContentSpaceChar = ControlChars.NullChar
        Me.D_MOD_EGRUL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_MOD_EGRUL.DataPropertyName = "D_MOD_EGRUL"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.D_MOD_EGRUL.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_MOD_EGRUL.HeaderText = "D_MOD_EGRUL"
        Me.D_MOD_EGRUL.Name = "D_MOD_EGRUL"
        Me.D_MOD_EGRUL.ReadOnly = True
        Me.D_MOD_EGRUL.Visible = False
        '
        'FrmUK_Credit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 691)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.gbUK)
        Me.Controls.Add(Me.btnAuthor)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tbD_UK)
        Me.Controls.Add(Me.lbD_UK)
        Me.Controls.Add(Me.cmbPR_RES)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbRegN2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbRegN1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbN_UK)
        Me.Controls.Add(Me.lbUK_Number)
        Me.Controls.Add(Me.cmbContractCode)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.Name = "FrmUK_Credit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UK_Credit"
        Me.tabs.ResumeLayout(False)
        Me.tabResidentDetails.ResumeLayout(False)
        Me.tabResidentDetails.PerformLayout()
        Me.tabPartnersDetails.ResumeLayout(False)
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDogovorDetails.ResumeLayout(False)
        Me.tabDogovorDetails.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.tabTranche.ResumeLayout(False)
        CType(Me.gridTransh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPerevodInfo.ResumeLayout(False)
        CType(Me.gridPerevod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPereofInfo.ResumeLayout(False)
        CType(Me.gridPereof, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRI_6.ResumeLayout(False)
        Me.tabRI_6.PerformLayout()
        Me.tabRI_7_1_2.ResumeLayout(False)
        Me.tabRI_7_1_2.PerformLayout()
        Me.tabRI_7_3.ResumeLayout(False)
        Me.tabRI_7_3.PerformLayout()
        Me.tabRI_8_1_2.ResumeLayout(False)
        CType(Me.gridGrafVozvr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRI_8_3_4.ResumeLayout(False)
        Me.tabRI_8_3_4.PerformLayout()
        Me.tabRI_8_5.ResumeLayout(False)
        CType(Me.gridZaim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabResidentDetails_9.ResumeLayout(False)
        Me.tabResidentDetails_9.PerformLayout()
        Me.tabThirdParty.ResumeLayout(False)
        CType(Me.gridThirdParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOplataInfo.ResumeLayout(False)
        CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMnuGrid.ResumeLayout(False)
        Me.tabPDInfo.ResumeLayout(False)
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabZadol.ResumeLayout(False)
        Me.pnlZadolFormula.ResumeLayout(False)
        Me.pnlZadolFormula.PerformLayout()
        CType(Me.gridZadol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDopInfo.ResumeLayout(False)
        Me.tabDopInfo.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabSignatures.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabDailyTransfer.ResumeLayout(False)
        Me.tabDailyTransfer.PerformLayout()
        Me.gbES.ResumeLayout(False)
        CType(Me.gridES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDailyTransfer_ECopy.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRV_I.ResumeLayout(False)
        CType(Me.gridVIOLATIONS_V_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRV_II.ResumeLayout(False)
        CType(Me.gridVIOLATIONS_V_II, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUK.ResumeLayout(False)
        Me.gbUK.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.mnuQuestionOplataPD.ResumeLayout(False)
        Me.cntMnuSum.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
