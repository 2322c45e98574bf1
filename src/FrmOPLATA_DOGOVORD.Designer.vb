<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOPLATA_DOGOVORD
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOPLATA_DOGOVORD))
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbNameKOD_VAL = New System.Windows.Forms.ComboBox
        Me.cmbKOD_VAL = New System.Windows.Forms.ComboBox
        Me.cmbPR_PRED_DOC = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.cmbPRIZ_138 = New System.Windows.Forms.ComboBox
        Me.tbN_KOR = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbREGNB2 = New System.Windows.Forms.TextBox
        Me.tbREGNB1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbD_REFER = New System.Windows.Forms.Label
        Me.tbD_REFER = New System.Windows.Forms.TextBox
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbTYPE_99010 = New System.Windows.Forms.ComboBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.lbPRIZ_138 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.gbOplata_VBK = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbKODS_IN_BANK = New System.Windows.Forms.ComboBox
        Me.cmbNameKODS_IN_BANK = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.chkKOR = New System.Windows.Forms.CheckBox
        Me.CmbNameKODS = New System.Windows.Forms.ComboBox
        Me.cmbKODS = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbD_OZHID = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox
        Me.cmbVALK = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbSUMP = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox
        Me.cmbVALP = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.btnSelectKODOP = New System.Windows.Forms.Button
        Me.tbKODOP = New System.Windows.Forms.TextBox
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox
        Me.lbDIRECTION = New System.Windows.Forms.Label
        Me.cmbKODOP = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.grbDogovorInfo = New System.Windows.Forms.GroupBox
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.gbOplata_VBK.SuspendLayout()
        Me.grbDogovorInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(260, 21)
        Me.Label7.TabIndex = 220
        Me.Label7.Text = "Валюта корреспондентского счёта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameKOD_VAL
        '
        Me.cmbNameKOD_VAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameKOD_VAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameKOD_VAL.Location = New System.Drawing.Point(352, 225)
        Me.cmbNameKOD_VAL.Name = "cmbNameKOD_VAL"
        Me.cmbNameKOD_VAL.Size = New System.Drawing.Size(328, 21)
        Me.cmbNameKOD_VAL.TabIndex = 19
        Me.cmbNameKOD_VAL.TabStop = False
        '
        'cmbKOD_VAL
        '
        Me.cmbKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKOD_VAL.Location = New System.Drawing.Point(272, 225)
        Me.cmbKOD_VAL.MaxLength = 3
        Me.cmbKOD_VAL.Name = "cmbKOD_VAL"
        Me.cmbKOD_VAL.Size = New System.Drawing.Size(74, 21)
        Me.cmbKOD_VAL.TabIndex = 18
        '
        'cmbPR_PRED_DOC
        '
        Me.cmbPR_PRED_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_PRED_DOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_PRED_DOC.FormattingEnabled = True
        Me.cmbPR_PRED_DOC.Items.AddRange(New Object() {"", "1 – документы не представлены в соответствии с пунктами 2.7 и 2.15 181-И", resources.GetString("cmbPR_PRED_DOC.Items"), "3 – документы не представлены в соответствии с пунктами 2.2 и 2.23 181-И", "4 – документы представлены", "5 – документы не представлены в соответствии с абзацами вторым, третьим и пятым " & _
                    "подпункта 2.3 пункта 2 приложения 2 181-И"})
        Me.cmbPR_PRED_DOC.Location = New System.Drawing.Point(272, 249)
        Me.cmbPR_PRED_DOC.Name = "cmbPR_PRED_DOC"
        Me.cmbPR_PRED_DOC.Size = New System.Drawing.Size(408, 21)
        Me.cmbPR_PRED_DOC.TabIndex = 20
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Location = New System.Drawing.Point(6, 249)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(260, 21)
        Me.Label60.TabIndex = 216
        Me.Label60.Text = "Признак представления документов"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_138
        '
        Me.cmbPRIZ_138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_138.FormattingEnabled = True
        Me.cmbPRIZ_138.Location = New System.Drawing.Point(272, 12)
        Me.cmbPRIZ_138.Name = "cmbPRIZ_138"
        Me.cmbPRIZ_138.Size = New System.Drawing.Size(93, 21)
        Me.cmbPRIZ_138.TabIndex = 2
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Enabled = False
        Me.tbN_KOR.Location = New System.Drawing.Point(524, 344)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(62, 20)
        Me.tbN_KOR.TabIndex = 28
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(295, 344)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(223, 20)
        Me.Label80.TabIndex = 213
        Me.Label80.Text = "Порядковый номер корректировки"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(260, 21)
        Me.Label11.TabIndex = 209
        Me.Label11.Text = "Детализация для кода 99010"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Location = New System.Drawing.Point(567, 390)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB2.TabIndex = 31
        '
        'tbREGNB1
        '
        Me.tbREGNB1.Location = New System.Drawing.Point(486, 390)
        Me.tbREGNB1.MaxLength = 4
        Me.tbREGNB1.Name = "tbREGNB1"
        Me.tbREGNB1.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB1.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(546, 390)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 202
        Me.Label16.Text = "/"
        '
        'lbD_REFER
        '
        Me.lbD_REFER.BackColor = System.Drawing.Color.Silver
        Me.lbD_REFER.Location = New System.Drawing.Point(6, 36)
        Me.lbD_REFER.Name = "lbD_REFER"
        Me.lbD_REFER.Size = New System.Drawing.Size(260, 20)
        Me.lbD_REFER.TabIndex = 199
        Me.lbD_REFER.Text = "Дата платежа"
        Me.lbD_REFER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REFER
        '
        Me.tbD_REFER.Location = New System.Drawing.Point(272, 36)
        Me.tbD_REFER.MaxLength = 10
        Me.tbD_REFER.Name = "tbD_REFER"
        Me.tbD_REFER.Size = New System.Drawing.Size(93, 20)
        Me.tbD_REFER.TabIndex = 4
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'cmbTYPE_99010
        '
        Me.cmbTYPE_99010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_99010.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE_99010.Location = New System.Drawing.Point(272, 107)
        Me.cmbTYPE_99010.Name = "cmbTYPE_99010"
        Me.cmbTYPE_99010.Size = New System.Drawing.Size(177, 21)
        Me.cmbTYPE_99010.TabIndex = 11
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(603, 510)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 176
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Закрыть"
        '
        'lbPRIZ_138
        '
        Me.lbPRIZ_138.BackColor = System.Drawing.Color.Silver
        Me.lbPRIZ_138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPRIZ_138.Location = New System.Drawing.Point(6, 12)
        Me.lbPRIZ_138.Name = "lbPRIZ_138"
        Me.lbPRIZ_138.Size = New System.Drawing.Size(260, 21)
        Me.lbPRIZ_138.TabIndex = 133
        Me.lbPRIZ_138.Text = "Нормативный правовой акт Банка России"
        Me.lbPRIZ_138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(6, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(342, 21)
        Me.Label14.TabIndex = 193
        Me.Label14.Text = "Код страны банка - нерезидента"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbOplata_VBK
        '
        Me.gbOplata_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOplata_VBK.Controls.Add(Me.Label7)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameKOD_VAL)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKOD_VAL)
        Me.gbOplata_VBK.Controls.Add(Me.cmbPR_PRED_DOC)
        Me.gbOplata_VBK.Controls.Add(Me.Label60)
        Me.gbOplata_VBK.Controls.Add(Me.cmbPRIZ_138)
        Me.gbOplata_VBK.Controls.Add(Me.tbN_KOR)
        Me.gbOplata_VBK.Controls.Add(Me.Label80)
        Me.gbOplata_VBK.Controls.Add(Me.cmbTYPE_99010)
        Me.gbOplata_VBK.Controls.Add(Me.Label11)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB2)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB1)
        Me.gbOplata_VBK.Controls.Add(Me.Label16)
        Me.gbOplata_VBK.Controls.Add(Me.lbD_REFER)
        Me.gbOplata_VBK.Controls.Add(Me.tbD_REFER)
        Me.gbOplata_VBK.Controls.Add(Me.lbPRIZ_138)
        Me.gbOplata_VBK.Controls.Add(Me.Label1)
        Me.gbOplata_VBK.Controls.Add(Me.tbPRIM)
        Me.gbOplata_VBK.Controls.Add(Me.Label17)
        Me.gbOplata_VBK.Controls.Add(Me.Label14)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKODS_IN_BANK)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameKODS_IN_BANK)
        Me.gbOplata_VBK.Controls.Add(Me.Label42)
        Me.gbOplata_VBK.Controls.Add(Me.chkKOR)
        Me.gbOplata_VBK.Controls.Add(Me.CmbNameKODS)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKODS)
        Me.gbOplata_VBK.Controls.Add(Me.Label24)
        Me.gbOplata_VBK.Controls.Add(Me.tbD_OZHID)
        Me.gbOplata_VBK.Controls.Add(Me.Label65)
        Me.gbOplata_VBK.Controls.Add(Me.Label5)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameVALK)
        Me.gbOplata_VBK.Controls.Add(Me.cmbVALK)
        Me.gbOplata_VBK.Controls.Add(Me.Label6)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMP)
        Me.gbOplata_VBK.Controls.Add(Me.Label10)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameVALP)
        Me.gbOplata_VBK.Controls.Add(Me.cmbVALP)
        Me.gbOplata_VBK.Controls.Add(Me.Label9)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMK)
        Me.gbOplata_VBK.Controls.Add(Me.btnSelectKODOP)
        Me.gbOplata_VBK.Controls.Add(Me.tbKODOP)
        Me.gbOplata_VBK.Controls.Add(Me.cmbDIRECTION)
        Me.gbOplata_VBK.Controls.Add(Me.lbDIRECTION)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKODOP)
        Me.gbOplata_VBK.Controls.Add(Me.Label15)
        Me.gbOplata_VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbOplata_VBK.Location = New System.Drawing.Point(10, 85)
        Me.gbOplata_VBK.Name = "gbOplata_VBK"
        Me.gbOplata_VBK.Size = New System.Drawing.Size(686, 419)
        Me.gbOplata_VBK.TabIndex = 172
        Me.gbOplata_VBK.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 390)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 20)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(272, 367)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(408, 20)
        Me.tbPRIM.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 367)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 20)
        Me.Label17.TabIndex = 195
        Me.Label17.Text = "Примечание"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS_IN_BANK
        '
        Me.cmbKODS_IN_BANK.Enabled = False
        Me.cmbKODS_IN_BANK.Location = New System.Drawing.Point(354, 320)
        Me.cmbKODS_IN_BANK.Name = "cmbKODS_IN_BANK"
        Me.cmbKODS_IN_BANK.Size = New System.Drawing.Size(74, 21)
        Me.cmbKODS_IN_BANK.TabIndex = 25
        '
        'cmbNameKODS_IN_BANK
        '
        Me.cmbNameKODS_IN_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameKODS_IN_BANK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameKODS_IN_BANK.Enabled = False
        Me.cmbNameKODS_IN_BANK.Location = New System.Drawing.Point(434, 320)
        Me.cmbNameKODS_IN_BANK.Name = "cmbNameKODS_IN_BANK"
        Me.cmbNameKODS_IN_BANK.Size = New System.Drawing.Size(246, 21)
        Me.cmbNameKODS_IN_BANK.TabIndex = 26
        Me.cmbNameKODS_IN_BANK.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 344)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(260, 20)
        Me.Label42.TabIndex = 190
        Me.Label42.Text = "Признак корректировки записи"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Location = New System.Drawing.Point(272, 347)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 27
        '
        'CmbNameKODS
        '
        Me.CmbNameKODS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbNameKODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameKODS.Location = New System.Drawing.Point(434, 296)
        Me.CmbNameKODS.Name = "CmbNameKODS"
        Me.CmbNameKODS.Size = New System.Drawing.Size(246, 21)
        Me.CmbNameKODS.TabIndex = 24
        Me.CmbNameKODS.TabStop = False
        '
        'cmbKODS
        '
        Me.cmbKODS.Location = New System.Drawing.Point(354, 296)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(74, 21)
        Me.cmbKODS.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 296)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(342, 21)
        Me.Label24.TabIndex = 188
        Me.Label24.Text = "Код страны банка - получателя (отправителя) платежа"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Location = New System.Drawing.Point(354, 273)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(104, 20)
        Me.tbD_OZHID.TabIndex = 22
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(6, 273)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(342, 20)
        Me.Label65.TabIndex = 185
        Me.Label65.Text = "Ожидаемый срок"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 202)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(260, 20)
        Me.Label5.TabIndex = 183
        Me.Label5.Text = "Сумма в валюте контракта"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(352, 178)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(328, 21)
        Me.cmbNameVALK.TabIndex = 16
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(272, 178)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(74, 21)
        Me.cmbVALK.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 21)
        Me.Label6.TabIndex = 182
        Me.Label6.Text = "Валюта контракта"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP
        '
        Me.tbSUMP.Location = New System.Drawing.Point(272, 155)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(246, 20)
        Me.tbSUMP.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 20)
        Me.Label10.TabIndex = 181
        Me.Label10.Text = "Сумма платежа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(352, 131)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(328, 21)
        Me.cmbNameVALP.TabIndex = 13
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(272, 131)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(74, 21)
        Me.cmbVALP.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 21)
        Me.Label9.TabIndex = 180
        Me.Label9.Text = "Валюта платежа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(272, 202)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(246, 20)
        Me.tbSUMK.TabIndex = 17
        '
        'btnSelectKODOP
        '
        Me.btnSelectKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectKODOP.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectKODOP.Location = New System.Drawing.Point(654, 83)
        Me.btnSelectKODOP.Name = "btnSelectKODOP"
        Me.btnSelectKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnSelectKODOP.TabIndex = 9
        Me.btnSelectKODOP.TabStop = False
        '
        'tbKODOP
        '
        Me.tbKODOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKODOP.Location = New System.Drawing.Point(352, 83)
        Me.tbKODOP.MaxLength = 0
        Me.tbKODOP.Name = "tbKODOP"
        Me.tbKODOP.ReadOnly = True
        Me.tbKODOP.Size = New System.Drawing.Size(296, 20)
        Me.tbKODOP.TabIndex = 7
        Me.tbKODOP.TabStop = False
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(272, 59)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(408, 21)
        Me.cmbDIRECTION.TabIndex = 5
        '
        'lbDIRECTION
        '
        Me.lbDIRECTION.BackColor = System.Drawing.Color.Silver
        Me.lbDIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbDIRECTION.Location = New System.Drawing.Point(6, 59)
        Me.lbDIRECTION.Name = "lbDIRECTION"
        Me.lbDIRECTION.Size = New System.Drawing.Size(260, 21)
        Me.lbDIRECTION.TabIndex = 170
        Me.lbDIRECTION.Text = "Признак (направление) платежа"
        Me.lbDIRECTION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODOP
        '
        Me.cmbKODOP.Location = New System.Drawing.Point(272, 83)
        Me.cmbKODOP.MaxLength = 5
        Me.cmbKODOP.Name = "cmbKODOP"
        Me.cmbKODOP.Size = New System.Drawing.Size(74, 21)
        Me.cmbKODOP.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(260, 21)
        Me.Label15.TabIndex = 169
        Me.Label15.Text = "Код вида валютной операции"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(504, 511)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 175
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Сохранить"
        '
        'grbDogovorInfo
        '
        Me.grbDogovorInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbDogovorInfo.Controls.Add(Me.tbN_KONTR)
        Me.grbDogovorInfo.Controls.Add(Me.tbN_DOPSOGL)
        Me.grbDogovorInfo.Controls.Add(Me.tbD_DOPSOGL)
        Me.grbDogovorInfo.Controls.Add(Me.tbD_KONTR)
        Me.grbDogovorInfo.Controls.Add(Me.Label59)
        Me.grbDogovorInfo.Controls.Add(Me.Label88)
        Me.grbDogovorInfo.Controls.Add(Me.Label45)
        Me.grbDogovorInfo.Controls.Add(Me.Label53)
        Me.grbDogovorInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbDogovorInfo.Location = New System.Drawing.Point(12, 11)
        Me.grbDogovorInfo.Name = "grbDogovorInfo"
        Me.grbDogovorInfo.Size = New System.Drawing.Size(684, 65)
        Me.grbDogovorInfo.TabIndex = 177
        Me.grbDogovorInfo.TabStop = False
        Me.grbDogovorInfo.Text = "Сведения о контракте / договоре"
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_KONTR.Location = New System.Drawing.Point(174, 16)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(252, 20)
        Me.tbN_KONTR.TabIndex = 83
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(174, 41)
        Me.tbN_DOPSOGL.MaxLength = 0
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(252, 20)
        Me.tbN_DOPSOGL.TabIndex = 82
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(591, 40)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(87, 20)
        Me.tbD_DOPSOGL.TabIndex = 81
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_KONTR.Location = New System.Drawing.Point(591, 14)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(87, 20)
        Me.tbD_KONTR.TabIndex = 80
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(432, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(153, 20)
        Me.Label59.TabIndex = 79
        Me.Label59.Text = "Дата доп. соглашения"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(4, 40)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(164, 20)
        Me.Label88.TabIndex = 78
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(432, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(153, 20)
        Me.Label45.TabIndex = 77
        Me.Label45.Text = "Дата"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(4, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(164, 20)
        Me.Label53.TabIndex = 76
        Me.Label53.Text = "Номер"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmOPLATA_DOGOVORD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 543)
        Me.Controls.Add(Me.grbDogovorInfo)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbOplata_VBK)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = My.Resources.Resources.ico_Oplata
        Me.MinimumSize = New System.Drawing.Size(722, 582)
        Me.Name = "FrmOPLATA_DOGOVORD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Редактирование платежа из другого банка"
        Me.gbOplata_VBK.ResumeLayout(False)
        Me.gbOplata_VBK.PerformLayout()
        Me.grbDogovorInfo.ResumeLayout(False)
        Me.grbDogovorInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbNameKOD_VAL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKOD_VAL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPR_PRED_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_138 As System.Windows.Forms.ComboBox
    Friend WithEvents tbN_KOR As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbREGNB2 As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbD_REFER As System.Windows.Forms.Label
    Friend WithEvents tbD_REFER As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents cmbTYPE_99010 As System.Windows.Forms.ComboBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lbPRIZ_138 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents gbOplata_VBK As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameKODS_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents CmbNameKODS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectKODOP As System.Windows.Forms.Button
    Friend WithEvents tbKODOP As System.Windows.Forms.TextBox
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents lbDIRECTION As System.Windows.Forms.Label
    Friend WithEvents cmbKODOP As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grbDogovorInfo As System.Windows.Forms.GroupBox
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents tbD_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
End Class
