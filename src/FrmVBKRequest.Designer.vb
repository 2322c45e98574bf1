Partial Class FrmVBKRequest
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbN_UK = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbD_UK = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbDGR = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.tbKPP = New System.Windows.Forms.TextBox()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbOGRN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.tbNameVALK = New System.Windows.Forms.TextBox()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbREGNB2 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox()
        Me.tbREGNB1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbComment = New System.Windows.Forms.TextBox()
        Me.GbOtpravitel = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.tbEMail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbTelefon = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnMakeRequest = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbDGR1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbKPP1 = New System.Windows.Forms.TextBox()
        Me.tbINN1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbOGRN1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tabRequest = New System.Windows.Forms.TabControl()
        Me.tabResident0 = New System.Windows.Forms.TabPage()
        Me.chkBankResident = New System.Windows.Forms.CheckBox()
        Me.grbBankResident = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.chkFillResident = New System.Windows.Forms.CheckBox()
        Me.tabPartners = New System.Windows.Forms.TabPage()
        Me.bUp_InPart = New System.Windows.Forms.Button()
        Me.bDown_InPart = New System.Windows.Forms.Button()
        Me.bAdd_InPart = New System.Windows.Forms.Button()
        Me.bEdit_InPart = New System.Windows.Forms.Button()
        Me.bRemove_InPart = New System.Windows.Forms.Button()
        Me.gvIN_PART = New BCCAS.Data.GridView()
        Me.XML_VBK_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D101 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D102 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D103 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabDogovor = New System.Windows.Forms.TabPage()
        Me.chkWithoutSum = New System.Windows.Forms.CheckBox()
        Me.tabCloseInfo = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.grbO_CLOSE = New System.Windows.Forms.GroupBox()
        Me.rb117I = New System.Windows.Forms.RadioButton()
        Me.rb181I = New System.Windows.Forms.RadioButton()
        Me.rb138I = New System.Windows.Forms.RadioButton()
        Me.lb11_1 = New System.Windows.Forms.Label()
        Me.tabResidentN = New System.Windows.Forms.TabPage()
        Me.chkFillResidentN = New System.Windows.Forms.CheckBox()
        Me.tbDOCUMENT_DATE = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbDOCUMENT_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbDGR2 = New System.Windows.Forms.TextBox()
        Me.tbOGRN2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbKPP2 = New System.Windows.Forms.TextBox()
        Me.tbINN2 = New System.Windows.Forms.TextBox()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAboutFillFromXml = New System.Windows.Forms.PictureBox()
        Me.btnFillFromXml = New System.Windows.Forms.Button()
        Me.btnMakeArch = New System.Windows.Forms.Button()
        Me.GbOtpravitel.SuspendLayout()
        Me.tabRequest.SuspendLayout()
        Me.tabResident0.SuspendLayout()
        Me.grbBankResident.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.tabPartners.SuspendLayout()
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDogovor.SuspendLayout()
        Me.tabCloseInfo.SuspendLayout()
        Me.grbO_CLOSE.SuspendLayout()
        Me.tabResidentN.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.btnAboutFillFromXml, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(343, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Уникальный номер контракта (кредитного договора)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_UK
        '
        Me.tbN_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_UK.Location = New System.Drawing.Point(355, 16)
        Me.tbN_UK.Name = "tbN_UK"
        Me.tbN_UK.Size = New System.Drawing.Size(239, 20)
        Me.tbN_UK.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Дата постановки на учет"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_UK
        '
        Me.tbD_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_UK.Location = New System.Drawing.Point(355, 39)
        Me.tbD_UK.Name = "tbD_UK"
        Me.tbD_UK.Size = New System.Drawing.Size(104, 20)
        Me.tbD_UK.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(598, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 18)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "/"
        '
        'tbDGR
        '
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(349, 28)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(104, 20)
        Me.tbDGR.TabIndex = 3
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(5, 28)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(338, 20)
        Me.Label68.TabIndex = 73
        Me.Label68.Text = "Дата внесения записи в государственный реестр"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP
        '
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(617, 51)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(181, 20)
        Me.tbKPP.TabIndex = 5
        '
        'tbINN
        '
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(349, 51)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(243, 20)
        Me.tbINN.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(338, 20)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Код ИНН / КПП"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(349, 5)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(243, 20)
        Me.tbOGRN.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(5, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(338, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVALK
        '
        Me.cmbVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVALK.DisplayMember = "KOD"
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.FormattingEnabled = True
        Me.cmbVALK.Location = New System.Drawing.Point(287, 51)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(104, 21)
        Me.cmbVALK.TabIndex = 13
        Me.cmbVALK.ValueMember = "KOD"
        '
        'tbD_END
        '
        Me.tbD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_END.Location = New System.Drawing.Point(287, 97)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(104, 20)
        Me.tbD_END.TabIndex = 15
        '
        'tbSUMK
        '
        Me.tbSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMK.Location = New System.Drawing.Point(287, 74)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(191, 20)
        Me.tbSUMK.TabIndex = 14
        '
        'tbNameVALK
        '
        Me.tbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVALK.Location = New System.Drawing.Point(397, 51)
        Me.tbNameVALK.Name = "tbNameVALK"
        Me.tbNameVALK.ReadOnly = True
        Me.tbNameVALK.Size = New System.Drawing.Size(499, 20)
        Me.tbNameVALK.TabIndex = 77
        Me.tbNameVALK.TabStop = False
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_KONTR.Location = New System.Drawing.Point(287, 28)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.Size = New System.Drawing.Size(104, 20)
        Me.tbD_KONTR.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(5, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(276, 20)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Дата завершения исполнения обязательств"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(276, 20)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Сумма"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(276, 20)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Код валюты"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 20)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Дата"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(276, 20)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Номер"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_KONTR.Location = New System.Drawing.Point(287, 5)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.Size = New System.Drawing.Size(609, 20)
        Me.tbN_KONTR.TabIndex = 11
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(4, 44)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(882, 21)
        Me.cmbO_CLOSE.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(374, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 18)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "/"
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB2.Location = New System.Drawing.Point(393, 5)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(81, 20)
        Me.tbREGNB2.TabIndex = 17
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(4, 17)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(273, 20)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "Инструкция Банка России"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(5, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(276, 20)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "Регистрационный номер банка"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CLOSE.Location = New System.Drawing.Point(287, 28)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(81, 20)
        Me.tbD_CLOSE.TabIndex = 18
        '
        'tbREGNB1
        '
        Me.tbREGNB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB1.Location = New System.Drawing.Point(287, 5)
        Me.tbREGNB1.MaxLength = 4
        Me.tbREGNB1.Name = "tbREGNB1"
        Me.tbREGNB1.Size = New System.Drawing.Size(81, 20)
        Me.tbREGNB1.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 285)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(348, 20)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Дополнительные сведения"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbComment
        '
        Me.tbComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbComment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbComment.Location = New System.Drawing.Point(359, 285)
        Me.tbComment.Name = "tbComment"
        Me.tbComment.Size = New System.Drawing.Size(558, 20)
        Me.tbComment.TabIndex = 20
        '
        'GbOtpravitel
        '
        Me.GbOtpravitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbOtpravitel.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GbOtpravitel.Controls.Add(Me.tbEMail)
        Me.GbOtpravitel.Controls.Add(Me.Label11)
        Me.GbOtpravitel.Controls.Add(Me.tbTelefon)
        Me.GbOtpravitel.Controls.Add(Me.Label9)
        Me.GbOtpravitel.Controls.Add(Me.Label35)
        Me.GbOtpravitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbOtpravitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbOtpravitel.Location = New System.Drawing.Point(5, 311)
        Me.GbOtpravitel.Name = "GbOtpravitel"
        Me.GbOtpravitel.Size = New System.Drawing.Size(912, 70)
        Me.GbOtpravitel.TabIndex = 21
        Me.GbOtpravitel.TabStop = False
        Me.GbOtpravitel.Text = "Cведения о сотруднике уполномоченного банка"
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFIOUpolnomB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomB.DisplayMember = "FIO"
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.FormattingEnabled = True
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(76, 15)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(832, 21)
        Me.cmbFIOUpolnomB.TabIndex = 22
        Me.cmbFIOUpolnomB.ValueMember = "FIO"
        '
        'tbEMail
        '
        Me.tbEMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbEMail.Location = New System.Drawing.Point(460, 39)
        Me.tbEMail.MaxLength = 100
        Me.tbEMail.Name = "tbEMail"
        Me.tbEMail.Size = New System.Drawing.Size(448, 20)
        Me.tbEMail.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(269, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(185, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Адрес электронной почты"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTelefon
        '
        Me.tbTelefon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbTelefon.Location = New System.Drawing.Point(76, 39)
        Me.tbTelefon.MaxLength = 100
        Me.tbTelefon.Name = "tbTelefon"
        Me.tbTelefon.Size = New System.Drawing.Size(187, 20)
        Me.tbTelefon.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Телефон "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(3, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 20)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "ФИО"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(853, 476)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnMakeRequest
        '
        Me.btnMakeRequest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMakeRequest.Location = New System.Drawing.Point(688, 476)
        Me.btnMakeRequest.Name = "btnMakeRequest"
        Me.btnMakeRequest.Size = New System.Drawing.Size(157, 23)
        Me.btnMakeRequest.TabIndex = 11
        Me.btnMakeRequest.Text = "Сформировать запрос ВБК"
        Me.btnMakeRequest.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(598, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 18)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "/"
        '
        'tbDGR1
        '
        Me.tbDGR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR1.Location = New System.Drawing.Point(349, 55)
        Me.tbDGR1.MaxLength = 10
        Me.tbDGR1.Name = "tbDGR1"
        Me.tbDGR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR1.Size = New System.Drawing.Size(104, 20)
        Me.tbDGR1.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(5, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(338, 20)
        Me.Label15.TabIndex = 73
        Me.Label15.Text = "Дата внесения записи в государственный реестр"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP1
        '
        Me.tbKPP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP1.Location = New System.Drawing.Point(617, 78)
        Me.tbKPP1.MaxLength = 9
        Me.tbKPP1.Name = "tbKPP1"
        Me.tbKPP1.Size = New System.Drawing.Size(181, 20)
        Me.tbKPP1.TabIndex = 10
        '
        'tbINN1
        '
        Me.tbINN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN1.Location = New System.Drawing.Point(349, 78)
        Me.tbINN1.MaxLength = 12
        Me.tbINN1.Name = "tbINN1"
        Me.tbINN1.Size = New System.Drawing.Size(243, 20)
        Me.tbINN1.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(338, 20)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Код ИНН / КПП"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN1
        '
        Me.tbOGRN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN1.Location = New System.Drawing.Point(349, 32)
        Me.tbOGRN1.MaxLength = 15
        Me.tbOGRN1.Name = "tbOGRN1"
        Me.tbOGRN1.Size = New System.Drawing.Size(243, 20)
        Me.tbOGRN1.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(5, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(338, 20)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "Основной государственный регистрационный номер"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRequest
        '
        Me.tabRequest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabRequest.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabRequest.Controls.Add(Me.tabResident0)
        Me.tabRequest.Controls.Add(Me.tabResident)
        Me.tabRequest.Controls.Add(Me.tabPartners)
        Me.tabRequest.Controls.Add(Me.tabDogovor)
        Me.tabRequest.Controls.Add(Me.tabCloseInfo)
        Me.tabRequest.Controls.Add(Me.tabResidentN)
        Me.tabRequest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabRequest.Location = New System.Drawing.Point(6, 67)
        Me.tabRequest.Multiline = True
        Me.tabRequest.Name = "tabRequest"
        Me.tabRequest.SelectedIndex = 0
        Me.tabRequest.Size = New System.Drawing.Size(911, 212)
        Me.tabRequest.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabRequest.TabIndex = 13
        Me.tabRequest.TabStop = False
        '
        'tabResident0
        '
        Me.tabResident0.BackColor = System.Drawing.SystemColors.Control
        Me.tabResident0.Controls.Add(Me.chkBankResident)
        Me.tabResident0.Controls.Add(Me.grbBankResident)
        Me.tabResident0.Controls.Add(Me.Label13)
        Me.tabResident0.Controls.Add(Me.Label10)
        Me.tabResident0.Controls.Add(Me.tbDGR)
        Me.tabResident0.Controls.Add(Me.tbOGRN)
        Me.tabResident0.Controls.Add(Me.Label68)
        Me.tabResident0.Controls.Add(Me.Label12)
        Me.tabResident0.Controls.Add(Me.tbKPP)
        Me.tabResident0.Controls.Add(Me.tbINN)
        Me.tabResident0.Location = New System.Drawing.Point(4, 49)
        Me.tabResident0.Name = "tabResident0"
        Me.tabResident0.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident0.Size = New System.Drawing.Size(903, 159)
        Me.tabResident0.TabIndex = 0
        Me.tabResident0.Text = "Сведения о резиденте, обратившемся для принятия УК на обслуживание"
        '
        'chkBankResident
        '
        Me.chkBankResident.AutoSize = True
        Me.chkBankResident.Location = New System.Drawing.Point(9, 81)
        Me.chkBankResident.Name = "chkBankResident"
        Me.chkBankResident.Size = New System.Drawing.Size(208, 17)
        Me.chkBankResident.TabIndex = 76
        Me.chkBankResident.Text = "Клиент уже обслуживается в Банке"
        Me.chkBankResident.UseVisualStyleBackColor = True
        '
        'grbBankResident
        '
        Me.grbBankResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbBankResident.Controls.Add(Me.btnFindResident)
        Me.grbBankResident.Controls.Add(Me.cmbResidents)
        Me.grbBankResident.Location = New System.Drawing.Point(3, 87)
        Me.grbBankResident.Name = "grbBankResident"
        Me.grbBankResident.Size = New System.Drawing.Size(894, 44)
        Me.grbBankResident.TabIndex = 75
        Me.grbBankResident.TabStop = False
        Me.grbBankResident.Visible = False
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(863, 13)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.UseVisualStyleBackColor = True
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DisplayMember = "NAMER_FOR_LIST"
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.FormattingEnabled = True
        Me.cmbResidents.Location = New System.Drawing.Point(6, 14)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(852, 21)
        Me.cmbResidents.TabIndex = 1
        Me.cmbResidents.ValueMember = "RESIDENT_ID"
        '
        'tabResident
        '
        Me.tabResident.BackColor = System.Drawing.SystemColors.Control
        Me.tabResident.Controls.Add(Me.chkFillResident)
        Me.tabResident.Controls.Add(Me.Label14)
        Me.tabResident.Controls.Add(Me.Label18)
        Me.tabResident.Controls.Add(Me.tbDGR1)
        Me.tabResident.Controls.Add(Me.tbOGRN1)
        Me.tabResident.Controls.Add(Me.Label15)
        Me.tabResident.Controls.Add(Me.Label17)
        Me.tabResident.Controls.Add(Me.tbKPP1)
        Me.tabResident.Controls.Add(Me.tbINN1)
        Me.tabResident.Location = New System.Drawing.Point(4, 49)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(903, 159)
        Me.tabResident.TabIndex = 1
        Me.tabResident.Text = "Сведения о резиденте, поставившим УК на учет"
        '
        'chkFillResident
        '
        Me.chkFillResident.AutoSize = True
        Me.chkFillResident.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFillResident.Location = New System.Drawing.Point(7, 7)
        Me.chkFillResident.Name = "chkFillResident"
        Me.chkFillResident.Size = New System.Drawing.Size(539, 17)
        Me.chkFillResident.TabIndex = 6
        Me.chkFillResident.Text = "Сведения совпадают со сведениями о резиденте, обратившемся для принятия УК на обс" & _
    "луживание"
        Me.chkFillResident.UseVisualStyleBackColor = True
        '
        'tabPartners
        '
        Me.tabPartners.BackColor = System.Drawing.SystemColors.Control
        Me.tabPartners.Controls.Add(Me.bUp_InPart)
        Me.tabPartners.Controls.Add(Me.bDown_InPart)
        Me.tabPartners.Controls.Add(Me.bAdd_InPart)
        Me.tabPartners.Controls.Add(Me.bEdit_InPart)
        Me.tabPartners.Controls.Add(Me.bRemove_InPart)
        Me.tabPartners.Controls.Add(Me.gvIN_PART)
        Me.tabPartners.Location = New System.Drawing.Point(4, 49)
        Me.tabPartners.Name = "tabPartners"
        Me.tabPartners.Size = New System.Drawing.Size(903, 159)
        Me.tabPartners.TabIndex = 2
        Me.tabPartners.Text = "Реквизиты нерезидента (нерезидентов)"
        '
        'bUp_InPart
        '
        Me.bUp_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bUp_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bUp_InPart.Enabled = False
        Me.bUp_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp_InPart.ForeColor = System.Drawing.Color.Black
        Me.bUp_InPart.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp_InPart.Location = New System.Drawing.Point(867, 90)
        Me.bUp_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bUp_InPart.Name = "bUp_InPart"
        Me.bUp_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bUp_InPart.TabIndex = 12
        Me.bUp_InPart.UseVisualStyleBackColor = True
        '
        'bDown_InPart
        '
        Me.bDown_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDown_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDown_InPart.Enabled = False
        Me.bDown_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown_InPart.ForeColor = System.Drawing.Color.Black
        Me.bDown_InPart.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown_InPart.Location = New System.Drawing.Point(867, 119)
        Me.bDown_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bDown_InPart.Name = "bDown_InPart"
        Me.bDown_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bDown_InPart.TabIndex = 13
        Me.bDown_InPart.UseVisualStyleBackColor = True
        '
        'bAdd_InPart
        '
        Me.bAdd_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_InPart.ForeColor = System.Drawing.Color.Black
        Me.bAdd_InPart.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_InPart.Location = New System.Drawing.Point(867, 3)
        Me.bAdd_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAdd_InPart.Name = "bAdd_InPart"
        Me.bAdd_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_InPart.TabIndex = 9
        Me.bAdd_InPart.UseVisualStyleBackColor = False
        '
        'bEdit_InPart
        '
        Me.bEdit_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bEdit_InPart.Enabled = False
        Me.bEdit_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_InPart.ForeColor = System.Drawing.Color.Black
        Me.bEdit_InPart.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_InPart.Location = New System.Drawing.Point(867, 32)
        Me.bEdit_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bEdit_InPart.Name = "bEdit_InPart"
        Me.bEdit_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_InPart.TabIndex = 10
        Me.bEdit_InPart.UseVisualStyleBackColor = False
        '
        'bRemove_InPart
        '
        Me.bRemove_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove_InPart.Enabled = False
        Me.bRemove_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_InPart.ForeColor = System.Drawing.Color.Black
        Me.bRemove_InPart.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_InPart.Location = New System.Drawing.Point(867, 61)
        Me.bRemove_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bRemove_InPart.Name = "bRemove_InPart"
        Me.bRemove_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_InPart.TabIndex = 11
        Me.bRemove_InPart.UseVisualStyleBackColor = True
        '
        'gvIN_PART
        '
        Me.gvIN_PART.AllowUserToAddRows = False
        Me.gvIN_PART.AllowUserToDeleteRows = False
        Me.gvIN_PART.AllowUserToOrderColumns = True
        Me.gvIN_PART.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
        Me.gvIN_PART.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gvIN_PART.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvIN_PART.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvIN_PART.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvIN_PART.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvIN_PART.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_IN_PART_ID, Me.D101, Me.D102, Me.D103})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvIN_PART.DefaultCellStyle = DataGridViewCellStyle2
        Me.gvIN_PART.Legend = Nothing
        Me.gvIN_PART.Location = New System.Drawing.Point(5, 3)
        Me.gvIN_PART.Name = "gvIN_PART"
        Me.gvIN_PART.ReadOnly = True
        Me.gvIN_PART.RowHeadersWidth = 50
        Me.gvIN_PART.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvIN_PART.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gvIN_PART.RowsNumbering = True
        Me.gvIN_PART.RowTemplate.Height = 19
        Me.gvIN_PART.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvIN_PART.Size = New System.Drawing.Size(859, 151)
        Me.gvIN_PART.TabIndex = 1
        '
        'XML_VBK_IN_PART_ID
        '
        Me.XML_VBK_IN_PART_ID.AllowUserToSee = False
        Me.XML_VBK_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_IN_PART_ID.DataPropertyName = "XML_VBK_IN_PART_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.XML_VBK_IN_PART_ID.HeaderText = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.IsPrimaryKey = True
        Me.XML_VBK_IN_PART_ID.Name = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.ReadOnly = True
        Me.XML_VBK_IN_PART_ID.Visible = False
        '
        'D101
        '
        Me.D101.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D101.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D101.DataPropertyName = "D101"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.DefaultCellStyle = DataGridViewCellStyle5
        Me.D101.FillWeight = 358.0!
        Me.D101.HeaderText = "Наименование"
        Me.D101.Name = "D101"
        Me.D101.ReadOnly = True
        Me.D101.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D102
        '
        Me.D102.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D102.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D102.DataPropertyName = "D102"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.DefaultCellStyle = DataGridViewCellStyle6
        Me.D102.FillWeight = 214.0!
        Me.D102.HeaderText = "Наименование страны"
        Me.D102.Name = "D102"
        Me.D102.ReadOnly = True
        Me.D102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D103
        '
        Me.D103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D103.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D103.DataPropertyName = "D103"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.DefaultCellStyle = DataGridViewCellStyle7
        Me.D103.FillWeight = 72.0!
        Me.D103.HeaderText = "Код страны"
        Me.D103.Name = "D103"
        Me.D103.ReadOnly = True
        Me.D103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabDogovor
        '
        Me.tabDogovor.BackColor = System.Drawing.SystemColors.Control
        Me.tabDogovor.Controls.Add(Me.chkWithoutSum)
        Me.tabDogovor.Controls.Add(Me.cmbVALK)
        Me.tabDogovor.Controls.Add(Me.Label2)
        Me.tabDogovor.Controls.Add(Me.tbD_END)
        Me.tabDogovor.Controls.Add(Me.tbN_KONTR)
        Me.tabDogovor.Controls.Add(Me.tbSUMK)
        Me.tabDogovor.Controls.Add(Me.Label3)
        Me.tabDogovor.Controls.Add(Me.tbNameVALK)
        Me.tabDogovor.Controls.Add(Me.Label4)
        Me.tabDogovor.Controls.Add(Me.tbD_KONTR)
        Me.tabDogovor.Controls.Add(Me.Label5)
        Me.tabDogovor.Controls.Add(Me.Label6)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 49)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Size = New System.Drawing.Size(903, 159)
        Me.tabDogovor.TabIndex = 3
        Me.tabDogovor.Text = "Общие сведения о контракте (кредитном договоре)"
        '
        'chkWithoutSum
        '
        Me.chkWithoutSum.BackColor = System.Drawing.Color.Silver
        Me.chkWithoutSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkWithoutSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWithoutSum.Location = New System.Drawing.Point(484, 74)
        Me.chkWithoutSum.Name = "chkWithoutSum"
        Me.chkWithoutSum.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.chkWithoutSum.Size = New System.Drawing.Size(188, 20)
        Me.chkWithoutSum.TabIndex = 82
        Me.chkWithoutSum.TabStop = False
        Me.chkWithoutSum.Text = "Указать ""БС"" (без суммы)"
        Me.chkWithoutSum.UseVisualStyleBackColor = False
        '
        'tabCloseInfo
        '
        Me.tabCloseInfo.BackColor = System.Drawing.SystemColors.Control
        Me.tabCloseInfo.Controls.Add(Me.Label24)
        Me.tabCloseInfo.Controls.Add(Me.grbO_CLOSE)
        Me.tabCloseInfo.Controls.Add(Me.lb11_1)
        Me.tabCloseInfo.Controls.Add(Me.Label45)
        Me.tabCloseInfo.Controls.Add(Me.Label7)
        Me.tabCloseInfo.Controls.Add(Me.tbREGNB1)
        Me.tabCloseInfo.Controls.Add(Me.tbREGNB2)
        Me.tabCloseInfo.Controls.Add(Me.tbD_CLOSE)
        Me.tabCloseInfo.Location = New System.Drawing.Point(4, 49)
        Me.tabCloseInfo.Name = "tabCloseInfo"
        Me.tabCloseInfo.Size = New System.Drawing.Size(903, 159)
        Me.tabCloseInfo.TabIndex = 4
        Me.tabCloseInfo.Text = "Сведения о снятии с учета"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(5, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(276, 20)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Дата снятия с учёта"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbO_CLOSE
        '
        Me.grbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbO_CLOSE.Controls.Add(Me.rb117I)
        Me.grbO_CLOSE.Controls.Add(Me.rb181I)
        Me.grbO_CLOSE.Controls.Add(Me.rb138I)
        Me.grbO_CLOSE.Controls.Add(Me.cmbO_CLOSE)
        Me.grbO_CLOSE.Controls.Add(Me.Label47)
        Me.grbO_CLOSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbO_CLOSE.Location = New System.Drawing.Point(4, 52)
        Me.grbO_CLOSE.Name = "grbO_CLOSE"
        Me.grbO_CLOSE.Size = New System.Drawing.Size(892, 73)
        Me.grbO_CLOSE.TabIndex = 21
        Me.grbO_CLOSE.TabStop = False
        Me.grbO_CLOSE.Text = "Основание снятия с учёта"
        '
        'rb117I
        '
        Me.rb117I.AutoSize = True
        Me.rb117I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb117I.Location = New System.Drawing.Point(283, 17)
        Me.rb117I.Name = "rb117I"
        Me.rb117I.Size = New System.Drawing.Size(68, 17)
        Me.rb117I.TabIndex = 22
        Me.rb117I.Text = "№ 117-И"
        Me.rb117I.UseVisualStyleBackColor = True
        '
        'rb181I
        '
        Me.rb181I.AutoSize = True
        Me.rb181I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb181I.Location = New System.Drawing.Point(461, 17)
        Me.rb181I.Name = "rb181I"
        Me.rb181I.Size = New System.Drawing.Size(68, 17)
        Me.rb181I.TabIndex = 21
        Me.rb181I.Text = "№ 181-И"
        Me.rb181I.UseVisualStyleBackColor = True
        '
        'rb138I
        '
        Me.rb138I.AutoSize = True
        Me.rb138I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb138I.Location = New System.Drawing.Point(373, 17)
        Me.rb138I.Name = "rb138I"
        Me.rb138I.Size = New System.Drawing.Size(68, 17)
        Me.rb138I.TabIndex = 20
        Me.rb138I.Text = "№ 138-И"
        Me.rb138I.UseVisualStyleBackColor = True
        '
        'lb11_1
        '
        Me.lb11_1.AutoSize = True
        Me.lb11_1.Location = New System.Drawing.Point(374, 32)
        Me.lb11_1.Name = "lb11_1"
        Me.lb11_1.Size = New System.Drawing.Size(197, 13)
        Me.lb11_1.TabIndex = 20
        Me.lb11_1.Text = "* указывается дата отзыва лицензии"
        Me.lb11_1.Visible = False
        '
        'tabResidentN
        '
        Me.tabResidentN.BackColor = System.Drawing.SystemColors.Control
        Me.tabResidentN.Controls.Add(Me.chkFillResidentN)
        Me.tabResidentN.Controls.Add(Me.tbDOCUMENT_DATE)
        Me.tabResidentN.Controls.Add(Me.Label43)
        Me.tabResidentN.Controls.Add(Me.tbDOCUMENT_NUMBER)
        Me.tabResidentN.Controls.Add(Me.Label42)
        Me.tabResidentN.Controls.Add(Me.Label19)
        Me.tabResidentN.Controls.Add(Me.Label22)
        Me.tabResidentN.Controls.Add(Me.tbDGR2)
        Me.tabResidentN.Controls.Add(Me.tbOGRN2)
        Me.tabResidentN.Controls.Add(Me.Label20)
        Me.tabResidentN.Controls.Add(Me.Label21)
        Me.tabResidentN.Controls.Add(Me.tbKPP2)
        Me.tabResidentN.Controls.Add(Me.tbINN2)
        Me.tabResidentN.Location = New System.Drawing.Point(4, 49)
        Me.tabResidentN.Name = "tabResidentN"
        Me.tabResidentN.Size = New System.Drawing.Size(903, 159)
        Me.tabResidentN.TabIndex = 5
        Me.tabResidentN.Text = "Сведения о резиденте, которому уступаются требования (на которого переводится дол" & _
    "г)"
        '
        'chkFillResidentN
        '
        Me.chkFillResidentN.AutoSize = True
        Me.chkFillResidentN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFillResidentN.Location = New System.Drawing.Point(7, 7)
        Me.chkFillResidentN.Name = "chkFillResidentN"
        Me.chkFillResidentN.Size = New System.Drawing.Size(539, 17)
        Me.chkFillResidentN.TabIndex = 125
        Me.chkFillResidentN.Text = "Сведения совпадают со сведениями о резиденте, обратившемся для принятия УК на обс" & _
    "луживание"
        Me.chkFillResidentN.UseVisualStyleBackColor = True
        '
        'tbDOCUMENT_DATE
        '
        Me.tbDOCUMENT_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_DATE.Location = New System.Drawing.Point(598, 124)
        Me.tbDOCUMENT_DATE.MaxLength = 10
        Me.tbDOCUMENT_DATE.Name = "tbDOCUMENT_DATE"
        Me.tbDOCUMENT_DATE.Size = New System.Drawing.Size(99, 20)
        Me.tbDOCUMENT_DATE.TabIndex = 122
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(5, 124)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(587, 20)
        Me.Label43.TabIndex = 124
        Me.Label43.Text = "Дата документа, подтверждающего уступку требования или перевод долга по контракту"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOCUMENT_NUMBER
        '
        Me.tbDOCUMENT_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOCUMENT_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_NUMBER.Location = New System.Drawing.Point(598, 101)
        Me.tbDOCUMENT_NUMBER.MaxLength = 100
        Me.tbDOCUMENT_NUMBER.Name = "tbDOCUMENT_NUMBER"
        Me.tbDOCUMENT_NUMBER.Size = New System.Drawing.Size(298, 20)
        Me.tbDOCUMENT_NUMBER.TabIndex = 121
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(5, 101)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(587, 20)
        Me.Label42.TabIndex = 123
        Me.Label42.Text = "Номер документа, подтверждающего уступку требования или перевод долга по контракт" & _
    "у"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(598, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 18)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "/"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(5, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(338, 20)
        Me.Label22.TabIndex = 70
        Me.Label22.Text = "Основной государственный регистрационный номер"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDGR2
        '
        Me.tbDGR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR2.Location = New System.Drawing.Point(349, 55)
        Me.tbDGR2.MaxLength = 10
        Me.tbDGR2.Name = "tbDGR2"
        Me.tbDGR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR2.Size = New System.Drawing.Size(104, 20)
        Me.tbDGR2.TabIndex = 67
        '
        'tbOGRN2
        '
        Me.tbOGRN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN2.Location = New System.Drawing.Point(349, 32)
        Me.tbOGRN2.MaxLength = 15
        Me.tbOGRN2.Name = "tbOGRN2"
        Me.tbOGRN2.Size = New System.Drawing.Size(243, 20)
        Me.tbOGRN2.TabIndex = 66
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(5, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(338, 20)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Дата внесения записи в государственный реестр"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(5, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(338, 20)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "Код ИНН / КПП"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP2
        '
        Me.tbKPP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP2.Location = New System.Drawing.Point(617, 78)
        Me.tbKPP2.MaxLength = 9
        Me.tbKPP2.Name = "tbKPP2"
        Me.tbKPP2.Size = New System.Drawing.Size(181, 20)
        Me.tbKPP2.TabIndex = 69
        '
        'tbINN2
        '
        Me.tbINN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN2.Location = New System.Drawing.Point(349, 78)
        Me.tbINN2.MaxLength = 12
        Me.tbINN2.Name = "tbINN2"
        Me.tbINN2.Size = New System.Drawing.Size(243, 20)
        Me.tbINN2.TabIndex = 68
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.tbFilePath)
        Me.GbFile.Controls.Add(Me.Label23)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(5, 4)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(923, 70)
        Me.GbFile.TabIndex = 22
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Каталог с запросами ВБК"
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(5, 41)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Padding = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.chkNewDirectory.Size = New System.Drawing.Size(275, 20)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.TabStop = False
        Me.chkNewDirectory.Text = "Сформировать запрос в новом каталоге"
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(286, 41)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(630, 20)
        Me.tbNewDirectory.TabIndex = 4
        Me.tbNewDirectory.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(891, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 2
        Me.BtnFolderBrowser.TabStop = False
        '
        'tbFilePath
        '
        Me.tbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePath.Location = New System.Drawing.Point(158, 16)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.Size = New System.Drawing.Size(728, 20)
        Me.tbFilePath.TabIndex = 1
        Me.tbFilePath.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(146, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Путь к каталогу"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnAboutFillFromXml)
        Me.GroupBox1.Controls.Add(Me.btnFillFromXml)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.tbN_UK)
        Me.GroupBox1.Controls.Add(Me.tabRequest)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GbOtpravitel)
        Me.GroupBox1.Controls.Add(Me.tbD_UK)
        Me.GroupBox1.Controls.Add(Me.tbComment)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(923, 388)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Запрос ВБК"
        '
        'btnAboutFillFromXml
        '
        Me.btnAboutFillFromXml.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAboutFillFromXml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAboutFillFromXml.Image = My.Resources.Resources.img_Question_20x20
        Me.btnAboutFillFromXml.Location = New System.Drawing.Point(893, 16)
        Me.btnAboutFillFromXml.Name = "btnAboutFillFromXml"
        Me.btnAboutFillFromXml.Size = New System.Drawing.Size(20, 20)
        Me.btnAboutFillFromXml.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnAboutFillFromXml.TabIndex = 265
        Me.btnAboutFillFromXml.TabStop = False
        '
        'btnFillFromXml
        '
        Me.btnFillFromXml.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFillFromXml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFillFromXml.Location = New System.Drawing.Point(619, 15)
        Me.btnFillFromXml.Name = "btnFillFromXml"
        Me.btnFillFromXml.Size = New System.Drawing.Size(267, 22)
        Me.btnFillFromXml.TabIndex = 22
        Me.btnFillFromXml.Text = "Заполнить данные из xml-файла ВБК Клиента"
        Me.btnFillFromXml.UseVisualStyleBackColor = True
        '
        'btnMakeArch
        '
        Me.btnMakeArch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeArch.Location = New System.Drawing.Point(5, 476)
        Me.btnMakeArch.Name = "btnMakeArch"
        Me.btnMakeArch.Size = New System.Drawing.Size(185, 23)
        Me.btnMakeArch.TabIndex = 24
        Me.btnMakeArch.Text = "Сформировать архивный файл"
        Me.btnMakeArch.UseVisualStyleBackColor = True
        '
        'FrmVBKRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(933, 503)
        Me.Controls.Add(Me.btnMakeArch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.btnMakeRequest)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "FrmVBKRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование запроса в Банк России для предоставления ведомости банковского кон" & _
    "троля по контракту (кредитному договору)"
        Me.GbOtpravitel.ResumeLayout(False)
        Me.GbOtpravitel.PerformLayout()
        Me.tabRequest.ResumeLayout(False)
        Me.tabResident0.ResumeLayout(False)
        Me.tabResident0.PerformLayout()
        Me.grbBankResident.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.tabPartners.ResumeLayout(False)
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDogovor.ResumeLayout(False)
        Me.tabDogovor.PerformLayout()
        Me.tabCloseInfo.ResumeLayout(False)
        Me.tabCloseInfo.PerformLayout()
        Me.grbO_CLOSE.ResumeLayout(False)
        Me.grbO_CLOSE.PerformLayout()
        Me.tabResidentN.ResumeLayout(False)
        Me.tabResidentN.PerformLayout()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.btnAboutFillFromXml, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
