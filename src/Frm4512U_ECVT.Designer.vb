<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4512U_ECVT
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChkSTATUS_NO_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSTATUS_MINUS_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSTATUS_SEND_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents ChkSTATUS_PLUS_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbAction As System.Windows.Forms.ComboBox
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents TbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents btnMakeEC As System.Windows.Forms.Button
    Friend WithEvents btnMakeARJ As System.Windows.Forms.Button
    Friend WithEvents btnJournal As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_BEG As System.Windows.Forms.Button
    Friend WithEvents btnProtocol As System.Windows.Forms.Button

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnMakeEC = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbContent = New System.Windows.Forms.GroupBox
        Me.btnProtocol = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.LbToolBar = New System.Windows.Forms.Label
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.LbCount = New System.Windows.Forms.Label
        Me.GridDoc = New System.Windows.Forms.DataGrid
        Me.ChkSTATUS_NO_CHECK = New System.Windows.Forms.CheckBox
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.GbFile = New System.Windows.Forms.GroupBox
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox
        Me.tbNewDirectory = New System.Windows.Forms.TextBox
        Me.TbFilePath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.btnMonth_D_END = New System.Windows.Forms.Button
        Me.btnMonth_D_BEG = New System.Windows.Forms.Button
        Me.cmbAction = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkSTATUS_SEND_CHECK = New System.Windows.Forms.CheckBox
        Me.ChkSTATUS_PLUS_CHECK = New System.Windows.Forms.CheckBox
        Me.ChkSTATUS_MINUS_CHECK = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbD_BEG = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.btnMakeARJ = New System.Windows.Forms.Button
        Me.btnJournal = New System.Windows.Forms.Button
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbFile.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMakeEC
        '
        Me.btnMakeEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeEC.Enabled = False
        Me.btnMakeEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeEC.Location = New System.Drawing.Point(8, 520)
        Me.btnMakeEC.Name = "btnMakeEC"
        Me.btnMakeEC.Size = New System.Drawing.Size(160, 23)
        Me.btnMakeEC.TabIndex = 35
        Me.btnMakeEC.Text = "Сформировать ЭКВТ"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(682, 520)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 40
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.btnProtocol)
        Me.GbContent.Controls.Add(Me.btnPrint)
        Me.GbContent.Controls.Add(Me.LbToolBar)
        Me.GbContent.Controls.Add(Me.btnUnSelectAll)
        Me.GbContent.Controls.Add(Me.btnSelectAll)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 280)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(782, 232)
        Me.GbContent.TabIndex = 31
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список новых или рекоменованных к передаче электронных копий документов"
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtocol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProtocol.Location = New System.Drawing.Point(8, 186)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(104, 23)
        Me.btnProtocol.TabIndex = 39
        Me.btnProtocol.TabStop = False
        Me.btnProtocol.Text = "Протокол"
        Me.btnProtocol.UseVisualStyleBackColor = True
        Me.btnProtocol.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = My.Resources.Resources.img_FileIMAGE_16x16
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(6, 87)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(109, 23)
        Me.btnPrint.TabIndex = 35
        Me.btnPrint.Text = "   Просмотреть"
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть ЭК")
        '
        'LbToolBar
        '
        Me.LbToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbToolBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbToolBar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbToolBar.Location = New System.Drawing.Point(186, 208)
        Me.LbToolBar.Name = "LbToolBar"
        Me.LbToolBar.Size = New System.Drawing.Size(586, 16)
        Me.LbToolBar.TabIndex = 30
        Me.LbToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(6, 49)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(109, 23)
        Me.btnUnSelectAll.TabIndex = 33
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(6, 20)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(109, 23)
        Me.btnSelectAll.TabIndex = 32
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(120, 208)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridDoc
        '
        Me.GridDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackColor = System.Drawing.Color.White
        Me.GridDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(120, 21)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(652, 187)
        Me.GridDoc.TabIndex = 34
        Me.GridDoc.TabStop = False
        '
        'ChkSTATUS_NO_CHECK
        '
        Me.ChkSTATUS_NO_CHECK.BackColor = System.Drawing.Color.Silver
        Me.ChkSTATUS_NO_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkSTATUS_NO_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSTATUS_NO_CHECK.Location = New System.Drawing.Point(7, 16)
        Me.ChkSTATUS_NO_CHECK.Name = "ChkSTATUS_NO_CHECK"
        Me.ChkSTATUS_NO_CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSTATUS_NO_CHECK.Size = New System.Drawing.Size(340, 20)
        Me.ChkSTATUS_NO_CHECK.TabIndex = 25
        Me.ChkSTATUS_NO_CHECK.Text = "Не отправлено"
        Me.ChkSTATUS_NO_CHECK.UseVisualStyleBackColor = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(741, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь к электронным сообщениям")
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
        Me.GbFile.Location = New System.Drawing.Point(8, 0)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(778, 96)
        Me.GbFile.TabIndex = 0
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Каталог с электронными сообщениями ( ЭКВТ )"
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(160, 40)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Size = New System.Drawing.Size(376, 24)
        Me.chkNewDirectory.TabIndex = 10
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
        Me.tbNewDirectory.Size = New System.Drawing.Size(575, 20)
        Me.tbNewDirectory.TabIndex = 11
        Me.tbNewDirectory.TabStop = False
        '
        'TbFilePath
        '
        Me.TbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TbFilePath.Location = New System.Drawing.Point(160, 16)
        Me.TbFilePath.Name = "TbFilePath"
        Me.TbFilePath.ReadOnly = True
        Me.TbFilePath.Size = New System.Drawing.Size(575, 20)
        Me.TbFilePath.TabIndex = 8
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
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(741, 14)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 17
        Me.btnFindResident.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnFindResident, "Поиск Клиента Банка")
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(741, 39)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 19
        Me.btnFindPS.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnFindPS, "Поиск УК")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_D_END)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_D_BEG)
        Me.GbUslOtbora.Controls.Add(Me.cmbAction)
        Me.GbUslOtbora.Controls.Add(Me.Label12)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.GroupBox1)
        Me.GbUslOtbora.Controls.Add(Me.Label11)
        Me.GbUslOtbora.Controls.Add(Me.btnFindPS)
        Me.GbUslOtbora.Controls.Add(Me.cmbPS)
        Me.GbUslOtbora.Controls.Add(Me.tbD_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbD_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Controls.Add(Me.Label7)
        Me.GbUslOtbora.Controls.Add(Me.cmbResidents)
        Me.GbUslOtbora.Controls.Add(Me.btnFindResident)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 104)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(778, 168)
        Me.GbUslOtbora.TabIndex = 15
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора информации для формирования электронных сообщений ( ЭКВТ ), содержа" & _
            "щих копию документа по УК"
        '
        'btnMonth_D_END
        '
        Me.btnMonth_D_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_END.Location = New System.Drawing.Point(630, 66)
        Me.btnMonth_D_END.Name = "btnMonth_D_END"
        Me.btnMonth_D_END.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_END.TabIndex = 49
        Me.btnMonth_D_END.TabStop = False
        '
        'btnMonth_D_BEG
        '
        Me.btnMonth_D_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_BEG.Location = New System.Drawing.Point(462, 66)
        Me.btnMonth_D_BEG.Name = "btnMonth_D_BEG"
        Me.btnMonth_D_BEG.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_D_BEG.TabIndex = 48
        Me.btnMonth_D_BEG.TabStop = False
        '
        'cmbAction
        '
        Me.cmbAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAction.Location = New System.Drawing.Point(344, 91)
        Me.cmbAction.Name = "cmbAction"
        Me.cmbAction.Size = New System.Drawing.Size(382, 21)
        Me.cmbAction.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(330, 20)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Причина формирования электронных сообщений"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(546, 136)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(224, 23)
        Me.btnSelect.TabIndex = 30
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(8, 136)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(224, 23)
        Me.btnClear.TabIndex = 29
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChkSTATUS_NO_CHECK)
        Me.GroupBox1.Controls.Add(Me.ChkSTATUS_SEND_CHECK)
        Me.GroupBox1.Controls.Add(Me.ChkSTATUS_PLUS_CHECK)
        Me.GroupBox1.Controls.Add(Me.ChkSTATUS_MINUS_CHECK)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(762, 18)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Статус электронного сообщения"
        Me.GroupBox1.Visible = False
        '
        'ChkSTATUS_SEND_CHECK
        '
        Me.ChkSTATUS_SEND_CHECK.BackColor = System.Drawing.Color.Silver
        Me.ChkSTATUS_SEND_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkSTATUS_SEND_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSTATUS_SEND_CHECK.Location = New System.Drawing.Point(7, 40)
        Me.ChkSTATUS_SEND_CHECK.Name = "ChkSTATUS_SEND_CHECK"
        Me.ChkSTATUS_SEND_CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSTATUS_SEND_CHECK.Size = New System.Drawing.Size(340, 20)
        Me.ChkSTATUS_SEND_CHECK.TabIndex = 26
        Me.ChkSTATUS_SEND_CHECK.Text = "Отправлено (ожидает квитанции о принятии/непринятии)"
        Me.ChkSTATUS_SEND_CHECK.UseVisualStyleBackColor = False
        '
        'ChkSTATUS_PLUS_CHECK
        '
        Me.ChkSTATUS_PLUS_CHECK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSTATUS_PLUS_CHECK.BackColor = System.Drawing.Color.Silver
        Me.ChkSTATUS_PLUS_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkSTATUS_PLUS_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSTATUS_PLUS_CHECK.Location = New System.Drawing.Point(424, 40)
        Me.ChkSTATUS_PLUS_CHECK.Name = "ChkSTATUS_PLUS_CHECK"
        Me.ChkSTATUS_PLUS_CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSTATUS_PLUS_CHECK.Size = New System.Drawing.Size(328, 20)
        Me.ChkSTATUS_PLUS_CHECK.TabIndex = 28
        Me.ChkSTATUS_PLUS_CHECK.Text = "Получена квитанция о принятии"
        Me.ChkSTATUS_PLUS_CHECK.UseVisualStyleBackColor = False
        '
        'ChkSTATUS_MINUS_CHECK
        '
        Me.ChkSTATUS_MINUS_CHECK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSTATUS_MINUS_CHECK.BackColor = System.Drawing.Color.Silver
        Me.ChkSTATUS_MINUS_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkSTATUS_MINUS_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSTATUS_MINUS_CHECK.Location = New System.Drawing.Point(424, 16)
        Me.ChkSTATUS_MINUS_CHECK.Name = "ChkSTATUS_MINUS_CHECK"
        Me.ChkSTATUS_MINUS_CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSTATUS_MINUS_CHECK.Size = New System.Drawing.Size(328, 20)
        Me.ChkSTATUS_MINUS_CHECK.TabIndex = 27
        Me.ChkSTATUS_MINUS_CHECK.Text = "Получена квитанция о непринятии"
        Me.ChkSTATUS_MINUS_CHECK.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 20)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "УК (Контракты)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(180, 40)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(555, 21)
        Me.cmbPS.TabIndex = 18
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(529, 67)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(93, 20)
        Me.tbD_END.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(500, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 20)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_BEG
        '
        Me.tbD_BEG.AcceptsReturn = True
        Me.tbD_BEG.Location = New System.Drawing.Point(362, 67)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(93, 20)
        Me.tbD_BEG.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(344, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(330, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата документа / Дата рекомендации к передаче "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cmbResidents.Size = New System.Drawing.Size(555, 21)
        Me.cmbResidents.TabIndex = 16
        '
        'btnMakeARJ
        '
        Me.btnMakeARJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeARJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeARJ.Location = New System.Drawing.Point(176, 520)
        Me.btnMakeARJ.Name = "btnMakeARJ"
        Me.btnMakeARJ.Size = New System.Drawing.Size(208, 23)
        Me.btnMakeARJ.TabIndex = 38
        Me.btnMakeARJ.Text = "Сформировать архивный файл"
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnJournal.Location = New System.Drawing.Point(392, 520)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(253, 23)
        Me.btnJournal.TabIndex = 39
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        '
        'Frm4512U_ECVT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(793, 546)
        Me.Controls.Add(Me.btnMakeARJ)
        Me.Controls.Add(Me.btnJournal)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMakeEC)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm4512U_ECVT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Формирование электронных сообщений c копиями документов по УК (код вида Контракт" & _
            "а 1, 2, 3, 4 и 9)"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
