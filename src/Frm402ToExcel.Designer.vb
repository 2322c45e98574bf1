<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm402ToExcel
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbNaprav As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbPathToDOC As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ChkIncludeHader As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lbSchetOrPS As System.Windows.Forms.Label
    Friend WithEvents btnFindSchet As System.Windows.Forms.Button
    Friend WithEvents ChkListVID_USLUG As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_C As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbNameV As System.Windows.Forms.TextBox
    Friend WithEvents cmbKVAL As System.Windows.Forms.ComboBox
    Friend WithEvents TTKodUsl As System.Windows.Forms.ToolTip
    Friend WithEvents ChkOpenInExcel As System.Windows.Forms.CheckBox
    Friend WithEvents tbKodValwSchet As System.Windows.Forms.TextBox
    Friend WithEvents TabKod402 As System.Windows.Forms.TabControl
    Friend WithEvents TabVID_USLUG As System.Windows.Forms.TabPage
    Friend WithEvents TabF402_KODOP As System.Windows.Forms.TabPage
    Friend WithEvents ChkListF402_KODOP As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabNull As System.Windows.Forms.TabPage
    Friend WithEvents btnMonth_DREF_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DREF_PO As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm402ToExcel))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabKod402 = New System.Windows.Forms.TabControl
        Me.TabNull = New System.Windows.Forms.TabPage
        Me.TabVID_USLUG = New System.Windows.Forms.TabPage
        Me.ChkListVID_USLUG = New System.Windows.Forms.CheckedListBox
        Me.TabF402_KODOP = New System.Windows.Forms.TabPage
        Me.ChkListF402_KODOP = New System.Windows.Forms.CheckedListBox
        Me.tbKodValwSchet = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DREF_C = New System.Windows.Forms.Button
        Me.btnMonth_DREF_PO = New System.Windows.Forms.Button
        Me.tbNameV = New System.Windows.Forms.TextBox
        Me.cmbKVAL = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDREF_PO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDREF_C = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.cmbNaprav = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAccounts = New System.Windows.Forms.ComboBox
        Me.lbSchetOrPS = New System.Windows.Forms.Label
        Me.btnFindSchet = New System.Windows.Forms.Button
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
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
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.TabKod402.SuspendLayout()
        Me.TabVID_USLUG.SuspendLayout()
        Me.TabF402_KODOP.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.GroupBox2.Controls.Add(Me.TabKod402)
        Me.GroupBox2.Controls.Add(Me.tbKodValwSchet)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.cmbNaprav)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbAccounts)
        Me.GroupBox2.Controls.Add(Me.lbSchetOrPS)
        Me.GroupBox2.Controls.Add(Me.btnFindSchet)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(576, 392)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'TabKod402
        '
        Me.TabKod402.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabKod402.Controls.Add(Me.TabNull)
        Me.TabKod402.Controls.Add(Me.TabVID_USLUG)
        Me.TabKod402.Controls.Add(Me.TabF402_KODOP)
        Me.TabKod402.Location = New System.Drawing.Point(8, 192)
        Me.TabKod402.Name = "TabKod402"
        Me.TabKod402.SelectedIndex = 0
        Me.TabKod402.Size = New System.Drawing.Size(432, 192)
        Me.TabKod402.TabIndex = 50
        '
        'TabNull
        '
        Me.TabNull.Location = New System.Drawing.Point(4, 22)
        Me.TabNull.Name = "TabNull"
        Me.TabNull.Size = New System.Drawing.Size(424, 166)
        Me.TabNull.TabIndex = 2
        Me.TabNull.Text = "TabNull"
        '
        'TabVID_USLUG
        '
        Me.TabVID_USLUG.Controls.Add(Me.ChkListVID_USLUG)
        Me.TabVID_USLUG.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TabVID_USLUG.Location = New System.Drawing.Point(4, 22)
        Me.TabVID_USLUG.Name = "TabVID_USLUG"
        Me.TabVID_USLUG.Size = New System.Drawing.Size(424, 166)
        Me.TabVID_USLUG.TabIndex = 0
        Me.TabVID_USLUG.Text = "Код вида работ, услуг"
        '
        'ChkListVID_USLUG
        '
        Me.ChkListVID_USLUG.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListVID_USLUG.CheckOnClick = True
        Me.ChkListVID_USLUG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkListVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListVID_USLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListVID_USLUG.HorizontalScrollbar = True
        Me.ChkListVID_USLUG.Location = New System.Drawing.Point(0, 0)
        Me.ChkListVID_USLUG.Name = "ChkListVID_USLUG"
        Me.ChkListVID_USLUG.Size = New System.Drawing.Size(424, 166)
        Me.ChkListVID_USLUG.TabIndex = 11
        '
        'TabF402_KODOP
        '
        Me.TabF402_KODOP.Controls.Add(Me.ChkListF402_KODOP)
        Me.TabF402_KODOP.Location = New System.Drawing.Point(4, 22)
        Me.TabF402_KODOP.Name = "TabF402_KODOP"
        Me.TabF402_KODOP.Size = New System.Drawing.Size(424, 166)
        Me.TabF402_KODOP.TabIndex = 1
        Me.TabF402_KODOP.Text = "Код вида операции"
        '
        'ChkListF402_KODOP
        '
        Me.ChkListF402_KODOP.BackColor = System.Drawing.SystemColors.Control
        Me.ChkListF402_KODOP.CheckOnClick = True
        Me.ChkListF402_KODOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkListF402_KODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkListF402_KODOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkListF402_KODOP.HorizontalScrollbar = True
        Me.ChkListF402_KODOP.Location = New System.Drawing.Point(0, 0)
        Me.ChkListF402_KODOP.Name = "ChkListF402_KODOP"
        Me.ChkListF402_KODOP.Size = New System.Drawing.Size(424, 166)
        Me.ChkListF402_KODOP.TabIndex = 12
        '
        'tbKodValwSchet
        '
        Me.tbKodValwSchet.Enabled = False
        Me.tbKodValwSchet.Location = New System.Drawing.Point(184, 45)
        Me.tbKodValwSchet.MaxLength = 0
        Me.tbKodValwSchet.Name = "tbKodValwSchet"
        Me.tbKodValwSchet.Size = New System.Drawing.Size(88, 20)
        Me.tbKodValwSchet.TabIndex = 49
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DREF_C)
        Me.GroupBox1.Controls.Add(Me.btnMonth_DREF_PO)
        Me.GroupBox1.Controls.Add(Me.tbNameV)
        Me.GroupBox1.Controls.Add(Me.cmbKVAL)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtDREF_PO)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtDREF_C)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 80)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Зачисление (списание) денежных средств на корреспондентский счет"
        '
        'btnMonth_DREF_C
        '
        Me.btnMonth_DREF_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_C.Location = New System.Drawing.Point(319, 19)
        Me.btnMonth_DREF_C.Name = "btnMonth_DREF_C"
        Me.btnMonth_DREF_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_C.TabIndex = 133
        Me.btnMonth_DREF_C.TabStop = False
        '
        'btnMonth_DREF_PO
        '
        Me.btnMonth_DREF_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_PO.Location = New System.Drawing.Point(527, 19)
        Me.btnMonth_DREF_PO.Name = "btnMonth_DREF_PO"
        Me.btnMonth_DREF_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_PO.TabIndex = 132
        Me.btnMonth_DREF_PO.TabStop = False
        '
        'tbNameV
        '
        Me.tbNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameV.Enabled = False
        Me.tbNameV.Location = New System.Drawing.Point(272, 45)
        Me.tbNameV.Name = "tbNameV"
        Me.tbNameV.Size = New System.Drawing.Size(280, 20)
        Me.tbNameV.TabIndex = 9
        '
        'cmbKVAL
        '
        Me.cmbKVAL.Location = New System.Drawing.Point(176, 45)
        Me.cmbKVAL.MaxLength = 3
        Me.cmbKVAL.Name = "cmbKVAL"
        Me.cmbKVAL.Size = New System.Drawing.Size(88, 21)
        Me.cmbKVAL.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 20)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Код валюты"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDREF_PO
        '
        Me.txtDREF_PO.Location = New System.Drawing.Point(384, 20)
        Me.txtDREF_PO.MaxLength = 10
        Me.txtDREF_PO.Name = "txtDREF_PO"
        Me.txtDREF_PO.Size = New System.Drawing.Size(139, 20)
        Me.txtDREF_PO.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(359, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "по"
        '
        'txtDREF_C
        '
        Me.txtDREF_C.Location = New System.Drawing.Point(192, 20)
        Me.txtDREF_C.MaxLength = 10
        Me.txtDREF_C.Name = "txtDREF_C"
        Me.txtDREF_C.Size = New System.Drawing.Size(123, 20)
        Me.txtDREF_C.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(176, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Дата валютирования "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnUnSelectAll)
        Me.GroupBox3.Controls.Add(Me.btnSelectAll)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(448, 208)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 176)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAll.Location = New System.Drawing.Point(16, 48)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(93, 23)
        Me.btnUnSelectAll.TabIndex = 14
        Me.btnUnSelectAll.Text = "Отменить все"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAll.Location = New System.Drawing.Point(16, 19)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectAll.TabIndex = 13
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'cmbNaprav
        '
        Me.cmbNaprav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNaprav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaprav.Location = New System.Drawing.Point(184, 160)
        Me.cmbNaprav.Name = "cmbNaprav"
        Me.cmbNaprav.Size = New System.Drawing.Size(384, 21)
        Me.cmbNaprav.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 20)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Код направления платежа"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAccounts
        '
        Me.cmbAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbAccounts.ItemHeight = 13
        Me.cmbAccounts.Location = New System.Drawing.Point(280, 45)
        Me.cmbAccounts.Name = "cmbAccounts"
        Me.cmbAccounts.Size = New System.Drawing.Size(256, 21)
        Me.cmbAccounts.TabIndex = 3
        '
        'lbSchetOrPS
        '
        Me.lbSchetOrPS.BackColor = System.Drawing.Color.Silver
        Me.lbSchetOrPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSchetOrPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbSchetOrPS.Location = New System.Drawing.Point(8, 45)
        Me.lbSchetOrPS.Name = "lbSchetOrPS"
        Me.lbSchetOrPS.Size = New System.Drawing.Size(168, 20)
        Me.lbSchetOrPS.TabIndex = 46
        Me.lbSchetOrPS.Text = "Номер счета"
        Me.lbSchetOrPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindSchet
        '
        Me.btnFindSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindSchet.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindSchet.Location = New System.Drawing.Point(544, 44)
        Me.btnFindSchet.Name = "btnFindSchet"
        Me.btnFindSchet.Size = New System.Drawing.Size(26, 23)
        Me.btnFindSchet.TabIndex = 4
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
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Клиент Банка"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(488, 504)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "Закрыть"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(8, 504)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 20
        Me.btnRun.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(112, 504)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 21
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
        Me.GroupBox9.Location = New System.Drawing.Point(8, 408)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(576, 88)
        Me.GroupBox9.TabIndex = 15
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Полный путь и имя XLS файла "
        '
        'ChkOpenInExcel
        '
        Me.ChkOpenInExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkOpenInExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkOpenInExcel.Location = New System.Drawing.Point(8, 64)
        Me.ChkOpenInExcel.Name = "ChkOpenInExcel"
        Me.ChkOpenInExcel.Size = New System.Drawing.Size(264, 20)
        Me.ChkOpenInExcel.TabIndex = 19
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
        Me.ChkIncludeHader.TabIndex = 18
        Me.ChkIncludeHader.Text = "Включить заголовки столбцов"
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(544, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 17
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToDOC
        '
        Me.tbPathToDOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToDOC.Location = New System.Drawing.Point(8, 16)
        Me.tbPathToDOC.Name = "tbPathToDOC"
        Me.tbPathToDOC.Size = New System.Drawing.Size(528, 20)
        Me.tbPathToDOC.TabIndex = 16
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 532)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(590, 32)
        Me.StatusBar1.TabIndex = 23
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 573
        '
        'Frm402ToExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(590, 564)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm402ToExcel"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Экспорт информации в MS Excel  (без агрегации платежей)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabKod402.ResumeLayout(False)
        Me.TabVID_USLUG.ResumeLayout(False)
        Me.TabF402_KODOP.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
