<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUK_Close
	Inherits System.Windows.Forms.Form

	'Форма переопределяет dispose для очистки списка компонентов.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TabUK_Close = New System.Windows.Forms.TabControl()
		Me.TabClose = New System.Windows.Forms.TabPage()
		Me.grbResidentInfo = New System.Windows.Forms.GroupBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cmbP_KODS_Name = New System.Windows.Forms.ComboBox()
		Me.cmbP_KODS = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cmbP_PRIZ_CREDITOR = New System.Windows.Forms.ComboBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.tbDOCUMENT_DATE = New System.Windows.Forms.TextBox()
		Me.lbD_DOC = New System.Windows.Forms.Label()
		Me.tbDOCUMENT_NUMBER = New System.Windows.Forms.TextBox()
		Me.lbN_DOC = New System.Windows.Forms.Label()
		Me.tb8_DGR = New System.Windows.Forms.TextBox()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.tb8_KPP = New System.Windows.Forms.TextBox()
		Me.tb8_INN = New System.Windows.Forms.TextBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.tb8_OGRN = New System.Windows.Forms.TextBox()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.tb8_Office = New System.Windows.Forms.TextBox()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.tb8_Korpus = New System.Windows.Forms.TextBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.tb8_House = New System.Windows.Forms.TextBox()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.tb8_Street = New System.Windows.Forms.TextBox()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.tb8_Punkt = New System.Windows.Forms.TextBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.tb8_City = New System.Windows.Forms.TextBox()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.tb8_Region = New System.Windows.Forms.TextBox()
		Me.Label36 = New System.Windows.Forms.Label()
		Me.tb8_Sub = New System.Windows.Forms.TextBox()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.tb8_NameR = New System.Windows.Forms.TextBox()
		Me.Label41 = New System.Windows.Forms.Label()
		Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox()
		Me.lbOSNOV = New System.Windows.Forms.Label()
		Me.lbD_CLOSE = New System.Windows.Forms.Label()
		Me.tbD_CLOSE = New System.Windows.Forms.TextBox()
		Me.TabVBKInfo = New System.Windows.Forms.TabPage()
		Me.gbUpolnomR2 = New System.Windows.Forms.GroupBox()
		Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
		Me.tbDatePodpisiR2 = New System.Windows.Forms.TextBox()
		Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.chkUseDOC_PRED = New System.Windows.Forms.CheckBox()
		Me.gbUpolnomR1 = New System.Windows.Forms.GroupBox()
		Me.tbDOLUpolnomR1 = New System.Windows.Forms.ComboBox()
		Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
		Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.gbDOC_PRED = New System.Windows.Forms.GroupBox()
		Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox()
		Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.tbDOLUpolnomB = New System.Windows.Forms.ComboBox()
		Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
		Me.tbDatePodpisiB = New System.Windows.Forms.TextBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.TabPrint = New System.Windows.Forms.TabPage()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.ChkPrintVBK = New System.Windows.Forms.CheckBox()
		Me.ChkPrintPS = New System.Windows.Forms.CheckBox()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.lbCopies = New System.Windows.Forms.Label()
		Me.nudCopies = New System.Windows.Forms.NumericUpDown()
		Me.rbPdf = New System.Windows.Forms.RadioButton()
		Me.rbDoc = New System.Windows.Forms.RadioButton()
		Me.lbFormat = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.tbPathToFile = New System.Windows.Forms.TextBox()
		Me.BtnFolderBrowser = New System.Windows.Forms.Button()
		Me.ChkPrintToFile = New System.Windows.Forms.CheckBox()
		Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox()
		Me.btnClose = New System.Windows.Forms.Button()
		Me.btnUK_Close = New System.Windows.Forms.Button()
		Me.ttO_CLOSE = New System.Windows.Forms.ToolTip(Me.components)
		Me.lbPrint = New System.Windows.Forms.Label()
		Me.TabUK_Close.SuspendLayout()
		Me.TabClose.SuspendLayout()
		Me.grbResidentInfo.SuspendLayout()
		Me.TabVBKInfo.SuspendLayout()
		Me.gbUpolnomR2.SuspendLayout()
		Me.gbUpolnomR1.SuspendLayout()
		Me.gbDOC_PRED.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.TabPrint.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TabUK_Close
		'
		Me.TabUK_Close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.TabUK_Close.Appearance = System.Windows.Forms.TabAppearance.Buttons
		Me.TabUK_Close.Controls.Add(Me.TabClose)
		Me.TabUK_Close.Controls.Add(Me.TabVBKInfo)
		Me.TabUK_Close.Controls.Add(Me.TabPrint)
		Me.TabUK_Close.Location = New System.Drawing.Point(2, 5)
		Me.TabUK_Close.Name = "TabUK_Close"
		Me.TabUK_Close.SelectedIndex = 0
		Me.TabUK_Close.Size = New System.Drawing.Size(863, 461)
		Me.TabUK_Close.TabIndex = 0
		Me.TabUK_Close.TabStop = False
		'
		'TabClose
		'
		Me.TabClose.BackColor = System.Drawing.SystemColors.Control
		Me.TabClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TabClose.Controls.Add(Me.grbResidentInfo)
		Me.TabClose.Controls.Add(Me.cmbO_CLOSE)
		Me.TabClose.Controls.Add(Me.lbOSNOV)
		Me.TabClose.Controls.Add(Me.lbD_CLOSE)
		Me.TabClose.Controls.Add(Me.tbD_CLOSE)
		Me.TabClose.Location = New System.Drawing.Point(4, 25)
		Me.TabClose.Name = "TabClose"
		Me.TabClose.Padding = New System.Windows.Forms.Padding(3)
		Me.TabClose.Size = New System.Drawing.Size(855, 432)
		Me.TabClose.TabIndex = 0
		Me.TabClose.Text = "Снятие с учета"
		Me.TabClose.UseVisualStyleBackColor = True
		'
		'grbResidentInfo
		'
		Me.grbResidentInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grbResidentInfo.Controls.Add(Me.Label3)
		Me.grbResidentInfo.Controls.Add(Me.cmbP_KODS_Name)
		Me.grbResidentInfo.Controls.Add(Me.cmbP_KODS)
		Me.grbResidentInfo.Controls.Add(Me.Label2)
		Me.grbResidentInfo.Controls.Add(Me.cmbP_PRIZ_CREDITOR)
		Me.grbResidentInfo.Controls.Add(Me.Label1)
		Me.grbResidentInfo.Controls.Add(Me.tbDOCUMENT_DATE)
		Me.grbResidentInfo.Controls.Add(Me.lbD_DOC)
		Me.grbResidentInfo.Controls.Add(Me.tbDOCUMENT_NUMBER)
		Me.grbResidentInfo.Controls.Add(Me.lbN_DOC)
		Me.grbResidentInfo.Controls.Add(Me.tb8_DGR)
		Me.grbResidentInfo.Controls.Add(Me.Label17)
		Me.grbResidentInfo.Controls.Add(Me.tb8_KPP)
		Me.grbResidentInfo.Controls.Add(Me.tb8_INN)
		Me.grbResidentInfo.Controls.Add(Me.Label19)
		Me.grbResidentInfo.Controls.Add(Me.tb8_OGRN)
		Me.grbResidentInfo.Controls.Add(Me.Label20)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Office)
		Me.grbResidentInfo.Controls.Add(Me.Label21)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Korpus)
		Me.grbResidentInfo.Controls.Add(Me.Label22)
		Me.grbResidentInfo.Controls.Add(Me.tb8_House)
		Me.grbResidentInfo.Controls.Add(Me.Label23)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Street)
		Me.grbResidentInfo.Controls.Add(Me.Label24)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Punkt)
		Me.grbResidentInfo.Controls.Add(Me.Label25)
		Me.grbResidentInfo.Controls.Add(Me.tb8_City)
		Me.grbResidentInfo.Controls.Add(Me.Label35)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Region)
		Me.grbResidentInfo.Controls.Add(Me.Label36)
		Me.grbResidentInfo.Controls.Add(Me.tb8_Sub)
		Me.grbResidentInfo.Controls.Add(Me.Label37)
		Me.grbResidentInfo.Controls.Add(Me.tb8_NameR)
		Me.grbResidentInfo.Controls.Add(Me.Label41)
		Me.grbResidentInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.grbResidentInfo.Location = New System.Drawing.Point(6, 62)
		Me.grbResidentInfo.Name = "grbResidentInfo"
		Me.grbResidentInfo.Size = New System.Drawing.Size(840, 362)
		Me.grbResidentInfo.TabIndex = 3
		Me.grbResidentInfo.TabStop = False
		Me.grbResidentInfo.Text = "Сведения о резиденте (нерезиденте), которому переходят права (требования) (на кот" &
    "орого переводится долг), о новом кредиторе - физическом лице"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Silver
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 329)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(497, 20)
		Me.Label3.TabIndex = 157
		Me.Label3.Text = "Код страны государственной регистрации (места нахождения) нерезидента"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbP_KODS_Name
		'
		Me.cmbP_KODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbP_KODS_Name.DisplayMember = "NAMES"
		Me.cmbP_KODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbP_KODS_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbP_KODS_Name.FormattingEnabled = True
		Me.cmbP_KODS_Name.Location = New System.Drawing.Point(597, 329)
		Me.cmbP_KODS_Name.MaxLength = 250
		Me.cmbP_KODS_Name.Name = "cmbP_KODS_Name"
		Me.cmbP_KODS_Name.Size = New System.Drawing.Size(237, 21)
		Me.cmbP_KODS_Name.TabIndex = 20
		Me.cmbP_KODS_Name.TabStop = False
		Me.cmbP_KODS_Name.ValueMember = "KOD"
		'
		'cmbP_KODS
		'
		Me.cmbP_KODS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cmbP_KODS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cmbP_KODS.DisplayMember = "KOD"
		Me.cmbP_KODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbP_KODS.FormattingEnabled = True
		Me.cmbP_KODS.Location = New System.Drawing.Point(509, 329)
		Me.cmbP_KODS.MaxLength = 3
		Me.cmbP_KODS.Name = "cmbP_KODS"
		Me.cmbP_KODS.Size = New System.Drawing.Size(81, 21)
		Me.cmbP_KODS.TabIndex = 19
		Me.cmbP_KODS.ValueMember = "KOD"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Silver
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(6, 15)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(549, 20)
		Me.Label2.TabIndex = 154
		Me.Label2.Text = "Признак лица, которому переходят права (требования) (на которое переводится долг)"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbP_PRIZ_CREDITOR
		'
		Me.cmbP_PRIZ_CREDITOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbP_PRIZ_CREDITOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbP_PRIZ_CREDITOR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmbP_PRIZ_CREDITOR.FormattingEnabled = True
		Me.cmbP_PRIZ_CREDITOR.Items.AddRange(New Object() {"", "резидент", "новый кредитор - физическое лицо - резидент", "нерезидент"})
		Me.cmbP_PRIZ_CREDITOR.Location = New System.Drawing.Point(561, 15)
		Me.cmbP_PRIZ_CREDITOR.Name = "cmbP_PRIZ_CREDITOR"
		Me.cmbP_PRIZ_CREDITOR.Size = New System.Drawing.Size(273, 21)
		Me.cmbP_PRIZ_CREDITOR.TabIndex = 3
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(480, 256)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(13, 17)
		Me.Label1.TabIndex = 151
		Me.Label1.Text = "/"
		'
		'tbDOCUMENT_DATE
		'
		Me.tbDOCUMENT_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDOCUMENT_DATE.Location = New System.Drawing.Point(597, 304)
		Me.tbDOCUMENT_DATE.MaxLength = 10
		Me.tbDOCUMENT_DATE.Name = "tbDOCUMENT_DATE"
		Me.tbDOCUMENT_DATE.Size = New System.Drawing.Size(121, 20)
		Me.tbDOCUMENT_DATE.TabIndex = 18
		'
		'lbD_DOC
		'
		Me.lbD_DOC.BackColor = System.Drawing.Color.Silver
		Me.lbD_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbD_DOC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbD_DOC.Location = New System.Drawing.Point(6, 304)
		Me.lbD_DOC.Name = "lbD_DOC"
		Me.lbD_DOC.Size = New System.Drawing.Size(584, 20)
		Me.lbD_DOC.TabIndex = 150
		Me.lbD_DOC.Text = "Дата документа, подтверждающего уступку требования или перевод долга по контракту"
		Me.lbD_DOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tbDOCUMENT_NUMBER
		'
		Me.tbDOCUMENT_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbDOCUMENT_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDOCUMENT_NUMBER.Location = New System.Drawing.Point(597, 280)
		Me.tbDOCUMENT_NUMBER.MaxLength = 100
		Me.tbDOCUMENT_NUMBER.Name = "tbDOCUMENT_NUMBER"
		Me.tbDOCUMENT_NUMBER.Size = New System.Drawing.Size(237, 20)
		Me.tbDOCUMENT_NUMBER.TabIndex = 17
		'
		'lbN_DOC
		'
		Me.lbN_DOC.BackColor = System.Drawing.Color.Silver
		Me.lbN_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbN_DOC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbN_DOC.Location = New System.Drawing.Point(6, 280)
		Me.lbN_DOC.Name = "lbN_DOC"
		Me.lbN_DOC.Size = New System.Drawing.Size(584, 20)
		Me.lbN_DOC.TabIndex = 149
		Me.lbN_DOC.Text = "Номер документа, подтверждающего уступку требования или перевод долга по контракт" &
    "у"
		Me.lbN_DOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_DGR
		'
		Me.tb8_DGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_DGR.Location = New System.Drawing.Point(350, 232)
		Me.tb8_DGR.MaxLength = 10
		Me.tb8_DGR.Name = "tb8_DGR"
		Me.tb8_DGR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tb8_DGR.Size = New System.Drawing.Size(121, 20)
		Me.tb8_DGR.TabIndex = 14
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Silver
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(6, 232)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(338, 20)
		Me.Label17.TabIndex = 148
		Me.Label17.Text = "Дата внесения записи в государственный реестр"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_KPP
		'
		Me.tb8_KPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_KPP.Location = New System.Drawing.Point(502, 255)
		Me.tb8_KPP.MaxLength = 9
		Me.tb8_KPP.Name = "tb8_KPP"
		Me.tb8_KPP.Size = New System.Drawing.Size(243, 20)
		Me.tb8_KPP.TabIndex = 16
		'
		'tb8_INN
		'
		Me.tb8_INN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_INN.Location = New System.Drawing.Point(228, 255)
		Me.tb8_INN.MaxLength = 12
		Me.tb8_INN.Name = "tb8_INN"
		Me.tb8_INN.Size = New System.Drawing.Size(243, 20)
		Me.tb8_INN.TabIndex = 15
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.Silver
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(6, 256)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(216, 20)
		Me.Label19.TabIndex = 146
		Me.Label19.Text = "ИНН / КПП"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_OGRN
		'
		Me.tb8_OGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_OGRN.Location = New System.Drawing.Point(350, 208)
		Me.tb8_OGRN.MaxLength = 15
		Me.tb8_OGRN.Name = "tb8_OGRN"
		Me.tb8_OGRN.Size = New System.Drawing.Size(243, 20)
		Me.tb8_OGRN.TabIndex = 13
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Silver
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(6, 208)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(338, 20)
		Me.Label20.TabIndex = 145
		Me.Label20.Text = "Основной государственный регистрационный номер"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Office
		'
		Me.tb8_Office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Office.Location = New System.Drawing.Point(718, 182)
		Me.tb8_Office.MaxLength = 100
		Me.tb8_Office.Name = "tb8_Office"
		Me.tb8_Office.Size = New System.Drawing.Size(116, 20)
		Me.tb8_Office.TabIndex = 12
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.Silver
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(599, 184)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(114, 20)
		Me.Label21.TabIndex = 144
		Me.Label21.Text = "Офис (квартира)"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Korpus
		'
		Me.tb8_Korpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Korpus.Location = New System.Drawing.Point(477, 184)
		Me.tb8_Korpus.MaxLength = 100
		Me.tb8_Korpus.Name = "tb8_Korpus"
		Me.tb8_Korpus.Size = New System.Drawing.Size(116, 20)
		Me.tb8_Korpus.TabIndex = 11
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Silver
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(350, 184)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(121, 20)
		Me.Label22.TabIndex = 143
		Me.Label22.Text = "Корпус (строение)"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_House
		'
		Me.tb8_House.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_House.Location = New System.Drawing.Point(228, 184)
		Me.tb8_House.MaxLength = 100
		Me.tb8_House.Name = "tb8_House"
		Me.tb8_House.Size = New System.Drawing.Size(116, 20)
		Me.tb8_House.TabIndex = 10
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.Silver
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(6, 184)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(216, 20)
		Me.Label23.TabIndex = 142
		Me.Label23.Text = "Номер дома (владение)"
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Street
		'
		Me.tb8_Street.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_Street.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Street.Location = New System.Drawing.Point(228, 160)
		Me.tb8_Street.MaxLength = 250
		Me.tb8_Street.Name = "tb8_Street"
		Me.tb8_Street.Size = New System.Drawing.Size(606, 20)
		Me.tb8_Street.TabIndex = 9
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.Color.Silver
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(6, 160)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(216, 20)
		Me.Label24.TabIndex = 141
		Me.Label24.Text = "Улица (проспект, переулок и т.д.)"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Punkt
		'
		Me.tb8_Punkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_Punkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Punkt.Location = New System.Drawing.Point(228, 136)
		Me.tb8_Punkt.MaxLength = 250
		Me.tb8_Punkt.Name = "tb8_Punkt"
		Me.tb8_Punkt.Size = New System.Drawing.Size(606, 20)
		Me.tb8_Punkt.TabIndex = 8
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.Color.Silver
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(6, 136)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(216, 20)
		Me.Label25.TabIndex = 140
		Me.Label25.Text = "Населённый пункт"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_City
		'
		Me.tb8_City.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_City.Location = New System.Drawing.Point(228, 112)
		Me.tb8_City.MaxLength = 250
		Me.tb8_City.Name = "tb8_City"
		Me.tb8_City.Size = New System.Drawing.Size(606, 20)
		Me.tb8_City.TabIndex = 7
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.Color.Silver
		Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(6, 112)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(216, 20)
		Me.Label35.TabIndex = 139
		Me.Label35.Text = "Город"
		Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Region
		'
		Me.tb8_Region.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_Region.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Region.Location = New System.Drawing.Point(228, 88)
		Me.tb8_Region.MaxLength = 250
		Me.tb8_Region.Name = "tb8_Region"
		Me.tb8_Region.Size = New System.Drawing.Size(606, 20)
		Me.tb8_Region.TabIndex = 6
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.Color.Silver
		Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(6, 88)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(216, 20)
		Me.Label36.TabIndex = 138
		Me.Label36.Text = "Район"
		Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_Sub
		'
		Me.tb8_Sub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_Sub.Location = New System.Drawing.Point(228, 64)
		Me.tb8_Sub.MaxLength = 250
		Me.tb8_Sub.Name = "tb8_Sub"
		Me.tb8_Sub.Size = New System.Drawing.Size(606, 20)
		Me.tb8_Sub.TabIndex = 5
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.Color.Silver
		Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(6, 64)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(216, 20)
		Me.Label37.TabIndex = 137
		Me.Label37.Text = "Субъект РФ"
		Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tb8_NameR
		'
		Me.tb8_NameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tb8_NameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tb8_NameR.Location = New System.Drawing.Point(228, 40)
		Me.tb8_NameR.MaxLength = 300
		Me.tb8_NameR.Name = "tb8_NameR"
		Me.tb8_NameR.Size = New System.Drawing.Size(606, 20)
		Me.tb8_NameR.TabIndex = 4
		'
		'Label41
		'
		Me.Label41.BackColor = System.Drawing.Color.Silver
		Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(6, 40)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(216, 20)
		Me.Label41.TabIndex = 136
		Me.Label41.Text = "Наименование"
		Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbO_CLOSE
		'
		Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbO_CLOSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbO_CLOSE.Location = New System.Drawing.Point(320, 6)
		Me.cmbO_CLOSE.MaxLength = 50
		Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
		Me.cmbO_CLOSE.Size = New System.Drawing.Size(520, 21)
		Me.cmbO_CLOSE.TabIndex = 1
		'
		'lbOSNOV
		'
		Me.lbOSNOV.BackColor = System.Drawing.Color.Silver
		Me.lbOSNOV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbOSNOV.Location = New System.Drawing.Point(6, 6)
		Me.lbOSNOV.Name = "lbOSNOV"
		Me.lbOSNOV.Size = New System.Drawing.Size(308, 21)
		Me.lbOSNOV.TabIndex = 4
		Me.lbOSNOV.Text = "Основание снятия с учета контракта (договора)"
		Me.lbOSNOV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lbD_CLOSE
		'
		Me.lbD_CLOSE.BackColor = System.Drawing.Color.Silver
		Me.lbD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbD_CLOSE.Location = New System.Drawing.Point(6, 32)
		Me.lbD_CLOSE.Name = "lbD_CLOSE"
		Me.lbD_CLOSE.Size = New System.Drawing.Size(308, 20)
		Me.lbD_CLOSE.TabIndex = 6
		Me.lbD_CLOSE.Text = "Дата снятия с учета контракта (договора)"
		Me.lbD_CLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tbD_CLOSE
		'
		Me.tbD_CLOSE.Location = New System.Drawing.Point(320, 32)
		Me.tbD_CLOSE.Name = "tbD_CLOSE"
		Me.tbD_CLOSE.Size = New System.Drawing.Size(106, 20)
		Me.tbD_CLOSE.TabIndex = 2
		'
		'TabVBKInfo
		'
		Me.TabVBKInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TabVBKInfo.Controls.Add(Me.gbUpolnomR2)
		Me.TabVBKInfo.Controls.Add(Me.chkUseDOC_PRED)
		Me.TabVBKInfo.Controls.Add(Me.gbUpolnomR1)
		Me.TabVBKInfo.Controls.Add(Me.gbDOC_PRED)
		Me.TabVBKInfo.Controls.Add(Me.GroupBox5)
		Me.TabVBKInfo.Location = New System.Drawing.Point(4, 25)
		Me.TabVBKInfo.Name = "TabVBKInfo"
		Me.TabVBKInfo.Size = New System.Drawing.Size(855, 432)
		Me.TabVBKInfo.TabIndex = 2
		Me.TabVBKInfo.Text = "Информация для ВБК"
		Me.TabVBKInfo.UseVisualStyleBackColor = True
		'
		'gbUpolnomR2
		'
		Me.gbUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.gbUpolnomR2.Controls.Add(Me.cmbFIOUpolnomR2)
		Me.gbUpolnomR2.Controls.Add(Me.tbDatePodpisiR2)
		Me.gbUpolnomR2.Controls.Add(Me.tbDOLUpolnomR2)
		Me.gbUpolnomR2.Controls.Add(Me.Label34)
		Me.gbUpolnomR2.Controls.Add(Me.Label32)
		Me.gbUpolnomR2.Controls.Add(Me.Label31)
		Me.gbUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.gbUpolnomR2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.gbUpolnomR2.Location = New System.Drawing.Point(6, 256)
		Me.gbUpolnomR2.Name = "gbUpolnomR2"
		Me.gbUpolnomR2.Size = New System.Drawing.Size(839, 87)
		Me.gbUpolnomR2.TabIndex = 39
		Me.gbUpolnomR2.TabStop = False
		Me.gbUpolnomR2.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
		'
		'cmbFIOUpolnomR2
		'
		Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 40)
		Me.cmbFIOUpolnomR2.MaxLength = 100
		Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
		Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(719, 21)
		Me.cmbFIOUpolnomR2.TabIndex = 29
		'
		'tbDatePodpisiR2
		'
		Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDatePodpisiR2.Location = New System.Drawing.Point(112, 63)
		Me.tbDatePodpisiR2.MaxLength = 10
		Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
		Me.tbDatePodpisiR2.Size = New System.Drawing.Size(121, 20)
		Me.tbDatePodpisiR2.TabIndex = 30
		'
		'tbDOLUpolnomR2
		'
		Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 17)
		Me.tbDOLUpolnomR2.MaxLength = 100
		Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
		Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(719, 20)
		Me.tbDOLUpolnomR2.TabIndex = 28
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.Color.Silver
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(8, 63)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(96, 20)
		Me.Label34.TabIndex = 4
		Me.Label34.Text = "Дата"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.Color.Silver
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(8, 17)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(96, 20)
		Me.Label32.TabIndex = 3
		Me.Label32.Text = "Должность"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.Color.Silver
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(8, 40)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(96, 20)
		Me.Label31.TabIndex = 2
		Me.Label31.Text = "Ф.И.О."
		Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'chkUseDOC_PRED
		'
		Me.chkUseDOC_PRED.AutoSize = True
		Me.chkUseDOC_PRED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.chkUseDOC_PRED.Location = New System.Drawing.Point(17, 9)
		Me.chkUseDOC_PRED.Name = "chkUseDOC_PRED"
		Me.chkUseDOC_PRED.Size = New System.Drawing.Size(514, 17)
		Me.chkUseDOC_PRED.TabIndex = 19
		Me.chkUseDOC_PRED.Text = "Способ и дата представления резидентом документов для снятия с учета контракта (д" &
    "оговора)"
		Me.chkUseDOC_PRED.UseVisualStyleBackColor = True
		'
		'gbUpolnomR1
		'
		Me.gbUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.gbUpolnomR1.Controls.Add(Me.tbDOLUpolnomR1)
		Me.gbUpolnomR1.Controls.Add(Me.cmbFIOUpolnomR1)
		Me.gbUpolnomR1.Controls.Add(Me.tbDatePodpisiR1)
		Me.gbUpolnomR1.Controls.Add(Me.Label33)
		Me.gbUpolnomR1.Controls.Add(Me.Label30)
		Me.gbUpolnomR1.Controls.Add(Me.Label29)
		Me.gbUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.gbUpolnomR1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.gbUpolnomR1.Location = New System.Drawing.Point(6, 161)
		Me.gbUpolnomR1.Name = "gbUpolnomR1"
		Me.gbUpolnomR1.Size = New System.Drawing.Size(839, 87)
		Me.gbUpolnomR1.TabIndex = 38
		Me.gbUpolnomR1.TabStop = False
		Me.gbUpolnomR1.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
		'
		'tbDOLUpolnomR1
		'
		Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 17)
		Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
		Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(719, 20)
		Me.tbDOLUpolnomR1.TabIndex = 25
		'
		'cmbFIOUpolnomR1
		'
		Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 40)
		Me.cmbFIOUpolnomR1.MaxLength = 100
		Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
		Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(719, 21)
		Me.cmbFIOUpolnomR1.TabIndex = 26
		'
		'tbDatePodpisiR1
		'
		Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDatePodpisiR1.Location = New System.Drawing.Point(112, 63)
		Me.tbDatePodpisiR1.MaxLength = 10
		Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
		Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
		Me.tbDatePodpisiR1.TabIndex = 27
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.Silver
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(8, 63)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(96, 20)
		Me.Label33.TabIndex = 3
		Me.Label33.Text = "Дата"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.Color.Silver
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(8, 40)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(96, 20)
		Me.Label30.TabIndex = 2
		Me.Label30.Text = "Ф.И.О."
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.Color.Silver
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(8, 17)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(96, 20)
		Me.Label29.TabIndex = 1
		Me.Label29.Text = "Должность"
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'gbDOC_PRED
		'
		Me.gbDOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.gbDOC_PRED.Controls.Add(Me.tbDATE_DOC_PRED)
		Me.gbDOC_PRED.Controls.Add(Me.cmbTYPE_DOC_PRED)
		Me.gbDOC_PRED.Enabled = False
		Me.gbDOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.gbDOC_PRED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.gbDOC_PRED.Location = New System.Drawing.Point(6, 10)
		Me.gbDOC_PRED.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
		Me.gbDOC_PRED.Name = "gbDOC_PRED"
		Me.gbDOC_PRED.Size = New System.Drawing.Size(839, 50)
		Me.gbDOC_PRED.TabIndex = 9
		Me.gbDOC_PRED.TabStop = False
		'
		'tbDATE_DOC_PRED
		'
		Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(725, 20)
		Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
		Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(106, 20)
		Me.tbDATE_DOC_PRED.TabIndex = 21
		'
		'cmbTYPE_DOC_PRED
		'
		Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbTYPE_DOC_PRED.DisplayMember = "Key"
		Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTYPE_DOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbTYPE_DOC_PRED.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmbTYPE_DOC_PRED.FormattingEnabled = True
		Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде", "0 - прочее"})
		Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(9, 20)
		Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
		Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(710, 21)
		Me.cmbTYPE_DOC_PRED.TabIndex = 20
		Me.cmbTYPE_DOC_PRED.ValueMember = "Value"
		'
		'GroupBox5
		'
		Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
		Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
		Me.GroupBox5.Controls.Add(Me.tbDatePodpisiB)
		Me.GroupBox5.Controls.Add(Me.Label28)
		Me.GroupBox5.Controls.Add(Me.Label27)
		Me.GroupBox5.Controls.Add(Me.Label26)
		Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.GroupBox5.Location = New System.Drawing.Point(6, 66)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(839, 87)
		Me.GroupBox5.TabIndex = 37
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Уполномоченное лицо банка"
		'
		'tbDOLUpolnomB
		'
		Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 17)
		Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
		Me.tbDOLUpolnomB.Size = New System.Drawing.Size(719, 20)
		Me.tbDOLUpolnomB.TabIndex = 22
		'
		'cmbFIOUpolnomB
		'
		Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 40)
		Me.cmbFIOUpolnomB.MaxLength = 100
		Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
		Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(719, 21)
		Me.cmbFIOUpolnomB.TabIndex = 23
		'
		'tbDatePodpisiB
		'
		Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.tbDatePodpisiB.Location = New System.Drawing.Point(112, 63)
		Me.tbDatePodpisiB.MaxLength = 10
		Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
		Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
		Me.tbDatePodpisiB.TabIndex = 24
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.Color.Silver
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(8, 63)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(96, 20)
		Me.Label28.TabIndex = 2
		Me.Label28.Text = "Дата"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.Color.Silver
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(8, 40)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(96, 20)
		Me.Label27.TabIndex = 1
		Me.Label27.Text = "Ф.И.О."
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.Color.Silver
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(8, 17)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(96, 20)
		Me.Label26.TabIndex = 0
		Me.Label26.Text = "Должность"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TabPrint
		'
		Me.TabPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TabPrint.Controls.Add(Me.GroupBox2)
		Me.TabPrint.Controls.Add(Me.GroupBox4)
		Me.TabPrint.Location = New System.Drawing.Point(4, 25)
		Me.TabPrint.Name = "TabPrint"
		Me.TabPrint.Size = New System.Drawing.Size(855, 432)
		Me.TabPrint.TabIndex = 3
		Me.TabPrint.Text = "Печать документов"
		Me.TabPrint.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox2.Controls.Add(Me.ChkPrintVBK)
		Me.GroupBox2.Controls.Add(Me.ChkPrintPS)
		Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.GroupBox2.Location = New System.Drawing.Point(6, 8)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(839, 40)
		Me.GroupBox2.TabIndex = 16
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Документы для печати"
		'
		'ChkPrintVBK
		'
		Me.ChkPrintVBK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPrintVBK.Location = New System.Drawing.Point(210, 16)
		Me.ChkPrintVBK.Name = "ChkPrintVBK"
		Me.ChkPrintVBK.Size = New System.Drawing.Size(104, 20)
		Me.ChkPrintVBK.TabIndex = 32
		Me.ChkPrintVBK.Text = "Печатать ВБК"
		'
		'ChkPrintPS
		'
		Me.ChkPrintPS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPrintPS.Location = New System.Drawing.Point(8, 16)
		Me.ChkPrintPS.Name = "ChkPrintPS"
		Me.ChkPrintPS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkPrintPS.Size = New System.Drawing.Size(176, 20)
		Me.ChkPrintPS.TabIndex = 31
		Me.ChkPrintPS.Text = "Печатать раздел I ВБК"
		'
		'GroupBox4
		'
		Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox4.Controls.Add(Me.lbCopies)
		Me.GroupBox4.Controls.Add(Me.nudCopies)
		Me.GroupBox4.Controls.Add(Me.rbPdf)
		Me.GroupBox4.Controls.Add(Me.rbDoc)
		Me.GroupBox4.Controls.Add(Me.lbFormat)
		Me.GroupBox4.Controls.Add(Me.Label5)
		Me.GroupBox4.Controls.Add(Me.tbPathToFile)
		Me.GroupBox4.Controls.Add(Me.BtnFolderBrowser)
		Me.GroupBox4.Controls.Add(Me.ChkPrintToFile)
		Me.GroupBox4.Controls.Add(Me.ChkPrintToPrinter)
		Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.GroupBox4.Location = New System.Drawing.Point(6, 54)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(839, 70)
		Me.GroupBox4.TabIndex = 19
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Способы печати"
		'
		'lbCopies
		'
		Me.lbCopies.AutoSize = True
		Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbCopies.Location = New System.Drawing.Point(152, 18)
		Me.lbCopies.Name = "lbCopies"
		Me.lbCopies.Size = New System.Drawing.Size(41, 13)
		Me.lbCopies.TabIndex = 32
		Me.lbCopies.Text = "Копии:"
		Me.lbCopies.Visible = False
		'
		'nudCopies
		'
		Me.nudCopies.Location = New System.Drawing.Point(205, 14)
		Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudCopies.Name = "nudCopies"
		Me.nudCopies.Size = New System.Drawing.Size(48, 20)
		Me.nudCopies.TabIndex = 34
		Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudCopies.Visible = False
		'
		'rbPdf
		'
		Me.rbPdf.AutoSize = True
		Me.rbPdf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbPdf.Location = New System.Drawing.Point(616, 16)
		Me.rbPdf.Name = "rbPdf"
		Me.rbPdf.Size = New System.Drawing.Size(43, 17)
		Me.rbPdf.TabIndex = 37
		Me.rbPdf.Text = ".pdf"
		Me.rbPdf.UseVisualStyleBackColor = True
		Me.rbPdf.Visible = False
		'
		'rbDoc
		'
		Me.rbDoc.AutoSize = True
		Me.rbDoc.Checked = True
		Me.rbDoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbDoc.Location = New System.Drawing.Point(563, 16)
		Me.rbDoc.Name = "rbDoc"
		Me.rbDoc.Size = New System.Drawing.Size(46, 17)
		Me.rbDoc.TabIndex = 36
		Me.rbDoc.TabStop = True
		Me.rbDoc.Text = ".doc"
		Me.rbDoc.UseVisualStyleBackColor = True
		Me.rbDoc.Visible = False
		'
		'lbFormat
		'
		Me.lbFormat.AutoSize = True
		Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbFormat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbFormat.Location = New System.Drawing.Point(503, 18)
		Me.lbFormat.Name = "lbFormat"
		Me.lbFormat.Size = New System.Drawing.Size(52, 13)
		Me.lbFormat.TabIndex = 22
		Me.lbFormat.Text = "Формат:"
		Me.lbFormat.Visible = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Silver
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 39)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(185, 20)
		Me.Label5.TabIndex = 25
		Me.Label5.Text = "Каталог для файла"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tbPathToFile
		'
		Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbPathToFile.Enabled = False
		Me.tbPathToFile.Location = New System.Drawing.Point(205, 39)
		Me.tbPathToFile.Name = "tbPathToFile"
		Me.tbPathToFile.Size = New System.Drawing.Size(594, 20)
		Me.tbPathToFile.TabIndex = 38
		'
		'BtnFolderBrowser
		'
		Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnFolderBrowser.Enabled = False
		Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
		Me.BtnFolderBrowser.Location = New System.Drawing.Point(806, 38)
		Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
		Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
		Me.BtnFolderBrowser.TabIndex = 39
		'
		'ChkPrintToFile
		'
		Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPrintToFile.Location = New System.Drawing.Point(264, 15)
		Me.ChkPrintToFile.Name = "ChkPrintToFile"
		Me.ChkPrintToFile.Size = New System.Drawing.Size(208, 21)
		Me.ChkPrintToFile.TabIndex = 35
		Me.ChkPrintToFile.Text = "Печать в файл"
		'
		'ChkPrintToPrinter
		'
		Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPrintToPrinter.Location = New System.Drawing.Point(8, 15)
		Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
		Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkPrintToPrinter.Size = New System.Drawing.Size(138, 21)
		Me.ChkPrintToPrinter.TabIndex = 33
		Me.ChkPrintToPrinter.Text = "Печать на принтер"
		'
		'btnClose
		'
		Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.Location = New System.Drawing.Point(787, 468)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(75, 23)
		Me.btnClose.TabIndex = 43
		Me.btnClose.TabStop = False
		Me.btnClose.Text = "Закрыть"
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'btnUK_Close
		'
		Me.btnUK_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnUK_Close.Location = New System.Drawing.Point(686, 468)
		Me.btnUK_Close.Name = "btnUK_Close"
		Me.btnUK_Close.Size = New System.Drawing.Size(95, 23)
		Me.btnUK_Close.TabIndex = 44
		Me.btnUK_Close.TabStop = False
		Me.btnUK_Close.Text = "Снять с учета"
		Me.btnUK_Close.UseVisualStyleBackColor = True
		'
		'lbPrint
		'
		Me.lbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lbPrint.AutoSize = True
		Me.lbPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lbPrint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.lbPrint.Location = New System.Drawing.Point(493, 475)
		Me.lbPrint.Name = "lbPrint"
		Me.lbPrint.Size = New System.Drawing.Size(179, 13)
		Me.lbPrint.TabIndex = 45
		Me.lbPrint.Text = "Формирование печатных форм ..."
		Me.lbPrint.Visible = False
		'
		'FrmUK_Close
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(866, 497)
		Me.Controls.Add(Me.lbPrint)
		Me.Controls.Add(Me.btnUK_Close)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.TabUK_Close)
		Me.Icon = My.Resources.Resources.ico_UK
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(490, 166)
		Me.Name = "FrmUK_Close"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Снятие с учета контракта / кредитного договора"
		Me.TabUK_Close.ResumeLayout(False)
		Me.TabClose.ResumeLayout(False)
		Me.TabClose.PerformLayout()
		Me.grbResidentInfo.ResumeLayout(False)
		Me.grbResidentInfo.PerformLayout()
		Me.TabVBKInfo.ResumeLayout(False)
		Me.TabVBKInfo.PerformLayout()
		Me.gbUpolnomR2.ResumeLayout(False)
		Me.gbUpolnomR2.PerformLayout()
		Me.gbUpolnomR1.ResumeLayout(False)
		Me.gbUpolnomR1.PerformLayout()
		Me.gbDOC_PRED.ResumeLayout(False)
		Me.gbDOC_PRED.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.TabPrint.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

    Friend WithEvents TabUK_Close As TabControl
    Friend WithEvents TabClose As TabPage
    Friend WithEvents grbResidentInfo As GroupBox
    Friend WithEvents cmbO_CLOSE As ComboBox
    Friend WithEvents lbOSNOV As Label
    Friend WithEvents lbD_CLOSE As Label
    Friend WithEvents tbD_CLOSE As TextBox
    Friend WithEvents TabVBKInfo As TabPage
    Friend WithEvents gbUpolnomR2 As GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As ComboBox
    Friend WithEvents tbDatePodpisiR2 As TextBox
    Friend WithEvents tbDOLUpolnomR2 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents chkUseDOC_PRED As CheckBox
    Friend WithEvents gbUpolnomR1 As GroupBox
    Friend WithEvents tbDOLUpolnomR1 As ComboBox
    Friend WithEvents cmbFIOUpolnomR1 As ComboBox
    Friend WithEvents tbDatePodpisiR1 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents gbDOC_PRED As GroupBox
    Friend WithEvents tbDATE_DOC_PRED As TextBox
    Friend WithEvents cmbTYPE_DOC_PRED As ComboBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents tbDOLUpolnomB As ComboBox
    Friend WithEvents cmbFIOUpolnomB As ComboBox
    Friend WithEvents tbDatePodpisiB As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents TabPrint As TabPage
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ChkPrintVBK As CheckBox
    Friend WithEvents ChkPrintPS As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lbCopies As Label
    Friend WithEvents nudCopies As NumericUpDown
    Friend WithEvents rbPdf As RadioButton
    Friend WithEvents rbDoc As RadioButton
    Friend WithEvents lbFormat As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tbPathToFile As TextBox
    Friend WithEvents BtnFolderBrowser As Button
    Friend WithEvents ChkPrintToFile As CheckBox
    Friend WithEvents ChkPrintToPrinter As CheckBox
    Friend WithEvents tbDOCUMENT_DATE As TextBox
    Friend WithEvents lbD_DOC As Label
    Friend WithEvents tbDOCUMENT_NUMBER As TextBox
    Friend WithEvents lbN_DOC As Label
    Friend WithEvents tb8_DGR As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents tb8_KPP As TextBox
    Friend WithEvents tb8_INN As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents tb8_OGRN As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tb8_Office As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tb8_Korpus As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents tb8_House As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents tb8_Street As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents tb8_Punkt As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents tb8_City As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents tb8_Region As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents tb8_Sub As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents tb8_NameR As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnClose As Button
    Friend WithEvents btnUK_Close As Button
    Friend WithEvents ttO_CLOSE As ToolTip
    Friend WithEvents lbPrint As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbP_PRIZ_CREDITOR As ComboBox
    Friend WithEvents cmbP_KODS_Name As ComboBox
    Friend WithEvents cmbP_KODS As ComboBox
    Friend WithEvents Label3 As Label
End Class
