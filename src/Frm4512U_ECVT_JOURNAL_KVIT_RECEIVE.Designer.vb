<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATE_O_END As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_O_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents tbDATE_F_END As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbNUM_F_END As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbNUM_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbListEM = New System.Windows.Forms.GroupBox()
        Me.LbNAMER = New System.Windows.Forms.Label()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.TabFilter = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabCurEM = New System.Windows.Forms.TabPage()
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox()
        Me.btnDelReplyInDB = New System.Windows.Forms.Button()
        Me.LblImageInDB = New System.Windows.Forms.Label()
        Me.btnShowReplyInDB = New System.Windows.Forms.Button()
        Me.TabPoisk = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnFindUp = New System.Windows.Forms.Button()
        Me.btnFindDown = New System.Windows.Forms.Button()
        Me.tbFindText = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbNUM_F_END = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbNUM_F_BEG = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbDATE_O_END = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbDATE_O_BEG = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tbDATE_F_END = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbDATE_F_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GbListEM.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFilter.SuspendLayout()
        Me.TabCurEM.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.TabPoisk.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(571, 586)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 23)
        Me.btnClose.TabIndex = 24
        Me.btnClose.Text = "Закрыть"
        '
        'GbListEM
        '
        Me.GbListEM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListEM.Controls.Add(Me.LbNAMER)
        Me.GbListEM.Controls.Add(Me.LbCount)
        Me.GbListEM.Controls.Add(Me.GridDoc)
        Me.GbListEM.Controls.Add(Me.TabFilter)
        Me.GbListEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListEM.Location = New System.Drawing.Point(8, 142)
        Me.GbListEM.Name = "GbListEM"
        Me.GbListEM.Size = New System.Drawing.Size(691, 438)
        Me.GbListEM.TabIndex = 9
        Me.GbListEM.TabStop = False
        Me.GbListEM.Text = "Список ЭКВТ"
        '
        'LbNAMER
        '
        Me.LbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNAMER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNAMER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNAMER.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNAMER.Location = New System.Drawing.Point(78, 414)
        Me.LbNAMER.Name = "LbNAMER"
        Me.LbNAMER.Size = New System.Drawing.Size(603, 15)
        Me.LbNAMER.TabIndex = 31
        Me.LbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 414)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(70, 15)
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
        Me.GridDoc.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.GridDoc.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.Firebrick
        Me.GridDoc.CaptionText = "Фильтр включён"
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(8, 107)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(673, 305)
        Me.GridDoc.TabIndex = 17
        Me.GridDoc.TabStop = False
        '
        'TabFilter
        '
        Me.TabFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFilter.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabFilter.Controls.Add(Me.TabNotVisible)
        Me.TabFilter.Controls.Add(Me.TabCurEM)
        Me.TabFilter.Controls.Add(Me.TabPoisk)
        Me.TabFilter.HotTrack = True
        Me.TabFilter.Location = New System.Drawing.Point(4, 19)
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.SelectedIndex = 0
        Me.TabFilter.Size = New System.Drawing.Size(677, 82)
        Me.TabFilter.TabIndex = 9
        '
        'TabNotVisible
        '
        Me.TabNotVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 25)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(669, 53)
        Me.TabNotVisible.TabIndex = 2
        '
        'TabCurEM
        '
        Me.TabCurEM.Controls.Add(Me.GbUslOtbora)
        Me.TabCurEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabCurEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabCurEM.Location = New System.Drawing.Point(4, 25)
        Me.TabCurEM.Name = "TabCurEM"
        Me.TabCurEM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabCurEM.Size = New System.Drawing.Size(669, 53)
        Me.TabCurEM.TabIndex = 0
        Me.TabCurEM.Text = "Текущее ЭКВТ"
        Me.TabCurEM.Visible = False
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnDelReplyInDB)
        Me.GbUslOtbora.Controls.Add(Me.LblImageInDB)
        Me.GbUslOtbora.Controls.Add(Me.btnShowReplyInDB)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(0, 3)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(669, 45)
        Me.GbUslOtbora.TabIndex = 12
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Квитанция о получении ЭКВТ"
        '
        'btnDelReplyInDB
        '
        Me.btnDelReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelReplyInDB.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelReplyInDB.Location = New System.Drawing.Point(633, 15)
        Me.btnDelReplyInDB.Name = "btnDelReplyInDB"
        Me.btnDelReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnDelReplyInDB.TabIndex = 16
        Me.btnDelReplyInDB.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnDelReplyInDB, "Удалить файл квитанции из базы данных  ")
        '
        'LblImageInDB
        '
        Me.LblImageInDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblImageInDB.BackColor = System.Drawing.Color.Transparent
        Me.LblImageInDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblImageInDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblImageInDB.Location = New System.Drawing.Point(8, 16)
        Me.LblImageInDB.Name = "LblImageInDB"
        Me.LblImageInDB.Size = New System.Drawing.Size(589, 20)
        Me.LblImageInDB.TabIndex = 5
        Me.LblImageInDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowReplyInDB
        '
        Me.btnShowReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReplyInDB.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReplyInDB.Location = New System.Drawing.Point(603, 15)
        Me.btnShowReplyInDB.Name = "btnShowReplyInDB"
        Me.btnShowReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReplyInDB.TabIndex = 15
        Me.btnShowReplyInDB.TabStop = False
        Me.btnShowReplyInDB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReplyInDB, "Посмотреть файл квитанции, хранящийся в базе данных")
        '
        'TabPoisk
        '
        Me.TabPoisk.Controls.Add(Me.Label12)
        Me.TabPoisk.Controls.Add(Me.btnFindUp)
        Me.TabPoisk.Controls.Add(Me.btnFindDown)
        Me.TabPoisk.Controls.Add(Me.tbFindText)
        Me.TabPoisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPoisk.Location = New System.Drawing.Point(4, 25)
        Me.TabPoisk.Name = "TabPoisk"
        Me.TabPoisk.Size = New System.Drawing.Size(669, 53)
        Me.TabPoisk.TabIndex = 1
        Me.TabPoisk.Text = "Поиск УК"
        Me.TabPoisk.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 20)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Номер УК"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindUp
        '
        Me.btnFindUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindUp.Image = CType(resources.GetObject("btnFindUp.Image"), System.Drawing.Image)
        Me.btnFindUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindUp.Location = New System.Drawing.Point(409, 28)
        Me.btnFindUp.Name = "btnFindUp"
        Me.btnFindUp.Size = New System.Drawing.Size(120, 22)
        Me.btnFindUp.TabIndex = 16
        Me.btnFindUp.Text = "Найти выше"
        '
        'btnFindDown
        '
        Me.btnFindDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFindDown.Image = CType(resources.GetObject("btnFindDown.Image"), System.Drawing.Image)
        Me.btnFindDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDown.Location = New System.Drawing.Point(409, 5)
        Me.btnFindDown.Name = "btnFindDown"
        Me.btnFindDown.Size = New System.Drawing.Size(120, 22)
        Me.btnFindDown.TabIndex = 15
        Me.btnFindDown.Text = "Найти ниже"
        '
        'tbFindText
        '
        Me.tbFindText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFindText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFindText.Location = New System.Drawing.Point(174, 6)
        Me.tbFindText.MaxLength = 22
        Me.tbFindText.Name = "tbFindText"
        Me.tbFindText.Size = New System.Drawing.Size(227, 20)
        Me.tbFindText.TabIndex = 13
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnKVITOK
        '
        Me.btnKVITOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKVITOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKVITOK.Location = New System.Drawing.Point(15, 586)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(120, 23)
        Me.btnKVITOK.TabIndex = 23
        Me.btnKVITOK.Text = "Приём квитанций"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём квитанций")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbNUM_F_END)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbNUM_F_BEG)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.tbDATE_O_END)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbDATE_O_BEG)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnSelect)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.tbDATE_F_END)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbDATE_F_BEG)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(691, 132)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации"
        '
        'tbNUM_F_END
        '
        Me.tbNUM_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_END.Location = New System.Drawing.Point(520, 15)
        Me.tbNUM_F_END.MaxLength = 3
        Me.tbNUM_F_END.Name = "tbNUM_F_END"
        Me.tbNUM_F_END.Size = New System.Drawing.Size(147, 20)
        Me.tbNUM_F_END.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(483, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 17)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "по"
        '
        'tbNUM_F_BEG
        '
        Me.tbNUM_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_BEG.Location = New System.Drawing.Point(319, 15)
        Me.tbNUM_F_BEG.MaxLength = 3
        Me.tbNUM_F_BEG.Name = "tbNUM_F_BEG"
        Me.tbNUM_F_BEG.Size = New System.Drawing.Size(146, 20)
        Me.tbNUM_F_BEG.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(298, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 21)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "с"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(5, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(287, 20)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Порядковый номер архивного файла за день"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_O_END
        '
        Me.tbDATE_O_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O_END.Location = New System.Drawing.Point(520, 65)
        Me.tbDATE_O_END.MaxLength = 10
        Me.tbDATE_O_END.Name = "tbDATE_O_END"
        Me.tbDATE_O_END.Size = New System.Drawing.Size(147, 20)
        Me.tbDATE_O_END.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(483, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "по"
        '
        'tbDATE_O_BEG
        '
        Me.tbDATE_O_BEG.AcceptsReturn = True
        Me.tbDATE_O_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O_BEG.Location = New System.Drawing.Point(319, 65)
        Me.tbDATE_O_BEG.MaxLength = 10
        Me.tbDATE_O_BEG.Name = "tbDATE_O_BEG"
        Me.tbDATE_O_BEG.Size = New System.Drawing.Size(146, 20)
        Me.tbDATE_O_BEG.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(298, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "с"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(287, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Дата отправки архивного файла в ФТС"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(500, 100)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(168, 23)
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(320, 100)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbDATE_F_END
        '
        Me.tbDATE_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_END.Location = New System.Drawing.Point(520, 40)
        Me.tbDATE_F_END.MaxLength = 10
        Me.tbDATE_F_END.Name = "tbDATE_F_END"
        Me.tbDATE_F_END.Size = New System.Drawing.Size(147, 20)
        Me.tbDATE_F_END.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(483, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbDATE_F_BEG
        '
        Me.tbDATE_F_BEG.AcceptsReturn = True
        Me.tbDATE_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_BEG.Location = New System.Drawing.Point(319, 40)
        Me.tbDATE_F_BEG.MaxLength = 10
        Me.tbDATE_F_BEG.Name = "tbDATE_F_BEG"
        Me.tbDATE_F_BEG.Size = New System.Drawing.Size(146, 20)
        Me.tbDATE_F_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(298, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(286, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования архивного файла"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(704, 612)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.GbListEM)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Журнал регистрации квитанций о получении ЭКВТ"
        Me.GbListEM.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFilter.ResumeLayout(False)
        Me.TabCurEM.ResumeLayout(False)
        Me.GbUslOtbora.ResumeLayout(False)
        Me.TabPoisk.ResumeLayout(False)
        Me.TabPoisk.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents LblImageInDB As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabFilter As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents tbFindText As System.Windows.Forms.TextBox
    Friend WithEvents btnFindUp As System.Windows.Forms.Button
    Friend WithEvents btnFindDown As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnShowReplyInDB As System.Windows.Forms.Button
    Friend WithEvents btnDelReplyInDB As System.Windows.Forms.Button
    Friend WithEvents TabPoisk As System.Windows.Forms.TabPage
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
    Friend WithEvents TabCurEM As System.Windows.Forms.TabPage
    Friend WithEvents GbListEM As System.Windows.Forms.GroupBox
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
End Class
