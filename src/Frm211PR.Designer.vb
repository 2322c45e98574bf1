Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211PR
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
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm211PR))
        Me.GbOtpravitel = New System.Windows.Forms.GroupBox()
        Me.cmbFIO = New System.Windows.Forms.ComboBox()
        Me.tbDolzh = New System.Windows.Forms.TextBox()
        Me.tbTelefon = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.TbFilePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.gbFNSResult = New System.Windows.Forms.GroupBox()
        Me.rbWait = New System.Windows.Forms.RadioButton()
        Me.rbErr = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbSpr = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbES = New System.Windows.Forms.ComboBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.gridDoc = New BCCAS.Data.GridView()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.btnMakeARJ = New System.Windows.Forms.Button()
        Me.btnJournal = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnMakeZapros = New System.Windows.Forms.Button()
        Me.fbdSelectCatalogForZapros = New System.Windows.Forms.FolderBrowserDialog()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_OGRN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_FIO_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_FIO_I = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_FIO_O = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_D_ROGD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_ID_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RES_ID_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OPEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SWIFT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK_STATUS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.HP_INFO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GbOtpravitel.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.gbFNSResult.SuspendLayout()
        Me.GbContent.SuspendLayout()
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbOtpravitel
        '
        Me.GbOtpravitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbOtpravitel.Controls.Add(Me.cmbFIO)
        Me.GbOtpravitel.Controls.Add(Me.tbDolzh)
        Me.GbOtpravitel.Controls.Add(Me.tbTelefon)
        Me.GbOtpravitel.Controls.Add(Me.Label1)
        Me.GbOtpravitel.Controls.Add(Me.Label2)
        Me.GbOtpravitel.Controls.Add(Me.Label35)
        Me.GbOtpravitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbOtpravitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbOtpravitel.Location = New System.Drawing.Point(12, 114)
        Me.GbOtpravitel.Name = "GbOtpravitel"
        Me.GbOtpravitel.Size = New System.Drawing.Size(774, 70)
        Me.GbOtpravitel.TabIndex = 5
        Me.GbOtpravitel.TabStop = False
        Me.GbOtpravitel.Text = "Отправитель"
        '
        'cmbFIO
        '
        Me.cmbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFIO.Location = New System.Drawing.Point(103, 15)
        Me.cmbFIO.MaxLength = 150
        Me.cmbFIO.Name = "cmbFIO"
        Me.cmbFIO.Size = New System.Drawing.Size(663, 21)
        Me.cmbFIO.TabIndex = 6
        '
        'tbDolzh
        '
        Me.tbDolzh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDolzh.Location = New System.Drawing.Point(103, 42)
        Me.tbDolzh.Name = "tbDolzh"
        Me.tbDolzh.Size = New System.Drawing.Size(401, 20)
        Me.tbDolzh.TabIndex = 7
        '
        'tbTelefon
        '
        Me.tbTelefon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTelefon.Location = New System.Drawing.Point(606, 42)
        Me.tbTelefon.MaxLength = 100
        Me.tbTelefon.Name = "tbTelefon"
        Me.tbTelefon.Size = New System.Drawing.Size(160, 20)
        Me.tbTelefon.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(510, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Телефон"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Должность"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(8, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 20)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "ФИО"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.TbFilePath)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(12, 12)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(774, 96)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Каталог с электронными сообщениями"
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(160, 40)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Size = New System.Drawing.Size(376, 24)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.Text = "сформировать электронные сообщения в новом каталоге"
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(160, 64)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(574, 20)
        Me.tbNewDirectory.TabIndex = 4
        Me.tbNewDirectory.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(740, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 2
        Me.BtnFolderBrowser.TabStop = False
        '
        'TbFilePath
        '
        Me.TbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePath.Location = New System.Drawing.Point(160, 16)
        Me.TbFilePath.Name = "TbFilePath"
        Me.TbFilePath.ReadOnly = True
        Me.TbFilePath.Size = New System.Drawing.Size(574, 20)
        Me.TbFilePath.TabIndex = 1
        Me.TbFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Путь к каталогу"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.gbFNSResult)
        Me.GbUslOtbora.Controls.Add(Me.Label3)
        Me.GbUslOtbora.Controls.Add(Me.cmbES)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.Label7)
        Me.GbUslOtbora.Controls.Add(Me.cmbResidents)
        Me.GbUslOtbora.Controls.Add(Me.btnFindResident)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(12, 190)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(774, 154)
        Me.GbUslOtbora.TabIndex = 9
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора информации для формирования электронных сообщений"
        '
        'gbFNSResult
        '
        Me.gbFNSResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFNSResult.Controls.Add(Me.rbWait)
        Me.gbFNSResult.Controls.Add(Me.rbErr)
        Me.gbFNSResult.Controls.Add(Me.rbAll)
        Me.gbFNSResult.Controls.Add(Me.rbSpr)
        Me.gbFNSResult.Enabled = False
        Me.gbFNSResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbFNSResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbFNSResult.Location = New System.Drawing.Point(6, 71)
        Me.gbFNSResult.Name = "gbFNSResult"
        Me.gbFNSResult.Size = New System.Drawing.Size(760, 48)
        Me.gbFNSResult.TabIndex = 13
        Me.gbFNSResult.TabStop = False
        Me.gbFNSResult.Text = "Уведомление / неуведомление из ФНС России"
        '
        'rbWait
        '
        Me.rbWait.AutoSize = True
        Me.rbWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbWait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbWait.Location = New System.Drawing.Point(317, 19)
        Me.rbWait.Name = "rbWait"
        Me.rbWait.Size = New System.Drawing.Size(111, 17)
        Me.rbWait.TabIndex = 16
        Me.rbWait.Text = "ожидается ответ"
        Me.rbWait.UseVisualStyleBackColor = True
        '
        'rbErr
        '
        Me.rbErr.AutoSize = True
        Me.rbErr.Checked = True
        Me.rbErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbErr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbErr.Location = New System.Drawing.Point(6, 19)
        Me.rbErr.Name = "rbErr"
        Me.rbErr.Size = New System.Drawing.Size(183, 17)
        Me.rbErr.TabIndex = 14
        Me.rbErr.TabStop = True
        Me.rbErr.Text = "получена квитанция об ошибке"
        Me.rbErr.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAll.Location = New System.Drawing.Point(434, 19)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(74, 17)
        Me.rbAll.TabIndex = 17
        Me.rbAll.Text = "все счета"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbSpr
        '
        Me.rbSpr.AutoSize = True
        Me.rbSpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbSpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSpr.Location = New System.Drawing.Point(195, 19)
        Me.rbSpr.Name = "rbSpr"
        Me.rbSpr.Size = New System.Drawing.Size(116, 17)
        Me.rbSpr.TabIndex = 15
        Me.rbSpr.Text = "получена справка"
        Me.rbSpr.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 20)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Формирование ЭС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbES
        '
        Me.cmbES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbES.Location = New System.Drawing.Point(180, 44)
        Me.cmbES.Name = "cmbES"
        Me.cmbES.Size = New System.Drawing.Size(586, 21)
        Me.cmbES.TabIndex = 12
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(543, 125)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(224, 23)
        Me.btnSelect.TabIndex = 19
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(5, 125)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(224, 23)
        Me.btnClear.TabIndex = 18
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Клиент Банка"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(180, 15)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(554, 21)
        Me.cmbResidents.TabIndex = 10
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(740, 14)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 11
        Me.btnFindResident.TabStop = False
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.gridDoc)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(12, 350)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(774, 262)
        Me.GbContent.TabIndex = 20
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список счетов Клиентов, открытых в Банках за пределами территории РФ"
        '
        'gridDoc
        '
        Me.gridDoc.AllowUserToAddRows = False
        Me.gridDoc.AllowUserToChooseRows = True
        Me.gridDoc.AllowUserToDeleteRows = False
        Me.gridDoc.AllowUserToOrderColumns = True
        Me.gridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.LightGray
        Me.gridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.gridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.gridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.SCHET_ID, Me.NAMER, Me.RES_INN, Me.RES_OGRN, Me.RES_FIO_F, Me.RES_FIO_I, Me.RES_FIO_O, Me.RES_D_ROGD, Me.RES_ID_DOC, Me.RES_ID_DATE, Me.N_SCHET, Me.KODV, Me.D_OPEN, Me.NAMEB, Me.KODS, Me.SWIFT, Me.HP, Me.CHECK_STATUS, Me.HP_INFO})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDoc.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridDoc.Legend = Nothing
        Me.gridDoc.Location = New System.Drawing.Point(11, 20)
        Me.gridDoc.Name = "gridDoc"
        Me.gridDoc.ReadOnly = True
        Me.gridDoc.RowHeadersVisible = False
        Me.gridDoc.RowHeadersWidth = 45
        Me.gridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDoc.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridDoc.RowTemplate.Height = 19
        Me.gridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDoc.Size = New System.Drawing.Size(751, 211)
        Me.gridDoc.TabIndex = 21
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(77, 234)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(685, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(11, 234)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMakeARJ
        '
        Me.btnMakeARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeARJ.Location = New System.Drawing.Point(180, 618)
        Me.btnMakeARJ.Name = "btnMakeARJ"
        Me.btnMakeARJ.Size = New System.Drawing.Size(208, 23)
        Me.btnMakeARJ.TabIndex = 23
        Me.btnMakeARJ.Text = "Сформировать архивный файл"
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnJournal.Location = New System.Drawing.Point(396, 618)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(253, 23)
        Me.btnJournal.TabIndex = 24
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(693, 618)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 25
        Me.btnClose.Text = "Закрыть"
        '
        'btnMakeZapros
        '
        Me.btnMakeZapros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeZapros.Enabled = False
        Me.btnMakeZapros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeZapros.Location = New System.Drawing.Point(12, 618)
        Me.btnMakeZapros.Name = "btnMakeZapros"
        Me.btnMakeZapros.Size = New System.Drawing.Size(160, 23)
        Me.btnMakeZapros.TabIndex = 22
        Me.btnMakeZapros.Text = "Сформировать ЭС"
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.IsPrimaryKey = True
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
        Me.SCHET_ID.Width = 93
        '
        'NAMER
        '
        Me.NAMER.AllowUserToSee = False
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle5
        Me.NAMER.HeaderText = "NAMER"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Visible = False
        Me.NAMER.Width = 76
        '
        'RES_INN
        '
        Me.RES_INN.AllowUserToSee = False
        Me.RES_INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_INN.DataPropertyName = "INN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_INN.DefaultCellStyle = DataGridViewCellStyle6
        Me.RES_INN.HeaderText = "RES_INN"
        Me.RES_INN.Name = "RES_INN"
        Me.RES_INN.ReadOnly = True
        Me.RES_INN.Visible = False
        Me.RES_INN.Width = 86
        '
        'RES_OGRN
        '
        Me.RES_OGRN.AllowUserToSee = False
        Me.RES_OGRN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_OGRN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_OGRN.DataPropertyName = "OGRN"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_OGRN.DefaultCellStyle = DataGridViewCellStyle7
        Me.RES_OGRN.HeaderText = "RES_OGRN"
        Me.RES_OGRN.Name = "RES_OGRN"
        Me.RES_OGRN.ReadOnly = True
        Me.RES_OGRN.Visible = False
        '
        'RES_FIO_F
        '
        Me.RES_FIO_F.AllowUserToSee = False
        Me.RES_FIO_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_FIO_F.DataPropertyName = "FIO_F"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_F.DefaultCellStyle = DataGridViewCellStyle8
        Me.RES_FIO_F.HeaderText = "RES_FIO_F"
        Me.RES_FIO_F.Name = "RES_FIO_F"
        Me.RES_FIO_F.ReadOnly = True
        Me.RES_FIO_F.Visible = False
        Me.RES_FIO_F.Width = 98
        '
        'RES_FIO_I
        '
        Me.RES_FIO_I.AllowUserToSee = False
        Me.RES_FIO_I.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_I.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_FIO_I.DataPropertyName = "FIO_I"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_I.DefaultCellStyle = DataGridViewCellStyle9
        Me.RES_FIO_I.HeaderText = "RES_FIO_I"
        Me.RES_FIO_I.Name = "RES_FIO_I"
        Me.RES_FIO_I.ReadOnly = True
        Me.RES_FIO_I.Visible = False
        Me.RES_FIO_I.Width = 95
        '
        'RES_FIO_O
        '
        Me.RES_FIO_O.AllowUserToSee = False
        Me.RES_FIO_O.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_O.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_FIO_O.DataPropertyName = "FIO_O"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_FIO_O.DefaultCellStyle = DataGridViewCellStyle10
        Me.RES_FIO_O.HeaderText = "RES_FIO_O"
        Me.RES_FIO_O.Name = "RES_FIO_O"
        Me.RES_FIO_O.ReadOnly = True
        Me.RES_FIO_O.Visible = False
        '
        'RES_D_ROGD
        '
        Me.RES_D_ROGD.AllowUserToSee = False
        Me.RES_D_ROGD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_D_ROGD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_D_ROGD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.RES_D_ROGD.DataPropertyName = "D_ROGD"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.RES_D_ROGD.DefaultCellStyle = DataGridViewCellStyle11
        Me.RES_D_ROGD.HeaderText = "RES_D_ROGD"
        Me.RES_D_ROGD.Name = "RES_D_ROGD"
        Me.RES_D_ROGD.ReadOnly = True
        Me.RES_D_ROGD.Visible = False
        Me.RES_D_ROGD.Width = 116
        '
        'RES_ID_DOC
        '
        Me.RES_ID_DOC.AllowUserToSee = False
        Me.RES_ID_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_ID_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_ID_DOC.DataPropertyName = "ID_DOC"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_ID_DOC.DefaultCellStyle = DataGridViewCellStyle12
        Me.RES_ID_DOC.HeaderText = "RES_ID_DOC"
        Me.RES_ID_DOC.Name = "RES_ID_DOC"
        Me.RES_ID_DOC.ReadOnly = True
        Me.RES_ID_DOC.Visible = False
        Me.RES_ID_DOC.Width = 110
        '
        'RES_ID_DATE
        '
        Me.RES_ID_DATE.AllowUserToSee = False
        Me.RES_ID_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_ID_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_ID_DATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.RES_ID_DATE.DataPropertyName = "ID_DATE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.RES_ID_DATE.DefaultCellStyle = DataGridViewCellStyle13
        Me.RES_ID_DATE.HeaderText = "RES_ID_DATE"
        Me.RES_ID_DATE.Name = "RES_ID_DATE"
        Me.RES_ID_DATE.ReadOnly = True
        Me.RES_ID_DATE.Visible = False
        Me.RES_ID_DATE.Width = 117
        '
        'N_SCHET
        '
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle14
        Me.N_SCHET.HeaderText = "Номер счёта"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Width = 99
        '
        'KODV
        '
        Me.KODV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODV.DataPropertyName = "KODV"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODV.DefaultCellStyle = DataGridViewCellStyle15
        Me.KODV.HeaderText = "Код валюты счёта"
        Me.KODV.Name = "KODV"
        Me.KODV.ReadOnly = True
        Me.KODV.Width = 128
        '
        'D_OPEN
        '
        Me.D_OPEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OPEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OPEN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OPEN.DataPropertyName = "D_OPEN"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_OPEN.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_OPEN.HeaderText = "Дата открытия счёта"
        Me.D_OPEN.Name = "D_OPEN"
        Me.D_OPEN.ReadOnly = True
        Me.D_OPEN.Width = 145
        '
        'NAMEB
        '
        Me.NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB.DataPropertyName = "NAMEB"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.DefaultCellStyle = DataGridViewCellStyle17
        Me.NAMEB.HeaderText = "Наименование Банка"
        Me.NAMEB.Name = "NAMEB"
        Me.NAMEB.ReadOnly = True
        Me.NAMEB.Width = 146
        '
        'KODS
        '
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle18
        Me.KODS.HeaderText = "Код страны Банка"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 129
        '
        'SWIFT
        '
        Me.SWIFT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SWIFT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SWIFT.DataPropertyName = "SWIFT"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SWIFT.DefaultCellStyle = DataGridViewCellStyle19
        Me.SWIFT.HeaderText = "Код СВИФТ"
        Me.SWIFT.Name = "SWIFT"
        Me.SWIFT.ReadOnly = True
        Me.SWIFT.Width = 95
        '
        'HP
        '
        Me.HP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HP.DataPropertyName = "HP"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP.DefaultCellStyle = DataGridViewCellStyle20
        Me.HP.HeaderText = "Признак НР"
        Me.HP.Name = "HP"
        Me.HP.ReadOnly = True
        Me.HP.Width = 96
        '
        'CHECK_STATUS
        '
        Me.CHECK_STATUS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CHECK_STATUS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CHECK_STATUS.DataPropertyName = "CHECK_STATUS"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CHECK_STATUS.DefaultCellStyle = DataGridViewCellStyle21
        Me.CHECK_STATUS.HeaderText = "Сведения о счёте в ФНС России"
        Me.CHECK_STATUS.Name = "CHECK_STATUS"
        Me.CHECK_STATUS.ReadOnly = True
        Me.CHECK_STATUS.Width = 139
        '
        'HP_INFO
        '
        Me.HP_INFO.AllowUserToSee = False
        Me.HP_INFO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP_INFO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HP_INFO.DataPropertyName = "HP_INFO"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.HP_INFO.DefaultCellStyle = DataGridViewCellStyle22
        Me.HP_INFO.HeaderText = "HP_INFO"
        Me.HP_INFO.Name = "HP_INFO"
        Me.HP_INFO.ReadOnly = True
        Me.HP_INFO.Visible = False
        '
        'Frm211PR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 653)
        Me.Controls.Add(Me.btnMakeARJ)
        Me.Controls.Add(Me.btnJournal)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeZapros)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbOtpravitel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(814, 691)
        Me.Name = "Frm211PR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование запросов об уведомлении налогового органа об открытии счёта в банке" &
    " за пределами территории РФ"
        Me.GbOtpravitel.ResumeLayout(False)
        Me.GbOtpravitel.PerformLayout()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.gbFNSResult.ResumeLayout(False)
        Me.gbFNSResult.PerformLayout()
        Me.GbContent.ResumeLayout(False)
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbOtpravitel As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tbTelefon As System.Windows.Forms.TextBox
    Friend WithEvents tbDolzh As System.Windows.Forms.TextBox
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents TbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents btnMakeARJ As System.Windows.Forms.Button
    Friend WithEvents btnJournal As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnMakeZapros As Button
    Friend WithEvents gridDoc As GridView
    Friend WithEvents fbdSelectCatalogForZapros As FolderBrowserDialog
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbES As ComboBox
    Friend WithEvents cmbFIO As ComboBox
    Friend WithEvents gbFNSResult As GroupBox
    Friend WithEvents rbWait As RadioButton
    Friend WithEvents rbErr As RadioButton
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rbSpr As RadioButton
    Friend WithEvents RESIDENT_ID As GridViewTextBoxColumn
    Friend WithEvents SCHET_ID As GridViewTextBoxColumn
    Friend WithEvents NAMER As GridViewTextBoxColumn
    Friend WithEvents RES_INN As GridViewTextBoxColumn
    Friend WithEvents RES_OGRN As GridViewTextBoxColumn
    Friend WithEvents RES_FIO_F As GridViewTextBoxColumn
    Friend WithEvents RES_FIO_I As GridViewTextBoxColumn
    Friend WithEvents RES_FIO_O As GridViewTextBoxColumn
    Friend WithEvents RES_D_ROGD As GridViewTextBoxColumn
    Friend WithEvents RES_ID_DOC As GridViewTextBoxColumn
    Friend WithEvents RES_ID_DATE As GridViewTextBoxColumn
    Friend WithEvents N_SCHET As GridViewTextBoxColumn
    Friend WithEvents KODV As GridViewTextBoxColumn
    Friend WithEvents D_OPEN As GridViewTextBoxColumn
    Friend WithEvents NAMEB As GridViewTextBoxColumn
    Friend WithEvents KODS As GridViewTextBoxColumn
    Friend WithEvents SWIFT As GridViewTextBoxColumn
    Friend WithEvents HP As GridViewTextBoxColumn
    Friend WithEvents CHECK_STATUS As GridViewTextBoxColumn
    Friend WithEvents HP_INFO As GridViewTextBoxColumn
End Class
