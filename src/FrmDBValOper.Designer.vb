Public Partial Class FrmDBValOper
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbPathToDOC As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ChkIncludeHader As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOpenInExcel As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDBValOper))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DREF_PO = New System.Windows.Forms.Button
        Me.btnMonth_DREF_C = New System.Windows.Forms.Button
        Me.ChkListKODOP = New System.Windows.Forms.CheckedListBox
        Me.cmbNaprav = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAccounts = New System.Windows.Forms.ComboBox
        Me.lbSchetOrPS = New System.Windows.Forms.Label
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.lbPS = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbNameVK = New System.Windows.Forms.TextBox
        Me.cmbKVALK = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbNameV = New System.Windows.Forms.TextBox
        Me.cmbKVALP = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDREF_PO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDREF_C = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnRun = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.ChkOpenInExcel = New System.Windows.Forms.CheckBox
        Me.ChkIncludeHader = New System.Windows.Forms.CheckBox
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.tbPathToDOC = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DREF_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DREF_C)
        Me.GroupBox2.Controls.Add(Me.ChkListKODOP)
        Me.GroupBox2.Controls.Add(Me.cmbNaprav)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbAccounts)
        Me.GroupBox2.Controls.Add(Me.lbSchetOrPS)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.lbPS)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tbNameVK)
        Me.GroupBox2.Controls.Add(Me.cmbKVALK)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbNameV)
        Me.GroupBox2.Controls.Add(Me.cmbKVALP)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDREF_PO)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtDREF_C)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(576, 400)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'btnMonth_DREF_PO
        '
        Me.btnMonth_DREF_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_PO.Location = New System.Drawing.Point(544, 94)
        Me.btnMonth_DREF_PO.Name = "btnMonth_DREF_PO"
        Me.btnMonth_DREF_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_PO.TabIndex = 133
        Me.btnMonth_DREF_PO.TabStop = False
        '
        'btnMonth_DREF_C
        '
        Me.btnMonth_DREF_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_C.Location = New System.Drawing.Point(327, 94)
        Me.btnMonth_DREF_C.Name = "btnMonth_DREF_C"
        Me.btnMonth_DREF_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_C.TabIndex = 132
        Me.btnMonth_DREF_C.TabStop = False
        '
        'ChkListKODOP
        '
        Me.ChkListKODOP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkListKODOP.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListKODOP.CheckOnClick = True
        Me.ChkListKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListKODOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListKODOP.HorizontalScrollbar = True
        Me.ChkListKODOP.Location = New System.Drawing.Point(12, 214)
        Me.ChkListKODOP.Name = "ChkListKODOP"
        Me.ChkListKODOP.Size = New System.Drawing.Size(441, 164)
        Me.ChkListKODOP.TabIndex = 13
        '
        'cmbNaprav
        '
        Me.cmbNaprav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNaprav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaprav.Items.AddRange(New Object() {"< все >", "1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbNaprav.Location = New System.Drawing.Point(184, 120)
        Me.cmbNaprav.Name = "cmbNaprav"
        Me.cmbNaprav.Size = New System.Drawing.Size(385, 21)
        Me.cmbNaprav.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 20)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Направление платежа"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAccounts
        '
        Me.cmbAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccounts.Location = New System.Drawing.Point(184, 70)
        Me.cmbAccounts.Name = "cmbAccounts"
        Me.cmbAccounts.Size = New System.Drawing.Size(352, 21)
        Me.cmbAccounts.TabIndex = 5
        '
        'lbSchetOrPS
        '
        Me.lbSchetOrPS.BackColor = System.Drawing.Color.Silver
        Me.lbSchetOrPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSchetOrPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbSchetOrPS.Location = New System.Drawing.Point(8, 70)
        Me.lbSchetOrPS.Name = "lbSchetOrPS"
        Me.lbSchetOrPS.Size = New System.Drawing.Size(168, 20)
        Me.lbSchetOrPS.TabIndex = 46
        Me.lbSchetOrPS.Text = "Номер счёта"
        Me.lbSchetOrPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(544, 44)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 4
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(184, 45)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(352, 21)
        Me.cmbPS.TabIndex = 3
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(8, 45)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(168, 20)
        Me.lbPS.TabIndex = 43
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(544, 19)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(184, 20)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(352, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Клиент Банка"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameVK
        '
        Me.tbNameVK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVK.Enabled = False
        Me.tbNameVK.Location = New System.Drawing.Point(280, 170)
        Me.tbNameVK.Name = "tbNameVK"
        Me.tbNameVK.Size = New System.Drawing.Size(289, 20)
        Me.tbNameVK.TabIndex = 14
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(184, 170)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(88, 21)
        Me.cmbKVALK.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Код валюты контракта"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameV
        '
        Me.tbNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameV.Enabled = False
        Me.tbNameV.Location = New System.Drawing.Point(280, 145)
        Me.tbNameV.Name = "tbNameV"
        Me.tbNameV.Size = New System.Drawing.Size(289, 20)
        Me.tbNameV.TabIndex = 12
        '
        'cmbKVALP
        '
        Me.cmbKVALP.Location = New System.Drawing.Point(184, 145)
        Me.cmbKVALP.MaxLength = 3
        Me.cmbKVALP.Name = "cmbKVALP"
        Me.cmbKVALP.Size = New System.Drawing.Size(88, 21)
        Me.cmbKVALP.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Код валюты платежа"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDREF_PO
        '
        Me.txtDREF_PO.Location = New System.Drawing.Point(400, 95)
        Me.txtDREF_PO.MaxLength = 10
        Me.txtDREF_PO.Name = "txtDREF_PO"
        Me.txtDREF_PO.Size = New System.Drawing.Size(136, 20)
        Me.txtDREF_PO.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(375, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "по"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(182, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Дата операции"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDREF_C
        '
        Me.txtDREF_C.Location = New System.Drawing.Point(198, 95)
        Me.txtDREF_C.MaxLength = 10
        Me.txtDREF_C.Name = "txtDREF_C"
        Me.txtDREF_C.Size = New System.Drawing.Size(122, 20)
        Me.txtDREF_C.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnUnSelectAll)
        Me.GroupBox3.Controls.Add(Me.btnSelectAll)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 197)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 191)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Код вида операции"
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(454, 45)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(98, 23)
        Me.btnUnSelectAll.TabIndex = 16
        Me.btnUnSelectAll.TabStop = False
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(454, 16)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(98, 23)
        Me.btnSelectAll.TabIndex = 15
        Me.btnSelectAll.TabStop = False
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(490, 520)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 24
        Me.btnExit.Text = "Закрыть"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(8, 520)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 22
        Me.btnRun.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(112, 520)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 23
        Me.btnClear.Text = "Очистить"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.ChkOpenInExcel)
        Me.GroupBox9.Controls.Add(Me.ChkIncludeHader)
        Me.GroupBox9.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox9.Controls.Add(Me.tbPathToDOC)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 416)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox9.TabIndex = 17
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Полный путь и имя файла "
        '
        'ChkOpenInExcel
        '
        Me.ChkOpenInExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkOpenInExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkOpenInExcel.Location = New System.Drawing.Point(8, 64)
        Me.ChkOpenInExcel.Name = "ChkOpenInExcel"
        Me.ChkOpenInExcel.Size = New System.Drawing.Size(264, 24)
        Me.ChkOpenInExcel.TabIndex = 21
        Me.ChkOpenInExcel.Text = "Открыть файл с помощью Microsoft Excel"
        '
        'ChkIncludeHader
        '
        Me.ChkIncludeHader.Checked = True
        Me.ChkIncludeHader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIncludeHader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkIncludeHader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkIncludeHader.Location = New System.Drawing.Point(8, 40)
        Me.ChkIncludeHader.Name = "ChkIncludeHader"
        Me.ChkIncludeHader.Size = New System.Drawing.Size(264, 24)
        Me.ChkIncludeHader.TabIndex = 20
        Me.ChkIncludeHader.Text = "Включить заголовки столбцов"
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(544, 17)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 19
        '
        'tbPathToDOC
        '
        Me.tbPathToDOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToDOC.Location = New System.Drawing.Point(8, 18)
        Me.tbPathToDOC.Name = "tbPathToDOC"
        Me.tbPathToDOC.Size = New System.Drawing.Size(528, 20)
        Me.tbPathToDOC.TabIndex = 18
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 548)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(590, 24)
        Me.StatusBar1.TabIndex = 23
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 573
        '
        'FrmDBValOper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(590, 572)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmDBValOper"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "База данных по валютным операциям"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
