<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocClose_Open
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbViolations As System.Windows.Forms.CheckBox
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tpVBK As System.Windows.Forms.TabPage
    Friend WithEvents btnRunVBK As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllVBK As System.Windows.Forms.Button
    Friend WithEvents btnClearVBK As System.Windows.Forms.Button
    Friend WithEvents tbD_CLOSEEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSEBeg As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkVBK_PS As System.Windows.Forms.CheckBox
    Friend WithEvents chkVBK_OPLATA As System.Windows.Forms.CheckBox
    Friend WithEvents chkVBK_PD As System.Windows.Forms.CheckBox
    Friend WithEvents tbD_PSEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbD_PSBeg As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDocClose_Open))
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.TabDocClose_Open = New System.Windows.Forms.TabControl()
        Me.tpDoc = New System.Windows.Forms.TabPage()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbD_BEG = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbViolations = New System.Windows.Forms.CheckBox()
        Me.btnRunDoc = New System.Windows.Forms.Button()
        Me.btnSelectAllDoc = New System.Windows.Forms.Button()
        Me.btnClearDoc = New System.Windows.Forms.Button()
        Me.btnFindResidentDoc = New System.Windows.Forms.Button()
        Me.cmbResidentsDoc = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbPS = New System.Windows.Forms.CheckBox()
        Me.cbDogovor = New System.Windows.Forms.CheckBox()
        Me.cbOplata = New System.Windows.Forms.CheckBox()
        Me.cbSpr_Val_Opr = New System.Windows.Forms.CheckBox()
        Me.cbSpr_Confirm = New System.Windows.Forms.CheckBox()
        Me.tpRekvizit = New System.Windows.Forms.TabPage()
        Me.btnRunRekvizit = New System.Windows.Forms.Button()
        Me.btnSelectAllRekvizit = New System.Windows.Forms.Button()
        Me.btnClearRekvizit = New System.Windows.Forms.Button()
        Me.cbUpolnomr = New System.Windows.Forms.CheckBox()
        Me.cbIn_Part_Banks = New System.Windows.Forms.CheckBox()
        Me.cbSchet = New System.Windows.Forms.CheckBox()
        Me.cbIn_Part = New System.Windows.Forms.CheckBox()
        Me.cbResidents = New System.Windows.Forms.CheckBox()
        Me.btnFindResidentRekvizit = New System.Windows.Forms.Button()
        Me.cmbResidentsRekvizit = New System.Windows.Forms.ComboBox()
        Me.lbResidents = New System.Windows.Forms.Label()
        Me.tpVBK = New System.Windows.Forms.TabPage()
        Me.tbD_PSEnd = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbD_PSBeg = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnRunVBK = New System.Windows.Forms.Button()
        Me.btnSelectAllVBK = New System.Windows.Forms.Button()
        Me.btnClearVBK = New System.Windows.Forms.Button()
        Me.tbD_CLOSEEnd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbD_CLOSEBeg = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkVBK_PS = New System.Windows.Forms.CheckBox()
        Me.chkVBK_OPLATA = New System.Windows.Forms.CheckBox()
        Me.chkVBK_PD = New System.Windows.Forms.CheckBox()
        Me.cmbPr_Close = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbUslOtbora.SuspendLayout()
        Me.TabDocClose_Open.SuspendLayout()
        Me.tpDoc.SuspendLayout()
        Me.tpRekvizit.SuspendLayout()
        Me.tpVBK.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.TabDocClose_Open)
        Me.GbUslOtbora.Controls.Add(Me.cmbPr_Close)
        Me.GbUslOtbora.Controls.Add(Me.Label4)
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 0)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(579, 374)
        Me.GbUslOtbora.TabIndex = 2
        Me.GbUslOtbora.TabStop = False
        '
        'TabDocClose_Open
        '
        Me.TabDocClose_Open.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabDocClose_Open.Controls.Add(Me.tpDoc)
        Me.TabDocClose_Open.Controls.Add(Me.tpRekvizit)
        Me.TabDocClose_Open.Controls.Add(Me.tpVBK)
        Me.TabDocClose_Open.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabDocClose_Open.Location = New System.Drawing.Point(8, 48)
        Me.TabDocClose_Open.Name = "TabDocClose_Open"
        Me.TabDocClose_Open.SelectedIndex = 0
        Me.TabDocClose_Open.Size = New System.Drawing.Size(563, 310)
        Me.TabDocClose_Open.TabIndex = 2
        '
        'tpDoc
        '
        Me.tpDoc.Controls.Add(Me.tbD_END)
        Me.tpDoc.Controls.Add(Me.Label21)
        Me.tpDoc.Controls.Add(Me.tbD_BEG)
        Me.tpDoc.Controls.Add(Me.Label20)
        Me.tpDoc.Controls.Add(Me.Label1)
        Me.tpDoc.Controls.Add(Me.cbViolations)
        Me.tpDoc.Controls.Add(Me.btnRunDoc)
        Me.tpDoc.Controls.Add(Me.btnSelectAllDoc)
        Me.tpDoc.Controls.Add(Me.btnClearDoc)
        Me.tpDoc.Controls.Add(Me.btnFindResidentDoc)
        Me.tpDoc.Controls.Add(Me.cmbResidentsDoc)
        Me.tpDoc.Controls.Add(Me.Label5)
        Me.tpDoc.Controls.Add(Me.cbPS)
        Me.tpDoc.Controls.Add(Me.cbDogovor)
        Me.tpDoc.Controls.Add(Me.cbOplata)
        Me.tpDoc.Controls.Add(Me.cbSpr_Val_Opr)
        Me.tpDoc.Controls.Add(Me.cbSpr_Confirm)
        Me.tpDoc.Location = New System.Drawing.Point(4, 22)
        Me.tpDoc.Name = "tpDoc"
        Me.tpDoc.Size = New System.Drawing.Size(555, 284)
        Me.tpDoc.TabIndex = 2
        Me.tpDoc.Text = "Документы"
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(411, 11)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(136, 20)
        Me.tbD_END.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(381, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 20)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "по"
        '
        'tbD_BEG
        '
        Me.tbD_BEG.Location = New System.Drawing.Point(211, 11)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(135, 20)
        Me.tbD_BEG.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(195, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 17)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "с"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Дата документа"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbViolations
        '
        Me.cbViolations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbViolations.Location = New System.Drawing.Point(16, 196)
        Me.cbViolations.Name = "cbViolations"
        Me.cbViolations.Size = New System.Drawing.Size(424, 20)
        Me.cbViolations.TabIndex = 13
        Me.cbViolations.Text = "Информация о нарушениях актов валютного законодательства (308-П)"
        '
        'btnRunDoc
        '
        Me.btnRunDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRunDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRunDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRunDoc.Location = New System.Drawing.Point(451, 246)
        Me.btnRunDoc.Name = "btnRunDoc"
        Me.btnRunDoc.Size = New System.Drawing.Size(96, 23)
        Me.btnRunDoc.TabIndex = 16
        Me.btnRunDoc.Text = "Выполнить"
        '
        'btnSelectAllDoc
        '
        Me.btnSelectAllDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAllDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllDoc.Location = New System.Drawing.Point(115, 246)
        Me.btnSelectAllDoc.Name = "btnSelectAllDoc"
        Me.btnSelectAllDoc.Size = New System.Drawing.Size(96, 23)
        Me.btnSelectAllDoc.TabIndex = 15
        Me.btnSelectAllDoc.Text = "Выбрать все"
        '
        'btnClearDoc
        '
        Me.btnClearDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClearDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearDoc.Location = New System.Drawing.Point(15, 246)
        Me.btnClearDoc.Name = "btnClearDoc"
        Me.btnClearDoc.Size = New System.Drawing.Size(96, 23)
        Me.btnClearDoc.TabIndex = 14
        Me.btnClearDoc.Text = "Очистить все"
        '
        'btnFindResidentDoc
        '
        Me.btnFindResidentDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResidentDoc.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResidentDoc.Location = New System.Drawing.Point(521, 39)
        Me.btnFindResidentDoc.Name = "btnFindResidentDoc"
        Me.btnFindResidentDoc.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResidentDoc.TabIndex = 7
        '
        'cmbResidentsDoc
        '
        Me.cmbResidentsDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidentsDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidentsDoc.Location = New System.Drawing.Point(198, 40)
        Me.cmbResidentsDoc.MaxDropDownItems = 18
        Me.cmbResidentsDoc.MaxLength = 300
        Me.cmbResidentsDoc.Name = "cmbResidentsDoc"
        Me.cmbResidentsDoc.Size = New System.Drawing.Size(317, 21)
        Me.cmbResidentsDoc.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Клиент Банка"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbPS
        '
        Me.cbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPS.Location = New System.Drawing.Point(16, 96)
        Me.cbPS.Name = "cbPS"
        Me.cbPS.Size = New System.Drawing.Size(207, 20)
        Me.cbPS.TabIndex = 9
        Me.cbPS.Text = "УК ( ПС )"
        '
        'cbDogovor
        '
        Me.cbDogovor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbDogovor.Location = New System.Drawing.Point(16, 70)
        Me.cbDogovor.Name = "cbDogovor"
        Me.cbDogovor.Size = New System.Drawing.Size(168, 20)
        Me.cbDogovor.TabIndex = 8
        Me.cbDogovor.Text = "Контракты (Договора)"
        '
        'cbOplata
        '
        Me.cbOplata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbOplata.Location = New System.Drawing.Point(16, 122)
        Me.cbOplata.Name = "cbOplata"
        Me.cbOplata.Size = New System.Drawing.Size(176, 20)
        Me.cbOplata.TabIndex = 10
        Me.cbOplata.Text = "Платежи"
        '
        'cbSpr_Val_Opr
        '
        Me.cbSpr_Val_Opr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSpr_Val_Opr.Location = New System.Drawing.Point(16, 170)
        Me.cbSpr_Val_Opr.Name = "cbSpr_Val_Opr"
        Me.cbSpr_Val_Opr.Size = New System.Drawing.Size(280, 20)
        Me.cbSpr_Val_Opr.TabIndex = 12
        Me.cbSpr_Val_Opr.Text = "Валютные операции"
        '
        'cbSpr_Confirm
        '
        Me.cbSpr_Confirm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSpr_Confirm.Location = New System.Drawing.Point(16, 146)
        Me.cbSpr_Confirm.Name = "cbSpr_Confirm"
        Me.cbSpr_Confirm.Size = New System.Drawing.Size(272, 20)
        Me.cbSpr_Confirm.TabIndex = 11
        Me.cbSpr_Confirm.Text = "Подтверждающие документы"
        '
        'tpRekvizit
        '
        Me.tpRekvizit.Controls.Add(Me.btnRunRekvizit)
        Me.tpRekvizit.Controls.Add(Me.btnSelectAllRekvizit)
        Me.tpRekvizit.Controls.Add(Me.btnClearRekvizit)
        Me.tpRekvizit.Controls.Add(Me.cbUpolnomr)
        Me.tpRekvizit.Controls.Add(Me.cbIn_Part_Banks)
        Me.tpRekvizit.Controls.Add(Me.cbSchet)
        Me.tpRekvizit.Controls.Add(Me.cbIn_Part)
        Me.tpRekvizit.Controls.Add(Me.cbResidents)
        Me.tpRekvizit.Controls.Add(Me.btnFindResidentRekvizit)
        Me.tpRekvizit.Controls.Add(Me.cmbResidentsRekvizit)
        Me.tpRekvizit.Controls.Add(Me.lbResidents)
        Me.tpRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tpRekvizit.Location = New System.Drawing.Point(4, 22)
        Me.tpRekvizit.Name = "tpRekvizit"
        Me.tpRekvizit.Size = New System.Drawing.Size(555, 284)
        Me.tpRekvizit.TabIndex = 0
        Me.tpRekvizit.Text = "Реквизиты"
        '
        'btnRunRekvizit
        '
        Me.btnRunRekvizit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRunRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRunRekvizit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRunRekvizit.Location = New System.Drawing.Point(451, 246)
        Me.btnRunRekvizit.Name = "btnRunRekvizit"
        Me.btnRunRekvizit.Size = New System.Drawing.Size(96, 23)
        Me.btnRunRekvizit.TabIndex = 10
        Me.btnRunRekvizit.Text = "Выполнить"
        '
        'btnSelectAllRekvizit
        '
        Me.btnSelectAllRekvizit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAllRekvizit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllRekvizit.Location = New System.Drawing.Point(118, 246)
        Me.btnSelectAllRekvizit.Name = "btnSelectAllRekvizit"
        Me.btnSelectAllRekvizit.Size = New System.Drawing.Size(96, 23)
        Me.btnSelectAllRekvizit.TabIndex = 9
        Me.btnSelectAllRekvizit.Text = "Выбрать все"
        '
        'btnClearRekvizit
        '
        Me.btnClearRekvizit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClearRekvizit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearRekvizit.Location = New System.Drawing.Point(16, 246)
        Me.btnClearRekvizit.Name = "btnClearRekvizit"
        Me.btnClearRekvizit.Size = New System.Drawing.Size(96, 23)
        Me.btnClearRekvizit.TabIndex = 8
        Me.btnClearRekvizit.Text = "Очистить все"
        '
        'cbUpolnomr
        '
        Me.cbUpolnomr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbUpolnomr.Location = New System.Drawing.Point(16, 48)
        Me.cbUpolnomr.Name = "cbUpolnomr"
        Me.cbUpolnomr.Size = New System.Drawing.Size(273, 20)
        Me.cbUpolnomr.TabIndex = 4
        Me.cbUpolnomr.Text = "Уполномоченные лица"
        '
        'cbIn_Part_Banks
        '
        Me.cbIn_Part_Banks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIn_Part_Banks.Location = New System.Drawing.Point(16, 120)
        Me.cbIn_Part_Banks.Name = "cbIn_Part_Banks"
        Me.cbIn_Part_Banks.Size = New System.Drawing.Size(356, 20)
        Me.cbIn_Part_Banks.TabIndex = 7
        Me.cbIn_Part_Banks.Text = "Банки Иностранных Контрагентов"
        '
        'cbSchet
        '
        Me.cbSchet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSchet.Location = New System.Drawing.Point(16, 72)
        Me.cbSchet.Name = "cbSchet"
        Me.cbSchet.Size = New System.Drawing.Size(176, 20)
        Me.cbSchet.TabIndex = 5
        Me.cbSchet.Text = "Счета"
        '
        'cbIn_Part
        '
        Me.cbIn_Part.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIn_Part.Location = New System.Drawing.Point(16, 96)
        Me.cbIn_Part.Name = "cbIn_Part"
        Me.cbIn_Part.Size = New System.Drawing.Size(307, 20)
        Me.cbIn_Part.TabIndex = 6
        Me.cbIn_Part.Text = "Иностранные Контрагенты"
        '
        'cbResidents
        '
        Me.cbResidents.Location = New System.Drawing.Point(16, 16)
        Me.cbResidents.Name = "cbResidents"
        Me.cbResidents.Size = New System.Drawing.Size(16, 20)
        Me.cbResidents.TabIndex = 0
        '
        'btnFindResidentRekvizit
        '
        Me.btnFindResidentRekvizit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResidentRekvizit.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResidentRekvizit.Location = New System.Drawing.Point(520, 15)
        Me.btnFindResidentRekvizit.Name = "btnFindResidentRekvizit"
        Me.btnFindResidentRekvizit.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResidentRekvizit.TabIndex = 3
        '
        'cmbResidentsRekvizit
        '
        Me.cmbResidentsRekvizit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidentsRekvizit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidentsRekvizit.Location = New System.Drawing.Point(192, 16)
        Me.cmbResidentsRekvizit.MaxDropDownItems = 18
        Me.cmbResidentsRekvizit.MaxLength = 300
        Me.cmbResidentsRekvizit.Name = "cmbResidentsRekvizit"
        Me.cmbResidentsRekvizit.Size = New System.Drawing.Size(323, 21)
        Me.cmbResidentsRekvizit.TabIndex = 2
        '
        'lbResidents
        '
        Me.lbResidents.BackColor = System.Drawing.Color.Silver
        Me.lbResidents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbResidents.Location = New System.Drawing.Point(32, 16)
        Me.lbResidents.Name = "lbResidents"
        Me.lbResidents.Size = New System.Drawing.Size(152, 20)
        Me.lbResidents.TabIndex = 1
        Me.lbResidents.Text = "Клиент Банка"
        Me.lbResidents.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpVBK
        '
        Me.tpVBK.BackColor = System.Drawing.SystemColors.Control
        Me.tpVBK.Controls.Add(Me.tbD_PSEnd)
        Me.tpVBK.Controls.Add(Me.Label7)
        Me.tpVBK.Controls.Add(Me.tbD_PSBeg)
        Me.tpVBK.Controls.Add(Me.Label8)
        Me.tpVBK.Controls.Add(Me.Label9)
        Me.tpVBK.Controls.Add(Me.btnRunVBK)
        Me.tpVBK.Controls.Add(Me.btnSelectAllVBK)
        Me.tpVBK.Controls.Add(Me.btnClearVBK)
        Me.tpVBK.Controls.Add(Me.tbD_CLOSEEnd)
        Me.tpVBK.Controls.Add(Me.Label2)
        Me.tpVBK.Controls.Add(Me.tbD_CLOSEBeg)
        Me.tpVBK.Controls.Add(Me.Label3)
        Me.tpVBK.Controls.Add(Me.Label6)
        Me.tpVBK.Controls.Add(Me.chkVBK_PS)
        Me.tpVBK.Controls.Add(Me.chkVBK_OPLATA)
        Me.tpVBK.Controls.Add(Me.chkVBK_PD)
        Me.tpVBK.Location = New System.Drawing.Point(4, 22)
        Me.tpVBK.Name = "tpVBK"
        Me.tpVBK.Size = New System.Drawing.Size(555, 284)
        Me.tpVBK.TabIndex = 3
        Me.tpVBK.Text = "Информация ВБК"
        '
        'tbD_PSEnd
        '
        Me.tbD_PSEnd.Location = New System.Drawing.Point(430, 23)
        Me.tbD_PSEnd.MaxLength = 10
        Me.tbD_PSEnd.Name = "tbD_PSEnd"
        Me.tbD_PSEnd.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PSEnd.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(394, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "по"
        '
        'tbD_PSBeg
        '
        Me.tbD_PSBeg.Location = New System.Drawing.Point(250, 23)
        Me.tbD_PSBeg.MaxLength = 10
        Me.tbD_PSBeg.Name = "tbD_PSBeg"
        Me.tbD_PSBeg.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PSBeg.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(234, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 17)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "с"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(214, 33)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Дата постановки на учет контракта / договора ( Дата ПС )"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRunVBK
        '
        Me.btnRunVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRunVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRunVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRunVBK.Location = New System.Drawing.Point(451, 246)
        Me.btnRunVBK.Name = "btnRunVBK"
        Me.btnRunVBK.Size = New System.Drawing.Size(96, 23)
        Me.btnRunVBK.TabIndex = 9
        Me.btnRunVBK.Text = "Выполнить"
        '
        'btnSelectAllVBK
        '
        Me.btnSelectAllVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAllVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllVBK.Location = New System.Drawing.Point(118, 246)
        Me.btnSelectAllVBK.Name = "btnSelectAllVBK"
        Me.btnSelectAllVBK.Size = New System.Drawing.Size(96, 23)
        Me.btnSelectAllVBK.TabIndex = 8
        Me.btnSelectAllVBK.Text = "Выбрать все"
        '
        'btnClearVBK
        '
        Me.btnClearVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClearVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearVBK.Location = New System.Drawing.Point(16, 246)
        Me.btnClearVBK.Name = "btnClearVBK"
        Me.btnClearVBK.Size = New System.Drawing.Size(96, 23)
        Me.btnClearVBK.TabIndex = 7
        Me.btnClearVBK.Text = "Очистить все"
        '
        'tbD_CLOSEEnd
        '
        Me.tbD_CLOSEEnd.Location = New System.Drawing.Point(430, 70)
        Me.tbD_CLOSEEnd.MaxLength = 10
        Me.tbD_CLOSEEnd.Name = "tbD_CLOSEEnd"
        Me.tbD_CLOSEEnd.Size = New System.Drawing.Size(120, 20)
        Me.tbD_CLOSEEnd.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(394, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "по"
        '
        'tbD_CLOSEBeg
        '
        Me.tbD_CLOSEBeg.Location = New System.Drawing.Point(250, 70)
        Me.tbD_CLOSEBeg.MaxLength = 10
        Me.tbD_CLOSEBeg.Name = "tbD_CLOSEBeg"
        Me.tbD_CLOSEBeg.Size = New System.Drawing.Size(120, 20)
        Me.tbD_CLOSEBeg.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(234, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "с"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(214, 31)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Дата снятия с учета контракта / договора ( Дата закрытия ПС )"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkVBK_PS
        '
        Me.chkVBK_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVBK_PS.Location = New System.Drawing.Point(18, 117)
        Me.chkVBK_PS.Name = "chkVBK_PS"
        Me.chkVBK_PS.Size = New System.Drawing.Size(207, 20)
        Me.chkVBK_PS.TabIndex = 4
        Me.chkVBK_PS.Text = "УК ( ПС )"
        '
        'chkVBK_OPLATA
        '
        Me.chkVBK_OPLATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVBK_OPLATA.Location = New System.Drawing.Point(18, 143)
        Me.chkVBK_OPLATA.Name = "chkVBK_OPLATA"
        Me.chkVBK_OPLATA.Size = New System.Drawing.Size(176, 20)
        Me.chkVBK_OPLATA.TabIndex = 5
        Me.chkVBK_OPLATA.Text = "Платежи"
        '
        'chkVBK_PD
        '
        Me.chkVBK_PD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVBK_PD.Location = New System.Drawing.Point(18, 167)
        Me.chkVBK_PD.Name = "chkVBK_PD"
        Me.chkVBK_PD.Size = New System.Drawing.Size(272, 20)
        Me.chkVBK_PD.TabIndex = 6
        Me.chkVBK_PD.Text = "Подтверждающие документы"
        '
        'cmbPr_Close
        '
        Me.cmbPr_Close.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPr_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPr_Close.Items.AddRange(New Object() {"открыть", "закрыть"})
        Me.cmbPr_Close.Location = New System.Drawing.Point(210, 16)
        Me.cmbPr_Close.MaxLength = 3
        Me.cmbPr_Close.Name = "cmbPr_Close"
        Me.cmbPr_Close.Size = New System.Drawing.Size(174, 21)
        Me.cmbPr_Close.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Действие"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(493, 389)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 53
        Me.btnClose.Text = "Закрыть"
        '
        'FrmDocClose_Open
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(595, 419)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(611, 457)
        Me.Name = "FrmDocClose_Open"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmDocClose_Open"
        Me.Text = "Массовое закрытие/открытие документов для редактирования"
        Me.GbUslOtbora.ResumeLayout(False)
        Me.TabDocClose_Open.ResumeLayout(False)
        Me.tpDoc.ResumeLayout(False)
        Me.tpDoc.PerformLayout()
        Me.tpRekvizit.ResumeLayout(False)
        Me.tpVBK.ResumeLayout(False)
        Me.tpVBK.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbResidents As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpr_Val_Opr As System.Windows.Forms.CheckBox
    Friend WithEvents cbIn_Part_Banks As System.Windows.Forms.CheckBox
    Friend WithEvents cbIn_Part As System.Windows.Forms.CheckBox
    Friend WithEvents cbSchet As System.Windows.Forms.CheckBox
    Friend WithEvents cbUpolnomr As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbPr_Close As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbSpr_Confirm As System.Windows.Forms.CheckBox
    Friend WithEvents cbOplata As System.Windows.Forms.CheckBox
    Friend WithEvents cbPS As System.Windows.Forms.CheckBox
    Friend WithEvents cbDogovor As System.Windows.Forms.CheckBox
    Friend WithEvents lbResidents As System.Windows.Forms.Label
    Friend WithEvents TabDocClose_Open As System.Windows.Forms.TabControl
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tpRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents tpDoc As System.Windows.Forms.TabPage
    Friend WithEvents btnClearDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllDoc As System.Windows.Forms.Button
    Friend WithEvents btnRunDoc As System.Windows.Forms.Button
    Friend WithEvents btnClearRekvizit As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllRekvizit As System.Windows.Forms.Button
    Friend WithEvents btnRunRekvizit As System.Windows.Forms.Button
    Friend WithEvents btnFindResidentDoc As System.Windows.Forms.Button
    Friend WithEvents cmbResidentsDoc As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResidentRekvizit As System.Windows.Forms.Button
    Friend WithEvents cmbResidentsRekvizit As System.Windows.Forms.ComboBox

End Class
