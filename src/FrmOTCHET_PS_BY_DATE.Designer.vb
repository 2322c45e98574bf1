<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTCHET_PS_BY_DATE
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkTimeRun As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPS_CLOSE_HAND As System.Windows.Forms.CheckBox
    Friend WithEvents chkPS_MOD_HAND As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_Date As System.Windows.Forms.Button
    Friend WithEvents tbDate As System.Windows.Forms.TextBox
    Friend WithEvents dtTimeStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents gridPS As BCCAS.Data.GridView
    Friend WithEvents TabMode As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabHand As System.Windows.Forms.TabPage
    Friend WithEvents TabAuto As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathToFile_AUTO As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser_AUTO As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPS_CLOSE_AUTO As System.Windows.Forms.CheckBox
    Friend WithEvents chkPS_MOD_AUTO As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveTuner As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents lbD_LAST_TIME As System.Windows.Forms.Label
    Friend WithEvents btnProtokol As System.Windows.Forms.Button

    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RES_INN As BCCAS.Data.GridViewTextBoxColumn

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents TTForcmbKodContract As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser_HAND As System.Windows.Forms.Button
    Friend WithEvents tbPathToFile_HAND As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnMonth_Date = New System.Windows.Forms.Button
        Me.tbDate = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkPS_CLOSE_HAND = New System.Windows.Forms.CheckBox
        Me.chkPS_MOD_HAND = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.BtnFilter = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.TTForcmbKodContract = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbPathToFile_HAND = New System.Windows.Forms.TextBox
        Me.BtnFolderBrowser_HAND = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbD_LAST_TIME = New System.Windows.Forms.Label
        Me.dtTimeStart = New System.Windows.Forms.DateTimePicker
        Me.ChkTimeRun = New System.Windows.Forms.CheckBox
        Me.gridPS = New BCCAS.Data.GridView
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.RES_INN = New BCCAS.Data.GridViewTextBoxColumn
        Me.TabMode = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.TabHand = New System.Windows.Forms.TabPage
        Me.btnProtokol = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.TabAuto = New System.Windows.Forms.TabPage
        Me.btnSaveTuner = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.tbPathToFile_AUTO = New System.Windows.Forms.TextBox
        Me.BtnFolderBrowser_AUTO = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkPS_CLOSE_AUTO = New System.Windows.Forms.CheckBox
        Me.chkPS_MOD_AUTO = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMode.SuspendLayout()
        Me.TabHand.SuspendLayout()
        Me.TabAuto.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnFindG)
        Me.GroupBox1.Controls.Add(Me.cmbGroups)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.Controls.Add(Me.BtnFilter)
        Me.GroupBox1.Controls.Add(Me.BtnClear)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(608, 218)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(568, 16)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 5
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbGroups.ItemHeight = 13
        Me.cmbGroups.Location = New System.Drawing.Point(167, 17)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(393, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnMonth_Date)
        Me.GroupBox4.Controls.Add(Me.tbDate)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.chkPS_CLOSE_HAND)
        Me.GroupBox4.Controls.Add(Me.chkPS_MOD_HAND)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 71)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(586, 101)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Условия отбора информации по УК"
        '
        'btnMonth_Date
        '
        Me.btnMonth_Date.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_Date.Location = New System.Drawing.Point(287, 69)
        Me.btnMonth_Date.Name = "btnMonth_Date"
        Me.btnMonth_Date.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_Date.TabIndex = 12
        Me.btnMonth_Date.TabStop = False
        '
        'tbDate
        '
        Me.tbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDate.Location = New System.Drawing.Point(159, 70)
        Me.tbDate.MaxLength = 10
        Me.tbDate.Name = "tbDate"
        Me.tbDate.Size = New System.Drawing.Size(122, 20)
        Me.tbDate.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(23, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "На дату"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPS_CLOSE_HAND
        '
        Me.chkPS_CLOSE_HAND.Checked = True
        Me.chkPS_CLOSE_HAND.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPS_CLOSE_HAND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPS_CLOSE_HAND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPS_CLOSE_HAND.Location = New System.Drawing.Point(8, 45)
        Me.chkPS_CLOSE_HAND.Name = "chkPS_CLOSE_HAND"
        Me.chkPS_CLOSE_HAND.Size = New System.Drawing.Size(337, 20)
        Me.chkPS_CLOSE_HAND.TabIndex = 10
        Me.chkPS_CLOSE_HAND.Text = "Снятые с учёта УК"
        '
        'chkPS_MOD_HAND
        '
        Me.chkPS_MOD_HAND.Checked = True
        Me.chkPS_MOD_HAND.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPS_MOD_HAND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPS_MOD_HAND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPS_MOD_HAND.Location = New System.Drawing.Point(8, 19)
        Me.chkPS_MOD_HAND.Name = "chkPS_MOD_HAND"
        Me.chkPS_MOD_HAND.Size = New System.Drawing.Size(337, 20)
        Me.chkPS_MOD_HAND.TabIndex = 9
        Me.chkPS_MOD_HAND.Text = "УК, в которые вносились изменения"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(153, 20)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(167, 44)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(393, 21)
        Me.cmbResidents.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 20)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(568, 43)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 7
        Me.btnFindResident.TabStop = False
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnFilter.Location = New System.Drawing.Point(420, 183)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(174, 23)
        Me.BtnFilter.TabIndex = 14
        Me.BtnFilter.Text = "Применить условия отбора"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClear.Location = New System.Drawing.Point(8, 183)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(174, 23)
        Me.BtnClear.TabIndex = 13
        Me.BtnClear.Text = "Очистить условия отбора"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(465, 622)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(174, 23)
        Me.BtnExit.TabIndex = 36
        Me.BtnExit.Text = "Закрыть"
        '
        'TTForcmbKodContract
        '
        Me.TTForcmbKodContract.AutoPopDelay = 15000
        Me.TTForcmbKodContract.InitialDelay = 500
        Me.TTForcmbKodContract.ReshowDelay = 100
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(10, 534)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(118, 23)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Выполнить"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbPathToFile_HAND)
        Me.GroupBox3.Controls.Add(Me.BtnFolderBrowser_HAND)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(11, 229)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(608, 48)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Путь к каталогу с УК"
        '
        'tbPathToFile_HAND
        '
        Me.tbPathToFile_HAND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile_HAND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPathToFile_HAND.Location = New System.Drawing.Point(8, 19)
        Me.tbPathToFile_HAND.Name = "tbPathToFile_HAND"
        Me.tbPathToFile_HAND.ReadOnly = True
        Me.tbPathToFile_HAND.Size = New System.Drawing.Size(552, 20)
        Me.tbPathToFile_HAND.TabIndex = 16
        Me.tbPathToFile_HAND.TabStop = False
        '
        'BtnFolderBrowser_HAND
        '
        Me.BtnFolderBrowser_HAND.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser_HAND.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser_HAND.Location = New System.Drawing.Point(568, 18)
        Me.BtnFolderBrowser_HAND.Name = "BtnFolderBrowser_HAND"
        Me.BtnFolderBrowser_HAND.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser_HAND.TabIndex = 17
        Me.BtnFolderBrowser_HAND.TabStop = False
        Me.BtnFolderBrowser_HAND.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 564)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(627, 20)
        Me.ProgressBar1.TabIndex = 27
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lbD_LAST_TIME)
        Me.GroupBox2.Controls.Add(Me.dtTimeStart)
        Me.GroupBox2.Controls.Add(Me.ChkTimeRun)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(611, 76)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Формирование отчёта"
        '
        'lbD_LAST_TIME
        '
        Me.lbD_LAST_TIME.AutoSize = True
        Me.lbD_LAST_TIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_LAST_TIME.Location = New System.Drawing.Point(8, 47)
        Me.lbD_LAST_TIME.Name = "lbD_LAST_TIME"
        Me.lbD_LAST_TIME.Size = New System.Drawing.Size(45, 13)
        Me.lbD_LAST_TIME.TabIndex = 3
        Me.lbD_LAST_TIME.Text = "Label1"
        '
        'dtTimeStart
        '
        Me.dtTimeStart.CustomFormat = ""
        Me.dtTimeStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dtTimeStart.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtTimeStart.Location = New System.Drawing.Point(313, 19)
        Me.dtTimeStart.MaxDate = New Date(2079, 1, 1, 0, 0, 0, 0)
        Me.dtTimeStart.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtTimeStart.Name = "dtTimeStart"
        Me.dtTimeStart.ShowUpDown = True
        Me.dtTimeStart.Size = New System.Drawing.Size(96, 20)
        Me.dtTimeStart.TabIndex = 2
        Me.dtTimeStart.Value = New Date(2009, 9, 29, 0, 0, 0, 0)
        '
        'ChkTimeRun
        '
        Me.ChkTimeRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkTimeRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkTimeRun.Location = New System.Drawing.Point(8, 19)
        Me.ChkTimeRun.Name = "ChkTimeRun"
        Me.ChkTimeRun.Size = New System.Drawing.Size(281, 20)
        Me.ChkTimeRun.TabIndex = 1
        Me.ChkTimeRun.Text = "Ежедневное формирование в указанное время"
        '
        'gridPS
        '
        Me.gridPS.AllowUserToAddRows = False
        Me.gridPS.AllowUserToChooseRows = True
        Me.gridPS.AllowUserToDeleteRows = False
        Me.gridPS.AllowUserToOrderColumns = True
        Me.gridPS.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGray
        Me.gridPS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.gridPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.gridPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PS_ID, Me.N_PS, Me.N_KONTR, Me.D_KONTR, Me.TYPE, Me.RES_INN})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPS.DefaultCellStyle = DataGridViewCellStyle33
        Me.gridPS.Legend = Nothing
        Me.gridPS.Location = New System.Drawing.Point(11, 283)
        Me.gridPS.Name = "gridPS"
        Me.gridPS.ReadOnly = True
        Me.gridPS.RowHeadersVisible = False
        Me.gridPS.RowHeadersWidth = 25
        Me.gridPS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPS.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.gridPS.RowTemplate.Height = 19
        Me.gridPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPS.Size = New System.Drawing.Size(607, 245)
        Me.gridPS.TabIndex = 18
        Me.gridPS.TabStop = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle35
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle36
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle37
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 140
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle11
        Me.N_KONTR.HeaderText = "Номер контракта"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 205
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle38
        Me.D_KONTR.HeaderText = "Дата подписания контракта"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        '
        'TYPE
        '
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle39
        Me.TYPE.HeaderText = "Действие"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Width = 130
        '
        'RES_INN
        '
        Me.RES_INN.AllowUserToSee = False
        Me.RES_INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RES_INN.DataPropertyName = "RES_INN"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RES_INN.DefaultCellStyle = DataGridViewCellStyle40
        Me.RES_INN.HeaderText = "RES_INN"
        Me.RES_INN.Name = "RES_INN"
        Me.RES_INN.ReadOnly = True
        Me.RES_INN.Visible = False
        '
        'TabMode
        '
        Me.TabMode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMode.Controls.Add(Me.TabNotVisible)
        Me.TabMode.Controls.Add(Me.TabHand)
        Me.TabMode.Controls.Add(Me.TabAuto)
        Me.TabMode.HotTrack = True
        Me.TabMode.Location = New System.Drawing.Point(4, 6)
        Me.TabMode.Name = "TabMode"
        Me.TabMode.SelectedIndex = 0
        Me.TabMode.Size = New System.Drawing.Size(635, 610)
        Me.TabMode.TabIndex = 34
        Me.TabMode.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(627, 584)
        Me.TabNotVisible.TabIndex = 0
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabHand
        '
        Me.TabHand.Controls.Add(Me.btnProtokol)
        Me.TabHand.Controls.Add(Me.btnView)
        Me.TabHand.Controls.Add(Me.GroupBox1)
        Me.TabHand.Controls.Add(Me.ProgressBar1)
        Me.TabHand.Controls.Add(Me.gridPS)
        Me.TabHand.Controls.Add(Me.btnPrint)
        Me.TabHand.Controls.Add(Me.GroupBox3)
        Me.TabHand.Location = New System.Drawing.Point(4, 22)
        Me.TabHand.Name = "TabHand"
        Me.TabHand.Size = New System.Drawing.Size(627, 584)
        Me.TabHand.TabIndex = 1
        Me.TabHand.Text = "Ручной режим"
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtokol.Location = New System.Drawing.Point(134, 534)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(139, 23)
        Me.btnProtokol.TabIndex = 36
        Me.btnProtokol.Text = "Просмотреть протокол"
        Me.btnProtokol.Visible = False
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnView.Location = New System.Drawing.Point(501, 534)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(118, 23)
        Me.btnView.TabIndex = 35
        Me.btnView.Text = "Просмотреть УК"
        '
        'TabAuto
        '
        Me.TabAuto.Controls.Add(Me.btnSaveTuner)
        Me.TabAuto.Controls.Add(Me.GroupBox6)
        Me.TabAuto.Controls.Add(Me.GroupBox5)
        Me.TabAuto.Controls.Add(Me.GroupBox2)
        Me.TabAuto.Location = New System.Drawing.Point(4, 22)
        Me.TabAuto.Name = "TabAuto"
        Me.TabAuto.Size = New System.Drawing.Size(627, 584)
        Me.TabAuto.TabIndex = 2
        Me.TabAuto.Text = "Автоматический режим"
        '
        'btnSaveTuner
        '
        Me.btnSaveTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSaveTuner.Location = New System.Drawing.Point(8, 246)
        Me.btnSaveTuner.Name = "btnSaveTuner"
        Me.btnSaveTuner.Size = New System.Drawing.Size(174, 23)
        Me.btnSaveTuner.TabIndex = 31
        Me.btnSaveTuner.Text = "Сохранить настройки"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbPathToFile_AUTO)
        Me.GroupBox6.Controls.Add(Me.BtnFolderBrowser_AUTO)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 177)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(611, 48)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Путь к каталогу с УК"
        '
        'tbPathToFile_AUTO
        '
        Me.tbPathToFile_AUTO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile_AUTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPathToFile_AUTO.Location = New System.Drawing.Point(8, 19)
        Me.tbPathToFile_AUTO.Name = "tbPathToFile_AUTO"
        Me.tbPathToFile_AUTO.ReadOnly = True
        Me.tbPathToFile_AUTO.Size = New System.Drawing.Size(566, 20)
        Me.tbPathToFile_AUTO.TabIndex = 14
        Me.tbPathToFile_AUTO.TabStop = False
        '
        'BtnFolderBrowser_AUTO
        '
        Me.BtnFolderBrowser_AUTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser_AUTO.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser_AUTO.Location = New System.Drawing.Point(580, 18)
        Me.BtnFolderBrowser_AUTO.Name = "BtnFolderBrowser_AUTO"
        Me.BtnFolderBrowser_AUTO.Size = New System.Drawing.Size(23, 22)
        Me.BtnFolderBrowser_AUTO.TabIndex = 15
        Me.BtnFolderBrowser_AUTO.TabStop = False
        Me.BtnFolderBrowser_AUTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkPS_CLOSE_AUTO)
        Me.GroupBox5.Controls.Add(Me.chkPS_MOD_AUTO)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 95)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(611, 76)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Условия отбора информации по УК"
        '
        'chkPS_CLOSE_AUTO
        '
        Me.chkPS_CLOSE_AUTO.Checked = True
        Me.chkPS_CLOSE_AUTO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPS_CLOSE_AUTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPS_CLOSE_AUTO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPS_CLOSE_AUTO.Location = New System.Drawing.Point(8, 45)
        Me.chkPS_CLOSE_AUTO.Name = "chkPS_CLOSE_AUTO"
        Me.chkPS_CLOSE_AUTO.Size = New System.Drawing.Size(337, 20)
        Me.chkPS_CLOSE_AUTO.TabIndex = 10
        Me.chkPS_CLOSE_AUTO.Text = "Снятые с учёта УК"
        '
        'chkPS_MOD_AUTO
        '
        Me.chkPS_MOD_AUTO.Checked = True
        Me.chkPS_MOD_AUTO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPS_MOD_AUTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPS_MOD_AUTO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPS_MOD_AUTO.Location = New System.Drawing.Point(8, 19)
        Me.chkPS_MOD_AUTO.Name = "chkPS_MOD_AUTO"
        Me.chkPS_MOD_AUTO.Size = New System.Drawing.Size(337, 20)
        Me.chkPS_MOD_AUTO.TabIndex = 9
        Me.chkPS_MOD_AUTO.Text = "УК, в которые вносились изменения"
        '
        'FrmOTCHET_PS_BY_DATE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(642, 650)
        Me.Controls.Add(Me.TabMode)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "FrmOTCHET_PS_BY_DATE"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "УК на дату"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMode.ResumeLayout(False)
        Me.TabHand.ResumeLayout(False)
        Me.TabAuto.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
