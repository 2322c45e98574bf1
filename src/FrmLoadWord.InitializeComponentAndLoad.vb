' Lays out a form with a Word-file folder box, per-type check boxes and counts, a read-only grid,
' a protocol folder box and a progress bar. On load, audit users lose the Load and Control
' buttons; the Load button hands off to CkeckBeforLoad.
Imports System.Data.SqlClient
Imports commonlib
Imports commonlib.BASES
Imports commonlib.BASE_ONKO
Imports AppConfig
Imports BCCAS.BcUser
Imports BCCAS.BcDocument
Imports BCCAS.Doc
Imports BCCAS.Data.DbUtils
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports ELSANOR.Common
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoadWord))
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GbXmlFile = New System.Windows.Forms.GroupBox()
        Me.btnRefrech = New System.Windows.Forms.Button()
        Me.BtnFolderWordFiles = New System.Windows.Forms.Button()
        Me.tbPathToWordFiles = New System.Windows.Forms.TextBox()
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowPS = New System.Windows.Forms.Button()
        Me.btnShowSPR_CONFIRM = New System.Windows.Forms.Button()
        Me.BtnFolderProtokol = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnTunerPS = New System.Windows.Forms.Button()
        Me.btnTunerSPR_CONFIRM = New System.Windows.Forms.Button()
        Me.btnShowSPR_VAL_OPR = New System.Windows.Forms.Button()
        Me.btnTunerSPR_VAL_OPR = New System.Windows.Forms.Button()
        Me.btnShowSPR_RUB = New System.Windows.Forms.Button()
        Me.btnTunerSPR_RUB = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnProt = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbPathProtocol = New System.Windows.Forms.TextBox()
        Me.GpStatusBar = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GbXmlContent = New System.Windows.Forms.GroupBox()
        Me.tbCount_SPR_RUB = New System.Windows.Forms.TextBox()
        Me.ChkSPR_RUB = New System.Windows.Forms.CheckBox()
        Me.tbCount_SPR_VAL_OPR = New System.Windows.Forms.TextBox()
        Me.ChkSPR_VAL_OPR = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LbCount = New System.Windows.Forms.Label()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.tbCount_PS = New System.Windows.Forms.TextBox()
        Me.tbCount_SPR_CONFIRM = New System.Windows.Forms.TextBox()
        Me.ChkPS = New System.Windows.Forms.CheckBox()
        Me.ChkSPR_CONFIRM = New System.Windows.Forms.CheckBox()
        Me.btnControl = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnTuner = New System.Windows.Forms.Button()
        Me.GbXmlFile.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GpStatusBar.SuspendLayout()
        Me.GbXmlContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.Location = New System.Drawing.Point(8, 432)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(93, 23)
        Me.btnLoad.TabIndex = 18
        Me.btnLoad.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(690, 432)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Закрыть"
        '
        'GbXmlFile
        '
        Me.GbXmlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbXmlFile.Controls.Add(Me.btnRefrech)
        Me.GbXmlFile.Controls.Add(Me.BtnFolderWordFiles)
        Me.GbXmlFile.Controls.Add(Me.tbPathToWordFiles)
        Me.GbXmlFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlFile.Location = New System.Drawing.Point(8, 8)
        Me.GbXmlFile.Name = "GbXmlFile"
        Me.GbXmlFile.Size = New System.Drawing.Size(778, 48)
        Me.GbXmlFile.TabIndex = 0
        Me.GbXmlFile.TabStop = False
        Me.GbXmlFile.Text = "Путь к каталогу с Word-файлами"
        '
        'btnRefrech
        '
        Me.btnRefrech.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefrech.BackgroundImage = Global.ELSANOR.My.Resources.Resources.img_actionREFRESH_24x24
        Me.btnRefrech.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefrech.Enabled = False
        Me.btnRefrech.Location = New System.Drawing.Point(745, 15)
        Me.btnRefrech.Name = "btnRefrech"
        Me.btnRefrech.Size = New System.Drawing.Size(22, 22)
        Me.btnRefrech.TabIndex = 2
        Me.ToolTip_Comm.SetToolTip(Me.btnRefrech, "Извлечь (перечитать) информацию из Word-файлов")
        '
        'BtnFolderWordFiles
        '
        Me.BtnFolderWordFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderWordFiles.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderWordFiles.Location = New System.Drawing.Point(713, 15)
        Me.BtnFolderWordFiles.Name = "BtnFolderWordFiles"
        Me.BtnFolderWordFiles.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderWordFiles.TabIndex = 1
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderWordFiles, "Выбрать Word-файл для загрузки")
        '
        'tbPathToWordFiles
        '
        Me.tbPathToWordFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToWordFiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbPathToWordFiles.Location = New System.Drawing.Point(8, 16)
        Me.tbPathToWordFiles.Name = "tbPathToWordFiles"
        Me.tbPathToWordFiles.Size = New System.Drawing.Size(699, 20)
        Me.tbPathToWordFiles.TabIndex = 0
        Me.tbPathToWordFiles.TabStop = False
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnShowPS
        '
        Me.btnShowPS.Image = CType(resources.GetObject("btnShowPS.Image"), System.Drawing.Image)
        Me.btnShowPS.Location = New System.Drawing.Point(184, 47)
        Me.btnShowPS.Name = "btnShowPS"
        Me.btnShowPS.Size = New System.Drawing.Size(26, 22)
        Me.btnShowPS.TabIndex = 6
        Me.ToolTip_Comm.SetToolTip(Me.btnShowPS, "Показать ПС из WORD-файлов")
        Me.btnShowPS.Visible = False
        '
        'btnShowSPR_CONFIRM
        '
        Me.btnShowSPR_CONFIRM.Image = CType(resources.GetObject("btnShowSPR_CONFIRM.Image"), System.Drawing.Image)
        Me.btnShowSPR_CONFIRM.Location = New System.Drawing.Point(184, 79)
        Me.btnShowSPR_CONFIRM.Name = "btnShowSPR_CONFIRM"
        Me.btnShowSPR_CONFIRM.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_CONFIRM.TabIndex = 5
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_CONFIRM, "Показать Справки о ПД из WORD-файлов")
        '
        'BtnFolderProtokol
        '
        Me.BtnFolderProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderProtokol.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderProtokol.Location = New System.Drawing.Point(744, 15)
        Me.BtnFolderProtokol.Name = "BtnFolderProtokol"
        Me.BtnFolderProtokol.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderProtokol.TabIndex = 8
        Me.BtnFolderProtokol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderProtokol, "Выбрать каталог для протокола загрузки")
        '
        'btnPrint
        '
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = Global.ELSANOR.My.Resources.Resources.img_FileDOC_16x16
        Me.btnPrint.Location = New System.Drawing.Point(216, 16)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(26, 22)
        Me.btnPrint.TabIndex = 57
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip_Comm.SetToolTip(Me.btnPrint, "Просмотреть ")
        '
        'btnTunerPS
        '
        Me.btnTunerPS.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerPS.Location = New System.Drawing.Point(216, 47)
        Me.btnTunerPS.Name = "btnTunerPS"
        Me.btnTunerPS.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerPS.TabIndex = 58
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerPS, "Настроить загрузку ПС")
        Me.btnTunerPS.Visible = False
        '
        'btnTunerSPR_CONFIRM
        '
        Me.btnTunerSPR_CONFIRM.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerSPR_CONFIRM.Location = New System.Drawing.Point(216, 79)
        Me.btnTunerSPR_CONFIRM.Name = "btnTunerSPR_CONFIRM"
        Me.btnTunerSPR_CONFIRM.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerSPR_CONFIRM.TabIndex = 59
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerSPR_CONFIRM, "Настроить загрузку СПД (ПД)")
        '
        'btnShowSPR_VAL_OPR
        '
        Me.btnShowSPR_VAL_OPR.Image = CType(resources.GetObject("btnShowSPR_VAL_OPR.Image"), System.Drawing.Image)
        Me.btnShowSPR_VAL_OPR.Location = New System.Drawing.Point(184, 111)
        Me.btnShowSPR_VAL_OPR.Name = "btnShowSPR_VAL_OPR"
        Me.btnShowSPR_VAL_OPR.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_VAL_OPR.TabIndex = 64
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_VAL_OPR, "Показать Справки о ВО из WORD-файлов")
        '
        'btnTunerSPR_VAL_OPR
        '
        Me.btnTunerSPR_VAL_OPR.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerSPR_VAL_OPR.Location = New System.Drawing.Point(216, 111)
        Me.btnTunerSPR_VAL_OPR.Name = "btnTunerSPR_VAL_OPR"
        Me.btnTunerSPR_VAL_OPR.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerSPR_VAL_OPR.TabIndex = 65
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerSPR_VAL_OPR, "Настроить загрузку СВО (ВО)")
        '
        'btnShowSPR_RUB
        '
        Me.btnShowSPR_RUB.Image = CType(resources.GetObject("btnShowSPR_RUB.Image"), System.Drawing.Image)
        Me.btnShowSPR_RUB.Location = New System.Drawing.Point(184, 143)
        Me.btnShowSPR_RUB.Name = "btnShowSPR_RUB"
        Me.btnShowSPR_RUB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_RUB.TabIndex = 68
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_RUB, "Показать Справки о ПВРФ из WORD-файлов")
        Me.btnShowSPR_RUB.Visible = False
        '
        'btnTunerSPR_RUB
        '
        Me.btnTunerSPR_RUB.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerSPR_RUB.Location = New System.Drawing.Point(216, 143)
        Me.btnTunerSPR_RUB.Name = "btnTunerSPR_RUB"
        Me.btnTunerSPR_RUB.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerSPR_RUB.TabIndex = 69
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerSPR_RUB, "Настроить загрузку СПВРФ (ПВРФ)")
        Me.btnTunerSPR_RUB.Visible = False
        '
        'btnProt
        '
        Me.btnProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProt.Location = New System.Drawing.Point(216, 432)
        Me.btnProt.Name = "btnProt"
        Me.btnProt.Size = New System.Drawing.Size(93, 23)
        Me.btnProt.TabIndex = 19
        Me.btnProt.Text = "Протокол"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbPathProtocol)
        Me.GroupBox2.Controls.Add(Me.BtnFolderProtokol)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 333)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 48)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Каталог для  протокола  загрузки"
        '
        'tbPathProtocol
        '
        Me.tbPathProtocol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathProtocol.Location = New System.Drawing.Point(8, 16)
        Me.tbPathProtocol.Name = "tbPathProtocol"
        Me.tbPathProtocol.ReadOnly = True
        Me.tbPathProtocol.Size = New System.Drawing.Size(730, 20)
        Me.tbPathProtocol.TabIndex = 9
        Me.tbPathProtocol.TabStop = False
        '
        'GpStatusBar
        '
        Me.GpStatusBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GpStatusBar.Controls.Add(Me.ProgressBar1)
        Me.GpStatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GpStatusBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GpStatusBar.Location = New System.Drawing.Point(7, 381)
        Me.GpStatusBar.Name = "GpStatusBar"
        Me.GpStatusBar.Size = New System.Drawing.Size(778, 42)
        Me.GpStatusBar.TabIndex = 9
        Me.GpStatusBar.TabStop = False
        Me.GpStatusBar.Text = "Индикатор выполнения процесса "
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(762, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 10
        '
        'GbXmlContent
        '
        Me.GbXmlContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbXmlContent.Controls.Add(Me.btnTunerSPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.tbCount_SPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_RUB)
        Me.GbXmlContent.Controls.Add(Me.btnTunerSPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.tbCount_SPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_VAL_OPR)
        Me.GbXmlContent.Controls.Add(Me.LinkLabel1)
        Me.GbXmlContent.Controls.Add(Me.btnTunerSPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.btnTunerPS)
        Me.GbXmlContent.Controls.Add(Me.btnPrint)
        Me.GbXmlContent.Controls.Add(Me.LbCount)
        Me.GbXmlContent.Controls.Add(Me.GridDoc)
        Me.GbXmlContent.Controls.Add(Me.btnShowPS)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.tbCount_PS)
        Me.GbXmlContent.Controls.Add(Me.tbCount_SPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.ChkPS)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_CONFIRM)
        Me.GbXmlContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlContent.Location = New System.Drawing.Point(8, 56)
        Me.GbXmlContent.Name = "GbXmlContent"
        Me.GbXmlContent.Size = New System.Drawing.Size(778, 277)
        Me.GbXmlContent.TabIndex = 2
        Me.GbXmlContent.TabStop = False
        '
        'tbCount_SPR_RUB
        '
        Me.tbCount_SPR_RUB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_SPR_RUB.Location = New System.Drawing.Point(136, 144)
        Me.tbCount_SPR_RUB.MaxLength = 300
        Me.tbCount_SPR_RUB.Name = "tbCount_SPR_RUB"
        Me.tbCount_SPR_RUB.ReadOnly = True
        Me.tbCount_SPR_RUB.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_SPR_RUB.TabIndex = 67
        Me.tbCount_SPR_RUB.TabStop = False
        Me.tbCount_SPR_RUB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbCount_SPR_RUB.Visible = False
        '
        'ChkSPR_RUB
        '
        Me.ChkSPR_RUB.BackColor = System.Drawing.Color.Silver
        Me.ChkSPR_RUB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_RUB.Location = New System.Drawing.Point(8, 144)
        Me.ChkSPR_RUB.Name = "ChkSPR_RUB"
        Me.ChkSPR_RUB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_RUB.Size = New System.Drawing.Size(120, 20)
        Me.ChkSPR_RUB.TabIndex = 66
        Me.ChkSPR_RUB.Tag = "SPR_RUB"
        Me.ChkSPR_RUB.Text = "СоПВ РФ"
        Me.ChkSPR_RUB.UseVisualStyleBackColor = False
        Me.ChkSPR_RUB.Visible = False
        '
        'tbCount_SPR_VAL_OPR
        '
        Me.tbCount_SPR_VAL_OPR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_SPR_VAL_OPR.Location = New System.Drawing.Point(136, 112)
        Me.tbCount_SPR_VAL_OPR.MaxLength = 300
        Me.tbCount_SPR_VAL_OPR.Name = "tbCount_SPR_VAL_OPR"
        Me.tbCount_SPR_VAL_OPR.ReadOnly = True
        Me.tbCount_SPR_VAL_OPR.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_SPR_VAL_OPR.TabIndex = 63
        Me.tbCount_SPR_VAL_OPR.TabStop = False
        Me.tbCount_SPR_VAL_OPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkSPR_VAL_OPR
        '
        Me.ChkSPR_VAL_OPR.BackColor = System.Drawing.Color.Silver
        Me.ChkSPR_VAL_OPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_VAL_OPR.Location = New System.Drawing.Point(8, 112)
        Me.ChkSPR_VAL_OPR.Name = "ChkSPR_VAL_OPR"
        Me.ChkSPR_VAL_OPR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_VAL_OPR.Size = New System.Drawing.Size(120, 20)
        Me.ChkSPR_VAL_OPR.TabIndex = 62
        Me.ChkSPR_VAL_OPR.Tag = "SPR_VAL_OPR"
        Me.ChkSPR_VAL_OPR.Text = "СВО"
        Me.ChkSPR_VAL_OPR.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel1.Location = New System.Drawing.Point(248, 248)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(504, 23)
        Me.LinkLabel1.TabIndex = 61
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Внимание! При изменении информации в Word-файлах, их необходимо перечитать"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(248, 232)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(520, 14)
        Me.LbCount.TabIndex = 36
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
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(248, 16)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(520, 216)
        Me.GridDoc.TabIndex = 12
        Me.GridDoc.TabStop = False
        '
        'tbCount_PS
        '
        Me.tbCount_PS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_PS.Location = New System.Drawing.Point(136, 48)
        Me.tbCount_PS.MaxLength = 300
        Me.tbCount_PS.Name = "tbCount_PS"
        Me.tbCount_PS.ReadOnly = True
        Me.tbCount_PS.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_PS.TabIndex = 10
        Me.tbCount_PS.TabStop = False
        Me.tbCount_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbCount_PS.Visible = False
        '
        'tbCount_SPR_CONFIRM
        '
        Me.tbCount_SPR_CONFIRM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_SPR_CONFIRM.Location = New System.Drawing.Point(136, 80)
        Me.tbCount_SPR_CONFIRM.MaxLength = 300
        Me.tbCount_SPR_CONFIRM.Name = "tbCount_SPR_CONFIRM"
        Me.tbCount_SPR_CONFIRM.ReadOnly = True
        Me.tbCount_SPR_CONFIRM.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_SPR_CONFIRM.TabIndex = 4
        Me.tbCount_SPR_CONFIRM.TabStop = False
        Me.tbCount_SPR_CONFIRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkPS
        '
        Me.ChkPS.BackColor = System.Drawing.Color.Silver
        Me.ChkPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPS.Location = New System.Drawing.Point(8, 48)
        Me.ChkPS.Name = "ChkPS"
        Me.ChkPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPS.Size = New System.Drawing.Size(120, 20)
        Me.ChkPS.TabIndex = 4
        Me.ChkPS.Tag = "PS"
        Me.ChkPS.Text = "ПС"
        Me.ChkPS.UseVisualStyleBackColor = False
        Me.ChkPS.Visible = False
        '
        'ChkSPR_CONFIRM
        '
        Me.ChkSPR_CONFIRM.BackColor = System.Drawing.Color.Silver
        Me.ChkSPR_CONFIRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_CONFIRM.Location = New System.Drawing.Point(8, 80)
        Me.ChkSPR_CONFIRM.Name = "ChkSPR_CONFIRM"
        Me.ChkSPR_CONFIRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_CONFIRM.Size = New System.Drawing.Size(120, 20)
        Me.ChkSPR_CONFIRM.TabIndex = 3
        Me.ChkSPR_CONFIRM.Tag = "SPR_CONFIRM"
        Me.ChkSPR_CONFIRM.Text = "СПД"
        Me.ChkSPR_CONFIRM.UseVisualStyleBackColor = False
        '
        'btnControl
        '
        Me.btnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnControl.Location = New System.Drawing.Point(112, 432)
        Me.btnControl.Name = "btnControl"
        Me.btnControl.Size = New System.Drawing.Size(93, 23)
        Me.btnControl.TabIndex = 23
        Me.btnControl.Text = "Контроль"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Location = New System.Drawing.Point(320, 432)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(93, 23)
        Me.btnTuner.TabIndex = 24
        Me.btnTuner.Text = "Настройка"
        '
        'FrmLoadWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(792, 466)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.btnControl)
        Me.Controls.Add(Me.GbXmlContent)
        Me.Controls.Add(Me.GpStatusBar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnProt)
        Me.Controls.Add(Me.GbXmlFile)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLoad)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmLoadWord"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Загрузка информации из Word-файлов формата АСВКБ"
        Me.GbXmlFile.ResumeLayout(False)
        Me.GbXmlFile.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GpStatusBar.ResumeLayout(False)
        Me.GbXmlContent.ResumeLayout(False)
        Me.GbXmlContent.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private Sub FrmLoadWord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then
            btnLoad.Enabled = False
            btnControl.Enabled = False
        End If
        GridDoc.CaptionVisible = False
        ClearForm()
        ' The saved protocol folder is shown only if it still exists.
        If System.IO.Directory.Exists(gPathProtokol) Then
            tbPathProtocol.Text = gPathProtokol
        End If
        ClearGlobalPerem()
        SetLabelsBold(Me)

    End Sub


    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        CkeckBeforLoad(False)
    End Sub

End Class
