Partial Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRESIDENT))
        Me.tabsResident = New System.Windows.Forms.TabControl()
        Me.tabOsnovnie = New System.Windows.Forms.TabPage()
        Me.cmbFLP_PRIZ = New System.Windows.Forms.ComboBox()
        Me.txtFLP_PRIZ = New System.Windows.Forms.Label()
        Me.cmbVID = New System.Windows.Forms.ComboBox()
        Me.txtVID = New System.Windows.Forms.Label()
        Me.txtKPP = New System.Windows.Forms.Label()
        Me.groupGosReg = New System.Windows.Forms.GroupBox()
        Me.dateSelectDGREG = New System.Windows.Forms.Button()
        Me.dateSelectDGR = New System.Windows.Forms.Button()
        Me.dateDGREG = New System.Windows.Forms.TextBox()
        Me.txtDGREG = New System.Windows.Forms.Label()
        Me.tbPLACE_GREG = New System.Windows.Forms.TextBox()
        Me.txtPLACE_GREG = New System.Windows.Forms.Label()
        Me.cmbKSTR_Name = New System.Windows.Forms.ComboBox()
        Me.cmbKSTR = New System.Windows.Forms.ComboBox()
        Me.txtKSTR = New System.Windows.Forms.Label()
        Me.txtOGRN = New System.Windows.Forms.Label()
        Me.tbOGRN = New System.Windows.Forms.TextBox()
        Me.txtDGR = New System.Windows.Forms.Label()
        Me.dateDGR = New System.Windows.Forms.TextBox()
        Me.lineTypeStatusSeparator = New System.Windows.Forms.PictureBox()
        Me.txtOKPOR = New System.Windows.Forms.Label()
        Me.tbOKPOR = New System.Windows.Forms.TextBox()
        Me.tbKIO = New System.Windows.Forms.TextBox()
        Me.txtKIO = New System.Windows.Forms.Label()
        Me.tbKPP = New System.Windows.Forms.TextBox()
        Me.txtInnKppSeparator = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.txtNAMER_B = New System.Windows.Forms.Label()
        Me.tbNAMER_B = New System.Windows.Forms.TextBox()
        Me.txtNAMER_S = New System.Windows.Forms.Label()
        Me.tbNAMER_S = New System.Windows.Forms.TextBox()
        Me.txtNAMER = New System.Windows.Forms.Label()
        Me.tbNAMER = New System.Windows.Forms.TextBox()
        Me.cmbPR_REZ = New System.Windows.Forms.ComboBox()
        Me.txtPR_REZ = New System.Windows.Forms.Label()
        Me.cmbTYPE = New System.Windows.Forms.ComboBox()
        Me.txtTYPE = New System.Windows.Forms.Label()
        Me.txtHelp = New System.Windows.Forms.Label()
        Me.txtINN = New System.Windows.Forms.Label()
        Me.panelContactInfo = New System.Windows.Forms.Panel()
        Me.tbGroups = New System.Windows.Forms.TextBox()
        Me.txtGroups = New System.Windows.Forms.Label()
        Me.txtTEL = New System.Windows.Forms.Label()
        Me.tbTEL = New System.Windows.Forms.TextBox()
        Me.tbE_MAIL = New System.Windows.Forms.TextBox()
        Me.txtE_MAIL = New System.Windows.Forms.Label()
        Me.tbFAX = New System.Windows.Forms.TextBox()
        Me.txtFAX = New System.Windows.Forms.Label()
        Me.tabDocs = New System.Windows.Forms.TabPage()
        Me.groupRF = New System.Windows.Forms.GroupBox()
        Me.dateSelectRF_MCARD_D_END = New System.Windows.Forms.Button()
        Me.dateSelectRF_MCARD_D_BEGIN = New System.Windows.Forms.Button()
        Me.dateSelectRF_ID_D_END = New System.Windows.Forms.Button()
        Me.dateSelectRF_ID_D_BEGIN = New System.Windows.Forms.Button()
        Me.dateRF_MCARD_D_END = New System.Windows.Forms.TextBox()
        Me.txtRF_MCARD_D_END = New System.Windows.Forms.Label()
        Me.dateRF_MCARD_D_BEGIN = New System.Windows.Forms.TextBox()
        Me.txtRF_MCARD_D_BEGIN = New System.Windows.Forms.Label()
        Me.dateRF_ID_D_END = New System.Windows.Forms.TextBox()
        Me.txtRF_ID_D_END = New System.Windows.Forms.Label()
        Me.txtRF_ID_D_BEGIN = New System.Windows.Forms.Label()
        Me.dateRF_ID_D_BEGIN = New System.Windows.Forms.TextBox()
        Me.tbRF_MCARD_NUMBER = New System.Windows.Forms.TextBox()
        Me.txtRF_MCARD_NUMBER = New System.Windows.Forms.Label()
        Me.tbRF_ID_NUMBER = New System.Windows.Forms.TextBox()
        Me.tbRF_ID_SERIA = New System.Windows.Forms.TextBox()
        Me.txtRF_ID_NUMBER = New System.Windows.Forms.Label()
        Me.txtRF_ID_SERIA = New System.Windows.Forms.Label()
        Me.cmbRF_ID_TYPE = New System.Windows.Forms.ComboBox()
        Me.txtRF_ID_TYPE = New System.Windows.Forms.Label()
        Me.groupID = New System.Windows.Forms.GroupBox()
        Me.dateSelectID_DATE = New System.Windows.Forms.Button()
        Me.tbID_PLACE_KOD = New System.Windows.Forms.TextBox()
        Me.txtID_PLACE_KOD = New System.Windows.Forms.Label()
        Me.dateID_DATE = New System.Windows.Forms.TextBox()
        Me.txtID_DATE = New System.Windows.Forms.Label()
        Me.tbID_PLACE = New System.Windows.Forms.TextBox()
        Me.txtID_PLACE = New System.Windows.Forms.Label()
        Me.tbID_NUMBER = New System.Windows.Forms.TextBox()
        Me.tbID_SERIA = New System.Windows.Forms.TextBox()
        Me.txtID_NUMBER = New System.Windows.Forms.Label()
        Me.txtID_SERIA = New System.Windows.Forms.Label()
        Me.cmbID_TYPE = New System.Windows.Forms.ComboBox()
        Me.txtID_TYPE = New System.Windows.Forms.Label()
        Me.groupPersonalData = New System.Windows.Forms.GroupBox()
        Me.dateSelectD_ROGD = New System.Windows.Forms.Button()
        Me.tbPLACE_ROGD = New System.Windows.Forms.TextBox()
        Me.txtPLACE_ROGD = New System.Windows.Forms.Label()
        Me.dateD_ROGD = New System.Windows.Forms.TextBox()
        Me.txtD_ROGD = New System.Windows.Forms.Label()
        Me.tbFIO_O = New System.Windows.Forms.TextBox()
        Me.txtFIO_O = New System.Windows.Forms.Label()
        Me.tbFIO_I = New System.Windows.Forms.TextBox()
        Me.txtFIO_I = New System.Windows.Forms.Label()
        Me.tbFIO_F = New System.Windows.Forms.TextBox()
        Me.txtFIO_F = New System.Windows.Forms.Label()
        Me.tabAdress = New System.Windows.Forms.TabPage()
        Me.buttonFillLiveAdressLikeAdress = New System.Windows.Forms.Button()
        Me.groupPostAdress_18_2_0 = New System.Windows.Forms.GroupBox()
        Me.buttonFillPostAdress = New System.Windows.Forms.Button()
        Me.tbPOST_ADRESS = New System.Windows.Forms.TextBox()
        Me.txtPOST_ADRESS = New System.Windows.Forms.Label()
        Me.groupLiveAdress = New System.Windows.Forms.GroupBox()
        Me.tbLIVE_INDEX = New System.Windows.Forms.TextBox()
        Me.txtLIVE_INDEX = New System.Windows.Forms.Label()
        Me.tbLIVE_SUB = New System.Windows.Forms.TextBox()
        Me.lineLiveAdressSeparator = New System.Windows.Forms.PictureBox()
        Me.cmbLIVE_OKATO = New System.Windows.Forms.ComboBox()
        Me.tbLIVE_PUNKT = New System.Windows.Forms.TextBox()
        Me.txtLIVE_PUNKT = New System.Windows.Forms.Label()
        Me.buttonFillLiveAdress = New System.Windows.Forms.Button()
        Me.tbLIVE_ADRESS = New System.Windows.Forms.TextBox()
        Me.tbLIVE_OFFICE = New System.Windows.Forms.TextBox()
        Me.tbLIVE_KORPUS = New System.Windows.Forms.TextBox()
        Me.tbLIVE_HOUSE = New System.Windows.Forms.TextBox()
        Me.tbLIVE_STREET = New System.Windows.Forms.TextBox()
        Me.tbLIVE_CITY = New System.Windows.Forms.TextBox()
        Me.txtLIVE_ADRESS = New System.Windows.Forms.Label()
        Me.txtLIVE_OFFICE = New System.Windows.Forms.Label()
        Me.txtLIVE_KORPUS = New System.Windows.Forms.Label()
        Me.txtLIVE_HOUSE = New System.Windows.Forms.Label()
        Me.txtLIVE_STREET = New System.Windows.Forms.Label()
        Me.txtLIVE_CITY = New System.Windows.Forms.Label()
        Me.tbLIVE_REGION = New System.Windows.Forms.TextBox()
        Me.txtLIVE_REGION = New System.Windows.Forms.Label()
        Me.txtLIVE_OKATO = New System.Windows.Forms.Label()
        Me.cmbLIVE_KSTR_Name = New System.Windows.Forms.ComboBox()
        Me.cmbLIVE_KSTR = New System.Windows.Forms.ComboBox()
        Me.txtLIVE_KSTR = New System.Windows.Forms.Label()
        Me.groupAdress = New System.Windows.Forms.GroupBox()
        Me.tbINDEX = New System.Windows.Forms.TextBox()
        Me.txtINDEX = New System.Windows.Forms.Label()
        Me.tbSUB = New System.Windows.Forms.TextBox()
        Me.tbKSTR_Name = New System.Windows.Forms.TextBox()
        Me.tbKSTR = New System.Windows.Forms.TextBox()
        Me.lineAdressSeparator = New System.Windows.Forms.PictureBox()
        Me.cmbOKATO = New System.Windows.Forms.ComboBox()
        Me.tbPUNKT = New System.Windows.Forms.TextBox()
        Me.txtPUNKT = New System.Windows.Forms.Label()
        Me.buttonFillAdress = New System.Windows.Forms.Button()
        Me.tbADRESS = New System.Windows.Forms.TextBox()
        Me.tbOFFICE = New System.Windows.Forms.TextBox()
        Me.tbKORPUS = New System.Windows.Forms.TextBox()
        Me.tbHOUSE = New System.Windows.Forms.TextBox()
        Me.tbSTREET = New System.Windows.Forms.TextBox()
        Me.tbCITY = New System.Windows.Forms.TextBox()
        Me.txtADRESS = New System.Windows.Forms.Label()
        Me.txtOFFICE = New System.Windows.Forms.Label()
        Me.txtKORPUS = New System.Windows.Forms.Label()
        Me.txtHOUSE = New System.Windows.Forms.Label()
        Me.txtSTREET = New System.Windows.Forms.Label()
        Me.txtCITY = New System.Windows.Forms.Label()
        Me.tbREGION = New System.Windows.Forms.TextBox()
        Me.txtREGION = New System.Windows.Forms.Label()
        Me.txtSUB = New System.Windows.Forms.Label()
        Me.txtCOUNTRY = New System.Windows.Forms.Label()
        Me.tabDop = New System.Windows.Forms.TabPage()
        Me.groupPR_LIST_U771 = New System.Windows.Forms.GroupBox()
        Me.cbPR_LIST_U771 = New System.Windows.Forms.CheckBox()
        Me.txtPR_LIST_U771 = New System.Windows.Forms.Label()
        Me.group321P = New System.Windows.Forms.GroupBox()
        Me.cbCHECK231P = New System.Windows.Forms.CheckBox()
        Me.txtCHECK321P = New System.Windows.Forms.Label()
        Me.groupSELNEZO = New System.Windows.Forms.GroupBox()
        Me.buttonShowFolderSELNEZO = New System.Windows.Forms.Button()
        Me.txtPATH_TO_SELNEZO = New System.Windows.Forms.Label()
        Me.tbPATH_TO_SELNEZO = New System.Windows.Forms.TextBox()
        Me.groupAdditional = New System.Windows.Forms.GroupBox()
        Me.dateD_LOAD = New System.Windows.Forms.TextBox()
        Me.txtD_LOAD = New System.Windows.Forms.Label()
        Me.tbNSET = New System.Windows.Forms.TextBox()
        Me.dateSelectDREG_BANK = New System.Windows.Forms.Button()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.txtFIO_OPER2 = New System.Windows.Forms.Label()
        Me.txtFIO_OPER1 = New System.Windows.Forms.Label()
        Me.tbFIO_OPER2 = New System.Windows.Forms.TextBox()
        Me.tbFIO_OPER1 = New System.Windows.Forms.TextBox()
        Me.txtSERVICE_OFFICE = New System.Windows.Forms.Label()
        Me.tbSERVICE_OFFICE = New System.Windows.Forms.TextBox()
        Me.txtNSET = New System.Windows.Forms.Label()
        Me.dateDREG_BANK = New System.Windows.Forms.TextBox()
        Me.txtDREG_BANK = New System.Windows.Forms.Label()
        Me.txtTELEX = New System.Windows.Forms.Label()
        Me.tbTELEX = New System.Windows.Forms.TextBox()
        Me.menuFillPostAdress = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miLikeAdress = New System.Windows.Forms.ToolStripMenuItem()
        Me.miLikeLiveAdress = New System.Windows.Forms.ToolStripMenuItem()
        Me.buttonSave = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.ttHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.folderDialogSELNEZO = New System.Windows.Forms.FolderBrowserDialog()
        Me.buttonToOpenUK = New System.Windows.Forms.Button()
        Me.buttonToAllUK = New System.Windows.Forms.Button()
        Me.tabsResident.SuspendLayout()
        Me.tabOsnovnie.SuspendLayout()
        Me.groupGosReg.SuspendLayout()
        CType(Me.lineTypeStatusSeparator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelContactInfo.SuspendLayout()
        Me.tabDocs.SuspendLayout()
        Me.groupRF.SuspendLayout()
        Me.groupID.SuspendLayout()
        Me.groupPersonalData.SuspendLayout()
        Me.tabAdress.SuspendLayout()
        Me.groupPostAdress_18_2_0.SuspendLayout()
        Me.groupLiveAdress.SuspendLayout()
        CType(Me.lineLiveAdressSeparator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupAdress.SuspendLayout()
        CType(Me.lineAdressSeparator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDop.SuspendLayout()
        Me.groupPR_LIST_U771.SuspendLayout()
        Me.group321P.SuspendLayout()
        Me.groupSELNEZO.SuspendLayout()
        Me.groupAdditional.SuspendLayout()
        Me.menuFillPostAdress.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabsResident
        '
        Me.tabsResident.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabsResident.Controls.Add(Me.tabOsnovnie)
        Me.tabsResident.Controls.Add(Me.tabDocs)
        Me.tabsResident.Controls.Add(Me.tabAdress)
        Me.tabsResident.Controls.Add(Me.tabDop)
        Me.tabsResident.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabsResident.ItemSize = New System.Drawing.Size(220, 40)
        Me.tabsResident.Location = New System.Drawing.Point(0, 0)
        Me.tabsResident.Name = "tabsResident"
        Me.tabsResident.SelectedIndex = 0
        Me.tabsResident.ShowToolTips = True
        Me.tabsResident.Size = New System.Drawing.Size(896, 571)
        Me.tabsResident.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabsResident.TabIndex = 0
        Me.tabsResident.TabStop = False
        '
        'tabOsnovnie
        '
        Me.tabOsnovnie.BackColor = System.Drawing.SystemColors.Control
        Me.tabOsnovnie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOsnovnie.Controls.Add(Me.cmbFLP_PRIZ)
        Me.tabOsnovnie.Controls.Add(Me.txtFLP_PRIZ)
        Me.tabOsnovnie.Controls.Add(Me.cmbVID)
        Me.tabOsnovnie.Controls.Add(Me.txtVID)
        Me.tabOsnovnie.Controls.Add(Me.txtKPP)
        Me.tabOsnovnie.Controls.Add(Me.groupGosReg)
        Me.tabOsnovnie.Controls.Add(Me.lineTypeStatusSeparator)
        Me.tabOsnovnie.Controls.Add(Me.txtOKPOR)
        Me.tabOsnovnie.Controls.Add(Me.tbOKPOR)
        Me.tabOsnovnie.Controls.Add(Me.tbKIO)
        Me.tabOsnovnie.Controls.Add(Me.txtKIO)
        Me.tabOsnovnie.Controls.Add(Me.tbKPP)
        Me.tabOsnovnie.Controls.Add(Me.txtInnKppSeparator)
        Me.tabOsnovnie.Controls.Add(Me.tbINN)
        Me.tabOsnovnie.Controls.Add(Me.txtNAMER_B)
        Me.tabOsnovnie.Controls.Add(Me.tbNAMER_B)
        Me.tabOsnovnie.Controls.Add(Me.txtNAMER_S)
        Me.tabOsnovnie.Controls.Add(Me.tbNAMER_S)
        Me.tabOsnovnie.Controls.Add(Me.txtNAMER)
        Me.tabOsnovnie.Controls.Add(Me.tbNAMER)
        Me.tabOsnovnie.Controls.Add(Me.cmbPR_REZ)
        Me.tabOsnovnie.Controls.Add(Me.txtPR_REZ)
        Me.tabOsnovnie.Controls.Add(Me.cmbTYPE)
        Me.tabOsnovnie.Controls.Add(Me.txtTYPE)
        Me.tabOsnovnie.Controls.Add(Me.txtHelp)
        Me.tabOsnovnie.Controls.Add(Me.txtINN)
        Me.tabOsnovnie.Controls.Add(Me.panelContactInfo)
        Me.tabOsnovnie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabOsnovnie.Location = New System.Drawing.Point(4, 44)
        Me.tabOsnovnie.Name = "tabOsnovnie"
        Me.tabOsnovnie.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOsnovnie.Size = New System.Drawing.Size(888, 523)
        Me.tabOsnovnie.TabIndex = 0
        Me.tabOsnovnie.Text = "1. Основные реквизиты "
        '
        'cmbFLP_PRIZ
        '
        Me.cmbFLP_PRIZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFLP_PRIZ.DisplayMember = "Key"
        Me.cmbFLP_PRIZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFLP_PRIZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFLP_PRIZ.FormattingEnabled = True
        Me.cmbFLP_PRIZ.Items.AddRange(New Object() {"Адвокат", "Нотариус", "Иной"})
        Me.cmbFLP_PRIZ.Location = New System.Drawing.Point(715, 39)
        Me.cmbFLP_PRIZ.Name = "cmbFLP_PRIZ"
        Me.cmbFLP_PRIZ.Size = New System.Drawing.Size(164, 21)
        Me.cmbFLP_PRIZ.TabIndex = 51
        Me.cmbFLP_PRIZ.ValueMember = "Value"
        '
        'txtFLP_PRIZ
        '
        Me.txtFLP_PRIZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFLP_PRIZ.BackColor = System.Drawing.Color.Silver
        Me.txtFLP_PRIZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFLP_PRIZ.ForeColor = System.Drawing.Color.Black
        Me.txtFLP_PRIZ.Location = New System.Drawing.Point(634, 39)
        Me.txtFLP_PRIZ.Name = "txtFLP_PRIZ"
        Me.txtFLP_PRIZ.Size = New System.Drawing.Size(75, 21)
        Me.txtFLP_PRIZ.TabIndex = 50
        Me.txtFLP_PRIZ.Text = "Тип ФЛ"
        Me.txtFLP_PRIZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID
        '
        Me.cmbVID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID.DisplayMember = "NAME"
        Me.cmbVID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID.FormattingEnabled = True
        Me.cmbVID.Location = New System.Drawing.Point(192, 39)
        Me.cmbVID.Name = "cmbVID"
        Me.cmbVID.Size = New System.Drawing.Size(437, 21)
        Me.cmbVID.TabIndex = 3
        Me.cmbVID.ValueMember = "VID_ID"
        '
        'txtVID
        '
        Me.txtVID.BackColor = System.Drawing.Color.Silver
        Me.txtVID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtVID.ForeColor = System.Drawing.Color.Black
        Me.txtVID.Location = New System.Drawing.Point(7, 39)
        Me.txtVID.Name = "txtVID"
        Me.txtVID.Size = New System.Drawing.Size(179, 21)
        Me.txtVID.TabIndex = 49
        Me.txtVID.Text = "Вид деятельности"
        Me.txtVID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKPP
        '
        Me.txtKPP.BackColor = System.Drawing.Color.Silver
        Me.txtKPP.ForeColor = System.Drawing.Color.Black
        Me.txtKPP.Location = New System.Drawing.Point(35, 172)
        Me.txtKPP.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKPP.Name = "txtKPP"
        Me.txtKPP.Size = New System.Drawing.Size(151, 20)
        Me.txtKPP.TabIndex = 47
        Me.txtKPP.Text = "/ КПП"
        Me.txtKPP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupGosReg
        '
        Me.groupGosReg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupGosReg.Controls.Add(Me.dateSelectDGREG)
        Me.groupGosReg.Controls.Add(Me.dateSelectDGR)
        Me.groupGosReg.Controls.Add(Me.dateDGREG)
        Me.groupGosReg.Controls.Add(Me.txtDGREG)
        Me.groupGosReg.Controls.Add(Me.tbPLACE_GREG)
        Me.groupGosReg.Controls.Add(Me.txtPLACE_GREG)
        Me.groupGosReg.Controls.Add(Me.cmbKSTR_Name)
        Me.groupGosReg.Controls.Add(Me.cmbKSTR)
        Me.groupGosReg.Controls.Add(Me.txtKSTR)
        Me.groupGosReg.Controls.Add(Me.txtOGRN)
        Me.groupGosReg.Controls.Add(Me.tbOGRN)
        Me.groupGosReg.Controls.Add(Me.txtDGR)
        Me.groupGosReg.Controls.Add(Me.dateDGR)
        Me.groupGosReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupGosReg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupGosReg.Location = New System.Drawing.Point(3, 256)
        Me.groupGosReg.Name = "groupGosReg"
        Me.groupGosReg.Size = New System.Drawing.Size(876, 111)
        Me.groupGosReg.TabIndex = 20
        Me.groupGosReg.TabStop = False
        Me.groupGosReg.Text = "Сведения о государственной регистрации"
        '
        'dateSelectDGREG
        '
        Me.dateSelectDGREG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dateSelectDGREG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDGREG.Location = New System.Drawing.Point(847, 22)
        Me.dateSelectDGREG.Name = "dateSelectDGREG"
        Me.dateSelectDGREG.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectDGREG.TabIndex = 4
        Me.dateSelectDGREG.TabStop = False
        '
        'dateSelectDGR
        '
        Me.dateSelectDGR.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDGR.Location = New System.Drawing.Point(629, 49)
        Me.dateSelectDGR.Name = "dateSelectDGR"
        Me.dateSelectDGR.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectDGR.TabIndex = 12
        Me.dateSelectDGR.TabStop = False
        '
        'dateDGREG
        '
        Me.dateDGREG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dateDGREG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateDGREG.Location = New System.Drawing.Point(763, 23)
        Me.dateDGREG.MaxLength = 10
        Me.dateDGREG.Name = "dateDGREG"
        Me.dateDGREG.Size = New System.Drawing.Size(81, 20)
        Me.dateDGREG.TabIndex = 3
        Me.dateDGREG.Text = "10.02.2001"
        Me.ttHelp.SetToolTip(Me.dateDGREG, "Дата первоначальной регистрации")
        '
        'txtDGREG
        '
        Me.txtDGREG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDGREG.BackColor = System.Drawing.Color.Silver
        Me.txtDGREG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDGREG.ForeColor = System.Drawing.Color.Black
        Me.txtDGREG.Location = New System.Drawing.Point(631, 23)
        Me.txtDGREG.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtDGREG.Name = "txtDGREG"
        Me.txtDGREG.Size = New System.Drawing.Size(126, 20)
        Me.txtDGREG.TabIndex = 29
        Me.txtDGREG.Text = "Дата регистрации"
        Me.txtDGREG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttHelp.SetToolTip(Me.txtDGREG, "Дата первоначальной регистрации")
        '
        'tbPLACE_GREG
        '
        Me.tbPLACE_GREG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPLACE_GREG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPLACE_GREG.Location = New System.Drawing.Point(189, 76)
        Me.tbPLACE_GREG.MaxLength = 500
        Me.tbPLACE_GREG.Name = "tbPLACE_GREG"
        Me.tbPLACE_GREG.Size = New System.Drawing.Size(681, 20)
        Me.tbPLACE_GREG.TabIndex = 20
        Me.tbPLACE_GREG.Text = "МЕЖРАЙОННАЯ ИНСПЕКЦИЯ ФЕДЕРАЛЬНОЙ НАЛОГОВОЙ СЛУЖБЫ № 46 ПО Г.МОСКВЕ"
        Me.ttHelp.SetToolTip(Me.tbPLACE_GREG, "Наименование подразделения ФНС России, выдавшего документ о регистрации")
        '
        'txtPLACE_GREG
        '
        Me.txtPLACE_GREG.BackColor = System.Drawing.Color.Silver
        Me.txtPLACE_GREG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPLACE_GREG.ForeColor = System.Drawing.Color.Black
        Me.txtPLACE_GREG.Location = New System.Drawing.Point(6, 76)
        Me.txtPLACE_GREG.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPLACE_GREG.Name = "txtPLACE_GREG"
        Me.txtPLACE_GREG.Size = New System.Drawing.Size(177, 20)
        Me.txtPLACE_GREG.TabIndex = 27
        Me.txtPLACE_GREG.Text = "Наименование рег. органа"
        Me.txtPLACE_GREG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttHelp.SetToolTip(Me.txtPLACE_GREG, "Наименование подразделения ФНС России, выдавшего документ о регистрации")
        '
        'cmbKSTR_Name
        '
        Me.cmbKSTR_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKSTR_Name.DisplayMember = "NAMES"
        Me.cmbKSTR_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKSTR_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKSTR_Name.FormattingEnabled = True
        Me.cmbKSTR_Name.Location = New System.Drawing.Point(320, 23)
        Me.cmbKSTR_Name.MaxLength = 250
        Me.cmbKSTR_Name.Name = "cmbKSTR_Name"
        Me.cmbKSTR_Name.Size = New System.Drawing.Size(306, 21)
        Me.cmbKSTR_Name.TabIndex = 2
        Me.cmbKSTR_Name.ValueMember = "KOD"
        '
        'cmbKSTR
        '
        Me.cmbKSTR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKSTR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKSTR.DisplayMember = "KOD"
        Me.cmbKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKSTR.FormattingEnabled = True
        Me.cmbKSTR.Location = New System.Drawing.Point(189, 23)
        Me.cmbKSTR.MaxLength = 3
        Me.cmbKSTR.Name = "cmbKSTR"
        Me.cmbKSTR.Size = New System.Drawing.Size(125, 21)
        Me.cmbKSTR.TabIndex = 1
        Me.cmbKSTR.Text = "643"
        Me.cmbKSTR.ValueMember = "KOD"
        '
        'txtKSTR
        '
        Me.txtKSTR.BackColor = System.Drawing.Color.Silver
        Me.txtKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKSTR.ForeColor = System.Drawing.Color.Black
        Me.txtKSTR.Location = New System.Drawing.Point(6, 23)
        Me.txtKSTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKSTR.Name = "txtKSTR"
        Me.txtKSTR.Size = New System.Drawing.Size(177, 21)
        Me.txtKSTR.TabIndex = 24
        Me.txtKSTR.Text = "Страна регистрации"
        Me.txtKSTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOGRN
        '
        Me.txtOGRN.BackColor = System.Drawing.Color.Silver
        Me.txtOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtOGRN.ForeColor = System.Drawing.Color.Black
        Me.txtOGRN.Location = New System.Drawing.Point(6, 50)
        Me.txtOGRN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtOGRN.Name = "txtOGRN"
        Me.txtOGRN.Size = New System.Drawing.Size(177, 20)
        Me.txtOGRN.TabIndex = 16
        Me.txtOGRN.Text = "ОГРН"
        Me.txtOGRN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.ForeColor = System.Drawing.Color.Black
        Me.tbOGRN.Location = New System.Drawing.Point(189, 50)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(125, 20)
        Me.tbOGRN.TabIndex = 10
        Me.tbOGRN.Text = "1234567890"
        '
        'txtDGR
        '
        Me.txtDGR.BackColor = System.Drawing.Color.Silver
        Me.txtDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDGR.ForeColor = System.Drawing.Color.Black
        Me.txtDGR.Location = New System.Drawing.Point(320, 50)
        Me.txtDGR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtDGR.Name = "txtDGR"
        Me.txtDGR.Size = New System.Drawing.Size(219, 20)
        Me.txtDGR.TabIndex = 17
        Me.txtDGR.Text = "Дата внесения записи в ЕГРЮЛ"
        Me.txtDGR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateDGR
        '
        Me.dateDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateDGR.ForeColor = System.Drawing.Color.Black
        Me.dateDGR.Location = New System.Drawing.Point(545, 50)
        Me.dateDGR.MaxLength = 10
        Me.dateDGR.Name = "dateDGR"
        Me.dateDGR.Size = New System.Drawing.Size(81, 20)
        Me.dateDGR.TabIndex = 11
        Me.dateDGR.Text = "19.12.2014"
        '
        'lineTypeStatusSeparator
        '
        Me.lineTypeStatusSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lineTypeStatusSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lineTypeStatusSeparator.Enabled = False
        Me.lineTypeStatusSeparator.Location = New System.Drawing.Point(7, 77)
        Me.lineTypeStatusSeparator.Name = "lineTypeStatusSeparator"
        Me.lineTypeStatusSeparator.Size = New System.Drawing.Size(871, 2)
        Me.lineTypeStatusSeparator.TabIndex = 44
        Me.lineTypeStatusSeparator.TabStop = False
        '
        'txtOKPOR
        '
        Me.txtOKPOR.BackColor = System.Drawing.Color.Silver
        Me.txtOKPOR.ForeColor = System.Drawing.Color.Black
        Me.txtOKPOR.Location = New System.Drawing.Point(8, 224)
        Me.txtOKPOR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtOKPOR.Name = "txtOKPOR"
        Me.txtOKPOR.Size = New System.Drawing.Size(178, 20)
        Me.txtOKPOR.TabIndex = 20
        Me.txtOKPOR.Text = "ОКПО"
        Me.txtOKPOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOKPOR
        '
        Me.tbOKPOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOKPOR.Location = New System.Drawing.Point(192, 224)
        Me.tbOKPOR.MaxLength = 10
        Me.tbOKPOR.Name = "tbOKPOR"
        Me.tbOKPOR.Size = New System.Drawing.Size(125, 20)
        Me.tbOKPOR.TabIndex = 18
        Me.tbOKPOR.Text = "123456789012"
        '
        'tbKIO
        '
        Me.tbKIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKIO.Location = New System.Drawing.Point(192, 198)
        Me.tbKIO.MaxLength = 5
        Me.tbKIO.Name = "tbKIO"
        Me.tbKIO.Size = New System.Drawing.Size(125, 20)
        Me.tbKIO.TabIndex = 17
        Me.tbKIO.Text = "56789"
        '
        'txtKIO
        '
        Me.txtKIO.BackColor = System.Drawing.Color.Silver
        Me.txtKIO.ForeColor = System.Drawing.Color.Black
        Me.txtKIO.Location = New System.Drawing.Point(8, 198)
        Me.txtKIO.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKIO.Name = "txtKIO"
        Me.txtKIO.Size = New System.Drawing.Size(178, 20)
        Me.txtKIO.TabIndex = 13
        Me.txtKIO.Text = "КИО"
        Me.txtKIO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP
        '
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(367, 172)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(125, 20)
        Me.tbKPP.TabIndex = 16
        Me.tbKPP.Text = "123456789"
        '
        'txtInnKppSeparator
        '
        Me.txtInnKppSeparator.BackColor = System.Drawing.Color.Silver
        Me.txtInnKppSeparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInnKppSeparator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtInnKppSeparator.Location = New System.Drawing.Point(323, 172)
        Me.txtInnKppSeparator.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtInnKppSeparator.Name = "txtInnKppSeparator"
        Me.txtInnKppSeparator.Size = New System.Drawing.Size(38, 20)
        Me.txtInnKppSeparator.TabIndex = 11
        Me.txtInnKppSeparator.Text = "/"
        Me.txtInnKppSeparator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbINN
        '
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(192, 172)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(125, 20)
        Me.tbINN.TabIndex = 15
        Me.tbINN.Text = "123456789012"
        '
        'txtNAMER_B
        '
        Me.txtNAMER_B.BackColor = System.Drawing.Color.Silver
        Me.txtNAMER_B.ForeColor = System.Drawing.Color.Black
        Me.txtNAMER_B.Location = New System.Drawing.Point(8, 147)
        Me.txtNAMER_B.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNAMER_B.Name = "txtNAMER_B"
        Me.txtNAMER_B.Size = New System.Drawing.Size(178, 20)
        Me.txtNAMER_B.TabIndex = 8
        Me.txtNAMER_B.Text = "Фирменное наименование"
        Me.txtNAMER_B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER_B
        '
        Me.tbNAMER_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMER_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMER_B.Location = New System.Drawing.Point(192, 147)
        Me.tbNAMER_B.MaxLength = 300
        Me.tbNAMER_B.Name = "tbNAMER_B"
        Me.tbNAMER_B.Size = New System.Drawing.Size(687, 20)
        Me.tbNAMER_B.TabIndex = 12
        Me.tbNAMER_B.Text = "Romashka, LLC."
        '
        'txtNAMER_S
        '
        Me.txtNAMER_S.BackColor = System.Drawing.Color.Silver
        Me.txtNAMER_S.ForeColor = System.Drawing.Color.Black
        Me.txtNAMER_S.Location = New System.Drawing.Point(8, 121)
        Me.txtNAMER_S.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNAMER_S.Name = "txtNAMER_S"
        Me.txtNAMER_S.Size = New System.Drawing.Size(178, 20)
        Me.txtNAMER_S.TabIndex = 6
        Me.txtNAMER_S.Text = "Сокращенное наименование"
        Me.txtNAMER_S.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER_S
        '
        Me.tbNAMER_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMER_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMER_S.Location = New System.Drawing.Point(192, 121)
        Me.tbNAMER_S.MaxLength = 300
        Me.tbNAMER_S.Name = "tbNAMER_S"
        Me.tbNAMER_S.Size = New System.Drawing.Size(687, 20)
        Me.tbNAMER_S.TabIndex = 11
        Me.tbNAMER_S.Text = "ООО ""Ромашка"""
        '
        'txtNAMER
        '
        Me.txtNAMER.BackColor = System.Drawing.Color.Silver
        Me.txtNAMER.ForeColor = System.Drawing.Color.Black
        Me.txtNAMER.Location = New System.Drawing.Point(8, 95)
        Me.txtNAMER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNAMER.Name = "txtNAMER"
        Me.txtNAMER.Size = New System.Drawing.Size(178, 20)
        Me.txtNAMER.TabIndex = 0
        Me.txtNAMER.Text = "Полное наименование"
        Me.txtNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER
        '
        Me.tbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMER.Location = New System.Drawing.Point(192, 95)
        Me.tbNAMER.MaxLength = 300
        Me.tbNAMER.Name = "tbNAMER"
        Me.tbNAMER.Size = New System.Drawing.Size(687, 20)
        Me.tbNAMER.TabIndex = 10
        Me.tbNAMER.Text = "Общество с ограниченной ответственностью ""Ромашка"""
        '
        'cmbPR_REZ
        '
        Me.cmbPR_REZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_REZ.DisplayMember = "Key"
        Me.cmbPR_REZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_REZ.FormattingEnabled = True
        Me.cmbPR_REZ.Items.AddRange(New Object() {"Резидент", "Нерезидент"})
        Me.cmbPR_REZ.Location = New System.Drawing.Point(715, 13)
        Me.cmbPR_REZ.Name = "cmbPR_REZ"
        Me.cmbPR_REZ.Size = New System.Drawing.Size(164, 21)
        Me.cmbPR_REZ.TabIndex = 2
        Me.cmbPR_REZ.ValueMember = "Value"
        '
        'txtPR_REZ
        '
        Me.txtPR_REZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPR_REZ.BackColor = System.Drawing.Color.Silver
        Me.txtPR_REZ.ForeColor = System.Drawing.Color.Black
        Me.txtPR_REZ.Location = New System.Drawing.Point(634, 13)
        Me.txtPR_REZ.Name = "txtPR_REZ"
        Me.txtPR_REZ.Size = New System.Drawing.Size(75, 21)
        Me.txtPR_REZ.TabIndex = 2
        Me.txtPR_REZ.Text = "Статус"
        Me.txtPR_REZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE
        '
        Me.cmbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE.DisplayMember = "NAME_TYPE"
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTYPE.FormattingEnabled = True
        Me.cmbTYPE.Location = New System.Drawing.Point(192, 13)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(437, 21)
        Me.cmbTYPE.TabIndex = 1
        Me.cmbTYPE.ValueMember = "TYPE"
        '
        'txtTYPE
        '
        Me.txtTYPE.BackColor = System.Drawing.Color.Silver
        Me.txtTYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTYPE.ForeColor = System.Drawing.Color.Black
        Me.txtTYPE.Location = New System.Drawing.Point(7, 13)
        Me.txtTYPE.Name = "txtTYPE"
        Me.txtTYPE.Size = New System.Drawing.Size(179, 21)
        Me.txtTYPE.TabIndex = 0
        Me.txtTYPE.Text = "Тип Клиента Банка"
        Me.txtTYPE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHelp
        '
        Me.txtHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtHelp.ForeColor = System.Drawing.Color.DimGray
        Me.txtHelp.Location = New System.Drawing.Point(10, 300)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(869, 20)
        Me.txtHelp.TabIndex = 46
        Me.txtHelp.Text = "Укажите тип Клиента Банка и его статус"
        Me.txtHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtINN
        '
        Me.txtINN.BackColor = System.Drawing.Color.Silver
        Me.txtINN.ForeColor = System.Drawing.Color.Black
        Me.txtINN.Location = New System.Drawing.Point(8, 172)
        Me.txtINN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(31, 20)
        Me.txtINN.TabIndex = 9
        Me.txtINN.Text = "ИНН"
        Me.txtINN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelContactInfo
        '
        Me.panelContactInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelContactInfo.Controls.Add(Me.tbGroups)
        Me.panelContactInfo.Controls.Add(Me.txtGroups)
        Me.panelContactInfo.Controls.Add(Me.txtTEL)
        Me.panelContactInfo.Controls.Add(Me.tbTEL)
        Me.panelContactInfo.Controls.Add(Me.tbE_MAIL)
        Me.panelContactInfo.Controls.Add(Me.txtE_MAIL)
        Me.panelContactInfo.Controls.Add(Me.tbFAX)
        Me.panelContactInfo.Controls.Add(Me.txtFAX)
        Me.panelContactInfo.Location = New System.Drawing.Point(3, 374)
        Me.panelContactInfo.Name = "panelContactInfo"
        Me.panelContactInfo.Size = New System.Drawing.Size(881, 102)
        Me.panelContactInfo.TabIndex = 48
        '
        'tbGroups
        '
        Me.tbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGroups.Location = New System.Drawing.Point(189, 75)
        Me.tbGroups.MaxLength = 50
        Me.tbGroups.Name = "tbGroups"
        Me.tbGroups.ReadOnly = True
        Me.tbGroups.Size = New System.Drawing.Size(687, 20)
        Me.tbGroups.TabIndex = 34
        Me.tbGroups.TabStop = False
        Me.tbGroups.Text = "ceo@romashka.com"
        '
        'txtGroups
        '
        Me.txtGroups.BackColor = System.Drawing.Color.Silver
        Me.txtGroups.ForeColor = System.Drawing.Color.Black
        Me.txtGroups.Location = New System.Drawing.Point(5, 75)
        Me.txtGroups.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtGroups.Name = "txtGroups"
        Me.txtGroups.Size = New System.Drawing.Size(178, 20)
        Me.txtGroups.TabIndex = 33
        Me.txtGroups.Text = "Группы, в которые входит Клиент"
        Me.txtGroups.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTEL
        '
        Me.txtTEL.BackColor = System.Drawing.Color.Silver
        Me.txtTEL.ForeColor = System.Drawing.Color.Black
        Me.txtTEL.Location = New System.Drawing.Point(5, 23)
        Me.txtTEL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Size = New System.Drawing.Size(178, 20)
        Me.txtTEL.TabIndex = 22
        Me.txtTEL.Text = "Телефон"
        Me.txtTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTEL
        '
        Me.tbTEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTEL.Location = New System.Drawing.Point(189, 23)
        Me.tbTEL.MaxLength = 50
        Me.tbTEL.Name = "tbTEL"
        Me.tbTEL.Size = New System.Drawing.Size(233, 20)
        Me.tbTEL.TabIndex = 30
        Me.tbTEL.Text = "+7 (926) 000 - 00 - 00"
        '
        'tbE_MAIL
        '
        Me.tbE_MAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbE_MAIL.Location = New System.Drawing.Point(189, 49)
        Me.tbE_MAIL.MaxLength = 50
        Me.tbE_MAIL.Name = "tbE_MAIL"
        Me.tbE_MAIL.Size = New System.Drawing.Size(233, 20)
        Me.tbE_MAIL.TabIndex = 32
        Me.tbE_MAIL.Text = "ceo@romashka.com"
        '
        'txtE_MAIL
        '
        Me.txtE_MAIL.BackColor = System.Drawing.Color.Silver
        Me.txtE_MAIL.ForeColor = System.Drawing.Color.Black
        Me.txtE_MAIL.Location = New System.Drawing.Point(5, 49)
        Me.txtE_MAIL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtE_MAIL.Name = "txtE_MAIL"
        Me.txtE_MAIL.Size = New System.Drawing.Size(178, 20)
        Me.txtE_MAIL.TabIndex = 24
        Me.txtE_MAIL.Text = "Адрес электронной почты"
        Me.txtE_MAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFAX
        '
        Me.tbFAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFAX.Location = New System.Drawing.Point(585, 23)
        Me.tbFAX.MaxLength = 20
        Me.tbFAX.Name = "tbFAX"
        Me.tbFAX.Size = New System.Drawing.Size(285, 20)
        Me.tbFAX.TabIndex = 31
        Me.tbFAX.Text = "(495) 000 - 00 - 00"
        '
        'txtFAX
        '
        Me.txtFAX.BackColor = System.Drawing.Color.Silver
        Me.txtFAX.ForeColor = System.Drawing.Color.Black
        Me.txtFAX.Location = New System.Drawing.Point(486, 23)
        Me.txtFAX.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.Size = New System.Drawing.Size(93, 20)
        Me.txtFAX.TabIndex = 25
        Me.txtFAX.Text = "Факс"
        Me.txtFAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDocs
        '
        Me.tabDocs.BackColor = System.Drawing.SystemColors.Control
        Me.tabDocs.Controls.Add(Me.groupRF)
        Me.tabDocs.Controls.Add(Me.groupID)
        Me.tabDocs.Controls.Add(Me.groupPersonalData)
        Me.tabDocs.Location = New System.Drawing.Point(4, 44)
        Me.tabDocs.Name = "tabDocs"
        Me.tabDocs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocs.Size = New System.Drawing.Size(888, 523)
        Me.tabDocs.TabIndex = 1
        Me.tabDocs.Text = "2. Личные данные и документы "
        Me.tabDocs.ToolTipText = "Информация используется при:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- формировании ЭС с нарушениями валютного законодательства" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- формировании ОЭС с сом" & _
    "нительными операциями" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- формировании запросов в ФНС России по зарубежным счетам"
        '
        'groupRF
        '
        Me.groupRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupRF.Controls.Add(Me.dateSelectRF_MCARD_D_END)
        Me.groupRF.Controls.Add(Me.dateSelectRF_MCARD_D_BEGIN)
        Me.groupRF.Controls.Add(Me.dateSelectRF_ID_D_END)
        Me.groupRF.Controls.Add(Me.dateSelectRF_ID_D_BEGIN)
        Me.groupRF.Controls.Add(Me.dateRF_MCARD_D_END)
        Me.groupRF.Controls.Add(Me.txtRF_MCARD_D_END)
        Me.groupRF.Controls.Add(Me.dateRF_MCARD_D_BEGIN)
        Me.groupRF.Controls.Add(Me.txtRF_MCARD_D_BEGIN)
        Me.groupRF.Controls.Add(Me.dateRF_ID_D_END)
        Me.groupRF.Controls.Add(Me.txtRF_ID_D_END)
        Me.groupRF.Controls.Add(Me.txtRF_ID_D_BEGIN)
        Me.groupRF.Controls.Add(Me.dateRF_ID_D_BEGIN)
        Me.groupRF.Controls.Add(Me.tbRF_MCARD_NUMBER)
        Me.groupRF.Controls.Add(Me.txtRF_MCARD_NUMBER)
        Me.groupRF.Controls.Add(Me.tbRF_ID_NUMBER)
        Me.groupRF.Controls.Add(Me.tbRF_ID_SERIA)
        Me.groupRF.Controls.Add(Me.txtRF_ID_NUMBER)
        Me.groupRF.Controls.Add(Me.txtRF_ID_SERIA)
        Me.groupRF.Controls.Add(Me.cmbRF_ID_TYPE)
        Me.groupRF.Controls.Add(Me.txtRF_ID_TYPE)
        Me.groupRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupRF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupRF.Location = New System.Drawing.Point(3, 331)
        Me.groupRF.Name = "groupRF"
        Me.groupRF.Size = New System.Drawing.Size(877, 181)
        Me.groupRF.TabIndex = 3
        Me.groupRF.TabStop = False
        Me.groupRF.Text = "Документ, подтверждающий право на пребывание (проживание) в РФ"
        '
        'dateSelectRF_MCARD_D_END
        '
        Me.dateSelectRF_MCARD_D_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectRF_MCARD_D_END.Location = New System.Drawing.Point(610, 142)
        Me.dateSelectRF_MCARD_D_END.Name = "dateSelectRF_MCARD_D_END"
        Me.dateSelectRF_MCARD_D_END.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectRF_MCARD_D_END.TabIndex = 138
        Me.dateSelectRF_MCARD_D_END.TabStop = False
        '
        'dateSelectRF_MCARD_D_BEGIN
        '
        Me.dateSelectRF_MCARD_D_BEGIN.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectRF_MCARD_D_BEGIN.Location = New System.Drawing.Point(281, 142)
        Me.dateSelectRF_MCARD_D_BEGIN.Name = "dateSelectRF_MCARD_D_BEGIN"
        Me.dateSelectRF_MCARD_D_BEGIN.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectRF_MCARD_D_BEGIN.TabIndex = 137
        Me.dateSelectRF_MCARD_D_BEGIN.TabStop = False
        '
        'dateSelectRF_ID_D_END
        '
        Me.dateSelectRF_ID_D_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectRF_ID_D_END.Location = New System.Drawing.Point(471, 75)
        Me.dateSelectRF_ID_D_END.Name = "dateSelectRF_ID_D_END"
        Me.dateSelectRF_ID_D_END.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectRF_ID_D_END.TabIndex = 136
        Me.dateSelectRF_ID_D_END.TabStop = False
        '
        'dateSelectRF_ID_D_BEGIN
        '
        Me.dateSelectRF_ID_D_BEGIN.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectRF_ID_D_BEGIN.Location = New System.Drawing.Point(201, 75)
        Me.dateSelectRF_ID_D_BEGIN.Name = "dateSelectRF_ID_D_BEGIN"
        Me.dateSelectRF_ID_D_BEGIN.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectRF_ID_D_BEGIN.TabIndex = 135
        Me.dateSelectRF_ID_D_BEGIN.TabStop = False
        '
        'dateRF_MCARD_D_END
        '
        Me.dateRF_MCARD_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateRF_MCARD_D_END.ForeColor = System.Drawing.Color.Black
        Me.dateRF_MCARD_D_END.Location = New System.Drawing.Point(526, 143)
        Me.dateRF_MCARD_D_END.MaxLength = 10
        Me.dateRF_MCARD_D_END.Name = "dateRF_MCARD_D_END"
        Me.dateRF_MCARD_D_END.Size = New System.Drawing.Size(81, 20)
        Me.dateRF_MCARD_D_END.TabIndex = 12
        Me.dateRF_MCARD_D_END.Text = "27.08.2007"
        '
        'txtRF_MCARD_D_END
        '
        Me.txtRF_MCARD_D_END.BackColor = System.Drawing.Color.Silver
        Me.txtRF_MCARD_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_MCARD_D_END.ForeColor = System.Drawing.Color.Black
        Me.txtRF_MCARD_D_END.Location = New System.Drawing.Point(310, 143)
        Me.txtRF_MCARD_D_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_MCARD_D_END.Name = "txtRF_MCARD_D_END"
        Me.txtRF_MCARD_D_END.Size = New System.Drawing.Size(210, 20)
        Me.txtRF_MCARD_D_END.TabIndex = 61
        Me.txtRF_MCARD_D_END.Text = "Дата окончания срока пребывания"
        Me.txtRF_MCARD_D_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateRF_MCARD_D_BEGIN
        '
        Me.dateRF_MCARD_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateRF_MCARD_D_BEGIN.ForeColor = System.Drawing.Color.Black
        Me.dateRF_MCARD_D_BEGIN.Location = New System.Drawing.Point(197, 143)
        Me.dateRF_MCARD_D_BEGIN.MaxLength = 10
        Me.dateRF_MCARD_D_BEGIN.Name = "dateRF_MCARD_D_BEGIN"
        Me.dateRF_MCARD_D_BEGIN.Size = New System.Drawing.Size(81, 20)
        Me.dateRF_MCARD_D_BEGIN.TabIndex = 11
        Me.dateRF_MCARD_D_BEGIN.Text = "27.08.2006"
        '
        'txtRF_MCARD_D_BEGIN
        '
        Me.txtRF_MCARD_D_BEGIN.BackColor = System.Drawing.Color.Silver
        Me.txtRF_MCARD_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_MCARD_D_BEGIN.ForeColor = System.Drawing.Color.Black
        Me.txtRF_MCARD_D_BEGIN.Location = New System.Drawing.Point(8, 143)
        Me.txtRF_MCARD_D_BEGIN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_MCARD_D_BEGIN.Name = "txtRF_MCARD_D_BEGIN"
        Me.txtRF_MCARD_D_BEGIN.Size = New System.Drawing.Size(183, 20)
        Me.txtRF_MCARD_D_BEGIN.TabIndex = 59
        Me.txtRF_MCARD_D_BEGIN.Text = "Дата начала срока пребывания"
        Me.txtRF_MCARD_D_BEGIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateRF_ID_D_END
        '
        Me.dateRF_ID_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateRF_ID_D_END.ForeColor = System.Drawing.Color.Black
        Me.dateRF_ID_D_END.Location = New System.Drawing.Point(387, 76)
        Me.dateRF_ID_D_END.MaxLength = 10
        Me.dateRF_ID_D_END.Name = "dateRF_ID_D_END"
        Me.dateRF_ID_D_END.Size = New System.Drawing.Size(81, 20)
        Me.dateRF_ID_D_END.TabIndex = 6
        Me.dateRF_ID_D_END.Text = "27.08.2007"
        '
        'txtRF_ID_D_END
        '
        Me.txtRF_ID_D_END.BackColor = System.Drawing.Color.Silver
        Me.txtRF_ID_D_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_ID_D_END.ForeColor = System.Drawing.Color.Black
        Me.txtRF_ID_D_END.Location = New System.Drawing.Point(229, 76)
        Me.txtRF_ID_D_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_ID_D_END.Name = "txtRF_ID_D_END"
        Me.txtRF_ID_D_END.Size = New System.Drawing.Size(152, 20)
        Me.txtRF_ID_D_END.TabIndex = 56
        Me.txtRF_ID_D_END.Text = "Дата окончания срока"
        Me.txtRF_ID_D_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRF_ID_D_BEGIN
        '
        Me.txtRF_ID_D_BEGIN.BackColor = System.Drawing.Color.Silver
        Me.txtRF_ID_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_ID_D_BEGIN.ForeColor = System.Drawing.Color.Black
        Me.txtRF_ID_D_BEGIN.Location = New System.Drawing.Point(7, 76)
        Me.txtRF_ID_D_BEGIN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_ID_D_BEGIN.Name = "txtRF_ID_D_BEGIN"
        Me.txtRF_ID_D_BEGIN.Size = New System.Drawing.Size(104, 20)
        Me.txtRF_ID_D_BEGIN.TabIndex = 55
        Me.txtRF_ID_D_BEGIN.Text = "Дата начала срока"
        Me.txtRF_ID_D_BEGIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateRF_ID_D_BEGIN
        '
        Me.dateRF_ID_D_BEGIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateRF_ID_D_BEGIN.ForeColor = System.Drawing.Color.Black
        Me.dateRF_ID_D_BEGIN.Location = New System.Drawing.Point(117, 76)
        Me.dateRF_ID_D_BEGIN.MaxLength = 10
        Me.dateRF_ID_D_BEGIN.Name = "dateRF_ID_D_BEGIN"
        Me.dateRF_ID_D_BEGIN.Size = New System.Drawing.Size(81, 20)
        Me.dateRF_ID_D_BEGIN.TabIndex = 5
        Me.dateRF_ID_D_BEGIN.Text = "27.08.2006"
        '
        'tbRF_MCARD_NUMBER
        '
        Me.tbRF_MCARD_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRF_MCARD_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.tbRF_MCARD_NUMBER.Location = New System.Drawing.Point(197, 117)
        Me.tbRF_MCARD_NUMBER.MaxLength = 15
        Me.tbRF_MCARD_NUMBER.Name = "tbRF_MCARD_NUMBER"
        Me.tbRF_MCARD_NUMBER.Size = New System.Drawing.Size(435, 20)
        Me.tbRF_MCARD_NUMBER.TabIndex = 10
        Me.tbRF_MCARD_NUMBER.Text = "5770000"
        '
        'txtRF_MCARD_NUMBER
        '
        Me.txtRF_MCARD_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.txtRF_MCARD_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_MCARD_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.txtRF_MCARD_NUMBER.Location = New System.Drawing.Point(8, 117)
        Me.txtRF_MCARD_NUMBER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_MCARD_NUMBER.Name = "txtRF_MCARD_NUMBER"
        Me.txtRF_MCARD_NUMBER.Size = New System.Drawing.Size(183, 20)
        Me.txtRF_MCARD_NUMBER.TabIndex = 49
        Me.txtRF_MCARD_NUMBER.Text = "Номер миграционной карты"
        Me.txtRF_MCARD_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRF_ID_NUMBER
        '
        Me.tbRF_ID_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRF_ID_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.tbRF_ID_NUMBER.Location = New System.Drawing.Point(310, 50)
        Me.tbRF_ID_NUMBER.MaxLength = 30
        Me.tbRF_ID_NUMBER.Name = "tbRF_ID_NUMBER"
        Me.tbRF_ID_NUMBER.Size = New System.Drawing.Size(183, 20)
        Me.tbRF_ID_NUMBER.TabIndex = 3
        Me.tbRF_ID_NUMBER.Text = "5770000"
        '
        'tbRF_ID_SERIA
        '
        Me.tbRF_ID_SERIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRF_ID_SERIA.ForeColor = System.Drawing.Color.Black
        Me.tbRF_ID_SERIA.Location = New System.Drawing.Point(117, 50)
        Me.tbRF_ID_SERIA.MaxLength = 20
        Me.tbRF_ID_SERIA.Name = "tbRF_ID_SERIA"
        Me.tbRF_ID_SERIA.Size = New System.Drawing.Size(106, 20)
        Me.tbRF_ID_SERIA.TabIndex = 2
        Me.tbRF_ID_SERIA.Text = "4608"
        '
        'txtRF_ID_NUMBER
        '
        Me.txtRF_ID_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.txtRF_ID_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_ID_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.txtRF_ID_NUMBER.Location = New System.Drawing.Point(229, 50)
        Me.txtRF_ID_NUMBER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_ID_NUMBER.Name = "txtRF_ID_NUMBER"
        Me.txtRF_ID_NUMBER.Size = New System.Drawing.Size(75, 20)
        Me.txtRF_ID_NUMBER.TabIndex = 46
        Me.txtRF_ID_NUMBER.Text = "Номер"
        Me.txtRF_ID_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRF_ID_SERIA
        '
        Me.txtRF_ID_SERIA.BackColor = System.Drawing.Color.Silver
        Me.txtRF_ID_SERIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_ID_SERIA.ForeColor = System.Drawing.Color.Black
        Me.txtRF_ID_SERIA.Location = New System.Drawing.Point(8, 50)
        Me.txtRF_ID_SERIA.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_ID_SERIA.Name = "txtRF_ID_SERIA"
        Me.txtRF_ID_SERIA.Size = New System.Drawing.Size(103, 20)
        Me.txtRF_ID_SERIA.TabIndex = 45
        Me.txtRF_ID_SERIA.Text = "Серия"
        Me.txtRF_ID_SERIA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRF_ID_TYPE
        '
        Me.cmbRF_ID_TYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRF_ID_TYPE.DisplayMember = "NAME"
        Me.cmbRF_ID_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRF_ID_TYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbRF_ID_TYPE.ForeColor = System.Drawing.Color.Black
        Me.cmbRF_ID_TYPE.FormattingEnabled = True
        Me.cmbRF_ID_TYPE.Location = New System.Drawing.Point(117, 23)
        Me.cmbRF_ID_TYPE.MaxLength = 100
        Me.cmbRF_ID_TYPE.Name = "cmbRF_ID_TYPE"
        Me.cmbRF_ID_TYPE.Size = New System.Drawing.Size(754, 21)
        Me.cmbRF_ID_TYPE.TabIndex = 1
        Me.cmbRF_ID_TYPE.ValueMember = "DOCUMENT_ID"
        '
        'txtRF_ID_TYPE
        '
        Me.txtRF_ID_TYPE.BackColor = System.Drawing.Color.Silver
        Me.txtRF_ID_TYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRF_ID_TYPE.ForeColor = System.Drawing.Color.Black
        Me.txtRF_ID_TYPE.Location = New System.Drawing.Point(8, 23)
        Me.txtRF_ID_TYPE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtRF_ID_TYPE.Name = "txtRF_ID_TYPE"
        Me.txtRF_ID_TYPE.Size = New System.Drawing.Size(103, 21)
        Me.txtRF_ID_TYPE.TabIndex = 27
        Me.txtRF_ID_TYPE.Text = "Вид документа"
        Me.txtRF_ID_TYPE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupID
        '
        Me.groupID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupID.Controls.Add(Me.dateSelectID_DATE)
        Me.groupID.Controls.Add(Me.tbID_PLACE_KOD)
        Me.groupID.Controls.Add(Me.txtID_PLACE_KOD)
        Me.groupID.Controls.Add(Me.dateID_DATE)
        Me.groupID.Controls.Add(Me.txtID_DATE)
        Me.groupID.Controls.Add(Me.tbID_PLACE)
        Me.groupID.Controls.Add(Me.txtID_PLACE)
        Me.groupID.Controls.Add(Me.tbID_NUMBER)
        Me.groupID.Controls.Add(Me.tbID_SERIA)
        Me.groupID.Controls.Add(Me.txtID_NUMBER)
        Me.groupID.Controls.Add(Me.txtID_SERIA)
        Me.groupID.Controls.Add(Me.cmbID_TYPE)
        Me.groupID.Controls.Add(Me.txtID_TYPE)
        Me.groupID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupID.Location = New System.Drawing.Point(3, 158)
        Me.groupID.Name = "groupID"
        Me.groupID.Size = New System.Drawing.Size(877, 140)
        Me.groupID.TabIndex = 2
        Me.groupID.TabStop = False
        Me.groupID.Text = "Документ, удостоверяющий личность"
        '
        'dateSelectID_DATE
        '
        Me.dateSelectID_DATE.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectID_DATE.Location = New System.Drawing.Point(201, 75)
        Me.dateSelectID_DATE.Name = "dateSelectID_DATE"
        Me.dateSelectID_DATE.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectID_DATE.TabIndex = 134
        Me.dateSelectID_DATE.TabStop = False
        '
        'tbID_PLACE_KOD
        '
        Me.tbID_PLACE_KOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID_PLACE_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbID_PLACE_KOD.ForeColor = System.Drawing.Color.Black
        Me.tbID_PLACE_KOD.Location = New System.Drawing.Point(760, 102)
        Me.tbID_PLACE_KOD.MaxLength = 15
        Me.tbID_PLACE_KOD.Name = "tbID_PLACE_KOD"
        Me.tbID_PLACE_KOD.Size = New System.Drawing.Size(111, 20)
        Me.tbID_PLACE_KOD.TabIndex = 7
        Me.tbID_PLACE_KOD.Text = "500-100"
        '
        'txtID_PLACE_KOD
        '
        Me.txtID_PLACE_KOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtID_PLACE_KOD.BackColor = System.Drawing.Color.Silver
        Me.txtID_PLACE_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_PLACE_KOD.ForeColor = System.Drawing.Color.Black
        Me.txtID_PLACE_KOD.Location = New System.Drawing.Point(607, 102)
        Me.txtID_PLACE_KOD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_PLACE_KOD.Name = "txtID_PLACE_KOD"
        Me.txtID_PLACE_KOD.Size = New System.Drawing.Size(147, 20)
        Me.txtID_PLACE_KOD.TabIndex = 53
        Me.txtID_PLACE_KOD.Text = "Код подразделения"
        Me.txtID_PLACE_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateID_DATE
        '
        Me.dateID_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateID_DATE.ForeColor = System.Drawing.Color.Black
        Me.dateID_DATE.Location = New System.Drawing.Point(117, 76)
        Me.dateID_DATE.MaxLength = 10
        Me.dateID_DATE.Name = "dateID_DATE"
        Me.dateID_DATE.Size = New System.Drawing.Size(81, 20)
        Me.dateID_DATE.TabIndex = 5
        Me.dateID_DATE.Text = "27.08.2006"
        '
        'txtID_DATE
        '
        Me.txtID_DATE.BackColor = System.Drawing.Color.Silver
        Me.txtID_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_DATE.ForeColor = System.Drawing.Color.Black
        Me.txtID_DATE.Location = New System.Drawing.Point(8, 76)
        Me.txtID_DATE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_DATE.Name = "txtID_DATE"
        Me.txtID_DATE.Size = New System.Drawing.Size(103, 20)
        Me.txtID_DATE.TabIndex = 51
        Me.txtID_DATE.Text = "Дата выдачи"
        Me.txtID_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbID_PLACE
        '
        Me.tbID_PLACE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbID_PLACE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbID_PLACE.ForeColor = System.Drawing.Color.Black
        Me.tbID_PLACE.Location = New System.Drawing.Point(117, 102)
        Me.tbID_PLACE.MaxLength = 254
        Me.tbID_PLACE.Name = "tbID_PLACE"
        Me.tbID_PLACE.Size = New System.Drawing.Size(455, 20)
        Me.tbID_PLACE.TabIndex = 6
        Me.tbID_PLACE.Text = "ОВД России города Москвы"
        '
        'txtID_PLACE
        '
        Me.txtID_PLACE.BackColor = System.Drawing.Color.Silver
        Me.txtID_PLACE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_PLACE.ForeColor = System.Drawing.Color.Black
        Me.txtID_PLACE.Location = New System.Drawing.Point(8, 102)
        Me.txtID_PLACE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_PLACE.Name = "txtID_PLACE"
        Me.txtID_PLACE.Size = New System.Drawing.Size(103, 20)
        Me.txtID_PLACE.TabIndex = 49
        Me.txtID_PLACE.Text = "Место выдачи"
        Me.txtID_PLACE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbID_NUMBER
        '
        Me.tbID_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbID_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.tbID_NUMBER.Location = New System.Drawing.Point(310, 50)
        Me.tbID_NUMBER.MaxLength = 30
        Me.tbID_NUMBER.Name = "tbID_NUMBER"
        Me.tbID_NUMBER.Size = New System.Drawing.Size(262, 20)
        Me.tbID_NUMBER.TabIndex = 3
        Me.tbID_NUMBER.Text = "123665"
        '
        'tbID_SERIA
        '
        Me.tbID_SERIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbID_SERIA.ForeColor = System.Drawing.Color.Black
        Me.tbID_SERIA.Location = New System.Drawing.Point(117, 50)
        Me.tbID_SERIA.MaxLength = 20
        Me.tbID_SERIA.Name = "tbID_SERIA"
        Me.tbID_SERIA.Size = New System.Drawing.Size(106, 20)
        Me.tbID_SERIA.TabIndex = 2
        Me.tbID_SERIA.Text = "4605"
        '
        'txtID_NUMBER
        '
        Me.txtID_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.txtID_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_NUMBER.ForeColor = System.Drawing.Color.Black
        Me.txtID_NUMBER.Location = New System.Drawing.Point(229, 50)
        Me.txtID_NUMBER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_NUMBER.Name = "txtID_NUMBER"
        Me.txtID_NUMBER.Size = New System.Drawing.Size(75, 20)
        Me.txtID_NUMBER.TabIndex = 46
        Me.txtID_NUMBER.Text = "Номер"
        Me.txtID_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtID_SERIA
        '
        Me.txtID_SERIA.BackColor = System.Drawing.Color.Silver
        Me.txtID_SERIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_SERIA.ForeColor = System.Drawing.Color.Black
        Me.txtID_SERIA.Location = New System.Drawing.Point(8, 50)
        Me.txtID_SERIA.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_SERIA.Name = "txtID_SERIA"
        Me.txtID_SERIA.Size = New System.Drawing.Size(103, 20)
        Me.txtID_SERIA.TabIndex = 45
        Me.txtID_SERIA.Text = "Серия"
        Me.txtID_SERIA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbID_TYPE
        '
        Me.cmbID_TYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbID_TYPE.DisplayMember = "NAME"
        Me.cmbID_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_TYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbID_TYPE.ForeColor = System.Drawing.Color.Black
        Me.cmbID_TYPE.FormattingEnabled = True
        Me.cmbID_TYPE.Items.AddRange(New Object() {"1", "2", "2", "3"})
        Me.cmbID_TYPE.Location = New System.Drawing.Point(117, 23)
        Me.cmbID_TYPE.MaxLength = 100
        Me.cmbID_TYPE.Name = "cmbID_TYPE"
        Me.cmbID_TYPE.Size = New System.Drawing.Size(754, 21)
        Me.cmbID_TYPE.TabIndex = 1
        Me.cmbID_TYPE.ValueMember = "DOCUMENT_ID"
        '
        'txtID_TYPE
        '
        Me.txtID_TYPE.BackColor = System.Drawing.Color.Silver
        Me.txtID_TYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtID_TYPE.ForeColor = System.Drawing.Color.Black
        Me.txtID_TYPE.Location = New System.Drawing.Point(8, 23)
        Me.txtID_TYPE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtID_TYPE.Name = "txtID_TYPE"
        Me.txtID_TYPE.Size = New System.Drawing.Size(103, 21)
        Me.txtID_TYPE.TabIndex = 27
        Me.txtID_TYPE.Text = "Вид документа"
        Me.txtID_TYPE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupPersonalData
        '
        Me.groupPersonalData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupPersonalData.Controls.Add(Me.dateSelectD_ROGD)
        Me.groupPersonalData.Controls.Add(Me.tbPLACE_ROGD)
        Me.groupPersonalData.Controls.Add(Me.txtPLACE_ROGD)
        Me.groupPersonalData.Controls.Add(Me.dateD_ROGD)
        Me.groupPersonalData.Controls.Add(Me.txtD_ROGD)
        Me.groupPersonalData.Controls.Add(Me.tbFIO_O)
        Me.groupPersonalData.Controls.Add(Me.txtFIO_O)
        Me.groupPersonalData.Controls.Add(Me.tbFIO_I)
        Me.groupPersonalData.Controls.Add(Me.txtFIO_I)
        Me.groupPersonalData.Controls.Add(Me.tbFIO_F)
        Me.groupPersonalData.Controls.Add(Me.txtFIO_F)
        Me.groupPersonalData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupPersonalData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupPersonalData.Location = New System.Drawing.Point(3, 17)
        Me.groupPersonalData.Name = "groupPersonalData"
        Me.groupPersonalData.Size = New System.Drawing.Size(877, 110)
        Me.groupPersonalData.TabIndex = 1
        Me.groupPersonalData.TabStop = False
        Me.groupPersonalData.Text = "Личная информация"
        '
        'dateSelectD_ROGD
        '
        Me.dateSelectD_ROGD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectD_ROGD.Location = New System.Drawing.Point(201, 48)
        Me.dateSelectD_ROGD.Name = "dateSelectD_ROGD"
        Me.dateSelectD_ROGD.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectD_ROGD.TabIndex = 133
        Me.dateSelectD_ROGD.TabStop = False
        '
        'tbPLACE_ROGD
        '
        Me.tbPLACE_ROGD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPLACE_ROGD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPLACE_ROGD.ForeColor = System.Drawing.Color.Black
        Me.tbPLACE_ROGD.Location = New System.Drawing.Point(117, 75)
        Me.tbPLACE_ROGD.MaxLength = 254
        Me.tbPLACE_ROGD.Name = "tbPLACE_ROGD"
        Me.tbPLACE_ROGD.Size = New System.Drawing.Size(754, 20)
        Me.tbPLACE_ROGD.TabIndex = 5
        Me.tbPLACE_ROGD.Text = "4605"
        '
        'txtPLACE_ROGD
        '
        Me.txtPLACE_ROGD.BackColor = System.Drawing.Color.Silver
        Me.txtPLACE_ROGD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPLACE_ROGD.ForeColor = System.Drawing.Color.Black
        Me.txtPLACE_ROGD.Location = New System.Drawing.Point(8, 75)
        Me.txtPLACE_ROGD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPLACE_ROGD.Name = "txtPLACE_ROGD"
        Me.txtPLACE_ROGD.Size = New System.Drawing.Size(103, 20)
        Me.txtPLACE_ROGD.TabIndex = 45
        Me.txtPLACE_ROGD.Text = "Место рождения"
        Me.txtPLACE_ROGD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateD_ROGD
        '
        Me.dateD_ROGD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateD_ROGD.ForeColor = System.Drawing.Color.Black
        Me.dateD_ROGD.Location = New System.Drawing.Point(117, 49)
        Me.dateD_ROGD.MaxLength = 10
        Me.dateD_ROGD.Name = "dateD_ROGD"
        Me.dateD_ROGD.Size = New System.Drawing.Size(81, 20)
        Me.dateD_ROGD.TabIndex = 4
        Me.dateD_ROGD.Text = "27.08.1988"
        '
        'txtD_ROGD
        '
        Me.txtD_ROGD.BackColor = System.Drawing.Color.Silver
        Me.txtD_ROGD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_ROGD.ForeColor = System.Drawing.Color.Black
        Me.txtD_ROGD.Location = New System.Drawing.Point(8, 49)
        Me.txtD_ROGD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtD_ROGD.Name = "txtD_ROGD"
        Me.txtD_ROGD.Size = New System.Drawing.Size(103, 20)
        Me.txtD_ROGD.TabIndex = 43
        Me.txtD_ROGD.Text = "Дата рождения"
        Me.txtD_ROGD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_O
        '
        Me.tbFIO_O.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFIO_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO_O.ForeColor = System.Drawing.Color.Black
        Me.tbFIO_O.Location = New System.Drawing.Point(696, 23)
        Me.tbFIO_O.MaxLength = 70
        Me.tbFIO_O.Name = "tbFIO_O"
        Me.tbFIO_O.Size = New System.Drawing.Size(175, 20)
        Me.tbFIO_O.TabIndex = 3
        Me.tbFIO_O.Text = "Иванович"
        '
        'txtFIO_O
        '
        Me.txtFIO_O.BackColor = System.Drawing.Color.Silver
        Me.txtFIO_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO_O.ForeColor = System.Drawing.Color.Black
        Me.txtFIO_O.Location = New System.Drawing.Point(604, 23)
        Me.txtFIO_O.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO_O.Name = "txtFIO_O"
        Me.txtFIO_O.Size = New System.Drawing.Size(86, 20)
        Me.txtFIO_O.TabIndex = 41
        Me.txtFIO_O.Text = "Отчество"
        Me.txtFIO_O.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_I
        '
        Me.tbFIO_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO_I.ForeColor = System.Drawing.Color.Black
        Me.tbFIO_I.Location = New System.Drawing.Point(396, 23)
        Me.tbFIO_I.MaxLength = 70
        Me.tbFIO_I.Name = "tbFIO_I"
        Me.tbFIO_I.Size = New System.Drawing.Size(175, 20)
        Me.tbFIO_I.TabIndex = 2
        Me.tbFIO_I.Text = "Пётр"
        '
        'txtFIO_I
        '
        Me.txtFIO_I.BackColor = System.Drawing.Color.Silver
        Me.txtFIO_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO_I.ForeColor = System.Drawing.Color.Black
        Me.txtFIO_I.Location = New System.Drawing.Point(316, 23)
        Me.txtFIO_I.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO_I.Name = "txtFIO_I"
        Me.txtFIO_I.Size = New System.Drawing.Size(74, 20)
        Me.txtFIO_I.TabIndex = 34
        Me.txtFIO_I.Text = "Имя"
        Me.txtFIO_I.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_F
        '
        Me.tbFIO_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO_F.ForeColor = System.Drawing.Color.Black
        Me.tbFIO_F.Location = New System.Drawing.Point(117, 23)
        Me.tbFIO_F.MaxLength = 70
        Me.tbFIO_F.Name = "tbFIO_F"
        Me.tbFIO_F.Size = New System.Drawing.Size(175, 20)
        Me.tbFIO_F.TabIndex = 1
        Me.tbFIO_F.Text = "Иванов"
        '
        'txtFIO_F
        '
        Me.txtFIO_F.BackColor = System.Drawing.Color.Silver
        Me.txtFIO_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO_F.ForeColor = System.Drawing.Color.Black
        Me.txtFIO_F.Location = New System.Drawing.Point(8, 23)
        Me.txtFIO_F.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO_F.Name = "txtFIO_F"
        Me.txtFIO_F.Size = New System.Drawing.Size(103, 20)
        Me.txtFIO_F.TabIndex = 32
        Me.txtFIO_F.Text = "Фамилия"
        Me.txtFIO_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabAdress
        '
        Me.tabAdress.BackColor = System.Drawing.SystemColors.Control
        Me.tabAdress.Controls.Add(Me.buttonFillLiveAdressLikeAdress)
        Me.tabAdress.Controls.Add(Me.groupPostAdress_18_2_0)
        Me.tabAdress.Controls.Add(Me.groupLiveAdress)
        Me.tabAdress.Controls.Add(Me.groupAdress)
        Me.tabAdress.Location = New System.Drawing.Point(4, 44)
        Me.tabAdress.Name = "tabAdress"
        Me.tabAdress.Size = New System.Drawing.Size(888, 523)
        Me.tabAdress.TabIndex = 2
        Me.tabAdress.Text = "3. Адреса "
        Me.tabAdress.ToolTipText = resources.GetString("tabAdress.ToolTipText")
        '
        'buttonFillLiveAdressLikeAdress
        '
        Me.buttonFillLiveAdressLikeAdress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFillLiveAdressLikeAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.buttonFillLiveAdressLikeAdress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.buttonFillLiveAdressLikeAdress.Location = New System.Drawing.Point(440, 240)
        Me.buttonFillLiveAdressLikeAdress.Name = "buttonFillLiveAdressLikeAdress"
        Me.buttonFillLiveAdressLikeAdress.Size = New System.Drawing.Size(434, 22)
        Me.buttonFillLiveAdressLikeAdress.TabIndex = 2
        Me.buttonFillLiveAdressLikeAdress.Text = "Заполнить реквизитами адреса юридического лица"
        Me.buttonFillLiveAdressLikeAdress.UseVisualStyleBackColor = True
        '
        'groupPostAdress_18_2_0
        '
        Me.groupPostAdress_18_2_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupPostAdress_18_2_0.Controls.Add(Me.buttonFillPostAdress)
        Me.groupPostAdress_18_2_0.Controls.Add(Me.tbPOST_ADRESS)
        Me.groupPostAdress_18_2_0.Controls.Add(Me.txtPOST_ADRESS)
        Me.groupPostAdress_18_2_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupPostAdress_18_2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupPostAdress_18_2_0.Location = New System.Drawing.Point(3, 470)
        Me.groupPostAdress_18_2_0.Name = "groupPostAdress_18_2_0"
        Me.groupPostAdress_18_2_0.Size = New System.Drawing.Size(877, 50)
        Me.groupPostAdress_18_2_0.TabIndex = 4
        Me.groupPostAdress_18_2_0.TabStop = False
        Me.groupPostAdress_18_2_0.Text = "Почтовый адрес (справочно)"
        Me.groupPostAdress_18_2_0.Visible = False
        '
        'buttonFillPostAdress
        '
        Me.buttonFillPostAdress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFillPostAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.buttonFillPostAdress.ForeColor = System.Drawing.Color.Black
        Me.buttonFillPostAdress.Location = New System.Drawing.Point(755, 0)
        Me.buttonFillPostAdress.Name = "buttonFillPostAdress"
        Me.buttonFillPostAdress.Size = New System.Drawing.Size(116, 22)
        Me.buttonFillPostAdress.TabIndex = 40
        Me.buttonFillPostAdress.Text = "Заполнить ..."
        Me.buttonFillPostAdress.UseVisualStyleBackColor = True
        Me.buttonFillPostAdress.Visible = False
        '
        'tbPOST_ADRESS
        '
        Me.tbPOST_ADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPOST_ADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPOST_ADRESS.ForeColor = System.Drawing.Color.Black
        Me.tbPOST_ADRESS.Location = New System.Drawing.Point(114, 24)
        Me.tbPOST_ADRESS.MaxLength = 500
        Me.tbPOST_ADRESS.Name = "tbPOST_ADRESS"
        Me.tbPOST_ADRESS.ReadOnly = True
        Me.tbPOST_ADRESS.Size = New System.Drawing.Size(757, 20)
        Me.tbPOST_ADRESS.TabIndex = 1
        Me.tbPOST_ADRESS.TabStop = False
        Me.tbPOST_ADRESS.Text = "офис 530, стр.Б, д.13, Лесная ул., г.Одинцово, Одинцовский р-н, Московская область" & _
    ""
        '
        'txtPOST_ADRESS
        '
        Me.txtPOST_ADRESS.BackColor = System.Drawing.Color.Silver
        Me.txtPOST_ADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPOST_ADRESS.ForeColor = System.Drawing.Color.Black
        Me.txtPOST_ADRESS.Location = New System.Drawing.Point(8, 24)
        Me.txtPOST_ADRESS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPOST_ADRESS.Name = "txtPOST_ADRESS"
        Me.txtPOST_ADRESS.Size = New System.Drawing.Size(100, 20)
        Me.txtPOST_ADRESS.TabIndex = 39
        Me.txtPOST_ADRESS.Text = "Полный адрес"
        Me.txtPOST_ADRESS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupLiveAdress
        '
        Me.groupLiveAdress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_INDEX)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_INDEX)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_SUB)
        Me.groupLiveAdress.Controls.Add(Me.lineLiveAdressSeparator)
        Me.groupLiveAdress.Controls.Add(Me.cmbLIVE_OKATO)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_PUNKT)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_PUNKT)
        Me.groupLiveAdress.Controls.Add(Me.buttonFillLiveAdress)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_ADRESS)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_OFFICE)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_KORPUS)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_HOUSE)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_STREET)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_CITY)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_ADRESS)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_OFFICE)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_KORPUS)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_HOUSE)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_STREET)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_CITY)
        Me.groupLiveAdress.Controls.Add(Me.tbLIVE_REGION)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_REGION)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_OKATO)
        Me.groupLiveAdress.Controls.Add(Me.cmbLIVE_KSTR_Name)
        Me.groupLiveAdress.Controls.Add(Me.cmbLIVE_KSTR)
        Me.groupLiveAdress.Controls.Add(Me.txtLIVE_KSTR)
        Me.groupLiveAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupLiveAdress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupLiveAdress.Location = New System.Drawing.Point(3, 244)
        Me.groupLiveAdress.Name = "groupLiveAdress"
        Me.groupLiveAdress.Size = New System.Drawing.Size(877, 210)
        Me.groupLiveAdress.TabIndex = 3
        Me.groupLiveAdress.TabStop = False
        Me.groupLiveAdress.Text = "Почтовый адрес"
        '
        'tbLIVE_INDEX
        '
        Me.tbLIVE_INDEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_INDEX.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_INDEX.Location = New System.Drawing.Point(114, 174)
        Me.tbLIVE_INDEX.MaxLength = 20
        Me.tbLIVE_INDEX.Name = "tbLIVE_INDEX"
        Me.tbLIVE_INDEX.Size = New System.Drawing.Size(62, 20)
        Me.tbLIVE_INDEX.TabIndex = 15
        Me.tbLIVE_INDEX.Text = "119502"
        '
        'txtLIVE_INDEX
        '
        Me.txtLIVE_INDEX.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_INDEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_INDEX.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_INDEX.Location = New System.Drawing.Point(8, 174)
        Me.txtLIVE_INDEX.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_INDEX.Name = "txtLIVE_INDEX"
        Me.txtLIVE_INDEX.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_INDEX.TabIndex = 54
        Me.txtLIVE_INDEX.Text = "Почтовый индекс"
        Me.txtLIVE_INDEX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLIVE_SUB
        '
        Me.tbLIVE_SUB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_SUB.Location = New System.Drawing.Point(614, 23)
        Me.tbLIVE_SUB.MaxLength = 250
        Me.tbLIVE_SUB.Name = "tbLIVE_SUB"
        Me.tbLIVE_SUB.Size = New System.Drawing.Size(257, 20)
        Me.tbLIVE_SUB.TabIndex = 4
        Me.tbLIVE_SUB.Text = "Московская область"
        '
        'lineLiveAdressSeparator
        '
        Me.lineLiveAdressSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lineLiveAdressSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lineLiveAdressSeparator.Enabled = False
        Me.lineLiveAdressSeparator.Location = New System.Drawing.Point(9, 160)
        Me.lineLiveAdressSeparator.Name = "lineLiveAdressSeparator"
        Me.lineLiveAdressSeparator.Size = New System.Drawing.Size(861, 1)
        Me.lineLiveAdressSeparator.TabIndex = 52
        Me.lineLiveAdressSeparator.TabStop = False
        '
        'cmbLIVE_OKATO
        '
        Me.cmbLIVE_OKATO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLIVE_OKATO.DisplayMember = "KOD"
        Me.cmbLIVE_OKATO.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLIVE_OKATO.DropDownWidth = 312
        Me.cmbLIVE_OKATO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbLIVE_OKATO.ForeColor = System.Drawing.Color.Black
        Me.cmbLIVE_OKATO.FormattingEnabled = True
        Me.cmbLIVE_OKATO.Location = New System.Drawing.Point(559, 23)
        Me.cmbLIVE_OKATO.MaxLength = 2
        Me.cmbLIVE_OKATO.Name = "cmbLIVE_OKATO"
        Me.cmbLIVE_OKATO.Size = New System.Drawing.Size(49, 21)
        Me.cmbLIVE_OKATO.TabIndex = 3
        Me.ttHelp.SetToolTip(Me.cmbLIVE_OKATO, "Код территории по справочнику ОКАТО")
        Me.cmbLIVE_OKATO.ValueMember = "KOD"
        '
        'tbLIVE_PUNKT
        '
        Me.tbLIVE_PUNKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_PUNKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_PUNKT.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_PUNKT.Location = New System.Drawing.Point(559, 75)
        Me.tbLIVE_PUNKT.MaxLength = 250
        Me.tbLIVE_PUNKT.Name = "tbLIVE_PUNKT"
        Me.tbLIVE_PUNKT.Size = New System.Drawing.Size(312, 20)
        Me.tbLIVE_PUNKT.TabIndex = 8
        '
        'txtLIVE_PUNKT
        '
        Me.txtLIVE_PUNKT.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_PUNKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_PUNKT.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_PUNKT.Location = New System.Drawing.Point(438, 75)
        Me.txtLIVE_PUNKT.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_PUNKT.Name = "txtLIVE_PUNKT"
        Me.txtLIVE_PUNKT.Size = New System.Drawing.Size(115, 20)
        Me.txtLIVE_PUNKT.TabIndex = 47
        Me.txtLIVE_PUNKT.Text = "Населенный пункт"
        Me.txtLIVE_PUNKT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'buttonFillLiveAdress
        '
        Me.buttonFillLiveAdress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFillLiveAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.buttonFillLiveAdress.ForeColor = System.Drawing.Color.Black
        Me.buttonFillLiveAdress.Location = New System.Drawing.Point(755, 173)
        Me.buttonFillLiveAdress.Name = "buttonFillLiveAdress"
        Me.buttonFillLiveAdress.Size = New System.Drawing.Size(116, 22)
        Me.buttonFillLiveAdress.TabIndex = 21
        Me.buttonFillLiveAdress.Text = "Заполнить"
        Me.ttHelp.SetToolTip(Me.buttonFillLiveAdress, "Сформировать полный адрес на основании введенных выше реквизитов")
        Me.buttonFillLiveAdress.UseVisualStyleBackColor = True
        '
        'tbLIVE_ADRESS
        '
        Me.tbLIVE_ADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_ADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_ADRESS.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_ADRESS.Location = New System.Drawing.Point(271, 174)
        Me.tbLIVE_ADRESS.MaxLength = 1000
        Me.tbLIVE_ADRESS.Name = "tbLIVE_ADRESS"
        Me.tbLIVE_ADRESS.Size = New System.Drawing.Size(479, 20)
        Me.tbLIVE_ADRESS.TabIndex = 20
        Me.tbLIVE_ADRESS.Text = "офис 523, стр.Б, д.13, Лесная ул., г.Одинцово, Одинцовский р-н, Московская область" & _
    ""
        '
        'tbLIVE_OFFICE
        '
        Me.tbLIVE_OFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_OFFICE.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_OFFICE.Location = New System.Drawing.Point(756, 127)
        Me.tbLIVE_OFFICE.MaxLength = 100
        Me.tbLIVE_OFFICE.Name = "tbLIVE_OFFICE"
        Me.tbLIVE_OFFICE.Size = New System.Drawing.Size(115, 20)
        Me.tbLIVE_OFFICE.TabIndex = 13
        Me.tbLIVE_OFFICE.Text = "офис 523"
        '
        'tbLIVE_KORPUS
        '
        Me.tbLIVE_KORPUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_KORPUS.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_KORPUS.Location = New System.Drawing.Point(438, 127)
        Me.tbLIVE_KORPUS.MaxLength = 100
        Me.tbLIVE_KORPUS.Name = "tbLIVE_KORPUS"
        Me.tbLIVE_KORPUS.Size = New System.Drawing.Size(115, 20)
        Me.tbLIVE_KORPUS.TabIndex = 12
        Me.tbLIVE_KORPUS.Text = "Б"
        '
        'tbLIVE_HOUSE
        '
        Me.tbLIVE_HOUSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_HOUSE.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_HOUSE.Location = New System.Drawing.Point(114, 127)
        Me.tbLIVE_HOUSE.MaxLength = 100
        Me.tbLIVE_HOUSE.Name = "tbLIVE_HOUSE"
        Me.tbLIVE_HOUSE.Size = New System.Drawing.Size(115, 20)
        Me.tbLIVE_HOUSE.TabIndex = 11
        Me.tbLIVE_HOUSE.Text = "13"
        '
        'tbLIVE_STREET
        '
        Me.tbLIVE_STREET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_STREET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_STREET.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_STREET.Location = New System.Drawing.Point(114, 101)
        Me.tbLIVE_STREET.MaxLength = 250
        Me.tbLIVE_STREET.Name = "tbLIVE_STREET"
        Me.tbLIVE_STREET.Size = New System.Drawing.Size(757, 20)
        Me.tbLIVE_STREET.TabIndex = 10
        Me.tbLIVE_STREET.Text = "Лесная ул."
        Me.ttHelp.SetToolTip(Me.tbLIVE_STREET, "Улица, проспект, переулок и т.д.")
        '
        'tbLIVE_CITY
        '
        Me.tbLIVE_CITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_CITY.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_CITY.Location = New System.Drawing.Point(114, 75)
        Me.tbLIVE_CITY.MaxLength = 250
        Me.tbLIVE_CITY.Name = "tbLIVE_CITY"
        Me.tbLIVE_CITY.Size = New System.Drawing.Size(318, 20)
        Me.tbLIVE_CITY.TabIndex = 7
        Me.tbLIVE_CITY.Text = "г. Одинцово"
        '
        'txtLIVE_ADRESS
        '
        Me.txtLIVE_ADRESS.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_ADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_ADRESS.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_ADRESS.Location = New System.Drawing.Point(182, 174)
        Me.txtLIVE_ADRESS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_ADRESS.Name = "txtLIVE_ADRESS"
        Me.txtLIVE_ADRESS.Size = New System.Drawing.Size(83, 20)
        Me.txtLIVE_ADRESS.TabIndex = 39
        Me.txtLIVE_ADRESS.Text = "Полный адрес"
        Me.txtLIVE_ADRESS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLIVE_OFFICE
        '
        Me.txtLIVE_OFFICE.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_OFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_OFFICE.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_OFFICE.Location = New System.Drawing.Point(650, 127)
        Me.txtLIVE_OFFICE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_OFFICE.Name = "txtLIVE_OFFICE"
        Me.txtLIVE_OFFICE.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_OFFICE.TabIndex = 38
        Me.txtLIVE_OFFICE.Text = "Офис (квартира)"
        Me.txtLIVE_OFFICE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLIVE_KORPUS
        '
        Me.txtLIVE_KORPUS.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_KORPUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_KORPUS.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_KORPUS.Location = New System.Drawing.Point(324, 127)
        Me.txtLIVE_KORPUS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_KORPUS.Name = "txtLIVE_KORPUS"
        Me.txtLIVE_KORPUS.Size = New System.Drawing.Size(108, 20)
        Me.txtLIVE_KORPUS.TabIndex = 37
        Me.txtLIVE_KORPUS.Text = "Корпус (строение)"
        Me.txtLIVE_KORPUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLIVE_HOUSE
        '
        Me.txtLIVE_HOUSE.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_HOUSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_HOUSE.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_HOUSE.Location = New System.Drawing.Point(8, 127)
        Me.txtLIVE_HOUSE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_HOUSE.Name = "txtLIVE_HOUSE"
        Me.txtLIVE_HOUSE.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_HOUSE.TabIndex = 36
        Me.txtLIVE_HOUSE.Text = "Дом (владение)"
        Me.txtLIVE_HOUSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLIVE_STREET
        '
        Me.txtLIVE_STREET.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_STREET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_STREET.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_STREET.Location = New System.Drawing.Point(8, 101)
        Me.txtLIVE_STREET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_STREET.Name = "txtLIVE_STREET"
        Me.txtLIVE_STREET.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_STREET.TabIndex = 35
        Me.txtLIVE_STREET.Text = "Улица"
        Me.txtLIVE_STREET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttHelp.SetToolTip(Me.txtLIVE_STREET, "Улица, проспект, переулок и т.д.")
        '
        'txtLIVE_CITY
        '
        Me.txtLIVE_CITY.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_CITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_CITY.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_CITY.Location = New System.Drawing.Point(8, 75)
        Me.txtLIVE_CITY.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_CITY.Name = "txtLIVE_CITY"
        Me.txtLIVE_CITY.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_CITY.TabIndex = 34
        Me.txtLIVE_CITY.Text = "Город"
        Me.txtLIVE_CITY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLIVE_REGION
        '
        Me.tbLIVE_REGION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLIVE_REGION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbLIVE_REGION.ForeColor = System.Drawing.Color.Black
        Me.tbLIVE_REGION.Location = New System.Drawing.Point(114, 49)
        Me.tbLIVE_REGION.MaxLength = 250
        Me.tbLIVE_REGION.Name = "tbLIVE_REGION"
        Me.tbLIVE_REGION.Size = New System.Drawing.Size(757, 20)
        Me.tbLIVE_REGION.TabIndex = 5
        Me.tbLIVE_REGION.Text = "Одинцовский р-н"
        '
        'txtLIVE_REGION
        '
        Me.txtLIVE_REGION.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_REGION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_REGION.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_REGION.Location = New System.Drawing.Point(8, 49)
        Me.txtLIVE_REGION.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_REGION.Name = "txtLIVE_REGION"
        Me.txtLIVE_REGION.Size = New System.Drawing.Size(100, 20)
        Me.txtLIVE_REGION.TabIndex = 32
        Me.txtLIVE_REGION.Text = "Район"
        Me.txtLIVE_REGION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLIVE_OKATO
        '
        Me.txtLIVE_OKATO.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_OKATO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_OKATO.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_OKATO.Location = New System.Drawing.Point(438, 23)
        Me.txtLIVE_OKATO.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_OKATO.Name = "txtLIVE_OKATO"
        Me.txtLIVE_OKATO.Size = New System.Drawing.Size(115, 21)
        Me.txtLIVE_OKATO.TabIndex = 30
        Me.txtLIVE_OKATO.Text = "Субъект РФ"
        Me.txtLIVE_OKATO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLIVE_KSTR_Name
        '
        Me.cmbLIVE_KSTR_Name.DisplayMember = "NAMES"
        Me.cmbLIVE_KSTR_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLIVE_KSTR_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbLIVE_KSTR_Name.ForeColor = System.Drawing.Color.Black
        Me.cmbLIVE_KSTR_Name.FormattingEnabled = True
        Me.cmbLIVE_KSTR_Name.Location = New System.Drawing.Point(182, 23)
        Me.cmbLIVE_KSTR_Name.MaxLength = 250
        Me.cmbLIVE_KSTR_Name.Name = "cmbLIVE_KSTR_Name"
        Me.cmbLIVE_KSTR_Name.Size = New System.Drawing.Size(250, 21)
        Me.cmbLIVE_KSTR_Name.TabIndex = 2
        Me.cmbLIVE_KSTR_Name.ValueMember = "KOD"
        '
        'cmbLIVE_KSTR
        '
        Me.cmbLIVE_KSTR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbLIVE_KSTR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLIVE_KSTR.DisplayMember = "KOD"
        Me.cmbLIVE_KSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbLIVE_KSTR.ForeColor = System.Drawing.Color.Black
        Me.cmbLIVE_KSTR.FormattingEnabled = True
        Me.cmbLIVE_KSTR.Location = New System.Drawing.Point(114, 23)
        Me.cmbLIVE_KSTR.MaxLength = 3
        Me.cmbLIVE_KSTR.Name = "cmbLIVE_KSTR"
        Me.cmbLIVE_KSTR.Size = New System.Drawing.Size(62, 21)
        Me.cmbLIVE_KSTR.TabIndex = 1
        Me.cmbLIVE_KSTR.Text = "643"
        Me.cmbLIVE_KSTR.ValueMember = "KOD"
        '
        'txtLIVE_KSTR
        '
        Me.txtLIVE_KSTR.BackColor = System.Drawing.Color.Silver
        Me.txtLIVE_KSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLIVE_KSTR.ForeColor = System.Drawing.Color.Black
        Me.txtLIVE_KSTR.Location = New System.Drawing.Point(8, 23)
        Me.txtLIVE_KSTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtLIVE_KSTR.Name = "txtLIVE_KSTR"
        Me.txtLIVE_KSTR.Size = New System.Drawing.Size(100, 21)
        Me.txtLIVE_KSTR.TabIndex = 27
        Me.txtLIVE_KSTR.Text = "Страна"
        Me.txtLIVE_KSTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupAdress
        '
        Me.groupAdress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupAdress.Controls.Add(Me.tbINDEX)
        Me.groupAdress.Controls.Add(Me.txtINDEX)
        Me.groupAdress.Controls.Add(Me.tbSUB)
        Me.groupAdress.Controls.Add(Me.tbKSTR_Name)
        Me.groupAdress.Controls.Add(Me.tbKSTR)
        Me.groupAdress.Controls.Add(Me.lineAdressSeparator)
        Me.groupAdress.Controls.Add(Me.cmbOKATO)
        Me.groupAdress.Controls.Add(Me.tbPUNKT)
        Me.groupAdress.Controls.Add(Me.txtPUNKT)
        Me.groupAdress.Controls.Add(Me.buttonFillAdress)
        Me.groupAdress.Controls.Add(Me.tbADRESS)
        Me.groupAdress.Controls.Add(Me.tbOFFICE)
        Me.groupAdress.Controls.Add(Me.tbKORPUS)
        Me.groupAdress.Controls.Add(Me.tbHOUSE)
        Me.groupAdress.Controls.Add(Me.tbSTREET)
        Me.groupAdress.Controls.Add(Me.tbCITY)
        Me.groupAdress.Controls.Add(Me.txtADRESS)
        Me.groupAdress.Controls.Add(Me.txtOFFICE)
        Me.groupAdress.Controls.Add(Me.txtKORPUS)
        Me.groupAdress.Controls.Add(Me.txtHOUSE)
        Me.groupAdress.Controls.Add(Me.txtSTREET)
        Me.groupAdress.Controls.Add(Me.txtCITY)
        Me.groupAdress.Controls.Add(Me.tbREGION)
        Me.groupAdress.Controls.Add(Me.txtREGION)
        Me.groupAdress.Controls.Add(Me.txtSUB)
        Me.groupAdress.Controls.Add(Me.txtCOUNTRY)
        Me.groupAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupAdress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupAdress.Location = New System.Drawing.Point(3, 17)
        Me.groupAdress.Name = "groupAdress"
        Me.groupAdress.Size = New System.Drawing.Size(877, 210)
        Me.groupAdress.TabIndex = 1
        Me.groupAdress.TabStop = False
        Me.groupAdress.Text = "Адрес юридического лица"
        '
        'tbINDEX
        '
        Me.tbINDEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINDEX.ForeColor = System.Drawing.Color.Black
        Me.tbINDEX.Location = New System.Drawing.Point(114, 174)
        Me.tbINDEX.MaxLength = 20
        Me.tbINDEX.Name = "tbINDEX"
        Me.tbINDEX.Size = New System.Drawing.Size(62, 20)
        Me.tbINDEX.TabIndex = 15
        Me.tbINDEX.Text = "119501"
        '
        'txtINDEX
        '
        Me.txtINDEX.BackColor = System.Drawing.Color.Silver
        Me.txtINDEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtINDEX.ForeColor = System.Drawing.Color.Black
        Me.txtINDEX.Location = New System.Drawing.Point(8, 174)
        Me.txtINDEX.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtINDEX.Name = "txtINDEX"
        Me.txtINDEX.Size = New System.Drawing.Size(100, 20)
        Me.txtINDEX.TabIndex = 52
        Me.txtINDEX.Text = "Почтовый индекс"
        Me.txtINDEX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUB
        '
        Me.tbSUB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUB.Location = New System.Drawing.Point(614, 23)
        Me.tbSUB.MaxLength = 250
        Me.tbSUB.Name = "tbSUB"
        Me.tbSUB.Size = New System.Drawing.Size(257, 20)
        Me.tbSUB.TabIndex = 4
        Me.tbSUB.Text = "Московская область"
        '
        'tbKSTR_Name
        '
        Me.tbKSTR_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKSTR_Name.Location = New System.Drawing.Point(182, 23)
        Me.tbKSTR_Name.MaxLength = 250
        Me.tbKSTR_Name.Name = "tbKSTR_Name"
        Me.tbKSTR_Name.ReadOnly = True
        Me.tbKSTR_Name.Size = New System.Drawing.Size(250, 20)
        Me.tbKSTR_Name.TabIndex = 2
        Me.tbKSTR_Name.TabStop = False
        Me.tbKSTR_Name.Text = "РФ"
        '
        'tbKSTR
        '
        Me.tbKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKSTR.Location = New System.Drawing.Point(114, 23)
        Me.tbKSTR.MaxLength = 3
        Me.tbKSTR.Name = "tbKSTR"
        Me.tbKSTR.ReadOnly = True
        Me.tbKSTR.Size = New System.Drawing.Size(62, 20)
        Me.tbKSTR.TabIndex = 1
        Me.tbKSTR.TabStop = False
        Me.tbKSTR.Text = "643"
        '
        'lineAdressSeparator
        '
        Me.lineAdressSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lineAdressSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lineAdressSeparator.Enabled = False
        Me.lineAdressSeparator.Location = New System.Drawing.Point(9, 160)
        Me.lineAdressSeparator.Name = "lineAdressSeparator"
        Me.lineAdressSeparator.Size = New System.Drawing.Size(861, 1)
        Me.lineAdressSeparator.TabIndex = 51
        Me.lineAdressSeparator.TabStop = False
        '
        'cmbOKATO
        '
        Me.cmbOKATO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOKATO.DisplayMember = "KOD"
        Me.cmbOKATO.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbOKATO.DropDownWidth = 312
        Me.cmbOKATO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbOKATO.ForeColor = System.Drawing.Color.Black
        Me.cmbOKATO.FormattingEnabled = True
        Me.cmbOKATO.Location = New System.Drawing.Point(559, 23)
        Me.cmbOKATO.MaxLength = 2
        Me.cmbOKATO.Name = "cmbOKATO"
        Me.cmbOKATO.Size = New System.Drawing.Size(49, 21)
        Me.cmbOKATO.TabIndex = 3
        Me.ttHelp.SetToolTip(Me.cmbOKATO, "Код территории по справочнику ОКАТО")
        Me.cmbOKATO.ValueMember = "KOD"
        '
        'tbPUNKT
        '
        Me.tbPUNKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPUNKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPUNKT.ForeColor = System.Drawing.Color.Black
        Me.tbPUNKT.Location = New System.Drawing.Point(559, 75)
        Me.tbPUNKT.MaxLength = 250
        Me.tbPUNKT.Name = "tbPUNKT"
        Me.tbPUNKT.Size = New System.Drawing.Size(312, 20)
        Me.tbPUNKT.TabIndex = 8
        '
        'txtPUNKT
        '
        Me.txtPUNKT.BackColor = System.Drawing.Color.Silver
        Me.txtPUNKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPUNKT.ForeColor = System.Drawing.Color.Black
        Me.txtPUNKT.Location = New System.Drawing.Point(438, 75)
        Me.txtPUNKT.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPUNKT.Name = "txtPUNKT"
        Me.txtPUNKT.Size = New System.Drawing.Size(115, 20)
        Me.txtPUNKT.TabIndex = 47
        Me.txtPUNKT.Text = "Населенный пункт"
        Me.txtPUNKT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'buttonFillAdress
        '
        Me.buttonFillAdress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFillAdress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.buttonFillAdress.ForeColor = System.Drawing.Color.Black
        Me.buttonFillAdress.Location = New System.Drawing.Point(755, 173)
        Me.buttonFillAdress.Name = "buttonFillAdress"
        Me.buttonFillAdress.Size = New System.Drawing.Size(116, 22)
        Me.buttonFillAdress.TabIndex = 21
        Me.buttonFillAdress.Text = "Заполнить"
        Me.ttHelp.SetToolTip(Me.buttonFillAdress, "Сформировать полный адрес на основании введенных выше реквизитов")
        Me.buttonFillAdress.UseVisualStyleBackColor = True
        '
        'tbADRESS
        '
        Me.tbADRESS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbADRESS.ForeColor = System.Drawing.Color.Black
        Me.tbADRESS.Location = New System.Drawing.Point(271, 174)
        Me.tbADRESS.MaxLength = 1000
        Me.tbADRESS.Name = "tbADRESS"
        Me.tbADRESS.Size = New System.Drawing.Size(479, 20)
        Me.tbADRESS.TabIndex = 20
        Me.tbADRESS.Text = "офис 525, стр.А, д.13, Лесная ул., г.Одинцово, Одинцовский р-н, Московская область" & _
    ""
        '
        'tbOFFICE
        '
        Me.tbOFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOFFICE.ForeColor = System.Drawing.Color.Black
        Me.tbOFFICE.Location = New System.Drawing.Point(756, 127)
        Me.tbOFFICE.MaxLength = 100
        Me.tbOFFICE.Name = "tbOFFICE"
        Me.tbOFFICE.Size = New System.Drawing.Size(115, 20)
        Me.tbOFFICE.TabIndex = 13
        Me.tbOFFICE.Text = "офис 525"
        '
        'tbKORPUS
        '
        Me.tbKORPUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKORPUS.ForeColor = System.Drawing.Color.Black
        Me.tbKORPUS.Location = New System.Drawing.Point(438, 127)
        Me.tbKORPUS.MaxLength = 100
        Me.tbKORPUS.Name = "tbKORPUS"
        Me.tbKORPUS.Size = New System.Drawing.Size(115, 20)
        Me.tbKORPUS.TabIndex = 12
        Me.tbKORPUS.Text = "А"
        '
        'tbHOUSE
        '
        Me.tbHOUSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHOUSE.ForeColor = System.Drawing.Color.Black
        Me.tbHOUSE.Location = New System.Drawing.Point(114, 127)
        Me.tbHOUSE.MaxLength = 100
        Me.tbHOUSE.Name = "tbHOUSE"
        Me.tbHOUSE.Size = New System.Drawing.Size(115, 20)
        Me.tbHOUSE.TabIndex = 11
        Me.tbHOUSE.Text = "13"
        '
        'tbSTREET
        '
        Me.tbSTREET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSTREET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSTREET.ForeColor = System.Drawing.Color.Black
        Me.tbSTREET.Location = New System.Drawing.Point(114, 101)
        Me.tbSTREET.MaxLength = 250
        Me.tbSTREET.Name = "tbSTREET"
        Me.tbSTREET.Size = New System.Drawing.Size(757, 20)
        Me.tbSTREET.TabIndex = 10
        Me.tbSTREET.Text = "Лесная ул."
        Me.ttHelp.SetToolTip(Me.tbSTREET, "Улица, проспект, переулок и т.д.")
        '
        'tbCITY
        '
        Me.tbCITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCITY.ForeColor = System.Drawing.Color.Black
        Me.tbCITY.Location = New System.Drawing.Point(114, 75)
        Me.tbCITY.MaxLength = 250
        Me.tbCITY.Name = "tbCITY"
        Me.tbCITY.Size = New System.Drawing.Size(318, 20)
        Me.tbCITY.TabIndex = 7
        Me.tbCITY.Text = "г. Одинцово"
        '
        'txtADRESS
        '
        Me.txtADRESS.BackColor = System.Drawing.Color.Silver
        Me.txtADRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtADRESS.ForeColor = System.Drawing.Color.Black
        Me.txtADRESS.Location = New System.Drawing.Point(182, 174)
        Me.txtADRESS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtADRESS.Name = "txtADRESS"
        Me.txtADRESS.Size = New System.Drawing.Size(83, 20)
        Me.txtADRESS.TabIndex = 39
        Me.txtADRESS.Text = "Полный адрес"
        Me.txtADRESS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOFFICE
        '
        Me.txtOFFICE.BackColor = System.Drawing.Color.Silver
        Me.txtOFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtOFFICE.ForeColor = System.Drawing.Color.Black
        Me.txtOFFICE.Location = New System.Drawing.Point(650, 127)
        Me.txtOFFICE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtOFFICE.Name = "txtOFFICE"
        Me.txtOFFICE.Size = New System.Drawing.Size(100, 20)
        Me.txtOFFICE.TabIndex = 38
        Me.txtOFFICE.Text = "Офис (квартира)"
        Me.txtOFFICE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKORPUS
        '
        Me.txtKORPUS.BackColor = System.Drawing.Color.Silver
        Me.txtKORPUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKORPUS.ForeColor = System.Drawing.Color.Black
        Me.txtKORPUS.Location = New System.Drawing.Point(324, 127)
        Me.txtKORPUS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKORPUS.Name = "txtKORPUS"
        Me.txtKORPUS.Size = New System.Drawing.Size(110, 20)
        Me.txtKORPUS.TabIndex = 37
        Me.txtKORPUS.Text = "Корпус (строение)"
        Me.txtKORPUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHOUSE
        '
        Me.txtHOUSE.BackColor = System.Drawing.Color.Silver
        Me.txtHOUSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtHOUSE.ForeColor = System.Drawing.Color.Black
        Me.txtHOUSE.Location = New System.Drawing.Point(8, 127)
        Me.txtHOUSE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtHOUSE.Name = "txtHOUSE"
        Me.txtHOUSE.Size = New System.Drawing.Size(100, 20)
        Me.txtHOUSE.TabIndex = 36
        Me.txtHOUSE.Text = "Дом (владение)"
        Me.txtHOUSE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSTREET
        '
        Me.txtSTREET.BackColor = System.Drawing.Color.Silver
        Me.txtSTREET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSTREET.ForeColor = System.Drawing.Color.Black
        Me.txtSTREET.Location = New System.Drawing.Point(8, 101)
        Me.txtSTREET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtSTREET.Name = "txtSTREET"
        Me.txtSTREET.Size = New System.Drawing.Size(100, 20)
        Me.txtSTREET.TabIndex = 35
        Me.txtSTREET.Text = "Улица"
        Me.txtSTREET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttHelp.SetToolTip(Me.txtSTREET, "Улица, проспект, переулок и т.д.")
        '
        'txtCITY
        '
        Me.txtCITY.BackColor = System.Drawing.Color.Silver
        Me.txtCITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCITY.ForeColor = System.Drawing.Color.Black
        Me.txtCITY.Location = New System.Drawing.Point(8, 75)
        Me.txtCITY.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtCITY.Name = "txtCITY"
        Me.txtCITY.Size = New System.Drawing.Size(100, 20)
        Me.txtCITY.TabIndex = 34
        Me.txtCITY.Text = "Город"
        Me.txtCITY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREGION
        '
        Me.tbREGION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbREGION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGION.ForeColor = System.Drawing.Color.Black
        Me.tbREGION.Location = New System.Drawing.Point(114, 49)
        Me.tbREGION.MaxLength = 250
        Me.tbREGION.Name = "tbREGION"
        Me.tbREGION.Size = New System.Drawing.Size(757, 20)
        Me.tbREGION.TabIndex = 5
        Me.tbREGION.Text = "Одинцовский р-н"
        '
        'txtREGION
        '
        Me.txtREGION.BackColor = System.Drawing.Color.Silver
        Me.txtREGION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtREGION.ForeColor = System.Drawing.Color.Black
        Me.txtREGION.Location = New System.Drawing.Point(8, 49)
        Me.txtREGION.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtREGION.Name = "txtREGION"
        Me.txtREGION.Size = New System.Drawing.Size(100, 20)
        Me.txtREGION.TabIndex = 32
        Me.txtREGION.Text = "Район"
        Me.txtREGION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSUB
        '
        Me.txtSUB.BackColor = System.Drawing.Color.Silver
        Me.txtSUB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSUB.ForeColor = System.Drawing.Color.Black
        Me.txtSUB.Location = New System.Drawing.Point(438, 23)
        Me.txtSUB.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtSUB.Name = "txtSUB"
        Me.txtSUB.Size = New System.Drawing.Size(115, 21)
        Me.txtSUB.TabIndex = 30
        Me.txtSUB.Text = "Субъект РФ"
        Me.txtSUB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOUNTRY
        '
        Me.txtCOUNTRY.BackColor = System.Drawing.Color.Silver
        Me.txtCOUNTRY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCOUNTRY.ForeColor = System.Drawing.Color.Black
        Me.txtCOUNTRY.Location = New System.Drawing.Point(8, 23)
        Me.txtCOUNTRY.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtCOUNTRY.Name = "txtCOUNTRY"
        Me.txtCOUNTRY.Size = New System.Drawing.Size(100, 20)
        Me.txtCOUNTRY.TabIndex = 27
        Me.txtCOUNTRY.Text = "Страна"
        Me.txtCOUNTRY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDop
        '
        Me.tabDop.BackColor = System.Drawing.SystemColors.Control
        Me.tabDop.Controls.Add(Me.groupPR_LIST_U771)
        Me.tabDop.Controls.Add(Me.group321P)
        Me.tabDop.Controls.Add(Me.groupSELNEZO)
        Me.tabDop.Controls.Add(Me.groupAdditional)
        Me.tabDop.Location = New System.Drawing.Point(4, 44)
        Me.tabDop.Name = "tabDop"
        Me.tabDop.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDop.Size = New System.Drawing.Size(888, 523)
        Me.tabDop.TabIndex = 3
        Me.tabDop.Text = "4. Дополнительная информация "
        '
        'groupPR_LIST_U771
        '
        Me.groupPR_LIST_U771.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupPR_LIST_U771.Controls.Add(Me.cbPR_LIST_U771)
        Me.groupPR_LIST_U771.Controls.Add(Me.txtPR_LIST_U771)
        Me.groupPR_LIST_U771.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupPR_LIST_U771.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupPR_LIST_U771.Location = New System.Drawing.Point(3, 235)
        Me.groupPR_LIST_U771.Name = "groupPR_LIST_U771"
        Me.groupPR_LIST_U771.Size = New System.Drawing.Size(882, 76)
        Me.groupPR_LIST_U771.TabIndex = 4
        Me.groupPR_LIST_U771.TabStop = False
        Me.groupPR_LIST_U771.Text = "Признак включения в перечень, утвержденный Указом Президента РФ от 11.10.2023 г. " & _
    "№ 771 ""Об обязательной продаже иностранной валюты некоторыми российскими экспорт" & _
    "ерами"""
        '
        'cbPR_LIST_U771
        '
        Me.cbPR_LIST_U771.AutoSize = True
        Me.cbPR_LIST_U771.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbPR_LIST_U771.ForeColor = System.Drawing.Color.Black
        Me.cbPR_LIST_U771.Location = New System.Drawing.Point(319, 46)
        Me.cbPR_LIST_U771.Name = "cbPR_LIST_U771"
        Me.cbPR_LIST_U771.Size = New System.Drawing.Size(15, 14)
        Me.cbPR_LIST_U771.TabIndex = 1
        Me.cbPR_LIST_U771.UseVisualStyleBackColor = True
        '
        'txtPR_LIST_U771
        '
        Me.txtPR_LIST_U771.BackColor = System.Drawing.Color.Silver
        Me.txtPR_LIST_U771.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPR_LIST_U771.ForeColor = System.Drawing.Color.Black
        Me.txtPR_LIST_U771.Location = New System.Drawing.Point(8, 42)
        Me.txtPR_LIST_U771.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPR_LIST_U771.Name = "txtPR_LIST_U771"
        Me.txtPR_LIST_U771.Size = New System.Drawing.Size(305, 20)
        Me.txtPR_LIST_U771.TabIndex = 28
        Me.txtPR_LIST_U771.Text = "Включён в перечень"
        Me.txtPR_LIST_U771.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'group321P
        '
        Me.group321P.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.group321P.Controls.Add(Me.cbCHECK231P)
        Me.group321P.Controls.Add(Me.txtCHECK321P)
        Me.group321P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.group321P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.group321P.Location = New System.Drawing.Point(3, 329)
        Me.group321P.Name = "group321P"
        Me.group321P.Size = New System.Drawing.Size(882, 53)
        Me.group321P.TabIndex = 2
        Me.group321P.TabStop = False
        Me.group321P.Text = "Информация о противодействии легализации (отмыванию) доходов, полученных преступн" & _
    "ых путем, и финансированию терроризма (321-П)"
        '
        'cbCHECK231P
        '
        Me.cbCHECK231P.AutoSize = True
        Me.cbCHECK231P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbCHECK231P.ForeColor = System.Drawing.Color.Black
        Me.cbCHECK231P.Location = New System.Drawing.Point(319, 27)
        Me.cbCHECK231P.Name = "cbCHECK231P"
        Me.cbCHECK231P.Size = New System.Drawing.Size(15, 14)
        Me.cbCHECK231P.TabIndex = 1
        Me.cbCHECK231P.UseVisualStyleBackColor = True
        '
        'txtCHECK321P
        '
        Me.txtCHECK321P.BackColor = System.Drawing.Color.Silver
        Me.txtCHECK321P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCHECK321P.ForeColor = System.Drawing.Color.Black
        Me.txtCHECK321P.Location = New System.Drawing.Point(8, 23)
        Me.txtCHECK321P.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtCHECK321P.Name = "txtCHECK321P"
        Me.txtCHECK321P.Size = New System.Drawing.Size(305, 20)
        Me.txtCHECK321P.TabIndex = 28
        Me.txtCHECK321P.Text = "Включать информацию по данному Клиенту Банка в ОЭС"
        Me.txtCHECK321P.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupSELNEZO
        '
        Me.groupSELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupSELNEZO.Controls.Add(Me.buttonShowFolderSELNEZO)
        Me.groupSELNEZO.Controls.Add(Me.txtPATH_TO_SELNEZO)
        Me.groupSELNEZO.Controls.Add(Me.tbPATH_TO_SELNEZO)
        Me.groupSELNEZO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupSELNEZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupSELNEZO.Location = New System.Drawing.Point(3, 398)
        Me.groupSELNEZO.Name = "groupSELNEZO"
        Me.groupSELNEZO.Size = New System.Drawing.Size(882, 69)
        Me.groupSELNEZO.TabIndex = 3
        Me.groupSELNEZO.TabStop = False
        Me.groupSELNEZO.Text = "Персональные каталоги"
        '
        'buttonShowFolderSELNEZO
        '
        Me.buttonShowFolderSELNEZO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonShowFolderSELNEZO.Image = My.Resources.Resources.img_Folder_16x16
        Me.buttonShowFolderSELNEZO.Location = New System.Drawing.Point(850, 22)
        Me.buttonShowFolderSELNEZO.Name = "buttonShowFolderSELNEZO"
        Me.buttonShowFolderSELNEZO.Size = New System.Drawing.Size(27, 22)
        Me.buttonShowFolderSELNEZO.TabIndex = 2
        Me.buttonShowFolderSELNEZO.UseVisualStyleBackColor = True
        '
        'txtPATH_TO_SELNEZO
        '
        Me.txtPATH_TO_SELNEZO.BackColor = System.Drawing.Color.Silver
        Me.txtPATH_TO_SELNEZO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPATH_TO_SELNEZO.ForeColor = System.Drawing.Color.Black
        Me.txtPATH_TO_SELNEZO.Location = New System.Drawing.Point(8, 23)
        Me.txtPATH_TO_SELNEZO.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPATH_TO_SELNEZO.Name = "txtPATH_TO_SELNEZO"
        Me.txtPATH_TO_SELNEZO.Size = New System.Drawing.Size(176, 43)
        Me.txtPATH_TO_SELNEZO.TabIndex = 28
        Me.txtPATH_TO_SELNEZO.Text = "Каталог для информации," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "передаваемой Клиенту Банка" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( ВК УВЭД )"
        '
        'tbPATH_TO_SELNEZO
        '
        Me.tbPATH_TO_SELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPATH_TO_SELNEZO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPATH_TO_SELNEZO.ForeColor = System.Drawing.Color.Black
        Me.tbPATH_TO_SELNEZO.Location = New System.Drawing.Point(190, 23)
        Me.tbPATH_TO_SELNEZO.MaxLength = 150
        Me.tbPATH_TO_SELNEZO.Name = "tbPATH_TO_SELNEZO"
        Me.tbPATH_TO_SELNEZO.Size = New System.Drawing.Size(654, 20)
        Me.tbPATH_TO_SELNEZO.TabIndex = 1
        Me.tbPATH_TO_SELNEZO.Text = "C:\Users\Oper1\Documents\VK_UBED\Client_BN_123456789012_123456789"
        '
        'groupAdditional
        '
        Me.groupAdditional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupAdditional.Controls.Add(Me.dateD_LOAD)
        Me.groupAdditional.Controls.Add(Me.txtD_LOAD)
        Me.groupAdditional.Controls.Add(Me.tbNSET)
        Me.groupAdditional.Controls.Add(Me.dateSelectDREG_BANK)
        Me.groupAdditional.Controls.Add(Me.txtPRIM)
        Me.groupAdditional.Controls.Add(Me.tbPRIM)
        Me.groupAdditional.Controls.Add(Me.txtFIO_OPER2)
        Me.groupAdditional.Controls.Add(Me.txtFIO_OPER1)
        Me.groupAdditional.Controls.Add(Me.tbFIO_OPER2)
        Me.groupAdditional.Controls.Add(Me.tbFIO_OPER1)
        Me.groupAdditional.Controls.Add(Me.txtSERVICE_OFFICE)
        Me.groupAdditional.Controls.Add(Me.tbSERVICE_OFFICE)
        Me.groupAdditional.Controls.Add(Me.txtNSET)
        Me.groupAdditional.Controls.Add(Me.dateDREG_BANK)
        Me.groupAdditional.Controls.Add(Me.txtDREG_BANK)
        Me.groupAdditional.Controls.Add(Me.txtTELEX)
        Me.groupAdditional.Controls.Add(Me.tbTELEX)
        Me.groupAdditional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.groupAdditional.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.groupAdditional.Location = New System.Drawing.Point(3, 17)
        Me.groupAdditional.Name = "groupAdditional"
        Me.groupAdditional.Size = New System.Drawing.Size(882, 192)
        Me.groupAdditional.TabIndex = 1
        Me.groupAdditional.TabStop = False
        Me.groupAdditional.Text = "Сведения о Клиенте в Банке"
        '
        'dateD_LOAD
        '
        Me.dateD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateD_LOAD.ForeColor = System.Drawing.Color.Black
        Me.dateD_LOAD.Location = New System.Drawing.Point(769, 23)
        Me.dateD_LOAD.MaxLength = 10
        Me.dateD_LOAD.Name = "dateD_LOAD"
        Me.dateD_LOAD.ReadOnly = True
        Me.dateD_LOAD.Size = New System.Drawing.Size(108, 20)
        Me.dateD_LOAD.TabIndex = 137
        Me.dateD_LOAD.Text = "01.01.2001"
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD_LOAD.ForeColor = System.Drawing.Color.Black
        Me.txtD_LOAD.Location = New System.Drawing.Point(617, 23)
        Me.txtD_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtD_LOAD.Name = "txtD_LOAD"
        Me.txtD_LOAD.Size = New System.Drawing.Size(146, 20)
        Me.txtD_LOAD.TabIndex = 138
        Me.txtD_LOAD.Text = "Дата и время загрузки"
        Me.txtD_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNSET
        '
        Me.tbNSET.Location = New System.Drawing.Point(190, 49)
        Me.tbNSET.MaxLength = 3
        Me.tbNSET.Name = "tbNSET"
        Me.tbNSET.Size = New System.Drawing.Size(54, 20)
        Me.tbNSET.TabIndex = 5
        Me.tbNSET.Text = "000"
        Me.ttHelp.SetToolTip(Me.tbNSET, "Заполняется для разделения доступа к информации Клиентов Банка")
        '
        'dateSelectDREG_BANK
        '
        Me.dateSelectDREG_BANK.Image = My.Resources.Resources.img_Calendar_16x16
        Me.dateSelectDREG_BANK.Location = New System.Drawing.Point(274, 73)
        Me.dateSelectDREG_BANK.Name = "dateSelectDREG_BANK"
        Me.dateSelectDREG_BANK.Size = New System.Drawing.Size(23, 22)
        Me.dateSelectDREG_BANK.TabIndex = 136
        Me.dateSelectDREG_BANK.TabStop = False
        '
        'txtPRIM
        '
        Me.txtPRIM.BackColor = System.Drawing.Color.Silver
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(8, 152)
        Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(176, 20)
        Me.txtPRIM.TabIndex = 38
        Me.txtPRIM.Text = "Особые отметки"
        Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.ForeColor = System.Drawing.Color.Black
        Me.tbPRIM.Location = New System.Drawing.Point(190, 152)
        Me.tbPRIM.MaxLength = 250
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(687, 20)
        Me.tbPRIM.TabIndex = 20
        Me.tbPRIM.Text = "Примечание"
        '
        'txtFIO_OPER2
        '
        Me.txtFIO_OPER2.BackColor = System.Drawing.Color.Silver
        Me.txtFIO_OPER2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO_OPER2.ForeColor = System.Drawing.Color.Black
        Me.txtFIO_OPER2.Location = New System.Drawing.Point(462, 126)
        Me.txtFIO_OPER2.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO_OPER2.Name = "txtFIO_OPER2"
        Me.txtFIO_OPER2.Size = New System.Drawing.Size(149, 20)
        Me.txtFIO_OPER2.TabIndex = 36
        Me.txtFIO_OPER2.Text = "ФИО Операциониста 2"
        Me.txtFIO_OPER2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIO_OPER1
        '
        Me.txtFIO_OPER1.BackColor = System.Drawing.Color.Silver
        Me.txtFIO_OPER1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO_OPER1.ForeColor = System.Drawing.Color.Black
        Me.txtFIO_OPER1.Location = New System.Drawing.Point(8, 126)
        Me.txtFIO_OPER1.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO_OPER1.Name = "txtFIO_OPER1"
        Me.txtFIO_OPER1.Size = New System.Drawing.Size(176, 20)
        Me.txtFIO_OPER1.TabIndex = 35
        Me.txtFIO_OPER1.Text = "ФИО Операциониста 1"
        Me.txtFIO_OPER1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_OPER2
        '
        Me.tbFIO_OPER2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO_OPER2.ForeColor = System.Drawing.Color.Black
        Me.tbFIO_OPER2.Location = New System.Drawing.Point(617, 126)
        Me.tbFIO_OPER2.MaxLength = 100
        Me.tbFIO_OPER2.Name = "tbFIO_OPER2"
        Me.tbFIO_OPER2.Size = New System.Drawing.Size(260, 20)
        Me.tbFIO_OPER2.TabIndex = 12
        Me.tbFIO_OPER2.Text = "Сидоров А.А."
        '
        'tbFIO_OPER1
        '
        Me.tbFIO_OPER1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO_OPER1.ForeColor = System.Drawing.Color.Black
        Me.tbFIO_OPER1.Location = New System.Drawing.Point(190, 126)
        Me.tbFIO_OPER1.MaxLength = 100
        Me.tbFIO_OPER1.Name = "tbFIO_OPER1"
        Me.tbFIO_OPER1.Size = New System.Drawing.Size(260, 20)
        Me.tbFIO_OPER1.TabIndex = 11
        Me.tbFIO_OPER1.Text = "Иванов А.А."
        '
        'txtSERVICE_OFFICE
        '
        Me.txtSERVICE_OFFICE.BackColor = System.Drawing.Color.Silver
        Me.txtSERVICE_OFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSERVICE_OFFICE.ForeColor = System.Drawing.Color.Black
        Me.txtSERVICE_OFFICE.Location = New System.Drawing.Point(8, 100)
        Me.txtSERVICE_OFFICE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtSERVICE_OFFICE.Name = "txtSERVICE_OFFICE"
        Me.txtSERVICE_OFFICE.Size = New System.Drawing.Size(176, 20)
        Me.txtSERVICE_OFFICE.TabIndex = 32
        Me.txtSERVICE_OFFICE.Text = "Обслуживающий офис Банка"
        Me.txtSERVICE_OFFICE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSERVICE_OFFICE
        '
        Me.tbSERVICE_OFFICE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSERVICE_OFFICE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSERVICE_OFFICE.ForeColor = System.Drawing.Color.Black
        Me.tbSERVICE_OFFICE.Location = New System.Drawing.Point(190, 100)
        Me.tbSERVICE_OFFICE.MaxLength = 100
        Me.tbSERVICE_OFFICE.Name = "tbSERVICE_OFFICE"
        Me.tbSERVICE_OFFICE.Size = New System.Drawing.Size(687, 20)
        Me.tbSERVICE_OFFICE.TabIndex = 10
        Me.tbSERVICE_OFFICE.Text = "Дополнительный филиал банка №123"
        '
        'txtNSET
        '
        Me.txtNSET.BackColor = System.Drawing.Color.Silver
        Me.txtNSET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNSET.ForeColor = System.Drawing.Color.Black
        Me.txtNSET.Location = New System.Drawing.Point(8, 49)
        Me.txtNSET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNSET.Name = "txtNSET"
        Me.txtNSET.Size = New System.Drawing.Size(176, 20)
        Me.txtNSET.TabIndex = 30
        Me.txtNSET.Text = "Сетевой номер Операциониста"
        Me.txtNSET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateDREG_BANK
        '
        Me.dateDREG_BANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dateDREG_BANK.ForeColor = System.Drawing.Color.Black
        Me.dateDREG_BANK.Location = New System.Drawing.Point(190, 74)
        Me.dateDREG_BANK.MaxLength = 10
        Me.dateDREG_BANK.Name = "dateDREG_BANK"
        Me.dateDREG_BANK.Size = New System.Drawing.Size(81, 20)
        Me.dateDREG_BANK.TabIndex = 3
        Me.dateDREG_BANK.Text = "19.12.2014"
        '
        'txtDREG_BANK
        '
        Me.txtDREG_BANK.BackColor = System.Drawing.Color.Silver
        Me.txtDREG_BANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDREG_BANK.ForeColor = System.Drawing.Color.Black
        Me.txtDREG_BANK.Location = New System.Drawing.Point(8, 74)
        Me.txtDREG_BANK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtDREG_BANK.Name = "txtDREG_BANK"
        Me.txtDREG_BANK.Size = New System.Drawing.Size(176, 20)
        Me.txtDREG_BANK.TabIndex = 28
        Me.txtDREG_BANK.Text = "Дата регистрации в Банке"
        Me.txtDREG_BANK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTELEX
        '
        Me.txtTELEX.BackColor = System.Drawing.Color.Silver
        Me.txtTELEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTELEX.ForeColor = System.Drawing.Color.Black
        Me.txtTELEX.Location = New System.Drawing.Point(8, 23)
        Me.txtTELEX.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtTELEX.Name = "txtTELEX"
        Me.txtTELEX.Size = New System.Drawing.Size(176, 20)
        Me.txtTELEX.TabIndex = 28
        Me.txtTELEX.Text = "Базовый идентификатор"
        Me.txtTELEX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTELEX
        '
        Me.tbTELEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTELEX.ForeColor = System.Drawing.Color.Black
        Me.tbTELEX.Location = New System.Drawing.Point(190, 23)
        Me.tbTELEX.MaxLength = 40
        Me.tbTELEX.Name = "tbTELEX"
        Me.tbTELEX.Size = New System.Drawing.Size(421, 20)
        Me.tbTELEX.TabIndex = 1
        Me.tbTELEX.Text = "BN_123456789012_123456789"
        '
        'menuFillPostAdress
        '
        Me.menuFillPostAdress.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miLikeAdress, Me.miLikeLiveAdress})
        Me.menuFillPostAdress.Name = "menuFillPostAdress"
        Me.menuFillPostAdress.Size = New System.Drawing.Size(323, 48)
        '
        'miLikeAdress
        '
        Me.miLikeAdress.Name = "miLikeAdress"
        Me.miLikeAdress.Size = New System.Drawing.Size(322, 22)
        Me.miLikeAdress.Text = "Полным адресом местонахождения"
        '
        'miLikeLiveAdress
        '
        Me.miLikeLiveAdress.Name = "miLikeLiveAdress"
        Me.miLikeLiveAdress.Size = New System.Drawing.Size(322, 22)
        Me.miLikeLiveAdress.Text = "Полным адресом фактического нахождения"
        '
        'buttonSave
        '
        Me.buttonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonSave.Enabled = False
        Me.buttonSave.Location = New System.Drawing.Point(614, 588)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Size = New System.Drawing.Size(131, 33)
        Me.buttonSave.TabIndex = 1
        Me.buttonSave.Text = "Записать"
        Me.buttonSave.UseVisualStyleBackColor = True
        '
        'buttonCancel
        '
        Me.buttonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(755, 588)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(131, 33)
        Me.buttonCancel.TabIndex = 10
        Me.buttonCancel.Text = "Закрыть"
        Me.buttonCancel.UseVisualStyleBackColor = True
        '
        'ttHelp
        '
        Me.ttHelp.AutoPopDelay = 30000
        Me.ttHelp.InitialDelay = 500
        Me.ttHelp.ReshowDelay = 100
        '
        'buttonToOpenUK
        '
        Me.buttonToOpenUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonToOpenUK.Enabled = False
        Me.buttonToOpenUK.Location = New System.Drawing.Point(9, 588)
        Me.buttonToOpenUK.Name = "buttonToOpenUK"
        Me.buttonToOpenUK.Size = New System.Drawing.Size(230, 33)
        Me.buttonToOpenUK.TabIndex = 2
        Me.buttonToOpenUK.Text = "Перенести данные в принятые на учет УК"
        Me.buttonToOpenUK.UseVisualStyleBackColor = True
        '
        'buttonToAllUK
        '
        Me.buttonToAllUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonToAllUK.Enabled = False
        Me.buttonToAllUK.Location = New System.Drawing.Point(245, 588)
        Me.buttonToAllUK.Name = "buttonToAllUK"
        Me.buttonToAllUK.Size = New System.Drawing.Size(230, 33)
        Me.buttonToAllUK.TabIndex = 3
        Me.buttonToAllUK.Text = "Перенести данные во все УК"
        Me.buttonToAllUK.UseVisualStyleBackColor = True
        '
        'FrmRESIDENT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(896, 632)
        Me.Controls.Add(Me.buttonToAllUK)
        Me.Controls.Add(Me.buttonToOpenUK)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonSave)
        Me.Controls.Add(Me.tabsResident)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = My.Resources.Resources.ico_Resident
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(912, 670)
        Me.Name = "FrmRESIDENT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "{0} Клиента Банка"
        Me.tabsResident.ResumeLayout(False)
        Me.tabOsnovnie.ResumeLayout(False)
        Me.tabOsnovnie.PerformLayout()
        Me.groupGosReg.ResumeLayout(False)
        Me.groupGosReg.PerformLayout()
        CType(Me.lineTypeStatusSeparator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelContactInfo.ResumeLayout(False)
        Me.panelContactInfo.PerformLayout()
        Me.tabDocs.ResumeLayout(False)
        Me.groupRF.ResumeLayout(False)
        Me.groupRF.PerformLayout()
        Me.groupID.ResumeLayout(False)
        Me.groupID.PerformLayout()
        Me.groupPersonalData.ResumeLayout(False)
        Me.groupPersonalData.PerformLayout()
        Me.tabAdress.ResumeLayout(False)
        Me.groupPostAdress_18_2_0.ResumeLayout(False)
        Me.groupPostAdress_18_2_0.PerformLayout()
        Me.groupLiveAdress.ResumeLayout(False)
        Me.groupLiveAdress.PerformLayout()
        CType(Me.lineLiveAdressSeparator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupAdress.ResumeLayout(False)
        Me.groupAdress.PerformLayout()
        CType(Me.lineAdressSeparator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDop.ResumeLayout(False)
        Me.groupPR_LIST_U771.ResumeLayout(False)
        Me.groupPR_LIST_U771.PerformLayout()
        Me.group321P.ResumeLayout(False)
        Me.group321P.PerformLayout()
        Me.groupSELNEZO.ResumeLayout(False)
        Me.groupSELNEZO.PerformLayout()
        Me.groupAdditional.ResumeLayout(False)
        Me.groupAdditional.PerformLayout()
        Me.menuFillPostAdress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
