' Lays out the form's controls, then on load sets defaults. Audit users cannot send. The bank
' client list is filled, and "all information" with detailed statistics is preselected. The XML
' and protocol folders are copied from shared settings only when those folders exist, and each is
' made to end in a backslash.
Imports BCCAS
Imports BCCAS.Data
Imports System.Xml
Imports System.IO

Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSELNEZO_EXPORT))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbTELEX = New System.Windows.Forms.TextBox()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkStatPS = New System.Windows.Forms.CheckBox()
        Me.chkOnlyChangeInf = New System.Windows.Forms.CheckBox()
        Me.LblAllInfo2 = New System.Windows.Forms.Label()
        Me.LblAllInfo1 = New System.Windows.Forms.Label()
        Me.grpSelectPS = New System.Windows.Forms.GroupBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.rbSelectPS = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnFolderBrowserProtocol = New System.Windows.Forms.Button()
        Me.tbPathProtocol = New System.Windows.Forms.TextBox()
        Me.LblPath = New System.Windows.Forms.Label()
        Me.chkFixDate = New System.Windows.Forms.CheckBox()
        Me.UpDownMaxCount = New System.Windows.Forms.NumericUpDown()
        Me.LblMaxCount = New System.Windows.Forms.Label()
        Me.LblByPart = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbByPart = New System.Windows.Forms.ComboBox()
        Me.TxtXMLFileName = New System.Windows.Forms.TextBox()
        Me.LblXMLFileName = New System.Windows.Forms.Label()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.grpSelectPS.SuspendLayout
        Me.GroupBox9.SuspendLayout
        CType(Me.UpDownMaxCount,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbTELEX)
        Me.GroupBox1.Controls.Add(Me.tbINN)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(690, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Клиент Банка, которому передаётся информация"
        '
        'tbTELEX
        '
        Me.tbTELEX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbTELEX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTELEX.Location = New System.Drawing.Point(185, 68)
        Me.tbTELEX.MaxLength = 40
        Me.tbTELEX.Name = "tbTELEX"
        Me.tbTELEX.ReadOnly = true
        Me.tbTELEX.Size = New System.Drawing.Size(458, 20)
        Me.tbTELEX.TabIndex = 2
        Me.tbTELEX.TabStop = false
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN.Location = New System.Drawing.Point(185, 44)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.ReadOnly = true
        Me.tbINN.Size = New System.Drawing.Size(458, 20)
        Me.tbINN.TabIndex = 1
        Me.tbINN.TabStop = false
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(171, 20)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "ИНН"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Базовый идентификатор "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(649, 16)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 17
        Me.btnFindResident.TabStop = false
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnSend.Location = New System.Drawing.Point(8, 504)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(232, 23)
        Me.btnSend.TabIndex = 14
        Me.btnSend.Text = "Сформировать файлы для передачи"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.BtnExit.Location = New System.Drawing.Point(600, 504)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 16
        Me.BtnExit.Text = "Закрыть"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkStatPS)
        Me.GroupBox3.Controls.Add(Me.chkOnlyChangeInf)
        Me.GroupBox3.Controls.Add(Me.LblAllInfo2)
        Me.GroupBox3.Controls.Add(Me.LblAllInfo1)
        Me.GroupBox3.Controls.Add(Me.grpSelectPS)
        Me.GroupBox3.Controls.Add(Me.rbSelectPS)
        Me.GroupBox3.Controls.Add(Me.rbAll)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(690, 208)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Состав передаваемой информации   "
        '
        'chkStatPS
        '
        Me.chkStatPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.chkStatPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.chkStatPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatPS.Location = New System.Drawing.Point(32, 96)
        Me.chkStatPS.Name = "chkStatPS"
        Me.chkStatPS.Size = New System.Drawing.Size(616, 16)
        Me.chkStatPS.TabIndex = 14
        Me.chkStatPS.Text = "Детальная статистика  по УК ( ПС ) ( статистика о количестве документов )"
        '
        'chkOnlyChangeInf
        '
        Me.chkOnlyChangeInf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.chkOnlyChangeInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.chkOnlyChangeInf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOnlyChangeInf.Location = New System.Drawing.Point(32, 74)
        Me.chkOnlyChangeInf.Name = "chkOnlyChangeInf"
        Me.chkOnlyChangeInf.Size = New System.Drawing.Size(608, 16)
        Me.chkOnlyChangeInf.TabIndex = 13
        Me.chkOnlyChangeInf.Text = "Только изменённая информация с момента последней передачи"
        '
        'LblAllInfo2
        '
        Me.LblAllInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblAllInfo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAllInfo2.Location = New System.Drawing.Point(16, 53)
        Me.LblAllInfo2.Name = "LblAllInfo2"
        Me.LblAllInfo2.Size = New System.Drawing.Size(610, 16)
        Me.LblAllInfo2.TabIndex = 12
        Me.LblAllInfo2.Text = "- информация по контрактам (договорам), не поставленным на учёт, ( по непаспортиз"& _ 
    "ируемым контрактам)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LblAllInfo1
        '
        Me.LblAllInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblAllInfo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAllInfo1.Location = New System.Drawing.Point(16, 36)
        Me.LblAllInfo1.Name = "LblAllInfo1"
        Me.LblAllInfo1.Size = New System.Drawing.Size(448, 16)
        Me.LblAllInfo1.TabIndex = 11
        Me.LblAllInfo1.Text = "- информация по всем УК ( ПС )"
        Me.LblAllInfo1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'grpSelectPS
        '
        Me.grpSelectPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpSelectPS.Controls.Add(Me.btnFindPS)
        Me.grpSelectPS.Controls.Add(Me.cmbPS)
        Me.grpSelectPS.Location = New System.Drawing.Point(8, 152)
        Me.grpSelectPS.Name = "grpSelectPS"
        Me.grpSelectPS.Size = New System.Drawing.Size(674, 48)
        Me.grpSelectPS.TabIndex = 6
        Me.grpSelectPS.TabStop = false
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(640, 15)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        Me.btnFindPS.TabStop = false
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(8, 16)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(626, 21)
        Me.cmbPS.TabIndex = 7
        '
        'rbSelectPS
        '
        Me.rbSelectPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.rbSelectPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSelectPS.Location = New System.Drawing.Point(8, 136)
        Me.rbSelectPS.Name = "rbSelectPS"
        Me.rbSelectPS.Size = New System.Drawing.Size(464, 18)
        Me.rbSelectPS.TabIndex = 5
        Me.rbSelectPS.Text = "Информация по выбранному УК ( ПС )"
        '
        'rbAll
        '
        Me.rbAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.rbAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAll.Location = New System.Drawing.Point(8, 16)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(448, 24)
        Me.rbAll.TabIndex = 4
        Me.rbAll.Text = "Вся информация"
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.btnProtokol.Location = New System.Drawing.Point(264, 504)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(93, 23)
        Me.btnProtokol.TabIndex = 15
        Me.btnProtokol.Text = "Протокол"
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbResidents.Location = New System.Drawing.Point(15, 20)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(635, 21)
        Me.cmbResidents.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.BtnFolderBrowserProtocol)
        Me.GroupBox9.Controls.Add(Me.tbPathProtocol)
        Me.GroupBox9.Controls.Add(Me.LblPath)
        Me.GroupBox9.Controls.Add(Me.chkFixDate)
        Me.GroupBox9.Controls.Add(Me.UpDownMaxCount)
        Me.GroupBox9.Controls.Add(Me.LblMaxCount)
        Me.GroupBox9.Controls.Add(Me.LblByPart)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.cmbByPart)
        Me.GroupBox9.Controls.Add(Me.TxtXMLFileName)
        Me.GroupBox9.Controls.Add(Me.LblXMLFileName)
        Me.GroupBox9.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox9.Controls.Add(Me.tbPath)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 328)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(690, 168)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "Передача информации"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 20)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Каталог для  протокола"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowserProtocol
        '
        Me.BtnFolderBrowserProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserProtocol.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserProtocol.Location = New System.Drawing.Point(648, 135)
        Me.BtnFolderBrowserProtocol.Name = "BtnFolderBrowserProtocol"
        Me.BtnFolderBrowserProtocol.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserProtocol.TabIndex = 27
        Me.BtnFolderBrowserProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathProtocol
        '
        Me.tbPathProtocol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPathProtocol.Location = New System.Drawing.Point(184, 136)
        Me.tbPathProtocol.Name = "tbPathProtocol"
        Me.tbPathProtocol.ReadOnly = true
        Me.tbPathProtocol.Size = New System.Drawing.Size(458, 20)
        Me.tbPathProtocol.TabIndex = 26
        Me.tbPathProtocol.TabStop = false
        '
        'LblPath
        '
        Me.LblPath.BackColor = System.Drawing.Color.Silver
        Me.LblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPath.Location = New System.Drawing.Point(8, 112)
        Me.LblPath.Name = "LblPath"
        Me.LblPath.Size = New System.Drawing.Size(170, 20)
        Me.LblPath.TabIndex = 25
        Me.LblPath.Text = "Каталог для  XML- файла"
        Me.LblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFixDate
        '
        Me.chkFixDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.chkFixDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFixDate.Location = New System.Drawing.Point(7, 65)
        Me.chkFixDate.Name = "chkFixDate"
        Me.chkFixDate.Size = New System.Drawing.Size(496, 18)
        Me.chkFixDate.TabIndex = 24
        Me.chkFixDate.Text = "Зафиксировать дату формирования файлов"
        '
        'UpDownMaxCount
        '
        Me.UpDownMaxCount.Enabled = false
        Me.UpDownMaxCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.UpDownMaxCount.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.UpDownMaxCount.Location = New System.Drawing.Point(334, 40)
        Me.UpDownMaxCount.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.UpDownMaxCount.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.UpDownMaxCount.Name = "UpDownMaxCount"
        Me.UpDownMaxCount.Size = New System.Drawing.Size(64, 20)
        Me.UpDownMaxCount.TabIndex = 23
        Me.UpDownMaxCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.UpDownMaxCount.Value = New Decimal(New Integer() {20000, 0, 0, 0})
        '
        'LblMaxCount
        '
        Me.LblMaxCount.BackColor = System.Drawing.Color.Silver
        Me.LblMaxCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblMaxCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMaxCount.Location = New System.Drawing.Point(7, 40)
        Me.LblMaxCount.Name = "LblMaxCount"
        Me.LblMaxCount.Size = New System.Drawing.Size(321, 20)
        Me.LblMaxCount.TabIndex = 22
        Me.LblMaxCount.Text = "максимальное количество записей в одном файле"
        Me.LblMaxCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblByPart
        '
        Me.LblByPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblByPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblByPart.Location = New System.Drawing.Point(331, 19)
        Me.LblByPart.Name = "LblByPart"
        Me.LblByPart.Size = New System.Drawing.Size(304, 16)
        Me.LblByPart.TabIndex = 21
        Me.LblByPart.Text = "(рекомендуется при большом объёме информации)"
        Me.LblByPart.Visible = false
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Формировать"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbByPart
        '
        Me.cmbByPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbByPart.Items.AddRange(New Object() {"один файл", "несколько файлов"})
        Me.cmbByPart.Location = New System.Drawing.Point(168, 16)
        Me.cmbByPart.Name = "cmbByPart"
        Me.cmbByPart.Size = New System.Drawing.Size(160, 21)
        Me.cmbByPart.TabIndex = 19
        '
        'TxtXMLFileName
        '
        Me.TxtXMLFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtXMLFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtXMLFileName.Location = New System.Drawing.Point(184, 88)
        Me.TxtXMLFileName.MaxLength = 300
        Me.TxtXMLFileName.Name = "TxtXMLFileName"
        Me.TxtXMLFileName.ReadOnly = true
        Me.TxtXMLFileName.Size = New System.Drawing.Size(458, 20)
        Me.TxtXMLFileName.TabIndex = 18
        Me.TxtXMLFileName.TabStop = false
        '
        'LblXMLFileName
        '
        Me.LblXMLFileName.BackColor = System.Drawing.Color.Silver
        Me.LblXMLFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.LblXMLFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblXMLFileName.Location = New System.Drawing.Point(8, 88)
        Me.LblXMLFileName.Name = "LblXMLFileName"
        Me.LblXMLFileName.Size = New System.Drawing.Size(170, 20)
        Me.LblXMLFileName.TabIndex = 17
        Me.LblXMLFileName.Text = "Имя  XML- файла"
        Me.LblXMLFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(648, 111)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPath
        '
        Me.tbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPath.Location = New System.Drawing.Point(184, 112)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.ReadOnly = true
        Me.tbPath.Size = New System.Drawing.Size(458, 20)
        Me.tbPath.TabIndex = 9
        Me.tbPath.TabStop = false
        '
        'FrmSELNEZO_EXPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(704, 533)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.cmbResidents)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(712, 560)
        Me.Name = "FrmSELNEZO_EXPORT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPerenosK1_to_K1"
        Me.Text = "Передача информации  Клиенту  Банка "
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.grpSelectPS.ResumeLayout(false)
        Me.GroupBox9.ResumeLayout(false)
        Me.GroupBox9.PerformLayout
        CType(Me.UpDownMaxCount,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

    End Sub

    Private Sub FrmSELNEZO_EXPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If BCCAS.Current.User.IsAUDIT = True Then
            btnSend.Enabled = False
        End If

        ' If the client list cannot be read, the list is emptied and all remaining setup is
        ' skipped, including default options and folders.
        If Not VK.Read_Residents_2(cmbResidents, -1, False, True) Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If

        rbAll.Checked = True
        chkStatPS.Checked = True ' по умолчанию

        'по умолчанию
        cmbByPart.SelectedIndex = 0

        If tbPath.Text.Trim.Length = 0 Then
            If IO.Directory.Exists(Common.gPathToSELNEZO) Then
                tbPath.Text = Common.gPathToSELNEZO.Trim
                If tbPath.Text.Trim.Length > 0 Then
                    ' Adds a missing trailing backslash, for example C:\Out becomes C:\Out\.
                    If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) <> "\" Then
                        tbPath.Text = tbPath.Text & "\"
                    End If
                End If
            End If
        End If

        ' Unlike the XML folder, this path is filled even if the box already holds text.
        If IO.Directory.Exists(Common.gPathProtokol) Then
            tbPathProtocol.Text = Common.gPathProtokol.Trim
            If tbPathProtocol.Text.Trim.Length > 0 Then
                If tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\" Then
                    tbPathProtocol.Text = tbPathProtocol.Text & "\"
                End If
            End If
        End If
        Common.SetLabelsBold(Me)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
