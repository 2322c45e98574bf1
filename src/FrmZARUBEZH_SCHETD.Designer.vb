<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZARUBEZH_SCHETD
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmZARUBEZH_SCHETD))
    Me.dateD_OPEN = New System.Windows.Forms.TextBox()
    Me.txtD_OPEN = New System.Windows.Forms.Label()
    Me.txtKODV = New System.Windows.Forms.Label()
    Me.txtN_SCHET = New System.Windows.Forms.Label()
    Me.tbN_SCHET = New System.Windows.Forms.TextBox()
    Me.gbBank = New System.Windows.Forms.GroupBox()
    Me.cmbKODS_Name = New System.Windows.Forms.ComboBox()
    Me.cmbKODS = New System.Windows.Forms.ComboBox()
    Me.txtHP_INFO = New System.Windows.Forms.Label()
    Me.btnHP_INFO_Help = New System.Windows.Forms.PictureBox()
    Me.cbHP = New System.Windows.Forms.CheckBox()
    Me.txtHP = New System.Windows.Forms.Label()
    Me.tbHP_INFO = New System.Windows.Forms.TextBox()
    Me.btnFindSWIFT = New System.Windows.Forms.Button()
    Me.txtNAMEB = New System.Windows.Forms.Label()
    Me.tbNAMEB = New System.Windows.Forms.TextBox()
    Me.txtKODS = New System.Windows.Forms.Label()
    Me.tbSWIFT = New System.Windows.Forms.TextBox()
    Me.txtSWIFT = New System.Windows.Forms.Label()
    Me.gbSchet = New System.Windows.Forms.GroupBox()
    Me.cmbKODV_Name = New System.Windows.Forms.ComboBox()
    Me.cmbKODV = New System.Windows.Forms.ComboBox()
    Me.dateSelectD_OPEN = New System.Windows.Forms.Button()
    Me.txtFNS = New System.Windows.Forms.Label()
    Me.btn211PR = New System.Windows.Forms.Button()
    Me.gbFNSResults = New System.Windows.Forms.GroupBox()
    Me.dateSelectD_UVED_FNS = New System.Windows.Forms.Button()
    Me.txtD_UVED_FNS = New System.Windows.Forms.Label()
    Me.dateD_UVED_FNS = New System.Windows.Forms.TextBox()
    Me.panelButtons = New System.Windows.Forms.Panel()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.gbBank.SuspendLayout()
    CType(Me.btnHP_INFO_Help, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbSchet.SuspendLayout()
    Me.gbFNSResults.SuspendLayout()
    Me.panelButtons.SuspendLayout()
    Me.SuspendLayout()
    '
    'dateD_OPEN
    '
    Me.dateD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
    Me.dateD_OPEN.Location = New System.Drawing.Point(153, 49)
    Me.dateD_OPEN.MaxLength = 10
    Me.dateD_OPEN.Name = "dateD_OPEN"
    Me.dateD_OPEN.Size = New System.Drawing.Size(81, 20)
    Me.dateD_OPEN.TabIndex = 2
    '
    'txtD_OPEN
    '
    Me.txtD_OPEN.BackColor = System.Drawing.Color.Silver
    Me.txtD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtD_OPEN.Location = New System.Drawing.Point(9, 49)
    Me.txtD_OPEN.Name = "txtD_OPEN"
    Me.txtD_OPEN.Size = New System.Drawing.Size(139, 20)
    Me.txtD_OPEN.TabIndex = 14
    Me.txtD_OPEN.Text = "Дата открытия"
    Me.txtD_OPEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtKODV
    '
    Me.txtKODV.BackColor = System.Drawing.Color.Silver
    Me.txtKODV.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtKODV.Location = New System.Drawing.Point(9, 75)
    Me.txtKODV.Name = "txtKODV"
    Me.txtKODV.Size = New System.Drawing.Size(139, 21)
    Me.txtKODV.TabIndex = 10
    Me.txtKODV.Text = "Код валюты"
    Me.txtKODV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtN_SCHET
    '
    Me.txtN_SCHET.BackColor = System.Drawing.Color.Silver
    Me.txtN_SCHET.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtN_SCHET.Location = New System.Drawing.Point(9, 23)
    Me.txtN_SCHET.Name = "txtN_SCHET"
    Me.txtN_SCHET.Size = New System.Drawing.Size(139, 20)
    Me.txtN_SCHET.TabIndex = 8
    Me.txtN_SCHET.Text = "Номер"
    Me.txtN_SCHET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbN_SCHET
    '
    Me.tbN_SCHET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbN_SCHET.ForeColor = System.Drawing.SystemColors.ControlText
    Me.tbN_SCHET.Location = New System.Drawing.Point(153, 23)
    Me.tbN_SCHET.MaxLength = 50
    Me.tbN_SCHET.Name = "tbN_SCHET"
    Me.tbN_SCHET.Size = New System.Drawing.Size(392, 20)
    Me.tbN_SCHET.TabIndex = 1
    '
    'gbBank
    '
    Me.gbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbBank.Controls.Add(Me.cmbKODS_Name)
    Me.gbBank.Controls.Add(Me.cmbKODS)
    Me.gbBank.Controls.Add(Me.txtHP_INFO)
    Me.gbBank.Controls.Add(Me.btnHP_INFO_Help)
    Me.gbBank.Controls.Add(Me.cbHP)
    Me.gbBank.Controls.Add(Me.txtHP)
    Me.gbBank.Controls.Add(Me.tbHP_INFO)
    Me.gbBank.Controls.Add(Me.btnFindSWIFT)
    Me.gbBank.Controls.Add(Me.txtNAMEB)
    Me.gbBank.Controls.Add(Me.tbNAMEB)
    Me.gbBank.Controls.Add(Me.txtKODS)
    Me.gbBank.Controls.Add(Me.tbSWIFT)
    Me.gbBank.Controls.Add(Me.txtSWIFT)
    Me.gbBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gbBank.Location = New System.Drawing.Point(7, 12)
    Me.gbBank.Name = "gbBank"
    Me.gbBank.Size = New System.Drawing.Size(554, 130)
    Me.gbBank.TabIndex = 0
    Me.gbBank.TabStop = False
    Me.gbBank.Text = "Информация о Банке, в котором открыт счёт"
    '
    'cmbKODS_Name
    '
    Me.cmbKODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbKODS_Name.DisplayMember = "NAMES"
    Me.cmbKODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbKODS_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.cmbKODS_Name.FormattingEnabled = True
    Me.cmbKODS_Name.Location = New System.Drawing.Point(238, 49)
    Me.cmbKODS_Name.MaxLength = 250
    Me.cmbKODS_Name.Name = "cmbKODS_Name"
    Me.cmbKODS_Name.Size = New System.Drawing.Size(307, 21)
    Me.cmbKODS_Name.TabIndex = 3
    Me.cmbKODS_Name.ValueMember = "KOD"
    '
    'cmbKODS
    '
    Me.cmbKODS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.cmbKODS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cmbKODS.DisplayMember = "KOD"
    Me.cmbKODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.cmbKODS.FormattingEnabled = True
    Me.cmbKODS.Location = New System.Drawing.Point(153, 49)
    Me.cmbKODS.MaxLength = 3
    Me.cmbKODS.Name = "cmbKODS"
    Me.cmbKODS.Size = New System.Drawing.Size(81, 21)
    Me.cmbKODS.TabIndex = 2
    Me.cmbKODS.Text = "840"
    Me.cmbKODS.ValueMember = "KOD"
    '
    'txtHP_INFO
    '
    Me.txtHP_INFO.BackColor = System.Drawing.Color.Silver
    Me.txtHP_INFO.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtHP_INFO.Location = New System.Drawing.Point(171, 100)
    Me.txtHP_INFO.Name = "txtHP_INFO"
    Me.txtHP_INFO.Size = New System.Drawing.Size(170, 20)
    Me.txtHP_INFO.TabIndex = 25
    Me.txtHP_INFO.Text = "Номер налогоплательщика"
    Me.txtHP_INFO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.txtHP_INFO.Visible = False
    '
    'btnHP_INFO_Help
    '
    Me.btnHP_INFO_Help.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnHP_INFO_Help.Image = My.Resources.Resources.img_Question_20x20
    Me.btnHP_INFO_Help.Location = New System.Drawing.Point(525, 100)
    Me.btnHP_INFO_Help.Name = "btnHP_INFO_Help"
    Me.btnHP_INFO_Help.Size = New System.Drawing.Size(20, 20)
    Me.btnHP_INFO_Help.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.btnHP_INFO_Help.TabIndex = 26
    Me.btnHP_INFO_Help.TabStop = False
    Me.btnHP_INFO_Help.Visible = False
    '
    'cbHP
    '
    Me.cbHP.AutoSize = True
    Me.cbHP.Location = New System.Drawing.Point(153, 104)
    Me.cbHP.Name = "cbHP"
    Me.cbHP.Size = New System.Drawing.Size(15, 14)
    Me.cbHP.TabIndex = 6
    Me.cbHP.UseVisualStyleBackColor = True
    '
    'txtHP
    '
    Me.txtHP.BackColor = System.Drawing.Color.Silver
    Me.txtHP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtHP.Location = New System.Drawing.Point(9, 100)
    Me.txtHP.Name = "txtHP"
    Me.txtHP.Size = New System.Drawing.Size(139, 20)
    Me.txtHP.TabIndex = 24
    Me.txtHP.Text = "Код НР"
    Me.txtHP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbHP_INFO
    '
    Me.tbHP_INFO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbHP_INFO.ForeColor = System.Drawing.SystemColors.ControlText
    Me.tbHP_INFO.Location = New System.Drawing.Point(346, 100)
    Me.tbHP_INFO.MaxLength = 50
    Me.tbHP_INFO.Name = "tbHP_INFO"
    Me.tbHP_INFO.Size = New System.Drawing.Size(175, 20)
    Me.tbHP_INFO.TabIndex = 7
    Me.tbHP_INFO.Visible = False
    '
    'btnFindSWIFT
    '
    Me.btnFindSWIFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnFindSWIFT.Image = My.Resources.Resources.img_Find_16x16
    Me.btnFindSWIFT.Location = New System.Drawing.Point(285, 74)
    Me.btnFindSWIFT.Name = "btnFindSWIFT"
    Me.btnFindSWIFT.Size = New System.Drawing.Size(26, 22)
    Me.btnFindSWIFT.TabIndex = 5
    Me.btnFindSWIFT.TabStop = False
    '
    'txtNAMEB
    '
    Me.txtNAMEB.BackColor = System.Drawing.Color.Silver
    Me.txtNAMEB.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtNAMEB.Location = New System.Drawing.Point(9, 23)
    Me.txtNAMEB.Name = "txtNAMEB"
    Me.txtNAMEB.Size = New System.Drawing.Size(139, 20)
    Me.txtNAMEB.TabIndex = 17
    Me.txtNAMEB.Text = "Наименование"
    Me.txtNAMEB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbNAMEB
    '
    Me.tbNAMEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbNAMEB.ForeColor = System.Drawing.SystemColors.ControlText
    Me.tbNAMEB.Location = New System.Drawing.Point(153, 23)
    Me.tbNAMEB.MaxLength = 300
    Me.tbNAMEB.Name = "tbNAMEB"
    Me.tbNAMEB.Size = New System.Drawing.Size(392, 20)
    Me.tbNAMEB.TabIndex = 1
    '
    'txtKODS
    '
    Me.txtKODS.BackColor = System.Drawing.Color.Silver
    Me.txtKODS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtKODS.Location = New System.Drawing.Point(9, 49)
    Me.txtKODS.Name = "txtKODS"
    Me.txtKODS.Size = New System.Drawing.Size(139, 21)
    Me.txtKODS.TabIndex = 19
    Me.txtKODS.Text = "Код страны"
    Me.txtKODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbSWIFT
    '
    Me.tbSWIFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbSWIFT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.tbSWIFT.Location = New System.Drawing.Point(153, 75)
    Me.tbSWIFT.MaxLength = 50
    Me.tbSWIFT.Name = "tbSWIFT"
    Me.tbSWIFT.Size = New System.Drawing.Size(129, 20)
    Me.tbSWIFT.TabIndex = 4
    '
    'txtSWIFT
    '
    Me.txtSWIFT.BackColor = System.Drawing.Color.Silver
    Me.txtSWIFT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtSWIFT.Location = New System.Drawing.Point(9, 75)
    Me.txtSWIFT.Name = "txtSWIFT"
    Me.txtSWIFT.Size = New System.Drawing.Size(139, 20)
    Me.txtSWIFT.TabIndex = 22
    Me.txtSWIFT.Text = "Код СВИФТ"
    Me.txtSWIFT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'gbSchet
    '
    Me.gbSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbSchet.Controls.Add(Me.cmbKODV_Name)
    Me.gbSchet.Controls.Add(Me.cmbKODV)
    Me.gbSchet.Controls.Add(Me.dateSelectD_OPEN)
    Me.gbSchet.Controls.Add(Me.tbN_SCHET)
    Me.gbSchet.Controls.Add(Me.txtN_SCHET)
    Me.gbSchet.Controls.Add(Me.txtKODV)
    Me.gbSchet.Controls.Add(Me.txtD_OPEN)
    Me.gbSchet.Controls.Add(Me.dateD_OPEN)
    Me.gbSchet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gbSchet.Location = New System.Drawing.Point(7, 151)
    Me.gbSchet.Name = "gbSchet"
    Me.gbSchet.Size = New System.Drawing.Size(554, 106)
    Me.gbSchet.TabIndex = 1
    Me.gbSchet.TabStop = False
    Me.gbSchet.Text = "Информация о счёте"
    '
    'cmbKODV_Name
    '
    Me.cmbKODV_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbKODV_Name.DisplayMember = "NAMEV"
    Me.cmbKODV_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbKODV_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.cmbKODV_Name.FormattingEnabled = True
    Me.cmbKODV_Name.Location = New System.Drawing.Point(238, 75)
    Me.cmbKODV_Name.MaxLength = 250
    Me.cmbKODV_Name.Name = "cmbKODV_Name"
    Me.cmbKODV_Name.Size = New System.Drawing.Size(307, 21)
    Me.cmbKODV_Name.TabIndex = 5
    Me.cmbKODV_Name.ValueMember = "KOD"
    '
    'cmbKODV
    '
    Me.cmbKODV.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.cmbKODV.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cmbKODV.DisplayMember = "KOD"
    Me.cmbKODV.DropDownWidth = 80
    Me.cmbKODV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.cmbKODV.FormattingEnabled = True
    Me.cmbKODV.Location = New System.Drawing.Point(153, 75)
    Me.cmbKODV.MaxLength = 3
    Me.cmbKODV.Name = "cmbKODV"
    Me.cmbKODV.Size = New System.Drawing.Size(81, 21)
    Me.cmbKODV.TabIndex = 4
    Me.cmbKODV.Text = "643"
    Me.cmbKODV.ValueMember = "KOD"
    '
    'dateSelectD_OPEN
    '
    Me.dateSelectD_OPEN.AutoSize = True
    Me.dateSelectD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
    Me.dateSelectD_OPEN.Image = CType(resources.GetObject("dateSelectD_OPEN.Image"), System.Drawing.Image)
    Me.dateSelectD_OPEN.Location = New System.Drawing.Point(237, 48)
    Me.dateSelectD_OPEN.Name = "dateSelectD_OPEN"
    Me.dateSelectD_OPEN.Size = New System.Drawing.Size(25, 22)
    Me.dateSelectD_OPEN.TabIndex = 3
    Me.dateSelectD_OPEN.TabStop = False
    '
    'txtFNS
    '
    Me.txtFNS.AutoSize = True
    Me.txtFNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.txtFNS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.txtFNS.Location = New System.Drawing.Point(8, 26)
    Me.txtFNS.Name = "txtFNS"
    Me.txtFNS.Size = New System.Drawing.Size(146, 13)
    Me.txtFNS.TabIndex = 13
    Me.txtFNS.Text = "Данные о счёте в ФНС"
    '
    'btn211PR
    '
    Me.btn211PR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btn211PR.Location = New System.Drawing.Point(15, 13)
    Me.btn211PR.Name = "btn211PR"
    Me.btn211PR.Size = New System.Drawing.Size(211, 33)
    Me.btn211PR.TabIndex = 102
    Me.btn211PR.TabStop = False
    Me.btn211PR.Text = "Сформировать запрос в ФНС России"
    Me.btn211PR.UseVisualStyleBackColor = True
    Me.btn211PR.Visible = False
    '
    'gbFNSResults
    '
    Me.gbFNSResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbFNSResults.Controls.Add(Me.txtFNS)
    Me.gbFNSResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gbFNSResults.Location = New System.Drawing.Point(7, 305)
    Me.gbFNSResults.Name = "gbFNSResults"
    Me.gbFNSResults.Size = New System.Drawing.Size(554, 50)
    Me.gbFNSResults.TabIndex = 5
    Me.gbFNSResults.TabStop = False
    Me.gbFNSResults.Text = "Результат формирования запроса в ФНС России по счёту"
    '
    'dateSelectD_UVED_FNS
    '
    Me.dateSelectD_UVED_FNS.AutoSize = True
    Me.dateSelectD_UVED_FNS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.dateSelectD_UVED_FNS.Image = CType(resources.GetObject("dateSelectD_UVED_FNS.Image"), System.Drawing.Image)
    Me.dateSelectD_UVED_FNS.Location = New System.Drawing.Point(407, 269)
    Me.dateSelectD_UVED_FNS.Name = "dateSelectD_UVED_FNS"
    Me.dateSelectD_UVED_FNS.Size = New System.Drawing.Size(25, 22)
    Me.dateSelectD_UVED_FNS.TabIndex = 3
    Me.dateSelectD_UVED_FNS.TabStop = False
    '
    'txtD_UVED_FNS
    '
    Me.txtD_UVED_FNS.BackColor = System.Drawing.Color.Silver
    Me.txtD_UVED_FNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.txtD_UVED_FNS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.txtD_UVED_FNS.Location = New System.Drawing.Point(7, 270)
    Me.txtD_UVED_FNS.Name = "txtD_UVED_FNS"
    Me.txtD_UVED_FNS.Size = New System.Drawing.Size(311, 20)
    Me.txtD_UVED_FNS.TabIndex = 22
    Me.txtD_UVED_FNS.Text = "Дата уведомления ФНС России Клиентом Банка"
    Me.txtD_UVED_FNS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'dateD_UVED_FNS
    '
    Me.dateD_UVED_FNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.dateD_UVED_FNS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.dateD_UVED_FNS.Location = New System.Drawing.Point(323, 270)
    Me.dateD_UVED_FNS.MaxLength = 10
    Me.dateD_UVED_FNS.Name = "dateD_UVED_FNS"
    Me.dateD_UVED_FNS.Size = New System.Drawing.Size(81, 20)
    Me.dateD_UVED_FNS.TabIndex = 2
    '
    'panelButtons
    '
    Me.panelButtons.BackColor = System.Drawing.Color.White
    Me.panelButtons.Controls.Add(Me.btnSave)
    Me.panelButtons.Controls.Add(Me.btnCancel)
    Me.panelButtons.Controls.Add(Me.btn211PR)
    Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.panelButtons.Location = New System.Drawing.Point(0, 362)
    Me.panelButtons.Name = "panelButtons"
    Me.panelButtons.Size = New System.Drawing.Size(569, 58)
    Me.panelButtons.TabIndex = 23
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnSave.Location = New System.Drawing.Point(361, 13)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(93, 33)
    Me.btnSave.TabIndex = 100
    Me.btnSave.Text = "Сохранить"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnCancel.Location = New System.Drawing.Point(460, 13)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(93, 33)
    Me.btnCancel.TabIndex = 101
    Me.btnCancel.Text = "Отмена"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'FrmZARUBEZH_SCHETD
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(569, 420)
    Me.Controls.Add(Me.panelButtons)
    Me.Controls.Add(Me.dateSelectD_UVED_FNS)
    Me.Controls.Add(Me.txtD_UVED_FNS)
    Me.Controls.Add(Me.dateD_UVED_FNS)
    Me.Controls.Add(Me.gbFNSResults)
    Me.Controls.Add(Me.gbSchet)
    Me.Controls.Add(Me.gbBank)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FrmZARUBEZH_SCHETD"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "FrmZARUBEZH_SCHETD"
    Me.gbBank.ResumeLayout(False)
    Me.gbBank.PerformLayout()
    CType(Me.btnHP_INFO_Help, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbSchet.ResumeLayout(False)
    Me.gbSchet.PerformLayout()
    Me.gbFNSResults.ResumeLayout(False)
    Me.gbFNSResults.PerformLayout()
    Me.panelButtons.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents dateD_OPEN As System.Windows.Forms.TextBox
  Friend WithEvents txtD_OPEN As System.Windows.Forms.Label
  Friend WithEvents txtKODV As System.Windows.Forms.Label
  Friend WithEvents txtN_SCHET As System.Windows.Forms.Label
  Friend WithEvents tbN_SCHET As System.Windows.Forms.TextBox
  Friend WithEvents gbBank As System.Windows.Forms.GroupBox
  Friend WithEvents txtNAMEB As System.Windows.Forms.Label
  Friend WithEvents tbNAMEB As System.Windows.Forms.TextBox
  Friend WithEvents txtKODS As System.Windows.Forms.Label
  Friend WithEvents tbSWIFT As System.Windows.Forms.TextBox
  Friend WithEvents txtSWIFT As System.Windows.Forms.Label
  Friend WithEvents gbSchet As System.Windows.Forms.GroupBox
  Friend WithEvents btnFindSWIFT As System.Windows.Forms.Button
  Friend WithEvents txtFNS As System.Windows.Forms.Label
  Friend WithEvents btn211PR As System.Windows.Forms.Button
  Friend WithEvents gbFNSResults As System.Windows.Forms.GroupBox
  Friend WithEvents tbHP_INFO As System.Windows.Forms.TextBox
  Friend WithEvents txtHP As System.Windows.Forms.Label
  Friend WithEvents cbHP As System.Windows.Forms.CheckBox
  Friend WithEvents btnHP_INFO_Help As System.Windows.Forms.PictureBox
  Friend WithEvents dateSelectD_OPEN As System.Windows.Forms.Button
  Friend WithEvents dateSelectD_UVED_FNS As System.Windows.Forms.Button
  Friend WithEvents txtD_UVED_FNS As System.Windows.Forms.Label
  Friend WithEvents dateD_UVED_FNS As System.Windows.Forms.TextBox
  Friend WithEvents panelButtons As System.Windows.Forms.Panel
  Friend WithEvents btnSave As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents txtHP_INFO As System.Windows.Forms.Label
  Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
  Friend WithEvents cmbKODS_Name As System.Windows.Forms.ComboBox
  Friend WithEvents cmbKODV_Name As System.Windows.Forms.ComboBox
  Friend WithEvents cmbKODV As System.Windows.Forms.ComboBox
End Class
