Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ARJFILENAME
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle56
        Me.ARJFILENAME.HeaderText = "Имя архивного файла"
        Me.ARJFILENAME.Name = "ARJFILENAME"
        Me.ARJFILENAME.ReadOnly = True
        Me.ARJFILENAME.Width = 210
        '
        'PR_KVITOK_NAME
        '
        Me.PR_KVITOK_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_KVITOK_NAME.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.DefaultCellStyle = DataGridViewCellStyle57
        Me.PR_KVITOK_NAME.HeaderText = "Статус архивного файла"
        Me.PR_KVITOK_NAME.Name = "PR_KVITOK_NAME"
        Me.PR_KVITOK_NAME.ReadOnly = True
        Me.PR_KVITOK_NAME.Width = 130
        '
        'STATUS_CHECK_DESCR
        '
        Me.STATUS_CHECK_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK_DESCR.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.DefaultCellStyle = DataGridViewCellStyle58
        Me.STATUS_CHECK_DESCR.HeaderText = "Статус ЭС"
        Me.STATUS_CHECK_DESCR.Name = "STATUS_CHECK_DESCR"
        Me.STATUS_CHECK_DESCR.ReadOnly = True
        Me.STATUS_CHECK_DESCR.Width = 200
        '
        'ND
        '
        Me.ND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND.DataPropertyName = "ND"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.DefaultCellStyle = DataGridViewCellStyle59
        Me.ND.HeaderText = "Имя файла с ЭС"
        Me.ND.Name = "ND"
        Me.ND.ReadOnly = True
        Me.ND.Width = 250
        '
        'FILE_ID
        '
        Me.FILE_ID.AllowUserToSee = False
        Me.FILE_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_ID.DataPropertyName = "FILE_ID"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.DefaultCellStyle = DataGridViewCellStyle60
        Me.FILE_ID.HeaderText = "FILE_ID"
        Me.FILE_ID.IsPrimaryKey = True
        Me.FILE_ID.Name = "FILE_ID"
        Me.FILE_ID.ReadOnly = True
        Me.FILE_ID.Visible = False
        '
        'NPP_ID
        '
        Me.NPP_ID.AllowUserToSee = False
        Me.NPP_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_ID.DataPropertyName = "NPP_ID"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.DefaultCellStyle = DataGridViewCellStyle61
        Me.NPP_ID.HeaderText = "NPP_ID"
        Me.NPP_ID.IsPrimaryKey = True
        Me.NPP_ID.Name = "NPP_ID"
        Me.NPP_ID.ReadOnly = True
        Me.NPP_ID.Visible = False
        '
        'btn4512Rec
        '
        Me.btn4512Rec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Rec.Location = New System.Drawing.Point(671, 54)
        Me.btn4512Rec.Name = "btn4512Rec"
        Me.btn4512Rec.Size = New System.Drawing.Size(161, 23)
        Me.btn4512Rec.TabIndex = 37
        Me.btn4512Rec.Text = "Рекомендовать к передаче"
        Me.btn4512Rec.UseVisualStyleBackColor = True
        '
        'btn4512Clear
        '
        Me.btn4512Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Clear.Location = New System.Drawing.Point(443, 54)
        Me.btn4512Clear.Name = "btn4512Clear"
        Me.btn4512Clear.Size = New System.Drawing.Size(222, 23)
        Me.btn4512Clear.TabIndex = 36
        Me.btn4512Clear.Text = "Очистить информацию о рекомендации"
        Me.btn4512Clear.UseVisualStyleBackColor = True
        '
        'tbPRIM_REC_SEND
        '
        Me.tbPRIM_REC_SEND.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_REC_SEND.Location = New System.Drawing.Point(274, 28)
        Me.tbPRIM_REC_SEND.MaxLength = 50
        Me.tbPRIM_REC_SEND.Name = "tbPRIM_REC_SEND"
        Me.tbPRIM_REC_SEND.Size = New System.Drawing.Size(558, 20)
        Me.tbPRIM_REC_SEND.TabIndex = 21
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Location = New System.Drawing.Point(3, 28)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(265, 20)
        Me.Label63.TabIndex = 20
        Me.Label63.Text = "Причина рекомендации"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REC_SEND
        '
        Me.tbD_REC_SEND.Enabled = False
        Me.tbD_REC_SEND.Location = New System.Drawing.Point(274, 3)
        Me.tbD_REC_SEND.MaxLength = 10
        Me.tbD_REC_SEND.Name = "tbD_REC_SEND"
        Me.tbD_REC_SEND.ReadOnly = True
        Me.tbD_REC_SEND.Size = New System.Drawing.Size(121, 20)
        Me.tbD_REC_SEND.TabIndex = 19
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(3, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(265, 20)
        Me.Label45.TabIndex = 18
        Me.Label45.Text = "Дата последней рекомендации к передаче "
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDailyTransfer_ECopy
        '
        Me.tabDailyTransfer_ECopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDailyTransfer_ECopy.Controls.Add(Me.GroupBox4)
        Me.tabDailyTransfer_ECopy.Location = New System.Drawing.Point(4, 193)
        Me.tabDailyTransfer_ECopy.Name = "tabDailyTransfer_ECopy"
        Me.tabDailyTransfer_ECopy.Size = New System.Drawing.Size(840, 270)
        Me.tabDailyTransfer_ECopy.TabIndex = 17
        Me.tabDailyTransfer_ECopy.Text = "Электронные копии"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridEC)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(838, 268)
        Me.GroupBox4.TabIndex = 39
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Список электронных копий, отправленных в ЦБ России"
        '
        'gridEC
        '
        Me.gridEC.AllowUserToAddRows = False
        Me.gridEC.AllowUserToDeleteRows = False
        Me.gridEC.AllowUserToOrderColumns = True
        Me.gridEC.AllowUserToResizeRows = False
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.LightGray
        Me.gridEC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle62
        Me.gridEC.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.gridEC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn3, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewTextBoxColumn6, Me.GridViewTextBoxColumn7, Me.GridViewTextBoxColumn8, Me.GridViewTextBoxColumn11})
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridEC.DefaultCellStyle = DataGridViewCellStyle64
        Me.gridEC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEC.Legend = Nothing
        Me.gridEC.Location = New System.Drawing.Point(3, 16)
        Me.gridEC.Name = "gridEC"
        Me.gridEC.ReadOnly = True
        Me.gridEC.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEC.RowHeadersDefaultCellStyle = DataGridViewCellStyle65
        Me.gridEC.RowHeadersWidth = 45
        Me.gridEC.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle66.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridEC.RowsDefaultCellStyle = DataGridViewCellStyle66
        Me.gridEC.RowsNumbering = True
        Me.gridEC.RowTemplate.Height = 19
        Me.gridEC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridEC.Size = New System.Drawing.Size(832, 249)
        Me.gridEC.TabIndex = 3
        '
        'GridViewTextBoxColumn3
        '
        Me.GridViewTextBoxColumn3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn3.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.GridViewTextBoxColumn3.DataPropertyName = "DATE_F"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle67.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle67
        Me.GridViewTextBoxColumn3.HeaderText = "Дата формирования архивного файла"
        Me.GridViewTextBoxColumn3.Name = "GridViewTextBoxColumn3"
        Me.GridViewTextBoxColumn3.ReadOnly = True
        Me.GridViewTextBoxColumn3.Width = 150
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle68
        Me.GridViewTextBoxColumn4.HeaderText = "Имя архивного файла"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.Width = 210
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle69
        Me.GridViewTextBoxColumn5.HeaderText = "Статус архивного файла"
        Me.GridViewTextBoxColumn5.Name = "GridViewTextBoxColumn5"
        Me.GridViewTextBoxColumn5.ReadOnly = True
        Me.GridViewTextBoxColumn5.Width = 130
        '
        'GridViewTextBoxColumn6
        '
        Me.GridViewTextBoxColumn6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn6.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle70
        Me.GridViewTextBoxColumn6.HeaderText = "Статус ЭК"
        Me.GridViewTextBoxColumn6.Name = "GridViewTextBoxColumn6"
        Me.GridViewTextBoxColumn6.ReadOnly = True
        Me.GridViewTextBoxColumn6.Width = 200
        '
        'GridViewTextBoxColumn7
        '
        Me.GridViewTextBoxColumn7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn7.DataPropertyName = "ND"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle71
        Me.GridViewTextBoxColumn7.HeaderText = "Имя файла с ЭК"
        Me.GridViewTextBoxColumn7.Name = "GridViewTextBoxColumn7"
        Me.GridViewTextBoxColumn7.ReadOnly = True
        Me.GridViewTextBoxColumn7.Width = 250
        '
        'GridViewTextBoxColumn8
        '
        Me.GridViewTextBoxColumn8.AllowUserToSee = False
        Me.GridViewTextBoxColumn8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn8.DataPropertyName = "FILE_ID"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle72
        Me.GridViewTextBoxColumn8.HeaderText = "FILE_ID"
        Me.GridViewTextBoxColumn8.IsPrimaryKey = True
        Me.GridViewTextBoxColumn8.Name = "GridViewTextBoxColumn8"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn8.Visible = False
        '
        'GridViewTextBoxColumn11
        '
        Me.GridViewTextBoxColumn11.AllowUserToSee = False
        Me.GridViewTextBoxColumn11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn11.DataPropertyName = "NPP_ID"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle73
        Me.GridViewTextBoxColumn11.HeaderText = "NPP_ID"
        Me.GridViewTextBoxColumn11.IsPrimaryKey = True
        Me.GridViewTextBoxColumn11.Name = "GridViewTextBoxColumn11"
        Me.GridViewTextBoxColumn11.ReadOnly = True
        Me.GridViewTextBoxColumn11.Visible = False
        '
        'tab172U
        '
        Me.tab172U.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab172U.Controls.Add(Me.GroupBox12)
        Me.tab172U.Controls.Add(Me.gbU172RequestList)
        Me.tab172U.Location = New System.Drawing.Point(4, 193)
        Me.tab172U.Name = "tab172U"
        Me.tab172U.Size = New System.Drawing.Size(840, 270)
        Me.tab172U.TabIndex = 18
        Me.tab172U.Text = "Информация о соблюдении порядка оплаты поставки природного газа"
        Me.tab172U.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.btnU172CheckInfo)
        Me.GroupBox12.Controls.Add(Me.tbU172D_BEG)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.cmbU172InfoResult)
        Me.GroupBox12.Controls.Add(Me.btnU172Check)
        Me.GroupBox12.Controls.Add(Me.btnU172CreateRequest)
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(833, 69)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Проверка соблюдения требований и формирование запроса на предоставление сведений"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(6, 42)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(133, 20)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Результат проверки"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnU172CheckInfo
        '
        Me.btnU172CheckInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnU172CheckInfo.Location = New System.Drawing.Point(340, 15)
        Me.btnU172CheckInfo.Name = "btnU172CheckInfo"
        Me.btnU172CheckInfo.Size = New System.Drawing.Size(80, 23)
        Me.btnU172CheckInfo.TabIndex = 5
        Me.btnU172CheckInfo.Text = "подробнее"
        Me.btnU172CheckInfo.UseVisualStyleBackColor = True
        Me.btnU172CheckInfo.Visible = False
        '
        'tbU172D_BEG
        '
        Me.tbU172D_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU172D_BEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbU172D_BEG.Location = New System.Drawing.Point(145, 16)
        Me.tbU172D_BEG.MaxLength = 10
        Me.tbU172D_BEG.Name = "tbU172D_BEG"
        Me.tbU172D_BEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbU172D_BEG.Size = New System.Drawing.Size(104, 20)
        Me.tbU172D_BEG.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(6, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(133, 20)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Дата начала контроля"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbU172InfoResult
        '
        Me.cmbU172InfoResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbU172InfoResult.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbU172InfoResult.FormattingEnabled = True
        Me.cmbU172InfoResult.Items.AddRange(New Object() {"", "требования соблюдены", "требования не соблюдены"})
        Me.cmbU172InfoResult.Location = New System.Drawing.Point(145, 42)
        Me.cmbU172InfoResult.Name = "cmbU172InfoResult"
        Me.cmbU172InfoResult.Size = New System.Drawing.Size(189, 21)
        Me.cmbU172InfoResult.TabIndex = 7
        '
        'btnU172Check
        '
        Me.btnU172Check.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnU172Check.Location = New System.Drawing.Point(255, 15)
        Me.btnU172Check.Name = "btnU172Check"
        Me.btnU172Check.Size = New System.Drawing.Size(79, 23)
        Me.btnU172Check.TabIndex = 4
        Me.btnU172Check.Text = "Проверить"
        Me.btnU172Check.UseVisualStyleBackColor = True
        '
        'btnU172CreateRequest
        '
        Me.btnU172CreateRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnU172CreateRequest.Location = New System.Drawing.Point(340, 41)
        Me.btnU172CreateRequest.Name = "btnU172CreateRequest"
        Me.btnU172CreateRequest.Size = New System.Drawing.Size(137, 23)
        Me.btnU172CreateRequest.TabIndex = 8
        Me.btnU172CreateRequest.Text = "Сформировать запрос"
        Me.btnU172CreateRequest.UseVisualStyleBackColor = True
        '
        'gbU172RequestList
        '
        Me.gbU172RequestList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbU172RequestList.Controls.Add(Me.gridU172Info)
        Me.gbU172RequestList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbU172RequestList.Location = New System.Drawing.Point(2, 78)
        Me.gbU172RequestList.Name = "gbU172RequestList"
        Me.gbU172RequestList.Size = New System.Drawing.Size(833, 187)
        Me.gbU172RequestList.TabIndex = 9
        Me.gbU172RequestList.TabStop = False
        Me.gbU172RequestList.Text = "Список запросов на предоставление сведений"
        '
        'gridU172Info
        '
        Me.gridU172Info.AllowUserToAddRows = False
        Me.gridU172Info.AllowUserToDeleteRows = False
        Me.gridU172Info.AllowUserToOrderColumns = True
        Me.gridU172Info.AllowUserToResizeRows = False
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.LightGray
        Me.gridU172Info.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle74
        Me.gridU172Info.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridU172Info.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.gridU172Info.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridU172Info.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NPP, Me.INFO_DATE, Me.INFO_RESULT, Me.GridViewTextBoxColumn14, Me.U172_ARJFILENAME, Me.GridViewTextBoxColumn17, Me.GridViewTextBoxColumn18, Me.ES_XML_DOP_FILENAME})
        Me.gridU172Info.ContextMenuOnRows = Me.cntMnuU172
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridU172Info.DefaultCellStyle = DataGridViewCellStyle76
        Me.gridU172Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridU172Info.Legend = Nothing
        Me.gridU172Info.Location = New System.Drawing.Point(3, 16)
        Me.gridU172Info.Name = "gridU172Info"
        Me.gridU172Info.ReadOnly = True
        Me.gridU172Info.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridU172Info.RowHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.gridU172Info.RowHeadersVisible = False
        Me.gridU172Info.RowHeadersWidth = 45
        Me.gridU172Info.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle78.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridU172Info.RowsDefaultCellStyle = DataGridViewCellStyle78
        Me.gridU172Info.RowTemplate.Height = 19
        Me.gridU172Info.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridU172Info.Size = New System.Drawing.Size(827, 168)
        Me.gridU172Info.TabIndex = 10
        '
        'NPP
        '
        Me.NPP.AllowUserToSee = False
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle79
        Me.NPP.HeaderText = "Номер запроса"
        Me.NPP.IsPrimaryKey = True
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Visible = False
        Me.NPP.Width = 70
        '
        'INFO_DATE
        '
        Me.INFO_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INFO_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INFO_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.INFO_DATE.DataPropertyName = "INFO_DATE"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.Format = "dd.MM.yyyy"
        Me.INFO_DATE.DefaultCellStyle = DataGridViewCellStyle80
        Me.INFO_DATE.HeaderText = "Дата запроса"
        Me.INFO_DATE.Name = "INFO_DATE"
        Me.INFO_DATE.ReadOnly = True
        '
        'INFO_RESULT
        '
        Me.INFO_RESULT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INFO_RESULT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INFO_RESULT.DataPropertyName = "INFO_RESULT"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INFO_RESULT.DefaultCellStyle = DataGridViewCellStyle81
        Me.INFO_RESULT.HeaderText = "Соблюдение требований"
        Me.INFO_RESULT.Name = "INFO_RESULT"
        Me.INFO_RESULT.ReadOnly = True
        Me.INFO_RESULT.Width = 170
        '
        'GridViewTextBoxColumn14
        '
        Me.GridViewTextBoxColumn14.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn14.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn14.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.GridViewTextBoxColumn14.DataPropertyName = "DATE_F"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle82
        Me.GridViewTextBoxColumn14.HeaderText = "Дата формирования последнего архивного файла"
        Me.GridViewTextBoxColumn14.Name = "GridViewTextBoxColumn14"
        Me.GridViewTextBoxColumn14.ReadOnly = True
        Me.GridViewTextBoxColumn14.Width = 150
        '
        'U172_ARJFILENAME
        '
        Me.U172_ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U172_ARJFILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U172_ARJFILENAME.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U172_ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle83
        Me.U172_ARJFILENAME.HeaderText = "Имя последнего архивного файла"
        Me.U172_ARJFILENAME.Name = "U172_ARJFILENAME"
        Me.U172_ARJFILENAME.ReadOnly = True
        Me.U172_ARJFILENAME.Width = 210
        '
        'GridViewTextBoxColumn17
        '
        Me.GridViewTextBoxColumn17.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn17.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn17.DataPropertyName = "STATUS_CHECK"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle84
        Me.GridViewTextBoxColumn17.HeaderText = "Статус последнего ЭС"
        Me.GridViewTextBoxColumn17.Name = "GridViewTextBoxColumn17"
        Me.GridViewTextBoxColumn17.ReadOnly = True
        Me.GridViewTextBoxColumn17.Width = 270
        '
        'GridViewTextBoxColumn18
        '
        Me.GridViewTextBoxColumn18.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn18.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn18.DataPropertyName = "ND"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle85
        Me.GridViewTextBoxColumn18.HeaderText = "Имя файла с ЭС"
        Me.GridViewTextBoxColumn18.Name = "GridViewTextBoxColumn18"
        Me.GridViewTextBoxColumn18.ReadOnly = True
        Me.GridViewTextBoxColumn18.Width = 250
        '
        'ES_XML_DOP_FILENAME
        '
        Me.ES_XML_DOP_FILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_XML_DOP_FILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_XML_DOP_FILENAME.DataPropertyName = "ES_XML_DOP_FILENAME"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ES_XML_DOP_FILENAME.DefaultCellStyle = DataGridViewCellStyle86
        Me.ES_XML_DOP_FILENAME.HeaderText = "Имя файла с дополнительным ЭС"
        Me.ES_XML_DOP_FILENAME.Name = "ES_XML_DOP_FILENAME"
        Me.ES_XML_DOP_FILENAME.ReadOnly = True
        Me.ES_XML_DOP_FILENAME.Width = 270
        '
        'cntMnuU172
        '
        Me.cntMnuU172.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRequestDelete, Me.ToolStripSeparator2, Me.mnuRequestCreateDocs, Me.mnuRequestViewVBK})
        Me.cntMnuU172.Name = "cntMnuU172"
        Me.cntMnuU172.Size = New System.Drawing.Size(361, 76)
        '
        'mnuRequestDelete
        '
        Me.mnuRequestDelete.Name = "mnuRequestDelete"
        Me.mnuRequestDelete.Size = New System.Drawing.Size(360, 22)
        Me.mnuRequestDelete.Text = "Удалить запрос"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(357, 6)
        '
        'mnuRequestCreateDocs
        '
        Me.mnuRequestCreateDocs.Name = "mnuRequestCreateDocs"
        Me.mnuRequestCreateDocs.Size = New System.Drawing.Size(360, 22)
        Me.mnuRequestCreateDocs.Text = "Сформировать документы для Клиента Банка"
        '
        'mnuRequestViewVBK
        '
        Me.mnuRequestViewVBK.Name = "mnuRequestViewVBK"
        Me.mnuRequestViewVBK.Size = New System.Drawing.Size(360, 22)
        Me.mnuRequestViewVBK.Text = "Просмотр Информации о соблюдении требований"
        '
        'btnFillNAMEB_OFORM
        '
        Me.btnFillNAMEB_OFORM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillNAMEB_OFORM.Image = Global.ELSANOR.My.Resources.Resources.img_Bank_16x16
        Me.btnFillNAMEB_OFORM.Location = New System.Drawing.Point(832, 14)
        Me.btnFillNAMEB_OFORM.Name = "btnFillNAMEB_OFORM"
        Me.btnFillNAMEB_OFORM.Size = New System.Drawing.Size(26, 22)
        Me.btnFillNAMEB_OFORM.TabIndex = 2
        Me.btnFillNAMEB_OFORM.TabStop = False
        Me.btnFillNAMEB_OFORM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tbNAMEB_OFORM
        '
        Me.tbNAMEB_OFORM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_OFORM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEB_OFORM.Location = New System.Drawing.Point(6, 15)
        Me.tbNAMEB_OFORM.MaxLength = 300
        Me.tbNAMEB_OFORM.Name = "tbNAMEB_OFORM"
        Me.tbNAMEB_OFORM.Size = New System.Drawing.Size(820, 20)
        Me.tbNAMEB_OFORM.TabIndex = 1
        Me.tbNAMEB_OFORM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtR12345
        '
        Me.txtR12345.AutoSize = True
        Me.txtR12345.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtR12345.Location = New System.Drawing.Point(9, 18)
        Me.txtR12345.Name = "txtR12345"
        Me.txtR12345.Size = New System.Drawing.Size(170, 13)
        Me.txtR12345.TabIndex = 32
        Me.txtR12345.Text = "Укажите раздел для просмотра"
        '
        'cmbVBKSection
        '
        Me.cmbVBKSection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVBKSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBKSection.FormattingEnabled = True
        Me.cmbVBKSection.Location = New System.Drawing.Point(185, 15)
        Me.cmbVBKSection.Name = "cmbVBKSection"
        Me.cmbVBKSection.Size = New System.Drawing.Size(669, 21)
        Me.cmbVBKSection.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(692, 631)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 23)
        Me.btnSave.TabIndex = 33
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(781, 631)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 23)
        Me.btnClose.TabIndex = 34
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAuthor
        '
        Me.btnAuthor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAuthor.Location = New System.Drawing.Point(2, 631)
        Me.btnAuthor.Name = "btnAuthor"
        Me.btnAuthor.Size = New System.Drawing.Size(142, 23)
        Me.btnAuthor.TabIndex = 35
        Me.btnAuthor.Text = "Авторизовать"
        Me.btnAuthor.UseVisualStyleBackColor = True
        '
        'gbUK
        '
        Me.gbUK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUK.Controls.Add(Me.tabs)
        Me.gbUK.Controls.Add(Me.txtR12345)
        Me.gbUK.Controls.Add(Me.cmbVBKSection)
        Me.gbUK.Location = New System.Drawing.Point(3, 100)
        Me.gbUK.Name = "gbUK"
        Me.gbUK.Size = New System.Drawing.Size(860, 519)
        Me.gbUK.TabIndex = 36
        Me.gbUK.TabStop = False
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED.Location = New System.Drawing.Point(732, 74)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(129, 20)
        Me.tbD_PRED.TabIndex = 9
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label54.Location = New System.Drawing.Point(3, 74)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(706, 20)
        Me.Label54.TabIndex = 40
        Me.Label54.Text = "Дата представления документов для постановки на учёт (принятия на обслуживание) " &
    "контракта"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnFillNAMEB_OFORM)
        Me.GroupBox3.Controls.Add(Me.tbNAMEB_OFORM)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(861, 40)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Наименование банка УК"
        '
        'mnuQuestionOplataPD
        '
        Me.mnuQuestionOplataPD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurrentBank, Me.mnuOtherBank})
        Me.mnuQuestionOplataPD.Name = "mnuQuestionOplataPD"
        Me.mnuQuestionOplataPD.Size = New System.Drawing.Size(278, 48)
        '
        'mnuCurrentBank
        '
        Me.mnuCurrentBank.Name = "mnuCurrentBank"
        Me.mnuCurrentBank.Size = New System.Drawing.Size(277, 22)
        Me.mnuCurrentBank.Text = "Добавить платёж своего Банка"
        '
        'mnuOtherBank
        '
        Me.mnuOtherBank.Name = "mnuOtherBank"
        Me.mnuOtherBank.Size = New System.Drawing.Size(277, 22)
        Me.mnuOtherBank.Text = "Добавить платёж из переводной ВБК"
        '
        'cntMnuSum
        '
        Me.cntMnuSum.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSum_VALP, Me.mnuSum_VALK, Me.mnuSepSumOzhid, Me.mnuSumOzhid_VALP, Me.mnuSumOzhid_VALK})
        Me.cntMnuSum.Name = "cntMnuSum"
        Me.cntMnuSum.Size = New System.Drawing.Size(288, 98)
        '
        'mnuSum_VALP
        '
        Me.mnuSum_VALP.Name = "mnuSum_VALP"
        Me.mnuSum_VALP.Size = New System.Drawing.Size(287, 22)
        Me.mnuSum_VALP.Text = "Сумма в валюте документа"
        '
        'mnuSum_VALK
        '
        Me.mnuSum_VALK.Name = "mnuSum_VALK"
        Me.mnuSum_VALK.Size = New System.Drawing.Size(287, 22)
        Me.mnuSum_VALK.Text = "Сумма в валюте контракта"
        '
        'mnuSepSumOzhid
        '
        Me.mnuSepSumOzhid.Name = "mnuSepSumOzhid"
        Me.mnuSepSumOzhid.Size = New System.Drawing.Size(284, 6)
        '
        'mnuSumOzhid_VALP
        '
        Me.mnuSumOzhid_VALP.Name = "mnuSumOzhid_VALP"
        Me.mnuSumOzhid_VALP.Size = New System.Drawing.Size(287, 22)
        Me.mnuSumOzhid_VALP.Text = "Ожидаемая сумма в валюте ПД"
        '
        'mnuSumOzhid_VALK
        '
        Me.mnuSumOzhid_VALK.Name = "mnuSumOzhid_VALK"
        Me.mnuSumOzhid_VALK.Size = New System.Drawing.Size(287, 22)
        Me.mnuSumOzhid_VALK.Text = "Ожидаемая сумма в валюте контракта"
        '
        'PEREOF_ID
        '
        Me.PEREOF_ID.AllowUserToSee = False
        Me.PEREOF_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEREOF_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PEREOF_ID.DataPropertyName = "ID"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PEREOF_ID.DefaultCellStyle = DataGridViewCellStyle87
        Me.PEREOF_ID.HeaderText = "PEREOF_ID"
        Me.PEREOF_ID.IsPrimaryKey = True
        Me.PEREOF_ID.Name = "PEREOF_ID"
        Me.PEREOF_ID.ReadOnly = True
        Me.PEREOF_ID.Visible = False
        '
        'MOD_ID
        '
        Me.MOD_ID.AllowUserToSee = False
        Me.MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MOD_ID.DataPropertyName = "MOD_ID"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MOD_ID.DefaultCellStyle = DataGridViewCellStyle88
        Me.MOD_ID.HeaderText = "MOD_ID"
        Me.MOD_ID.Name = "MOD_ID"
        Me.MOD_ID.ReadOnly = True
        Me.MOD_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MOD_ID.Visible = False
        '
        'N_PS_MOD
        '
        Me.N_PS_MOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_MOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.N_PS_MOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_MOD.DataPropertyName = "N_PS_MOD"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.N_PS_MOD.DefaultCellStyle = DataGridViewCellStyle89
        Me.N_PS_MOD.HeaderText = "№ п/п"
        Me.N_PS_MOD.Name = "N_PS_MOD"
        Me.N_PS_MOD.ReadOnly = True
        Me.N_PS_MOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.N_PS_MOD.Width = 58
        '
        'D_PS_MOD
        '
        Me.D_PS_MOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS_MOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS_MOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS_MOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PS_MOD.DataPropertyName = "D_PS_MOD"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle90.Format = "dd.MM.yyyy"
        Me.D_PS_MOD.DefaultCellStyle = DataGridViewCellStyle90
        Me.D_PS_MOD.HeaderText = "Дата внесения изменений"
        Me.D_PS_MOD.Name = "D_PS_MOD"
        Me.D_PS_MOD.ReadOnly = True
        Me.D_PS_MOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D_PS_MOD.Width = 80
    End Sub

End Class
