Partial Class Frm788P_ES_JOURNAL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnMonth_DATE_O As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F_BEG As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShowReply As System.Windows.Forms.Button
    Friend WithEvents btnDelReplyInDB As System.Windows.Forms.Button
    Friend WithEvents LblImageInDB As System.Windows.Forms.Label
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbReplyFile As System.Windows.Forms.TextBox
    Friend WithEvents btnShowReplyInDB As System.Windows.Forms.Button
    Friend WithEvents tbD_REPLY As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnUV As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents MnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_User As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Default As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_Mod As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuShowLeg As System.Windows.Forms.MenuItem
    Friend WithEvents MnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents tbNUM_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_END As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_F_BEG As System.Windows.Forms.TextBox
    Friend WithEvents chkSTATUS_MINUS_CHECK As System.Windows.Forms.CheckBox
    Friend WithEvents GbListFiles As System.Windows.Forms.GroupBox
    Friend WithEvents CntMnu788P_JOURNAL As System.Windows.Forms.ContextMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPR_KVITOK As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmbPR_KVITOK_USL As System.Windows.Forms.ComboBox
    Friend WithEvents btnKVITOK As System.Windows.Forms.Button
    Friend WithEvents MnuKVITOK As System.Windows.Forms.MenuItem
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSTATUS_NULL As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm788P_ES_JOURNAL))
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbListFiles = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnShowReply = New System.Windows.Forms.Button
        Me.btnDelReplyInDB = New System.Windows.Forms.Button
        Me.LblImageInDB = New System.Windows.Forms.Label
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.tbReplyFile = New System.Windows.Forms.TextBox
        Me.btnShowReplyInDB = New System.Windows.Forms.Button
        Me.tbD_REPLY = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnMonth_DATE_O = New System.Windows.Forms.Button
        Me.tbDATE_O = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.cmbPR_KVITOK = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LbCount = New System.Windows.Forms.Label
        Me.GridDoc = New System.Windows.Forms.DataGrid
        Me.CntMnu788P_JOURNAL = New System.Windows.Forms.ContextMenu
        Me.MnuEdit = New System.Windows.Forms.MenuItem
        Me.MnuDel = New System.Windows.Forms.MenuItem
        Me.MnuKVITOK = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MnuColor = New System.Windows.Forms.MenuItem
        Me.MnuShowLeg = New System.Windows.Forms.MenuItem
        Me.MnuColorOff = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_User = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Default = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_Mod = New System.Windows.Forms.MenuItem
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKVITOK = New System.Windows.Forms.Button
        Me.btnUV = New System.Windows.Forms.Button
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.btnMonth_DATE_F_END = New System.Windows.Forms.Button
        Me.btnMonth_DATE_F_BEG = New System.Windows.Forms.Button
        Me.chkSTATUS_NULL = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.tbNUM_F_END = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbNUM_F_BEG = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbDATE_F_END = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbDATE_F_BEG = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbPR_KVITOK_USL = New System.Windows.Forms.ComboBox
        Me.chkSTATUS_MINUS_CHECK = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GbListFiles.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbUslOtbora.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(633, 593)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "Закрыть"
        '
        'GbListFiles
        '
        Me.GbListFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbListFiles.Controls.Add(Me.GroupBox1)
        Me.GbListFiles.Controls.Add(Me.btnMonth_DATE_O)
        Me.GbListFiles.Controls.Add(Me.tbDATE_O)
        Me.GbListFiles.Controls.Add(Me.Label3)
        Me.GbListFiles.Controls.Add(Me.btnSave)
        Me.GbListFiles.Controls.Add(Me.cmbPR_KVITOK)
        Me.GbListFiles.Controls.Add(Me.Label1)
        Me.GbListFiles.Controls.Add(Me.LbCount)
        Me.GbListFiles.Controls.Add(Me.GridDoc)
        Me.GbListFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbListFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbListFiles.Location = New System.Drawing.Point(8, 184)
        Me.GbListFiles.Name = "GbListFiles"
        Me.GbListFiles.Size = New System.Drawing.Size(717, 345)
        Me.GbListFiles.TabIndex = 10
        Me.GbListFiles.TabStop = False
        Me.GbListFiles.Text = "Список архивных файлов"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnShowReply)
        Me.GroupBox1.Controls.Add(Me.btnDelReplyInDB)
        Me.GroupBox1.Controls.Add(Me.LblImageInDB)
        Me.GroupBox1.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox1.Controls.Add(Me.tbReplyFile)
        Me.GroupBox1.Controls.Add(Me.btnShowReplyInDB)
        Me.GroupBox1.Controls.Add(Me.tbD_REPLY)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(697, 96)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Уведомление о принятии/непринятии архивного файла"
        '
        'btnShowReply
        '
        Me.btnShowReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReply.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReply.Location = New System.Drawing.Point(661, 14)
        Me.btnShowReply.Name = "btnShowReply"
        Me.btnShowReply.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReply.TabIndex = 13
        Me.btnShowReply.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReply, "Посмотреть выбранное уведомление")
        '
        'btnDelReplyInDB
        '
        Me.btnDelReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelReplyInDB.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelReplyInDB.Location = New System.Drawing.Point(661, 67)
        Me.btnDelReplyInDB.Name = "btnDelReplyInDB"
        Me.btnDelReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnDelReplyInDB.TabIndex = 16
        Me.btnDelReplyInDB.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnDelReplyInDB, "Удалить файл уведомления из базы данных  ")
        '
        'LblImageInDB
        '
        Me.LblImageInDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblImageInDB.BackColor = System.Drawing.Color.Transparent
        Me.LblImageInDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblImageInDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblImageInDB.Location = New System.Drawing.Point(8, 68)
        Me.LblImageInDB.Name = "LblImageInDB"
        Me.LblImageInDB.Size = New System.Drawing.Size(617, 20)
        Me.LblImageInDB.TabIndex = 5
        Me.LblImageInDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(631, 14)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 12
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать файл уведомления")
        '
        'tbReplyFile
        '
        Me.tbReplyFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbReplyFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbReplyFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbReplyFile.Location = New System.Drawing.Point(280, 15)
        Me.tbReplyFile.Name = "tbReplyFile"
        Me.tbReplyFile.ReadOnly = True
        Me.tbReplyFile.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbReplyFile.Size = New System.Drawing.Size(345, 20)
        Me.tbReplyFile.TabIndex = 13
        Me.tbReplyFile.TabStop = False
        '
        'btnShowReplyInDB
        '
        Me.btnShowReplyInDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowReplyInDB.Image = My.Resources.Resources.img_FileXML_16x16
        Me.btnShowReplyInDB.Location = New System.Drawing.Point(631, 67)
        Me.btnShowReplyInDB.Name = "btnShowReplyInDB"
        Me.btnShowReplyInDB.Size = New System.Drawing.Size(26, 22)
        Me.btnShowReplyInDB.TabIndex = 15
        Me.btnShowReplyInDB.TabStop = False
        Me.btnShowReplyInDB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip_Comm.SetToolTip(Me.btnShowReplyInDB, "Посмотреть файл уведомления, хранящийся в базе данных")
        '
        'tbD_REPLY
        '
        Me.tbD_REPLY.AcceptsReturn = True
        Me.tbD_REPLY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REPLY.Location = New System.Drawing.Point(280, 40)
        Me.tbD_REPLY.MaxLength = 10
        Me.tbD_REPLY.Name = "tbD_REPLY"
        Me.tbD_REPLY.Size = New System.Drawing.Size(95, 20)
        Me.tbD_REPLY.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 20)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Дата формирования уведомления"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(265, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Файл уведомления"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(388, 39)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_O.TabIndex = 49
        Me.btnMonth_DATE_O.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(288, 40)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(95, 20)
        Me.tbDATE_O.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 20)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Дата отправки файла в ФТС России"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(537, 16)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(168, 22)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Сохранить"
        '
        'cmbPR_KVITOK
        '
        Me.cmbPR_KVITOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_KVITOK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_KVITOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_KVITOK.Location = New System.Drawing.Point(288, 16)
        Me.cmbPR_KVITOK.Name = "cmbPR_KVITOK"
        Me.cmbPR_KVITOK.Size = New System.Drawing.Size(237, 21)
        Me.cmbPR_KVITOK.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(273, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Статус архивного файла"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 321)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(700, 15)
        Me.LbCount.TabIndex = 29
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
        Me.GridDoc.ContextMenu = Me.CntMnu788P_JOURNAL
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(8, 169)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.PreferredRowHeight = 11
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(700, 143)
        Me.GridDoc.TabIndex = 14
        Me.GridDoc.TabStop = False
        '
        'CntMnu788P_JOURNAL
        '
        Me.CntMnu788P_JOURNAL.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuEdit, Me.MnuDel, Me.MnuKVITOK, Me.MenuItem4, Me.MnuColor, Me.MnuTunGrid})
        '
        'MnuEdit
        '
        Me.MnuEdit.Index = 0
        Me.MnuEdit.Text = "Детализация архивного файла"
        '
        'MnuDel
        '
        Me.MnuDel.Index = 1
        Me.MnuDel.Text = "Удалить архивный файл"
        '
        'MnuKVITOK
        '
        Me.MnuKVITOK.Index = 2
        Me.MnuKVITOK.Text = "Приём квитанций о принятии (непринятии) ЭС"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'MnuColor
        '
        Me.MnuColor.Index = 4
        Me.MnuColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLeg, Me.MnuColorOff})
        Me.MnuColor.Text = "Цветовая поддержка"
        '
        'MnuShowLeg
        '
        Me.MnuShowLeg.Index = 0
        Me.MnuShowLeg.Text = "Условные обозначения"
        '
        'MnuColorOff
        '
        Me.MnuColorOff.Index = 1
        Me.MnuColorOff.Text = "Отключить"
        '
        'MnuTunGrid
        '
        Me.MnuTunGrid.Index = 5
        Me.MnuTunGrid.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGrid_User, Me.MnuTunGrid_Default, Me.MenuItem2, Me.MnuTunGrid_Mod})
        Me.MnuTunGrid.Text = "Настройка формы"
        Me.MnuTunGrid.Visible = False
        '
        'MnuTunGrid_User
        '
        Me.MnuTunGrid_User.Checked = True
        Me.MnuTunGrid_User.Index = 0
        Me.MnuTunGrid_User.Text = "Пользовательская"
        '
        'MnuTunGrid_Default
        '
        Me.MnuTunGrid_Default.Index = 1
        Me.MnuTunGrid_Default.Text = "По умолчанию"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MnuTunGrid_Mod
        '
        Me.MnuTunGrid_Mod.Index = 3
        Me.MnuTunGrid_Mod.Text = "Изменить пользовательскую настройку"
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(574, 535)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(150, 23)
        Me.btnDel.TabIndex = 26
        Me.btnDel.Text = "Удалить архивный файл"
        Me.ToolTip_Comm.SetToolTip(Me.btnDel, "Удалить текущий архивный файл")
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEdit.Location = New System.Drawing.Point(8, 535)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(460, 23)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Text = "Детализация архивного файла"
        Me.ToolTip_Comm.SetToolTip(Me.btnEdit, "Детализация архивного файла и полученные заключения")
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
        Me.btnKVITOK.Location = New System.Drawing.Point(8, 593)
        Me.btnKVITOK.Name = "btnKVITOK"
        Me.btnKVITOK.Size = New System.Drawing.Size(460, 23)
        Me.btnKVITOK.TabIndex = 27
        Me.btnKVITOK.Text = "Приём квитанций о принятии (непринятии) ЭС"
        Me.ToolTip_Comm.SetToolTip(Me.btnKVITOK, "Приём квитанций")
        '
        'btnUV
        '
        Me.btnUV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUV.Location = New System.Drawing.Point(8, 564)
        Me.btnUV.Name = "btnUV"
        Me.btnUV.Size = New System.Drawing.Size(460, 23)
        Me.btnUV.TabIndex = 30
        Me.btnUV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов ЭС"
        Me.ToolTip_Comm.SetToolTip(Me.btnUV, "Приём уведомлений о принятии/непринятии архивных файлов ЭС")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_END)
        Me.GbUslOtbora.Controls.Add(Me.btnMonth_DATE_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.chkSTATUS_NULL)
        Me.GbUslOtbora.Controls.Add(Me.Label2)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_END)
        Me.GbUslOtbora.Controls.Add(Me.Label12)
        Me.GbUslOtbora.Controls.Add(Me.tbNUM_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label13)
        Me.GbUslOtbora.Controls.Add(Me.Label14)
        Me.GbUslOtbora.Controls.Add(Me.tbDATE_F_END)
        Me.GbUslOtbora.Controls.Add(Me.Label10)
        Me.GbUslOtbora.Controls.Add(Me.tbDATE_F_BEG)
        Me.GbUslOtbora.Controls.Add(Me.Label9)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Controls.Add(Me.cmbPR_KVITOK_USL)
        Me.GbUslOtbora.Controls.Add(Me.chkSTATUS_MINUS_CHECK)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 5)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(716, 179)
        Me.GbUslOtbora.TabIndex = 0
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора архивных файлов"
        '
        'btnMonth_DATE_F_END
        '
        Me.btnMonth_DATE_F_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_END.Location = New System.Drawing.Point(605, 39)
        Me.btnMonth_DATE_F_END.Name = "btnMonth_DATE_F_END"
        Me.btnMonth_DATE_F_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_END.TabIndex = 50
        Me.btnMonth_DATE_F_END.TabStop = False
        '
        'btnMonth_DATE_F_BEG
        '
        Me.btnMonth_DATE_F_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F_BEG.Location = New System.Drawing.Point(420, 39)
        Me.btnMonth_DATE_F_BEG.Name = "btnMonth_DATE_F_BEG"
        Me.btnMonth_DATE_F_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_F_BEG.TabIndex = 49
        Me.btnMonth_DATE_F_BEG.TabStop = False
        '
        'chkSTATUS_NULL
        '
        Me.chkSTATUS_NULL.BackColor = System.Drawing.Color.Silver
        Me.chkSTATUS_NULL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSTATUS_NULL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSTATUS_NULL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSTATUS_NULL.Location = New System.Drawing.Point(7, 115)
        Me.chkSTATUS_NULL.Name = "chkSTATUS_NULL"
        Me.chkSTATUS_NULL.Size = New System.Drawing.Size(697, 22)
        Me.chkSTATUS_NULL.TabIndex = 7
        Me.chkSTATUS_NULL.Text = "Только архивные файлы ЭС со статусом Отправлено ожидает квитанции о принятии/непри" & _
            "нятии"
        Me.chkSTATUS_NULL.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(284, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Статус архивного файла"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(537, 147)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(168, 23)
        Me.btnSelect.TabIndex = 9
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(357, 147)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(168, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'tbNUM_F_END
        '
        Me.tbNUM_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_END.Location = New System.Drawing.Point(503, 15)
        Me.tbNUM_F_END.MaxLength = 3
        Me.tbNUM_F_END.Name = "tbNUM_F_END"
        Me.tbNUM_F_END.Size = New System.Drawing.Size(124, 20)
        Me.tbNUM_F_END.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(471, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 17)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "по"
        '
        'tbNUM_F_BEG
        '
        Me.tbNUM_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_F_BEG.Location = New System.Drawing.Point(318, 15)
        Me.tbNUM_F_BEG.MaxLength = 3
        Me.tbNUM_F_BEG.Name = "tbNUM_F_BEG"
        Me.tbNUM_F_BEG.Size = New System.Drawing.Size(124, 20)
        Me.tbNUM_F_BEG.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(297, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 21)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "с"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(7, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(284, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Порядковый номер архивного файла за день"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_F_END
        '
        Me.tbDATE_F_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_END.Location = New System.Drawing.Point(503, 40)
        Me.tbDATE_F_END.MaxLength = 10
        Me.tbDATE_F_END.Name = "tbDATE_F_END"
        Me.tbDATE_F_END.Size = New System.Drawing.Size(96, 20)
        Me.tbDATE_F_END.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(471, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "по"
        '
        'tbDATE_F_BEG
        '
        Me.tbDATE_F_BEG.AcceptsReturn = True
        Me.tbDATE_F_BEG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_F_BEG.Location = New System.Drawing.Point(318, 40)
        Me.tbDATE_F_BEG.MaxLength = 10
        Me.tbDATE_F_BEG.Name = "tbDATE_F_BEG"
        Me.tbDATE_F_BEG.Size = New System.Drawing.Size(96, 20)
        Me.tbDATE_F_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(297, 43)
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
        Me.Label8.Location = New System.Drawing.Point(7, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(284, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Дата формирования архивного файла"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_KVITOK_USL
        '
        Me.cmbPR_KVITOK_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_KVITOK_USL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_KVITOK_USL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_KVITOK_USL.Location = New System.Drawing.Point(300, 65)
        Me.cmbPR_KVITOK_USL.Name = "cmbPR_KVITOK_USL"
        Me.cmbPR_KVITOK_USL.Size = New System.Drawing.Size(404, 21)
        Me.cmbPR_KVITOK_USL.TabIndex = 5
        '
        'chkSTATUS_MINUS_CHECK
        '
        Me.chkSTATUS_MINUS_CHECK.BackColor = System.Drawing.Color.Silver
        Me.chkSTATUS_MINUS_CHECK.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSTATUS_MINUS_CHECK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSTATUS_MINUS_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSTATUS_MINUS_CHECK.Location = New System.Drawing.Point(7, 90)
        Me.chkSTATUS_MINUS_CHECK.Name = "chkSTATUS_MINUS_CHECK"
        Me.chkSTATUS_MINUS_CHECK.Size = New System.Drawing.Size(697, 20)
        Me.chkSTATUS_MINUS_CHECK.TabIndex = 6
        Me.chkSTATUS_MINUS_CHECK.Text = "Только архивные файлы ЭС, по которым получена квитанция(и) о непринятии "
        Me.chkSTATUS_MINUS_CHECK.UseVisualStyleBackColor = False
        '
        'Frm788P_ES_JOURNAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(734, 629)
        Me.Controls.Add(Me.btnUV)
        Me.Controls.Add(Me.btnKVITOK)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbListFiles)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Frm788P_ES_JOURNAL"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Журнал регистрации архивных файлов "
        Me.GbListFiles.ResumeLayout(False)
        Me.GbListFiles.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
