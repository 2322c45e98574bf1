<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerUVED_RUB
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerUVED_RUB))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbE_MAIL = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.rbtnNameRText = New System.Windows.Forms.RadioButton()
        Me.rbtnNameR = New System.Windows.Forms.RadioButton()
        Me.tbNameRText = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cmbFormat_CurrentDate = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmbFormat_D_REFER = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblCount_Symbols = New System.Windows.Forms.Label()
        Me.chkPADL_NPP = New System.Windows.Forms.CheckBox()
        Me.NumUpDnCount_Symbols = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbFreeText7 = New System.Windows.Forms.TextBox()
        Me.tbFreeText6 = New System.Windows.Forms.TextBox()
        Me.tbFreeText5 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbFreeText4 = New System.Windows.Forms.TextBox()
        Me.tbFreeText2 = New System.Windows.Forms.TextBox()
        Me.tbFreeText3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbFreeText1 = New System.Windows.Forms.TextBox()
        Me.BtnDownEnd = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.BtnUpBegin = New System.Windows.Forms.Button()
        Me.ChkListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbFileName = New System.Windows.Forms.TextBox()
        Me.TTBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumUpDnCount_Symbols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(484, 563)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.BtnDownEnd)
        Me.GroupBox1.Controls.Add(Me.btnDown)
        Me.GroupBox1.Controls.Add(Me.btnUp)
        Me.GroupBox1.Controls.Add(Me.BtnUpBegin)
        Me.GroupBox1.Controls.Add(Me.ChkListBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(568, 493)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Элементы, входящие в имя файла уведомления"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbE_MAIL)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox11.Location = New System.Drawing.Point(8, 440)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(552, 48)
        Me.GroupBox11.TabIndex = 41
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "При отсутствии E-mail Клиента Банка указывать"
        '
        'tbE_MAIL
        '
        Me.tbE_MAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbE_MAIL.Location = New System.Drawing.Point(8, 16)
        Me.tbE_MAIL.MaxLength = 20
        Me.tbE_MAIL.Name = "tbE_MAIL"
        Me.tbE_MAIL.Size = New System.Drawing.Size(536, 20)
        Me.tbE_MAIL.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.rbtnNameRText)
        Me.GroupBox10.Controls.Add(Me.rbtnNameR)
        Me.GroupBox10.Controls.Add(Me.tbNameRText)
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox10.Location = New System.Drawing.Point(8, 368)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(552, 70)
        Me.GroupBox10.TabIndex = 40
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "При отсутствии краткого наименования Клиента Банка указывать"
        '
        'rbtnNameRText
        '
        Me.rbtnNameRText.AutoSize = True
        Me.rbtnNameRText.ForeColor = System.Drawing.Color.Black
        Me.rbtnNameRText.Location = New System.Drawing.Point(8, 41)
        Me.rbtnNameRText.Name = "rbtnNameRText"
        Me.rbtnNameRText.Size = New System.Drawing.Size(150, 17)
        Me.rbtnNameRText.TabIndex = 2
        Me.rbtnNameRText.TabStop = True
        Me.rbtnNameRText.Text = "Произвольный текст"
        Me.rbtnNameRText.UseVisualStyleBackColor = True
        '
        'rbtnNameR
        '
        Me.rbtnNameR.AutoSize = True
        Me.rbtnNameR.ForeColor = System.Drawing.Color.Black
        Me.rbtnNameR.Location = New System.Drawing.Point(8, 18)
        Me.rbtnNameR.Name = "rbtnNameR"
        Me.rbtnNameR.Size = New System.Drawing.Size(252, 17)
        Me.rbtnNameR.TabIndex = 1
        Me.rbtnNameR.TabStop = True
        Me.rbtnNameR.Text = "Полное наименование Клиента Банка"
        Me.rbtnNameR.UseVisualStyleBackColor = True
        '
        'tbNameRText
        '
        Me.tbNameRText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameRText.Location = New System.Drawing.Point(164, 40)
        Me.tbNameRText.MaxLength = 50
        Me.tbNameRText.Name = "tbNameRText"
        Me.tbNameRText.Size = New System.Drawing.Size(380, 20)
        Me.tbNameRText.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.cmbFormat_CurrentDate)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox9.Location = New System.Drawing.Point(299, 263)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(260, 48)
        Me.GroupBox9.TabIndex = 39
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Формат Текущей даты"
        '
        'cmbFormat_CurrentDate
        '
        Me.cmbFormat_CurrentDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFormat_CurrentDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat_CurrentDate.Items.AddRange(New Object() {"ГГГГ_ММ_ДД", "ДД_MM_ГГГГ", "ГГГГММДД", "ДДММГГГГ", "ГГГГ_ММ_ДД_ЧЧ_ММ_СС", "ДД_ММ_ГГГГ_ЧЧ_ММ_СС", "ГГГГММДДЧЧММСС", "ДДММГГГГЧЧММСС"})
        Me.cmbFormat_CurrentDate.Location = New System.Drawing.Point(8, 16)
        Me.cmbFormat_CurrentDate.Name = "cmbFormat_CurrentDate"
        Me.cmbFormat_CurrentDate.Size = New System.Drawing.Size(244, 21)
        Me.cmbFormat_CurrentDate.TabIndex = 0
        Me.TTBtn.SetToolTip(Me.cmbFormat_CurrentDate, "Формат Даты платежа")
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.cmbFormat_D_REFER)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(8, 263)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Формат Даты платежа"
        '
        'cmbFormat_D_REFER
        '
        Me.cmbFormat_D_REFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFormat_D_REFER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat_D_REFER.Items.AddRange(New Object() {"ГГГГ_ММ_ДД", "ДД_MM_ГГГГ", "ГГГГММДД", "ДДММГГГГ"})
        Me.cmbFormat_D_REFER.Location = New System.Drawing.Point(8, 16)
        Me.cmbFormat_D_REFER.Name = "cmbFormat_D_REFER"
        Me.cmbFormat_D_REFER.Size = New System.Drawing.Size(269, 21)
        Me.cmbFormat_D_REFER.TabIndex = 0
        Me.TTBtn.SetToolTip(Me.cmbFormat_D_REFER, "Формат Даты платежа")
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.lblCount_Symbols)
        Me.GroupBox7.Controls.Add(Me.chkPADL_NPP)
        Me.GroupBox7.Controls.Add(Me.NumUpDnCount_Symbols)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(8, 215)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(552, 48)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Формат Номера платежа"
        Me.TTBtn.SetToolTip(Me.GroupBox7, "Формат Номера платежа")
        '
        'lblCount_Symbols
        '
        Me.lblCount_Symbols.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount_Symbols.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCount_Symbols.Location = New System.Drawing.Point(176, 16)
        Me.lblCount_Symbols.Name = "lblCount_Symbols"
        Me.lblCount_Symbols.Size = New System.Drawing.Size(224, 24)
        Me.lblCount_Symbols.TabIndex = 1
        Me.lblCount_Symbols.Text = "Общее количество знаков"
        Me.lblCount_Symbols.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPADL_NPP
        '
        Me.chkPADL_NPP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPADL_NPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPADL_NPP.Location = New System.Drawing.Point(8, 16)
        Me.chkPADL_NPP.Name = "chkPADL_NPP"
        Me.chkPADL_NPP.Size = New System.Drawing.Size(160, 24)
        Me.chkPADL_NPP.TabIndex = 0
        Me.chkPADL_NPP.Text = "Вывод нулей в начале"
        '
        'NumUpDnCount_Symbols
        '
        Me.NumUpDnCount_Symbols.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NumUpDnCount_Symbols.Location = New System.Drawing.Point(400, 16)
        Me.NumUpDnCount_Symbols.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumUpDnCount_Symbols.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumUpDnCount_Symbols.Name = "NumUpDnCount_Symbols"
        Me.NumUpDnCount_Symbols.Size = New System.Drawing.Size(40, 20)
        Me.NumUpDnCount_Symbols.TabIndex = 2
        Me.NumUpDnCount_Symbols.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbINN)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(8, 316)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(552, 48)
        Me.GroupBox6.TabIndex = 36
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "При отсутствии ИНН Клиента Банка указывать"
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Location = New System.Drawing.Point(8, 16)
        Me.tbINN.MaxLength = 20
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(536, 20)
        Me.tbINN.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tbFreeText7)
        Me.GroupBox2.Controls.Add(Me.tbFreeText6)
        Me.GroupBox2.Controls.Add(Me.tbFreeText5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbFreeText4)
        Me.GroupBox2.Controls.Add(Me.tbFreeText2)
        Me.GroupBox2.Controls.Add(Me.tbFreeText3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tbFreeText1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(336, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 198)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Произвольный текст"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 24)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "7."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 24)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "6."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 24)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "5."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFreeText7
        '
        Me.tbFreeText7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText7.Location = New System.Drawing.Point(32, 160)
        Me.tbFreeText7.MaxLength = 20
        Me.tbFreeText7.Name = "tbFreeText7"
        Me.tbFreeText7.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText7.TabIndex = 38
        Me.tbFreeText7.Text = "_"
        '
        'tbFreeText6
        '
        Me.tbFreeText6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText6.Location = New System.Drawing.Point(32, 136)
        Me.tbFreeText6.MaxLength = 20
        Me.tbFreeText6.Name = "tbFreeText6"
        Me.tbFreeText6.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText6.TabIndex = 37
        Me.tbFreeText6.Text = "_"
        '
        'tbFreeText5
        '
        Me.tbFreeText5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText5.Location = New System.Drawing.Point(32, 112)
        Me.tbFreeText5.MaxLength = 20
        Me.tbFreeText5.Name = "tbFreeText5"
        Me.tbFreeText5.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText5.TabIndex = 36
        Me.tbFreeText5.Text = "_"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 24)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "4."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 24)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "3."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "2."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFreeText4
        '
        Me.tbFreeText4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText4.Location = New System.Drawing.Point(32, 88)
        Me.tbFreeText4.MaxLength = 20
        Me.tbFreeText4.Name = "tbFreeText4"
        Me.tbFreeText4.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText4.TabIndex = 31
        Me.tbFreeText4.Text = "_"
        '
        'tbFreeText2
        '
        Me.tbFreeText2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText2.Location = New System.Drawing.Point(32, 40)
        Me.tbFreeText2.MaxLength = 20
        Me.tbFreeText2.Name = "tbFreeText2"
        Me.tbFreeText2.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText2.TabIndex = 29
        Me.tbFreeText2.Text = "_"
        '
        'tbFreeText3
        '
        Me.tbFreeText3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText3.Location = New System.Drawing.Point(32, 64)
        Me.tbFreeText3.MaxLength = 20
        Me.tbFreeText3.Name = "tbFreeText3"
        Me.tbFreeText3.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText3.TabIndex = 30
        Me.tbFreeText3.Text = "_"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "1."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbFreeText1
        '
        Me.tbFreeText1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFreeText1.Location = New System.Drawing.Point(32, 16)
        Me.tbFreeText1.MaxLength = 20
        Me.tbFreeText1.Name = "tbFreeText1"
        Me.tbFreeText1.Size = New System.Drawing.Size(184, 20)
        Me.tbFreeText1.TabIndex = 28
        Me.tbFreeText1.Text = "_"
        '
        'BtnDownEnd
        '
        Me.BtnDownEnd.Image = CType(resources.GetObject("BtnDownEnd.Image"), System.Drawing.Image)
        Me.BtnDownEnd.Location = New System.Drawing.Point(8, 184)
        Me.BtnDownEnd.Name = "BtnDownEnd"
        Me.BtnDownEnd.Size = New System.Drawing.Size(26, 20)
        Me.BtnDownEnd.TabIndex = 27
        Me.TTBtn.SetToolTip(Me.BtnDownEnd, "В конец списка")
        '
        'btnDown
        '
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(8, 128)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(26, 20)
        Me.btnDown.TabIndex = 26
        Me.TTBtn.SetToolTip(Me.btnDown, "Вниз на одну позицию")
        '
        'btnUp
        '
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(8, 72)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(26, 20)
        Me.btnUp.TabIndex = 25
        Me.TTBtn.SetToolTip(Me.btnUp, "Вверх на одну позицию")
        '
        'BtnUpBegin
        '
        Me.BtnUpBegin.Image = CType(resources.GetObject("BtnUpBegin.Image"), System.Drawing.Image)
        Me.BtnUpBegin.Location = New System.Drawing.Point(8, 24)
        Me.BtnUpBegin.Name = "BtnUpBegin"
        Me.BtnUpBegin.Size = New System.Drawing.Size(26, 20)
        Me.BtnUpBegin.TabIndex = 24
        Me.TTBtn.SetToolTip(Me.BtnUpBegin, "В начало списка")
        '
        'ChkListBox1
        '
        Me.ChkListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkListBox1.CheckOnClick = True
        Me.ChkListBox1.Location = New System.Drawing.Point(40, 24)
        Me.ChkListBox1.Name = "ChkListBox1"
        Me.ChkListBox1.Size = New System.Drawing.Size(288, 184)
        Me.ChkListBox1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbFileName)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 507)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(568, 48)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Пример имени файла уведомления"
        '
        'tbFileName
        '
        Me.tbFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFileName.Location = New System.Drawing.Point(8, 16)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(552, 20)
        Me.tbFileName.TabIndex = 0
        Me.tbFileName.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 132)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(432, 48)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(7, 563)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Сохранить"
        '
        'FrmTunerUVED_RUB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(582, 592)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmTunerUVED_RUB"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmTunerFileName"
        Me.Text = "Настройка имени файла уведомления о поступлении валюты РФ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.NumUpDnCount_Symbols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents BtnDownEnd As System.Windows.Forms.Button
    Friend WithEvents BtnUpBegin As System.Windows.Forms.Button
    Friend WithEvents TTBtn As System.Windows.Forms.ToolTip
    Friend WithEvents tbFreeText1 As System.Windows.Forms.TextBox
    Friend WithEvents tbFreeText2 As System.Windows.Forms.TextBox
    Friend WithEvents tbFreeText3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbFreeText4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPADL_NPP As System.Windows.Forms.CheckBox
    Friend WithEvents NumUpDnCount_Symbols As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCount_Symbols As System.Windows.Forms.Label
    Friend WithEvents tbFreeText5 As System.Windows.Forms.TextBox
    Friend WithEvents tbFreeText6 As System.Windows.Forms.TextBox
    Friend WithEvents tbFreeText7 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFormat_D_REFER As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFormat_CurrentDate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnNameRText As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNameR As System.Windows.Forms.RadioButton
    Friend WithEvents tbNameRText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbE_MAIL As System.Windows.Forms.TextBox
End Class
