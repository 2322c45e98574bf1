<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211PR_KVITOK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm211PR_KVITOK))
        Me.gbKVITOK = New System.Windows.Forms.GroupBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.TbPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.tbD_ES_END = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbD_ES_BEG = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tbD_REPLY_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_REPLY_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GbADDForce = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.rbNoForce = New System.Windows.Forms.RadioButton()
        Me.rbDeleteKVIT = New System.Windows.Forms.RadioButton()
        Me.rbMoveKVIT = New System.Windows.Forms.RadioButton()
        Me.chkSaveKvitok = New System.Windows.Forms.CheckBox()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.btnShowReply = New System.Windows.Forms.Button()
        Me.gridDoc = New BCCAS.Data.GridView()
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_YEAR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ES_D_CREATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_REPLY_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_FILE_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_DOC_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_N_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UVED_KOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_TELEFON = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_DOLGNOST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_FIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OPEN_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FNS_ReplyText = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LbToolBar = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveKvitok = New System.Windows.Forms.Button()
        Me.fbdSelectPath = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbKVITOK.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.GbADDForce.SuspendLayout()
        Me.GbContent.SuspendLayout()
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbKVITOK
        '
        Me.gbKVITOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKVITOK.Controls.Add(Me.BtnFolderBrowser)
        Me.gbKVITOK.Controls.Add(Me.TbPath)
        Me.gbKVITOK.Controls.Add(Me.Label7)
        Me.gbKVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKVITOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKVITOK.Location = New System.Drawing.Point(12, 12)
        Me.gbKVITOK.Name = "gbKVITOK"
        Me.gbKVITOK.Size = New System.Drawing.Size(692, 47)
        Me.gbKVITOK.TabIndex = 39
        Me.gbKVITOK.TabStop = False
        Me.gbKVITOK.Text = "Каталог со справками / квитанциями из ФНС России"
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(654, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        '
        'TbPath
        '
        Me.TbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbPath.Location = New System.Drawing.Point(226, 16)
        Me.TbPath.Name = "TbPath"
        Me.TbPath.ReadOnly = True
        Me.TbPath.Size = New System.Drawing.Size(422, 20)
        Me.TbPath.TabIndex = 8
        Me.TbPath.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(211, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.tbD_ES_END)
        Me.GbUslOtbora.Controls.Add(Me.Label5)
        Me.GbUslOtbora.Controls.Add(Me.tbD_ES_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label4)
        Me.GbUslOtbora.Controls.Add(Me.Label3)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.tbD_REPLY_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbD_REPLY_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(12, 65)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(692, 91)
        Me.GbUslOtbora.TabIndex = 40
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора справок / квитанций из ФНС России"
        '
        'tbD_ES_END
        '
        Me.tbD_ES_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_ES_END.Location = New System.Drawing.Point(529, 15)
        Me.tbD_ES_END.MaxLength = 10
        Me.tbD_ES_END.Name = "tbD_ES_END"
        Me.tbD_ES_END.Size = New System.Drawing.Size(151, 20)
        Me.tbD_ES_END.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(495, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "по"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ES_BEG
        '
        Me.tbD_ES_BEG.AcceptsReturn = True
        Me.tbD_ES_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_ES_BEG.Location = New System.Drawing.Point(344, 15)
        Me.tbD_ES_BEG.MaxLength = 10
        Me.tbD_ES_BEG.Name = "tbD_ES_BEG"
        Me.tbD_ES_BEG.Size = New System.Drawing.Size(137, 20)
        Me.tbD_ES_BEG.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(324, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 19)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "с"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(311, 19)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Дата формирования ЭС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(507, 61)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(173, 21)
        Me.btnSelect.TabIndex = 21
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(329, 61)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(173, 21)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbD_REPLY_END
        '
        Me.tbD_REPLY_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_END.Location = New System.Drawing.Point(529, 36)
        Me.tbD_REPLY_END.MaxLength = 10
        Me.tbD_REPLY_END.Name = "tbD_REPLY_END"
        Me.tbD_REPLY_END.Size = New System.Drawing.Size(151, 20)
        Me.tbD_REPLY_END.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(495, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REPLY_BEG
        '
        Me.tbD_REPLY_BEG.AcceptsReturn = True
        Me.tbD_REPLY_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY_BEG.Location = New System.Drawing.Point(344, 36)
        Me.tbD_REPLY_BEG.MaxLength = 10
        Me.tbD_REPLY_BEG.Name = "tbD_REPLY_BEG"
        Me.tbD_REPLY_BEG.Size = New System.Drawing.Size(137, 20)
        Me.tbD_REPLY_BEG.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(324, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 18)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(311, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования справки / квитанции"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbADDForce
        '
        Me.GbADDForce.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbADDForce.Controls.Add(Me.Label1)
        Me.GbADDForce.Controls.Add(Me.tbNewDirectory)
        Me.GbADDForce.Controls.Add(Me.rbNoForce)
        Me.GbADDForce.Controls.Add(Me.rbDeleteKVIT)
        Me.GbADDForce.Controls.Add(Me.rbMoveKVIT)
        Me.GbADDForce.Controls.Add(Me.chkSaveKvitok)
        Me.GbADDForce.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbADDForce.Location = New System.Drawing.Point(12, 162)
        Me.GbADDForce.Name = "GbADDForce"
        Me.GbADDForce.Size = New System.Drawing.Size(692, 120)
        Me.GbADDForce.TabIndex = 59
        Me.GbADDForce.TabStop = False
        Me.GbADDForce.Text = "Дополнительные действия при приёме справок / квитанций из ФНС России"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 24)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Сохранить файл с квитанцией в базе данных "
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(392, 48)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(288, 20)
        Me.tbNewDirectory.TabIndex = 26
        Me.tbNewDirectory.TabStop = False
        '
        'rbNoForce
        '
        Me.rbNoForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbNoForce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbNoForce.Location = New System.Drawing.Point(16, 96)
        Me.rbNoForce.Name = "rbNoForce"
        Me.rbNoForce.Size = New System.Drawing.Size(666, 20)
        Me.rbNoForce.TabIndex = 25
        Me.rbNoForce.Text = "   Не переносить и не удалять успешно принятые квитанции"
        '
        'rbDeleteKVIT
        '
        Me.rbDeleteKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbDeleteKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDeleteKVIT.Location = New System.Drawing.Point(16, 72)
        Me.rbDeleteKVIT.Name = "rbDeleteKVIT"
        Me.rbDeleteKVIT.Size = New System.Drawing.Size(670, 20)
        Me.rbDeleteKVIT.TabIndex = 24
        Me.rbDeleteKVIT.Text = "   Удалить успешно принятые квитанции"
        '
        'rbMoveKVIT
        '
        Me.rbMoveKVIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbMoveKVIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMoveKVIT.Location = New System.Drawing.Point(16, 48)
        Me.rbMoveKVIT.Name = "rbMoveKVIT"
        Me.rbMoveKVIT.Size = New System.Drawing.Size(368, 20)
        Me.rbMoveKVIT.TabIndex = 23
        Me.rbMoveKVIT.Text = "   Перенести успешно принятые квитанции в новый каталог"
        '
        'chkSaveKvitok
        '
        Me.chkSaveKvitok.BackColor = System.Drawing.SystemColors.Control
        Me.chkSaveKvitok.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveKvitok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSaveKvitok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaveKvitok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveKvitok.Location = New System.Drawing.Point(16, 24)
        Me.chkSaveKvitok.Name = "chkSaveKvitok"
        Me.chkSaveKvitok.Size = New System.Drawing.Size(16, 20)
        Me.chkSaveKvitok.TabIndex = 22
        Me.chkSaveKvitok.UseVisualStyleBackColor = False
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.btnShowReply)
        Me.GbContent.Controls.Add(Me.gridDoc)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(12, 288)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(692, 232)
        Me.GbContent.TabIndex = 60
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список справок / квитанций из ФНС России"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowReply.ForeColor = System.Drawing.Color.Black
        Me.btnShowReply.Image = My.Resources.Resources.img_FileTXT_16x16
        Me.btnShowReply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowReply.Location = New System.Drawing.Point(479, 203)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(202, 23)
        Me.btnShowReply.TabIndex = 60
        Me.btnShowReply.Text = "Просмотр справки / квитанции"
        Me.btnShowReply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowReply.UseVisualStyleBackColor = True
        '
        'gridDoc
        '
        Me.gridDoc.AllowUserToAddRows = False
        Me.gridDoc.AllowUserToChooseRows = True
        Me.gridDoc.AllowUserToDeleteRows = False
        Me.gridDoc.AllowUserToOrderColumns = True
        Me.gridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGray
        Me.gridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDoc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.ES_YEAR, Me.ES_ID, Me.ES_D_CREATE, Me.FNS_REPLY_TYPE, Me.FNS_FILE_ID, Me.FNS_DOC_ID, Me.FNS_N_SPR, Me.FNS_D_DOC, Me.UVED_KOD, Me.FNS_TELEFON, Me.FNS_DOLGNOST, Me.FNS_FIO, Me.D_OPEN_SCHET, Me.FNS_ReplyText})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDoc.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridDoc.Legend = Nothing
        Me.gridDoc.Location = New System.Drawing.Point(7, 20)
        Me.gridDoc.Name = "gridDoc"
        Me.gridDoc.ReadOnly = True
        Me.gridDoc.RowHeadersVisible = False
        Me.gridDoc.RowHeadersWidth = 45
        Me.gridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDoc.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridDoc.RowTemplate.Height = 19
        Me.gridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDoc.Size = New System.Drawing.Size(673, 177)
        Me.gridDoc.TabIndex = 57
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle8
        Me.FileName.HeaderText = "Наименование файла"
        Me.FileName.IsPrimaryKey = True
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 147
        '
        'ES_YEAR
        '
        Me.ES_YEAR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_YEAR.DataPropertyName = "ES_YEAR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_YEAR.DefaultCellStyle = DataGridViewCellStyle9
        Me.ES_YEAR.HeaderText = "Год ЭС"
        Me.ES_YEAR.Name = "ES_YEAR"
        Me.ES_YEAR.ReadOnly = True
        Me.ES_YEAR.Width = 53
        '
        'ES_ID
        '
        Me.ES_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_ID.DataPropertyName = "ES_ID"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_ID.DefaultCellStyle = DataGridViewCellStyle10
        Me.ES_ID.HeaderText = "Порядковый номер ЭС за год"
        Me.ES_ID.Name = "ES_ID"
        Me.ES_ID.ReadOnly = True
        Me.ES_ID.Width = 138
        '
        'ES_D_CREATE
        '
        Me.ES_D_CREATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ES_D_CREATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ES_D_CREATE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.ES_D_CREATE.DataPropertyName = "ES_D_CREATE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.ES_D_CREATE.DefaultCellStyle = DataGridViewCellStyle11
        Me.ES_D_CREATE.HeaderText = "Дата создания ЭС"
        Me.ES_D_CREATE.Name = "ES_D_CREATE"
        Me.ES_D_CREATE.ReadOnly = True
        Me.ES_D_CREATE.Width = 115
        '
        'FNS_REPLY_TYPE
        '
        Me.FNS_REPLY_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_REPLY_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_REPLY_TYPE.DataPropertyName = "FNS_REPLY_TYPE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_REPLY_TYPE.DefaultCellStyle = DataGridViewCellStyle12
        Me.FNS_REPLY_TYPE.HeaderText = "Тип ответа из ФНС"
        Me.FNS_REPLY_TYPE.Name = "FNS_REPLY_TYPE"
        Me.FNS_REPLY_TYPE.ReadOnly = True
        Me.FNS_REPLY_TYPE.Width = 110
        '
        'FNS_FILE_ID
        '
        Me.FNS_FILE_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_FILE_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_FILE_ID.DataPropertyName = "FNS_FILE_ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_FILE_ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.FNS_FILE_ID.HeaderText = "Идентификатор файла"
        Me.FNS_FILE_ID.Name = "FNS_FILE_ID"
        Me.FNS_FILE_ID.ReadOnly = True
        Me.FNS_FILE_ID.Width = 151
        '
        'FNS_DOC_ID
        '
        Me.FNS_DOC_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_DOC_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_DOC_ID.DataPropertyName = "FNS_DOC_ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_DOC_ID.DefaultCellStyle = DataGridViewCellStyle14
        Me.FNS_DOC_ID.HeaderText = "Идентификатор документа"
        Me.FNS_DOC_ID.Name = "FNS_DOC_ID"
        Me.FNS_DOC_ID.ReadOnly = True
        Me.FNS_DOC_ID.Width = 175
        '
        'FNS_N_SPR
        '
        Me.FNS_N_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_N_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_N_SPR.DataPropertyName = "FNS_N_SPR"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_N_SPR.DefaultCellStyle = DataGridViewCellStyle15
        Me.FNS_N_SPR.HeaderText = "Номер справки"
        Me.FNS_N_SPR.Name = "FNS_N_SPR"
        Me.FNS_N_SPR.ReadOnly = True
        Me.FNS_N_SPR.Width = 114
        '
        'FNS_D_DOC
        '
        Me.FNS_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.FNS_D_DOC.DataPropertyName = "FNS_D_DOC"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.FNS_D_DOC.DefaultCellStyle = DataGridViewCellStyle16
        Me.FNS_D_DOC.HeaderText = "Дата справки / обработки"
        Me.FNS_D_DOC.Name = "FNS_D_DOC"
        Me.FNS_D_DOC.ReadOnly = True
        Me.FNS_D_DOC.Width = 118
        '
        'UVED_KOD
        '
        Me.UVED_KOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_KOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UVED_KOD.DataPropertyName = "UVED_KOD"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UVED_KOD.DefaultCellStyle = DataGridViewCellStyle17
        Me.UVED_KOD.HeaderText = "Код уведомления"
        Me.UVED_KOD.Name = "UVED_KOD"
        Me.UVED_KOD.ReadOnly = True
        Me.UVED_KOD.Width = 124
        '
        'FNS_TELEFON
        '
        Me.FNS_TELEFON.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_TELEFON.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_TELEFON.DataPropertyName = "FNS_TELEFON"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_TELEFON.DefaultCellStyle = DataGridViewCellStyle18
        Me.FNS_TELEFON.HeaderText = "Телефон отправителя из ФНС"
        Me.FNS_TELEFON.Name = "FNS_TELEFON"
        Me.FNS_TELEFON.ReadOnly = True
        Me.FNS_TELEFON.Width = 169
        '
        'FNS_DOLGNOST
        '
        Me.FNS_DOLGNOST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_DOLGNOST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_DOLGNOST.DataPropertyName = "FNS_DOLGNOST"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_DOLGNOST.DefaultCellStyle = DataGridViewCellStyle19
        Me.FNS_DOLGNOST.HeaderText = "Должность отправителя из ФНС"
        Me.FNS_DOLGNOST.Name = "FNS_DOLGNOST"
        Me.FNS_DOLGNOST.ReadOnly = True
        Me.FNS_DOLGNOST.Width = 166
        '
        'FNS_FIO
        '
        Me.FNS_FIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_FIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_FIO.DataPropertyName = "FNS_FIO"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FNS_FIO.DefaultCellStyle = DataGridViewCellStyle20
        Me.FNS_FIO.HeaderText = "Фамилия отправителя из ФНС"
        Me.FNS_FIO.Name = "FNS_FIO"
        Me.FNS_FIO.ReadOnly = True
        Me.FNS_FIO.Width = 172
        '
        'D_OPEN_SCHET
        '
        Me.D_OPEN_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OPEN_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OPEN_SCHET.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE
        Me.D_OPEN_SCHET.DataPropertyName = "D_OPEN_SCHET"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd.MM.yyyy"
        Me.D_OPEN_SCHET.DefaultCellStyle = DataGridViewCellStyle21
        Me.D_OPEN_SCHET.HeaderText = "Дата открытия счета"
        Me.D_OPEN_SCHET.Name = "D_OPEN_SCHET"
        Me.D_OPEN_SCHET.ReadOnly = True
        Me.D_OPEN_SCHET.Visible = False
        Me.D_OPEN_SCHET.Width = 145
        '
        'FNS_ReplyText
        '
        Me.FNS_ReplyText.AllowUserToSee = False
        Me.FNS_ReplyText.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_ReplyText.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FNS_ReplyText.DataPropertyName = "FNS_ReplyText"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FNS_ReplyText.DefaultCellStyle = DataGridViewCellStyle22
        Me.FNS_ReplyText.HeaderText = "FNS_ReplyText"
        Me.FNS_ReplyText.Name = "FNS_ReplyText"
        Me.FNS_ReplyText.ReadOnly = True
        Me.FNS_ReplyText.Visible = False
        Me.FNS_ReplyText.Width = 120
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(73, 207)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(400, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(7, 207)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(611, 529)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 22)
        Me.btnClose.TabIndex = 62
        Me.btnClose.Text = "Закрыть"
        '
        'btnSaveKvitok
        '
        Me.btnSaveKvitok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveKvitok.Enabled = False
        Me.btnSaveKvitok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveKvitok.Location = New System.Drawing.Point(12, 529)
        Me.btnSaveKvitok.Name = "btnSaveKvitok"
        Me.btnSaveKvitok.Size = New System.Drawing.Size(240, 22)
        Me.btnSaveKvitok.TabIndex = 61
        Me.btnSaveKvitok.Text = "Осуществить приём справок / квитанций"
        '
        'Frm211PR_KVITOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 560)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSaveKvitok)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.GbADDForce)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.gbKVITOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(732, 598)
        Me.Name = "Frm211PR_KVITOK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Приём справок / квитанций из ФНС России"
        Me.gbKVITOK.ResumeLayout(False)
        Me.gbKVITOK.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GbADDForce.ResumeLayout(False)
        Me.GbADDForce.PerformLayout()
        Me.GbContent.ResumeLayout(False)
        CType(Me.gridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbKVITOK As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents TbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_ES_END As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbD_ES_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents tbD_REPLY_END As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbD_REPLY_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GbADDForce As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents rbNoForce As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeleteKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents rbMoveKVIT As System.Windows.Forms.RadioButton
    Friend WithEvents chkSaveKvitok As System.Windows.Forms.CheckBox
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveKvitok As System.Windows.Forms.Button
    Friend WithEvents fbdSelectPath As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gridDoc As BCCAS.Data.GridView
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ES_D_CREATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_REPLY_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_FILE_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_DOC_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_N_SPR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UVED_KOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_TELEFON As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_DOLGNOST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_FIO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OPEN_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FNS_ReplyText As BCCAS.Data.GridViewTextBoxColumn
End Class
