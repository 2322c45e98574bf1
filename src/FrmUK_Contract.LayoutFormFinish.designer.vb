Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    D_PRED_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    D_PRED_PEREOF.ContentSpaceChar = ControlChars.NullChar
    D_PRED_PEREOF.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    D_PRED_PEREOF.DataPropertyName = "D_PRED_PEREOF"
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle1.Format = "dd.MM.yyyy"
    D_PRED_PEREOF.DefaultCellStyle = DataGridViewCellStyle1
    D_PRED_PEREOF.HeaderText = "Дата представления документов в Банк"
    D_PRED_PEREOF.Name = "D_PRED_PEREOF"
    D_PRED_PEREOF.ReadOnly = True
    D_PRED_PEREOF.SortMode = DataGridViewColumnSortMode.NotSortable
    N_DOC_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    N_DOC_PEREOF.ContentSpaceChar = ControlChars.NullChar
    N_DOC_PEREOF.DataPropertyName = "N_DOC_PEREOF"
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    N_DOC_PEREOF.DefaultCellStyle = DataGridViewCellStyle2
    N_DOC_PEREOF.FillWeight = 237.0!
    N_DOC_PEREOF.HeaderText = "Номер документа, на основании которого внесены изменения"
    N_DOC_PEREOF.Name = "N_DOC_PEREOF"
    N_DOC_PEREOF.ReadOnly = True
    N_DOC_PEREOF.Resizable = DataGridViewTriState.[True]
    N_DOC_PEREOF.SortMode = DataGridViewColumnSortMode.NotSortable
    D_SIGN_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    D_SIGN_PEREOF.ContentSpaceChar = ControlChars.NullChar
    D_SIGN_PEREOF.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    D_SIGN_PEREOF.DataPropertyName = "D_SIGN_PEREOF"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle3.Format = "dd.MM.yyyy"
    D_SIGN_PEREOF.DefaultCellStyle = DataGridViewCellStyle3
    D_SIGN_PEREOF.FillWeight = 200.0!
    D_SIGN_PEREOF.HeaderText = "Дата документа, на основании которого внесены изменения"
    D_SIGN_PEREOF.Name = "D_SIGN_PEREOF"
    D_SIGN_PEREOF.ReadOnly = True
    D_SIGN_PEREOF.SortMode = DataGridViewColumnSortMode.NotSortable
    PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIM.ContentSpaceChar = ControlChars.NullChar
    PRIM.DataPropertyName = "PRIM"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIM.DefaultCellStyle = DataGridViewCellStyle4
    PRIM.HeaderText = "Примечание"
    PRIM.Name = "PRIM"
    PRIM.ReadOnly = True
    PRIM.SortMode = DataGridViewColumnSortMode.NotSortable
    PRIZ_PEREOF.AllowUserToSee = False
    PRIZ_PEREOF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIZ_PEREOF.ContentSpaceChar = ControlChars.NullChar
    PRIZ_PEREOF.DataPropertyName = "PRIZ_PEREOF"
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIZ_PEREOF.DefaultCellStyle = DataGridViewCellStyle5
    PRIZ_PEREOF.FillWeight = 112.0!
    PRIZ_PEREOF.HeaderText = "PRIZ_PEREOF"
    PRIZ_PEREOF.Name = "PRIZ_PEREOF"
    PRIZ_PEREOF.ReadOnly = True
    PRIZ_PEREOF.SortMode = DataGridViewColumnSortMode.NotSortable
    PRIZ_PEREOF.Visible = False
    PRIZ_D_SIGN_EQ_D_BEGIN.AllowUserToSee = False
    PRIZ_D_SIGN_EQ_D_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIZ_D_SIGN_EQ_D_BEGIN.ContentSpaceChar = ControlChars.NullChar
    PRIZ_D_SIGN_EQ_D_BEGIN.DataPropertyName = "PRIZ_D_SIGN_EQ_D_BEGIN"
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    PRIZ_D_SIGN_EQ_D_BEGIN.DefaultCellStyle = DataGridViewCellStyle6
    PRIZ_D_SIGN_EQ_D_BEGIN.HeaderText = "PRIZ_D_SIGN_EQ_D_BEGIN"
    PRIZ_D_SIGN_EQ_D_BEGIN.Name = "PRIZ_D_SIGN_EQ_D_BEGIN"
    PRIZ_D_SIGN_EQ_D_BEGIN.ReadOnly = True
    PRIZ_D_SIGN_EQ_D_BEGIN.Visible = False
    D_END_PREV.AllowUserToSee = False
    D_END_PREV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    D_END_PREV.ContentSpaceChar = ControlChars.NullChar
    D_END_PREV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    D_END_PREV.DataPropertyName = "D_END_PREV"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle7.Format = "dd.MM.yyyy"
    D_END_PREV.DefaultCellStyle = DataGridViewCellStyle7
    D_END_PREV.HeaderText = "D_END_PREV"
    D_END_PREV.Name = "D_END_PREV"
    D_END_PREV.ReadOnly = True
    D_END_PREV.Resizable = DataGridViewTriState.[True]
    D_END_PREV.Visible = False
    D_MOD_EGRUL.AllowUserToSee = False
    D_MOD_EGRUL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    D_MOD_EGRUL.ContentSpaceChar = ControlChars.NullChar
    D_MOD_EGRUL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
    D_MOD_EGRUL.DataPropertyName = "D_MOD_EGRUL"
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle8.Format = "dd.MM.yyyy"
    D_MOD_EGRUL.DefaultCellStyle = DataGridViewCellStyle8
    D_MOD_EGRUL.HeaderText = "D_MOD_EGRUL"
    D_MOD_EGRUL.Name = "D_MOD_EGRUL"
    D_MOD_EGRUL.ReadOnly = True
    D_MOD_EGRUL.Visible = False
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(867, 660)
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
    Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_UK
    Me.Name = "FrmUK_Contract"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "UK_Contract"
    Me.tabs.ResumeLayout(False)
    Me.tabResidentDetails.ResumeLayout(False)
    Me.tabResidentDetails.PerformLayout()
    Me.tabPartnersDetails.ResumeLayout(False)
    CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabDogovorDetails.ResumeLayout(False)
    Me.tabDogovorDetails.PerformLayout()
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    Me.tabPerevodInfo.ResumeLayout(False)
    CType(Me.gridPerevod, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabPereofInfo.ResumeLayout(False)
    CType(Me.gridPereof, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabRI_6.ResumeLayout(False)
    Me.tabRI_6.PerformLayout()
    Me.tabRI_7.ResumeLayout(False)
    Me.tabResidentDetails_8.ResumeLayout(False)
    Me.tabResidentDetails_8.PerformLayout()
    Me.tabThirdParty.ResumeLayout(False)
    CType(Me.gridThirdParty, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabOplataInfo.ResumeLayout(False)
    CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).EndInit()
    Me.cntMnuGrid.ResumeLayout(False)
    Me.tabRIII_I.ResumeLayout(False)
    CType(Me.gridPD, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabRIII_II.ResumeLayout(False)
    CType(Me.gridPD_Dop, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabRIV_I.ResumeLayout(False)
    CType(Me.gridVIOLATIONS_IV_I, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabRIV_II.ResumeLayout(False)
    CType(Me.gridVIOLATIONS_IV_II, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabSaldo.ResumeLayout(False)
    Me.pnlSaldoFormula.ResumeLayout(False)
    Me.pnlSaldoFormula.PerformLayout()
    CType(Me.gridSaldo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabDopInfo.ResumeLayout(False)
    Me.tabDopInfo.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox11.ResumeLayout(False)
    Me.GroupBox11.PerformLayout()
    Me.GroupBox10.ResumeLayout(False)
    Me.GroupBox10.PerformLayout()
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
    Me.tab172U.ResumeLayout(False)
    Me.GroupBox12.ResumeLayout(False)
    Me.GroupBox12.PerformLayout()
    Me.gbU172RequestList.ResumeLayout(False)
    CType(Me.gridU172Info, System.ComponentModel.ISupportInitialize).EndInit()
    Me.cntMnuU172.ResumeLayout(False)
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
