Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EXIST_CBR.DefaultCellStyle = DataGridViewCellStyle27
        Me.EXIST_CBR.HeaderText = "EXIST_CBR"
        Me.EXIST_CBR.Name = "EXIST_CBR"
        Me.EXIST_CBR.ReadOnly = True
        Me.EXIST_CBR.Visible = False
        '
        'COMMENT_CBR
        '
        Me.COMMENT_CBR.AllowUserToSee = False
        Me.COMMENT_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COMMENT_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COMMENT_CBR.DataPropertyName = "COMMENT_CBR"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COMMENT_CBR.DefaultCellStyle = DataGridViewCellStyle28
        Me.COMMENT_CBR.HeaderText = "COMMENT_CBR"
        Me.COMMENT_CBR.Name = "COMMENT_CBR"
        Me.COMMENT_CBR.ReadOnly = True
        Me.COMMENT_CBR.Visible = False
        '
        'FILE_NAME_QUERY
        '
        Me.FILE_NAME_QUERY.AllowUserToSee = False
        Me.FILE_NAME_QUERY.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_QUERY.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME_QUERY.DataPropertyName = "FILE_NAME_QUERY"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_QUERY.DefaultCellStyle = DataGridViewCellStyle29
        Me.FILE_NAME_QUERY.HeaderText = "FILE_NAME_QUERY"
        Me.FILE_NAME_QUERY.Name = "FILE_NAME_QUERY"
        Me.FILE_NAME_QUERY.ReadOnly = True
        Me.FILE_NAME_QUERY.Visible = False
        '
        'REC_ID_FULL
        '
        Me.REC_ID_FULL.AllowUserToSee = False
        Me.REC_ID_FULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_ID_FULL.DataPropertyName = "REC_ID_FULL"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL.DefaultCellStyle = DataGridViewCellStyle30
        Me.REC_ID_FULL.HeaderText = "REC_ID_FULL"
        Me.REC_ID_FULL.Name = "REC_ID_FULL"
        Me.REC_ID_FULL.ReadOnly = True
        Me.REC_ID_FULL.Visible = False
        '
        'FILE_NAME_ARJ
        '
        Me.FILE_NAME_ARJ.AllowUserToSee = False
        Me.FILE_NAME_ARJ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_ARJ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME_ARJ.DataPropertyName = "FILE_NAME_ARJ"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_ARJ.DefaultCellStyle = DataGridViewCellStyle31
        Me.FILE_NAME_ARJ.HeaderText = "FILE_NAME_ARJ"
        Me.FILE_NAME_ARJ.Name = "FILE_NAME_ARJ"
        Me.FILE_NAME_ARJ.ReadOnly = True
        Me.FILE_NAME_ARJ.Visible = False
        '
        'FILE_NAME_CBR
        '
        Me.FILE_NAME_CBR.AllowUserToSee = False
        Me.FILE_NAME_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME_CBR.DataPropertyName = "FILE_NAME_CBR"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_CBR.DefaultCellStyle = DataGridViewCellStyle32
        Me.FILE_NAME_CBR.HeaderText = "FILE_NAME_CBR"
        Me.FILE_NAME_CBR.Name = "FILE_NAME_CBR"
        Me.FILE_NAME_CBR.ReadOnly = True
        Me.FILE_NAME_CBR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FILE_NAME_CBR.Visible = False
        '
        'FILE_NAME_ES
        '
        Me.FILE_NAME_ES.AllowUserToSee = False
        Me.FILE_NAME_ES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_ES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_NAME_ES.DataPropertyName = "FILE_NAME_ES"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_NAME_ES.DefaultCellStyle = DataGridViewCellStyle33
        Me.FILE_NAME_ES.HeaderText = "FILE_NAME_ES"
        Me.FILE_NAME_ES.Name = "FILE_NAME_ES"
        Me.FILE_NAME_ES.ReadOnly = True
        Me.FILE_NAME_ES.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FILE_NAME_ES.Visible = False
        '
        'REC_ID_FULL_ES
        '
        Me.REC_ID_FULL_ES.AllowUserToSee = False
        Me.REC_ID_FULL_ES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL_ES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REC_ID_FULL_ES.DataPropertyName = "REC_ID_FULL_ES"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REC_ID_FULL_ES.DefaultCellStyle = DataGridViewCellStyle34
        Me.REC_ID_FULL_ES.HeaderText = "REC_ID_FULL_ES"
        Me.REC_ID_FULL_ES.Name = "REC_ID_FULL_ES"
        Me.REC_ID_FULL_ES.ReadOnly = True
        Me.REC_ID_FULL_ES.Visible = False
        '
        'NAMEV_CBR
        '
        Me.NAMEV_CBR.AllowUserToSee = False
        Me.NAMEV_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NAMEV_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEV_CBR.DataPropertyName = "NAMEV_CBR"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NAMEV_CBR.DefaultCellStyle = DataGridViewCellStyle35
        Me.NAMEV_CBR.HeaderText = "NAMEV_CBR"
        Me.NAMEV_CBR.Name = "NAMEV_CBR"
        Me.NAMEV_CBR.ReadOnly = True
        Me.NAMEV_CBR.Visible = False
        '
        'STATUS_DT
        '
        Me.STATUS_DT.AllowUserToSee = False
        Me.STATUS_DT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STATUS_DT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_DT.DataPropertyName = "STATUS_DT"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STATUS_DT.DefaultCellStyle = DataGridViewCellStyle36
        Me.STATUS_DT.HeaderText = "STATUS_DT"
        Me.STATUS_DT.Name = "STATUS_DT"
        Me.STATUS_DT.ReadOnly = True
        Me.STATUS_DT.Visible = False
        '
        'TTKod402
        '
        Me.TTKod402.AutoPopDelay = 15000
        Me.TTKod402.InitialDelay = 500
        Me.TTKod402.ReshowDelay = 100
        Me.TTKod402.ShowAlways = True
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(217, 619)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(200, 23)
        Me.btnTuner.TabIndex = 51
        Me.btnTuner.Text = "Настройка формы"
        '
        'chkStream
        '
        Me.chkStream.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStream.AutoSize = True
        Me.chkStream.Location = New System.Drawing.Point(549, 621)
        Me.chkStream.Name = "chkStream"
        Me.chkStream.Size = New System.Drawing.Size(123, 19)
        Me.chkStream.TabIndex = 52
        Me.chkStream.Text = "Потоковый ввод"
        Me.chkStream.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClear.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnClear.Location = New System.Drawing.Point(739, 491)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 132
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Очистить"
        '
        'FrmOplataD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(882, 648)
        Me.Controls.Add(Me.chkStream)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.tabOPLATA_D)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_Oplata
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmOplataD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Платеж"
        Me.tabOPLATA_D.ResumeLayout(False)
        Me.tabOPLATA.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbNotBankUK.ResumeLayout(False)
        Me.gbNotBankUK.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.btnPRIZ_REASON_KOR_info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbZarubezhSchet.ResumeLayout(False)
        Me.gbZarubezhSchet.PerformLayout()
        Me.grbSchet.ResumeLayout(False)
        Me.grbSchet.PerformLayout()
        Me.tabIN_PART.ResumeLayout(False)
        Me.gbTHIRD_PARTY.ResumeLayout(False)
        Me.gbTHIRD_PARTY.PerformLayout()
        Me.gbIN_PART_BANK.ResumeLayout(False)
        Me.gbIN_PART_BANK.PerformLayout()
        Me.gbIN_PART.ResumeLayout(False)
        Me.gbIN_PART.PerformLayout()
        Me.tabUSLUGI.ResumeLayout(False)
        Me.tb.ResumeLayout(False)
        Me.tb.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.tabDOGOVOR.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.tabDOP_INFO.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.btnVAL_PROD_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLoad.ResumeLayout(False)
        Me.gbLoad.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbCASH.ResumeLayout(False)
        Me.gbCASH.PerformLayout()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGRAF_VOZVR.ResumeLayout(False)
        CType(Me.gridGrafVozvr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab788P.ResumeLayout(False)
        CType(Me.gridDT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
