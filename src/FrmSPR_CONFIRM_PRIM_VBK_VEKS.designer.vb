<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSPR_CONFIRM_PRIM_VBK_VEKS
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSPR_CONFIRM_PRIM_VBK_VEKS))
    Me.gbPRIM = New System.Windows.Forms.GroupBox()
    Me.BtnClrPrimVeks = New System.Windows.Forms.Button()
    Me.tbPRIM_VEKS = New System.Windows.Forms.TextBox()
    Me.gbVEKS = New System.Windows.Forms.GroupBox()
    Me.cmbPR_OPL = New System.Windows.Forms.ComboBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.tbSUMP = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
    Me.cmbVALP = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.tbD_OPL = New System.Windows.Forms.TextBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.cmbName_KODS = New System.Windows.Forms.ComboBox()
    Me.cmbKODS = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.tbD_VEKS = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.tbSROK = New System.Windows.Forms.TextBox()
    Me.Label50 = New System.Windows.Forms.Label()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.gbPRIM.SuspendLayout()
    Me.gbVEKS.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'gbPRIM
    '
    Me.gbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbPRIM.Controls.Add(Me.BtnClrPrimVeks)
    Me.gbPRIM.Controls.Add(Me.tbPRIM_VEKS)
    Me.gbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbPRIM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gbPRIM.Location = New System.Drawing.Point(12, 295)
    Me.gbPRIM.Name = "gbPRIM"
    Me.gbPRIM.Size = New System.Drawing.Size(734, 55)
    Me.gbPRIM.TabIndex = 30
    Me.gbPRIM.TabStop = False
    Me.gbPRIM.Text = "Информация о ценной бумаге (векселе)"
    '
    'BtnClrPrimVeks
    '
    Me.BtnClrPrimVeks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnClrPrimVeks.Image = Global.ELSANOR.My.Resources.Resources.img_Clear_16x16
    Me.BtnClrPrimVeks.Location = New System.Drawing.Point(698, 23)
    Me.BtnClrPrimVeks.Name = "BtnClrPrimVeks"
    Me.BtnClrPrimVeks.Size = New System.Drawing.Size(26, 22)
    Me.BtnClrPrimVeks.TabIndex = 32
    Me.BtnClrPrimVeks.TabStop = False
    Me.BtnClrPrimVeks.TextAlign = System.Drawing.ContentAlignment.TopLeft
    '
    'tbPRIM_VEKS
    '
    Me.tbPRIM_VEKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbPRIM_VEKS.Location = New System.Drawing.Point(11, 24)
    Me.tbPRIM_VEKS.MaxLength = 10
    Me.tbPRIM_VEKS.Name = "tbPRIM_VEKS"
    Me.tbPRIM_VEKS.ReadOnly = True
    Me.tbPRIM_VEKS.Size = New System.Drawing.Size(681, 20)
    Me.tbPRIM_VEKS.TabIndex = 31
    Me.tbPRIM_VEKS.TabStop = False
    '
    'gbVEKS
    '
    Me.gbVEKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbVEKS.Controls.Add(Me.cmbPR_OPL)
    Me.gbVEKS.Controls.Add(Me.Label9)
    Me.gbVEKS.Controls.Add(Me.GroupBox1)
    Me.gbVEKS.Controls.Add(Me.cmbName_KODS)
    Me.gbVEKS.Controls.Add(Me.cmbKODS)
    Me.gbVEKS.Controls.Add(Me.Label5)
    Me.gbVEKS.Controls.Add(Me.tbD_VEKS)
    Me.gbVEKS.Controls.Add(Me.Label4)
    Me.gbVEKS.Controls.Add(Me.tbSROK)
    Me.gbVEKS.Controls.Add(Me.Label50)
    Me.gbVEKS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbVEKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gbVEKS.Location = New System.Drawing.Point(12, 8)
    Me.gbVEKS.Name = "gbVEKS"
    Me.gbVEKS.Size = New System.Drawing.Size(734, 281)
    Me.gbVEKS.TabIndex = 0
    Me.gbVEKS.TabStop = False
    Me.gbVEKS.Text = "Информация о ценной бумаге (векселе)"
    '
    'cmbPR_OPL
    '
    Me.cmbPR_OPL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbPR_OPL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPR_OPL.ItemHeight = 13
    Me.cmbPR_OPL.Location = New System.Drawing.Point(331, 95)
    Me.cmbPR_OPL.Name = "cmbPR_OPL"
    Me.cmbPR_OPL.Size = New System.Drawing.Size(393, 21)
    Me.cmbPR_OPL.TabIndex = 25
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.Color.Silver
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(8, 95)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(316, 20)
    Me.Label9.TabIndex = 26
    Me.Label9.Text = "Признак оплаты ценной бумаги (векселя)"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.tbSUMP)
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.cmbNameVALP)
    Me.GroupBox1.Controls.Add(Me.cmbVALP)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.tbD_OPL)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.GroupBox1.Location = New System.Drawing.Point(11, 131)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(713, 141)
    Me.GroupBox1.TabIndex = 25
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Информация, указываемая при снятии с учёта контракта (кредитного договора)"
    '
    'tbSUMP
    '
    Me.tbSUMP.Location = New System.Drawing.Point(175, 111)
    Me.tbSUMP.MaxLength = 20
    Me.tbSUMP.Name = "tbSUMP"
    Me.tbSUMP.Size = New System.Drawing.Size(204, 20)
    Me.tbSUMP.TabIndex = 29
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.Silver
    Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label7.Location = New System.Drawing.Point(8, 111)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(161, 20)
    Me.Label7.TabIndex = 21
    Me.Label7.Text = "Сумма в валюте платежа"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmbNameVALP
    '
    Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbNameVALP.ItemHeight = 13
    Me.cmbNameVALP.Location = New System.Drawing.Point(290, 81)
    Me.cmbNameVALP.Name = "cmbNameVALP"
    Me.cmbNameVALP.Size = New System.Drawing.Size(417, 21)
    Me.cmbNameVALP.TabIndex = 28
    Me.cmbNameVALP.TabStop = False
    '
    'cmbVALP
    '
    Me.cmbVALP.ItemHeight = 13
    Me.cmbVALP.Location = New System.Drawing.Point(175, 81)
    Me.cmbVALP.MaxLength = 3
    Me.cmbVALP.Name = "cmbVALP"
    Me.cmbVALP.Size = New System.Drawing.Size(107, 21)
    Me.cmbVALP.TabIndex = 27
    '
    'Label6
    '
    Me.Label6.BackColor = System.Drawing.Color.Silver
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(8, 82)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(161, 20)
    Me.Label6.TabIndex = 18
    Me.Label6.Text = "Код валюты платежа"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbD_OPL
    '
    Me.tbD_OPL.Location = New System.Drawing.Point(600, 19)
    Me.tbD_OPL.MaxLength = 10
    Me.tbD_OPL.Name = "tbD_OPL"
    Me.tbD_OPL.Size = New System.Drawing.Size(107, 20)
    Me.tbD_OPL.TabIndex = 26
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.Color.Silver
    Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label8.Location = New System.Drawing.Point(8, 19)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(586, 52)
    Me.Label8.TabIndex = 14
    Me.Label8.Text = "Дата оплаты ценной бумаги (векселя) или Дата передачи ценной бумаги (векселя) по " & _
        "индоссаменту и (или) в связи с уступкой требования (цессии) путем совершения на " & _
        "ней именных передаточных надписей"
    '
    'cmbName_KODS
    '
    Me.cmbName_KODS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbName_KODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbName_KODS.ItemHeight = 13
    Me.cmbName_KODS.Location = New System.Drawing.Point(396, 70)
    Me.cmbName_KODS.Name = "cmbName_KODS"
    Me.cmbName_KODS.Size = New System.Drawing.Size(328, 21)
    Me.cmbName_KODS.TabIndex = 24
    Me.cmbName_KODS.TabStop = False
    '
    'cmbKODS
    '
    Me.cmbKODS.ItemHeight = 13
    Me.cmbKODS.Location = New System.Drawing.Point(331, 70)
    Me.cmbKODS.MaxLength = 3
    Me.cmbKODS.Name = "cmbKODS"
    Me.cmbKODS.Size = New System.Drawing.Size(59, 21)
    Me.cmbKODS.TabIndex = 23
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.Silver
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(8, 70)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(316, 20)
    Me.Label5.TabIndex = 17
    Me.Label5.Text = "Код страны составления ценной бумаги (векселя)"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbD_VEKS
    '
    Me.tbD_VEKS.Location = New System.Drawing.Point(331, 45)
    Me.tbD_VEKS.MaxLength = 10
    Me.tbD_VEKS.Name = "tbD_VEKS"
    Me.tbD_VEKS.Size = New System.Drawing.Size(107, 20)
    Me.tbD_VEKS.TabIndex = 4
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Silver
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(8, 45)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(316, 20)
    Me.Label4.TabIndex = 15
    Me.Label4.Text = "Дата составления ценной бумаги (векселя)"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbSROK
    '
    Me.tbSROK.Location = New System.Drawing.Point(331, 20)
    Me.tbSROK.MaxLength = 10
    Me.tbSROK.Name = "tbSROK"
    Me.tbSROK.Size = New System.Drawing.Size(107, 20)
    Me.tbSROK.TabIndex = 3
    '
    'Label50
    '
    Me.Label50.BackColor = System.Drawing.Color.Silver
    Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label50.Location = New System.Drawing.Point(8, 20)
    Me.Label50.Name = "Label50"
    Me.Label50.Size = New System.Drawing.Size(316, 20)
    Me.Label50.TabIndex = 14
    Me.Label50.Text = "Срок платежа "
    Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btnExit
    '
    Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.btnExit.Location = New System.Drawing.Point(595, 362)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(152, 23)
    Me.btnExit.TabIndex = 13
    Me.btnExit.Text = "Закрыть"
    '
    'FrmSPR_CONFIRM_PRIM_VBK_VEKS
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(758, 392)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.gbVEKS)
    Me.Controls.Add(Me.gbPRIM)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FrmSPR_CONFIRM_PRIM_VBK_VEKS"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Информация о ценной бумаге (векселе)"
    Me.gbPRIM.ResumeLayout(False)
    Me.gbPRIM.PerformLayout()
    Me.gbVEKS.ResumeLayout(False)
    Me.gbVEKS.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents gbPRIM As System.Windows.Forms.GroupBox
  Friend WithEvents tbPRIM_VEKS As System.Windows.Forms.TextBox
  Friend WithEvents gbVEKS As System.Windows.Forms.GroupBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents tbD_VEKS As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents tbSROK As System.Windows.Forms.TextBox
  Friend WithEvents Label50 As System.Windows.Forms.Label
  Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents tbD_OPL As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents cmbName_KODS As System.Windows.Forms.ComboBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
  Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents BtnClrPrimVeks As System.Windows.Forms.Button
  Friend WithEvents cmbPR_OPL As System.Windows.Forms.ComboBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
