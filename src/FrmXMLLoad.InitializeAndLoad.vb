' Builds the XML-load dialog and checks the inputs before a load starts. On Load the form and
' global state are reset and the saved protocol folder is filled in. The Execute button then needs
' both a file path and a protocol folder. The file is checked with CheckXmlFile, and only then
' does control pass to Load_XML.
Imports System.IO.File
Imports System.IO.Directory
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Xml

Imports System.Xml.XPath
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmXMLLoad))
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbXmlFile = New System.Windows.Forms.GroupBox
        Me.btnFindXmlFile = New System.Windows.Forms.Button
        Me.tbNameXmlFile = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowOPLATA = New System.Windows.Forms.Button
        Me.btnShowSPR_CONFIRM = New System.Windows.Forms.Button
        Me.BtnFolderProtokol = New System.Windows.Forms.Button
        Me.btnShowRESIDENTS = New System.Windows.Forms.Button
        Me.btnShowPS = New System.Windows.Forms.Button
        Me.btnTunerPS = New System.Windows.Forms.Button
        Me.btnTunerOplata = New System.Windows.Forms.Button
        Me.btnTunerResidents = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnProt = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tbPathProtocol = New System.Windows.Forms.TextBox
        Me.GpStatusBar = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GbXmlContent = New System.Windows.Forms.GroupBox
        Me.lbAtten = New System.Windows.Forms.Label
        Me.tbCount_PS = New System.Windows.Forms.TextBox
        Me.ChkPS = New System.Windows.Forms.CheckBox
        Me.tbCount_RESIDENTS = New System.Windows.Forms.TextBox
        Me.ChkRESIDENTS = New System.Windows.Forms.CheckBox
        Me.LbCount = New System.Windows.Forms.Label
        Me.GridDoc = New System.Windows.Forms.DataGrid
        Me.tbCount_OPLATA = New System.Windows.Forms.TextBox
        Me.tbCount_SPR_CONFIRM = New System.Windows.Forms.TextBox
        Me.ChkOPLATA = New System.Windows.Forms.CheckBox
        Me.ChkSPR_CONFIRM = New System.Windows.Forms.CheckBox
        Me.btnTuner = New System.Windows.Forms.Button
        Me.btnControl = New System.Windows.Forms.Button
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
        Me.btnLoad.Location = New System.Drawing.Point(8, 436)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(93, 23)
        Me.btnLoad.TabIndex = 18
        Me.btnLoad.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(634, 436)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Закрыть"
        '
        'GbXmlFile
        '
        Me.GbXmlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbXmlFile.Controls.Add(Me.btnFindXmlFile)
        Me.GbXmlFile.Controls.Add(Me.tbNameXmlFile)
        Me.GbXmlFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlFile.Location = New System.Drawing.Point(8, 8)
        Me.GbXmlFile.Name = "GbXmlFile"
        Me.GbXmlFile.Size = New System.Drawing.Size(722, 48)
        Me.GbXmlFile.TabIndex = 0
        Me.GbXmlFile.TabStop = False
        Me.GbXmlFile.Text = "XML-файл для загрузки"
        '
        'btnFindXmlFile
        '
        Me.btnFindXmlFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindXmlFile.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFindXmlFile.Location = New System.Drawing.Point(686, 15)
        Me.btnFindXmlFile.Name = "btnFindXmlFile"
        Me.btnFindXmlFile.Size = New System.Drawing.Size(26, 22)
        Me.btnFindXmlFile.TabIndex = 1
        Me.ToolTip_Comm.SetToolTip(Me.btnFindXmlFile, "Выбрать XML-файл для загрузки")
        '
        'tbNameXmlFile
        '
        Me.tbNameXmlFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameXmlFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbNameXmlFile.Location = New System.Drawing.Point(8, 16)
        Me.tbNameXmlFile.Name = "tbNameXmlFile"
        Me.tbNameXmlFile.ReadOnly = True
        Me.tbNameXmlFile.Size = New System.Drawing.Size(674, 20)
        Me.tbNameXmlFile.TabIndex = 0
        Me.tbNameXmlFile.TabStop = False
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnShowOPLATA
        '
        Me.btnShowOPLATA.Image = CType(resources.GetObject("btnShowOPLATA.Image"), System.Drawing.Image)
        Me.btnShowOPLATA.Location = New System.Drawing.Point(176, 76)
        Me.btnShowOPLATA.Name = "btnShowOPLATA"
        Me.btnShowOPLATA.Size = New System.Drawing.Size(26, 22)
        Me.btnShowOPLATA.TabIndex = 6
        Me.ToolTip_Comm.SetToolTip(Me.btnShowOPLATA, "Показать Платежи из XML-файла")
        '
        'btnShowSPR_CONFIRM
        '
        Me.btnShowSPR_CONFIRM.Image = CType(resources.GetObject("btnShowSPR_CONFIRM.Image"), System.Drawing.Image)
        Me.btnShowSPR_CONFIRM.Location = New System.Drawing.Point(176, 195)
        Me.btnShowSPR_CONFIRM.Name = "btnShowSPR_CONFIRM"
        Me.btnShowSPR_CONFIRM.Size = New System.Drawing.Size(26, 22)
        Me.btnShowSPR_CONFIRM.TabIndex = 5
        Me.ToolTip_Comm.SetToolTip(Me.btnShowSPR_CONFIRM, "Показать Подтверждающие документы из XML-файла")
        Me.btnShowSPR_CONFIRM.Visible = False
        '
        'BtnFolderProtokol
        '
        Me.BtnFolderProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderProtokol.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderProtokol.Location = New System.Drawing.Point(687, 15)
        Me.BtnFolderProtokol.Name = "BtnFolderProtokol"
        Me.BtnFolderProtokol.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderProtokol.TabIndex = 8
        Me.BtnFolderProtokol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderProtokol, "Выбрать каталог для протокола загрузки")
        '
        'btnShowRESIDENTS
        '
        Me.btnShowRESIDENTS.Image = CType(resources.GetObject("btnShowRESIDENTS.Image"), System.Drawing.Image)
        Me.btnShowRESIDENTS.Location = New System.Drawing.Point(176, 20)
        Me.btnShowRESIDENTS.Name = "btnShowRESIDENTS"
        Me.btnShowRESIDENTS.Size = New System.Drawing.Size(26, 22)
        Me.btnShowRESIDENTS.TabIndex = 39
        Me.ToolTip_Comm.SetToolTip(Me.btnShowRESIDENTS, "Показать Клиентов Банка из XML-файла")
        '
        'btnShowPS
        '
        Me.btnShowPS.Image = CType(resources.GetObject("btnShowPS.Image"), System.Drawing.Image)
        Me.btnShowPS.Location = New System.Drawing.Point(176, 47)
        Me.btnShowPS.Name = "btnShowPS"
        Me.btnShowPS.Size = New System.Drawing.Size(26, 22)
        Me.btnShowPS.TabIndex = 41
        Me.ToolTip_Comm.SetToolTip(Me.btnShowPS, "Показать УК из XML-файла")
        '
        'btnTunerPS
        '
        Me.btnTunerPS.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerPS.Location = New System.Drawing.Point(208, 47)
        Me.btnTunerPS.Name = "btnTunerPS"
        Me.btnTunerPS.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerPS.TabIndex = 59
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerPS, "Настроить загрузку УК")
        '
        'btnTunerOplata
        '
        Me.btnTunerOplata.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerOplata.Location = New System.Drawing.Point(208, 76)
        Me.btnTunerOplata.Name = "btnTunerOplata"
        Me.btnTunerOplata.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerOplata.TabIndex = 60
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerOplata, "Настроить загрузку Платежей")
        '
        'btnTunerResidents
        '
        Me.btnTunerResidents.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerResidents.Location = New System.Drawing.Point(208, 20)
        Me.btnTunerResidents.Name = "btnTunerResidents"
        Me.btnTunerResidents.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerResidents.TabIndex = 61
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerResidents, "Настроить загрузку Клиентов Банка")
        '
        'btnProt
        '
        Me.btnProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProt.Location = New System.Drawing.Point(216, 436)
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
        Me.GroupBox2.Location = New System.Drawing.Point(8, 337)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(722, 48)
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
        Me.tbPathProtocol.Size = New System.Drawing.Size(674, 20)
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
        Me.GpStatusBar.Location = New System.Drawing.Point(7, 385)
        Me.GpStatusBar.Name = "GpStatusBar"
        Me.GpStatusBar.Size = New System.Drawing.Size(722, 42)
        Me.GpStatusBar.TabIndex = 9
        Me.GpStatusBar.TabStop = False
        Me.GpStatusBar.Text = "Индикатор выполнения процесса загрузки"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(706, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 10
        '
        'GbXmlContent
        '
        Me.GbXmlContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbXmlContent.Controls.Add(Me.lbAtten)
        Me.GbXmlContent.Controls.Add(Me.btnTunerResidents)
        Me.GbXmlContent.Controls.Add(Me.btnTunerOplata)
        Me.GbXmlContent.Controls.Add(Me.btnTunerPS)
        Me.GbXmlContent.Controls.Add(Me.btnShowPS)
        Me.GbXmlContent.Controls.Add(Me.tbCount_PS)
        Me.GbXmlContent.Controls.Add(Me.ChkPS)
        Me.GbXmlContent.Controls.Add(Me.btnShowRESIDENTS)
        Me.GbXmlContent.Controls.Add(Me.tbCount_RESIDENTS)
        Me.GbXmlContent.Controls.Add(Me.ChkRESIDENTS)
        Me.GbXmlContent.Controls.Add(Me.LbCount)
        Me.GbXmlContent.Controls.Add(Me.GridDoc)
        Me.GbXmlContent.Controls.Add(Me.btnShowOPLATA)
        Me.GbXmlContent.Controls.Add(Me.btnShowSPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.tbCount_OPLATA)
        Me.GbXmlContent.Controls.Add(Me.tbCount_SPR_CONFIRM)
        Me.GbXmlContent.Controls.Add(Me.ChkOPLATA)
        Me.GbXmlContent.Controls.Add(Me.ChkSPR_CONFIRM)
        Me.GbXmlContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbXmlContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbXmlContent.Location = New System.Drawing.Point(8, 56)
        Me.GbXmlContent.Name = "GbXmlContent"
        Me.GbXmlContent.Size = New System.Drawing.Size(722, 281)
        Me.GbXmlContent.TabIndex = 2
        Me.GbXmlContent.TabStop = False
        Me.GbXmlContent.Text = "Содержание XML-файла "
        '
        'lbAtten
        '
        Me.lbAtten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbAtten.ForeColor = System.Drawing.Color.Red
        Me.lbAtten.Location = New System.Drawing.Point(8, 238)
        Me.lbAtten.Name = "lbAtten"
        Me.lbAtten.Size = New System.Drawing.Size(707, 40)
        Me.lbAtten.TabIndex = 62
        Me.lbAtten.TabStop = True
        Me.lbAtten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbAtten.Visible = False
        '
        'tbCount_PS
        '
        Me.tbCount_PS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_PS.Location = New System.Drawing.Point(128, 48)
        Me.tbCount_PS.MaxLength = 300
        Me.tbCount_PS.Name = "tbCount_PS"
        Me.tbCount_PS.ReadOnly = True
        Me.tbCount_PS.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_PS.TabIndex = 42
        Me.tbCount_PS.TabStop = False
        Me.tbCount_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkPS
        '
        Me.ChkPS.BackColor = System.Drawing.Color.Silver
        Me.ChkPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPS.Location = New System.Drawing.Point(8, 48)
        Me.ChkPS.Name = "ChkPS"
        Me.ChkPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPS.Size = New System.Drawing.Size(117, 20)
        Me.ChkPS.TabIndex = 40
        Me.ChkPS.Text = "УК"
        Me.ChkPS.UseVisualStyleBackColor = False
        '
        'tbCount_RESIDENTS
        '
        Me.tbCount_RESIDENTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_RESIDENTS.Location = New System.Drawing.Point(128, 21)
        Me.tbCount_RESIDENTS.MaxLength = 300
        Me.tbCount_RESIDENTS.Name = "tbCount_RESIDENTS"
        Me.tbCount_RESIDENTS.ReadOnly = True
        Me.tbCount_RESIDENTS.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_RESIDENTS.TabIndex = 38
        Me.tbCount_RESIDENTS.TabStop = False
        Me.tbCount_RESIDENTS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkRESIDENTS
        '
        Me.ChkRESIDENTS.BackColor = System.Drawing.Color.Silver
        Me.ChkRESIDENTS.Enabled = False
        Me.ChkRESIDENTS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkRESIDENTS.Location = New System.Drawing.Point(8, 21)
        Me.ChkRESIDENTS.Name = "ChkRESIDENTS"
        Me.ChkRESIDENTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkRESIDENTS.Size = New System.Drawing.Size(117, 20)
        Me.ChkRESIDENTS.TabIndex = 37
        Me.ChkRESIDENTS.Text = "Клиенты Банка"
        Me.ChkRESIDENTS.UseVisualStyleBackColor = False
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(240, 224)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(472, 14)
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
        Me.GridDoc.Location = New System.Drawing.Point(240, 21)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(472, 204)
        Me.GridDoc.TabIndex = 12
        Me.GridDoc.TabStop = False
        '
        'tbCount_OPLATA
        '
        Me.tbCount_OPLATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_OPLATA.Location = New System.Drawing.Point(128, 77)
        Me.tbCount_OPLATA.MaxLength = 300
        Me.tbCount_OPLATA.Name = "tbCount_OPLATA"
        Me.tbCount_OPLATA.ReadOnly = True
        Me.tbCount_OPLATA.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_OPLATA.TabIndex = 10
        Me.tbCount_OPLATA.TabStop = False
        Me.tbCount_OPLATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbCount_SPR_CONFIRM
        '
        Me.tbCount_SPR_CONFIRM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCount_SPR_CONFIRM.Location = New System.Drawing.Point(128, 196)
        Me.tbCount_SPR_CONFIRM.MaxLength = 300
        Me.tbCount_SPR_CONFIRM.Name = "tbCount_SPR_CONFIRM"
        Me.tbCount_SPR_CONFIRM.ReadOnly = True
        Me.tbCount_SPR_CONFIRM.Size = New System.Drawing.Size(40, 20)
        Me.tbCount_SPR_CONFIRM.TabIndex = 4
        Me.tbCount_SPR_CONFIRM.TabStop = False
        Me.tbCount_SPR_CONFIRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbCount_SPR_CONFIRM.Visible = False
        '
        'ChkOPLATA
        '
        Me.ChkOPLATA.BackColor = System.Drawing.Color.Silver
        Me.ChkOPLATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkOPLATA.Location = New System.Drawing.Point(8, 77)
        Me.ChkOPLATA.Name = "ChkOPLATA"
        Me.ChkOPLATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkOPLATA.Size = New System.Drawing.Size(117, 20)
        Me.ChkOPLATA.TabIndex = 4
        Me.ChkOPLATA.Text = "Платежи"
        Me.ChkOPLATA.UseVisualStyleBackColor = False
        '
        'ChkSPR_CONFIRM
        '
        Me.ChkSPR_CONFIRM.BackColor = System.Drawing.Color.Silver
        Me.ChkSPR_CONFIRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSPR_CONFIRM.Location = New System.Drawing.Point(6, 196)
        Me.ChkSPR_CONFIRM.Name = "ChkSPR_CONFIRM"
        Me.ChkSPR_CONFIRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSPR_CONFIRM.Size = New System.Drawing.Size(119, 20)
        Me.ChkSPR_CONFIRM.TabIndex = 3
        Me.ChkSPR_CONFIRM.Text = "ПД"
        Me.ChkSPR_CONFIRM.UseVisualStyleBackColor = False
        Me.ChkSPR_CONFIRM.Visible = False
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Location = New System.Drawing.Point(320, 436)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(93, 23)
        Me.btnTuner.TabIndex = 21
        Me.btnTuner.Text = "Настройка"
        '
        'btnControl
        '
        Me.btnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnControl.Location = New System.Drawing.Point(112, 436)
        Me.btnControl.Name = "btnControl"
        Me.btnControl.Size = New System.Drawing.Size(93, 23)
        Me.btnControl.TabIndex = 23
        Me.btnControl.Text = "Контроль"
        '
        'FrmXMLLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(736, 470)
        Me.Controls.Add(Me.btnControl)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.GbXmlContent)
        Me.Controls.Add(Me.GpStatusBar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnProt)
        Me.Controls.Add(Me.GbXmlFile)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLoad)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(752, 388)
        Me.Name = "FrmXMLLoad"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Загрузка информации из XML-файлов формата АСВКБ"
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

    Private Sub FrmXMLload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Audit users can view the file contents but cannot start a load or a control run.
        If BCCAS.Current.User.IsAUDIT Then 'AUDIT
            btnLoad.Enabled = False
            btnControl.Enabled = False

        End If
        lbAtten.Text = "Внимание! Версия загружаемого файла является устаревшей. В случае осуществления загрузки, будет добавлен/скорректирован документ по 181-И." & "Текущая версия форматов """ & CurVer & """."
        GridDoc.CaptionVisible = False
        ClearForm()


        ' The saved folder is shown only if it still exists, so a stale path leaves the box empty
        ' and blocks loading.
        If Directory.Exists(gPathProtokol) Then
            tbPathProtocol.Text = gPathProtokol
        End If

        ClearGlobalPerem()
        SetLabelsBold(Me)

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        CkeckBeforLoad()
    End Sub

    ''' <summary>
    ''' OnlyCheck is passed unchanged to Load_XML; the Execute button leaves it False.
    ''' </summary>
    Private Sub CkeckBeforLoad(Optional ByVal OnlyCheck As Boolean = False)

        ' When both paths are empty, the user sees both messages before the method exits.
        If tbNameXmlFile.Text.Trim.Length = 0 Or tbPathProtocol.Text.TrimStart.Length = 0 Then
            If tbNameXmlFile.Text.Trim.Length = 0 Then
                MsgBox("Укажите путь к файлу.", 64, Text)
            End If
            If tbPathProtocol.Text.Trim.Length = 0 Then
                MsgBox("Укажите путь к каталогу с протоколом.", 64, Text)
                Exit Sub
            End If
            Exit Sub
        End If
        'Проверка наличия выбранного файла
        If CheckXmlFile() = True Then
            Load_XML(OnlyCheck)
        End If

    End Sub

End Class
