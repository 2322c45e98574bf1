<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_ES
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_ES))
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DATE_O = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_F = New System.Windows.Forms.Button()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbDATE_F = New System.Windows.Forms.TextBox()
        Me.tbNUM_F = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbArchName = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbArchFolder = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbES = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbESCurFolder = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowserES = New System.Windows.Forms.Button()
        Me.tbESFolder = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCreateArchive = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnFillNAMEB = New System.Windows.Forms.Button()
        Me.tbNAMEB = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbEMAIL = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbTEL = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbDOL = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbFIO_O = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbFIO_I = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbFIO_F = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClearLog = New System.Windows.Forms.Button()
        Me.btnProtocol = New System.Windows.Forms.Button()
        Me.btnJournal = New System.Windows.Forms.Button()
        Me.gbPeriod = New System.Windows.Forms.GroupBox()
        Me.cmbDecade = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.GbFile.SuspendLayout()
        Me.gbES.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.btnMonth_DATE_O)
        Me.GbFile.Controls.Add(Me.btnMonth_DATE_F)
        Me.GbFile.Controls.Add(Me.tbDATE_O)
        Me.GbFile.Controls.Add(Me.Label8)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.tbDATE_F)
        Me.GbFile.Controls.Add(Me.tbNUM_F)
        Me.GbFile.Controls.Add(Me.Label4)
        Me.GbFile.Controls.Add(Me.Label3)
        Me.GbFile.Controls.Add(Me.Label6)
        Me.GbFile.Controls.Add(Me.tbArchName)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.tbArchFolder)
        Me.GbFile.Controls.Add(Me.Label5)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(3, 54)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(773, 144)
        Me.GbFile.TabIndex = 1
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивный файл, содержащий ЭС"
        '
        'btnMonth_DATE_O
        '
        Me.btnMonth_DATE_O.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_O.Location = New System.Drawing.Point(488, 116)
        Me.btnMonth_DATE_O.Name = "btnMonth_DATE_O"
        Me.btnMonth_DATE_O.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATE_O.TabIndex = 47
        Me.btnMonth_DATE_O.TabStop = False
        '
        'btnMonth_DATE_F
        '
        Me.btnMonth_DATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_F.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_F.Location = New System.Drawing.Point(741, 19)
        Me.btnMonth_DATE_F.Name = "btnMonth_DATE_F"
        Me.btnMonth_DATE_F.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_F.TabIndex = 46
        Me.btnMonth_DATE_F.TabStop = False
        '
        'tbDATE_O
        '
        Me.tbDATE_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_O.Location = New System.Drawing.Point(376, 117)
        Me.tbDATE_O.MaxLength = 10
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.Size = New System.Drawing.Size(109, 20)
        Me.tbDATE_O.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(362, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Дата отправки архивного файла в ТУ Банка России"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(376, 93)
        Me.tbNewDirectory.MaxLength = 255
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(390, 20)
        Me.tbNewDirectory.TabIndex = 4
        Me.tbNewDirectory.TabStop = False
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(8, 93)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNewDirectory.Size = New System.Drawing.Size(362, 20)
        Me.chkNewDirectory.TabIndex = 3
        Me.chkNewDirectory.Text = "Сформировать архивный файл в новом каталоге"
        Me.chkNewDirectory.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'tbDATE_F
        '
        Me.tbDATE_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbDATE_F.Location = New System.Drawing.Point(641, 20)
        Me.tbDATE_F.MaxLength = 10
        Me.tbDATE_F.Name = "tbDATE_F"
        Me.tbDATE_F.Size = New System.Drawing.Size(97, 20)
        Me.tbDATE_F.TabIndex = 2
        '
        'tbNUM_F
        '
        Me.tbNUM_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNUM_F.Location = New System.Drawing.Point(376, 20)
        Me.tbNUM_F.MaxLength = 3
        Me.tbNUM_F.Name = "tbNUM_F"
        Me.tbNUM_F.ReadOnly = True
        Me.tbNUM_F.Size = New System.Drawing.Size(67, 20)
        Me.tbNUM_F.TabIndex = 1
        Me.tbNUM_F.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(449, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования файла"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(363, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "№ п/п архивного файла за отчётный период"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(362, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Имя архивного файла"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbArchName
        '
        Me.tbArchName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbArchName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbArchName.Location = New System.Drawing.Point(376, 45)
        Me.tbArchName.Name = "tbArchName"
        Me.tbArchName.ReadOnly = True
        Me.tbArchName.Size = New System.Drawing.Size(390, 20)
        Me.tbArchName.TabIndex = 7
        Me.tbArchName.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(741, 68)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 10
        Me.BtnFolderBrowser.TabStop = False
        '
        'tbArchFolder
        '
        Me.tbArchFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbArchFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbArchFolder.Location = New System.Drawing.Point(376, 69)
        Me.tbArchFolder.Name = "tbArchFolder"
        Me.tbArchFolder.ReadOnly = True
        Me.tbArchFolder.Size = New System.Drawing.Size(362, 20)
        Me.tbArchFolder.TabIndex = 8
        Me.tbArchFolder.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(362, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Каталог с архивными файлами"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbES
        '
        Me.gbES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbES.Controls.Add(Me.Label1)
        Me.gbES.Controls.Add(Me.tbESCurFolder)
        Me.gbES.Controls.Add(Me.BtnFolderBrowserES)
        Me.gbES.Controls.Add(Me.tbESFolder)
        Me.gbES.Controls.Add(Me.Label7)
        Me.gbES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbES.Location = New System.Drawing.Point(3, 204)
        Me.gbES.Name = "gbES"
        Me.gbES.Size = New System.Drawing.Size(773, 71)
        Me.gbES.TabIndex = 39
        Me.gbES.TabStop = False
        Me.gbES.Text = "Каталог для формирования ЭС"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 20)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Подкаталог со сформированными ЭС"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbESCurFolder
        '
        Me.tbESCurFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbESCurFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbESCurFolder.Location = New System.Drawing.Point(269, 39)
        Me.tbESCurFolder.MaxLength = 255
        Me.tbESCurFolder.Name = "tbESCurFolder"
        Me.tbESCurFolder.ReadOnly = True
        Me.tbESCurFolder.Size = New System.Drawing.Size(498, 20)
        Me.tbESCurFolder.TabIndex = 11
        Me.tbESCurFolder.TabStop = False
        '
        'BtnFolderBrowserES
        '
        Me.BtnFolderBrowserES.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserES.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserES.Location = New System.Drawing.Point(743, 15)
        Me.BtnFolderBrowserES.Name = "BtnFolderBrowserES"
        Me.BtnFolderBrowserES.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserES.TabIndex = 10
        Me.BtnFolderBrowserES.TabStop = False
        '
        'tbESFolder
        '
        Me.tbESFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbESFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbESFolder.Location = New System.Drawing.Point(269, 16)
        Me.tbESFolder.Name = "tbESFolder"
        Me.tbESFolder.ReadOnly = True
        Me.tbESFolder.Size = New System.Drawing.Size(471, 20)
        Me.tbESFolder.TabIndex = 8
        Me.tbESFolder.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(255, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Путь к каталогу"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(701, 431)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 40
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCreateArchive
        '
        Me.btnCreateArchive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateArchive.Location = New System.Drawing.Point(514, 431)
        Me.btnCreateArchive.Name = "btnCreateArchive"
        Me.btnCreateArchive.Size = New System.Drawing.Size(181, 23)
        Me.btnCreateArchive.TabIndex = 41
        Me.btnCreateArchive.TabStop = False
        Me.btnCreateArchive.Text = "Сформировать архивный файл"
        Me.btnCreateArchive.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnFillNAMEB)
        Me.GroupBox3.Controls.Add(Me.tbNAMEB)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 284)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(773, 40)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Наименование уполномоченного Банка"
        '
        'btnFillNAMEB
        '
        Me.btnFillNAMEB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillNAMEB.Image = My.Resources.Resources.img_Bank_16x16
        Me.btnFillNAMEB.Location = New System.Drawing.Point(743, 14)
        Me.btnFillNAMEB.Name = "btnFillNAMEB"
        Me.btnFillNAMEB.Size = New System.Drawing.Size(26, 22)
        Me.btnFillNAMEB.TabIndex = 2
        Me.btnFillNAMEB.TabStop = False
        Me.btnFillNAMEB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tbNAMEB
        '
        Me.tbNAMEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEB.Location = New System.Drawing.Point(6, 15)
        Me.tbNAMEB.MaxLength = 300
        Me.tbNAMEB.Name = "tbNAMEB"
        Me.tbNAMEB.Size = New System.Drawing.Size(734, 20)
        Me.tbNAMEB.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbEMAIL)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tbTEL)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.tbDOL)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbFIO_O)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbFIO_I)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbFIO_F)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 330)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(773, 92)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Исполнитель, сформировавший ЭС"
        '
        'tbEMAIL
        '
        Me.tbEMAIL.Location = New System.Drawing.Point(194, 66)
        Me.tbEMAIL.Name = "tbEMAIL"
        Me.tbEMAIL.Size = New System.Drawing.Size(571, 20)
        Me.tbEMAIL.TabIndex = 49
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 20)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Адрес электронной почты"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTEL
        '
        Me.tbTEL.Location = New System.Drawing.Point(541, 41)
        Me.tbTEL.Name = "tbTEL"
        Me.tbTEL.Size = New System.Drawing.Size(224, 20)
        Me.tbTEL.TabIndex = 47
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(459, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 20)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "Телефон"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOL
        '
        Me.tbDOL.Location = New System.Drawing.Point(93, 41)
        Me.tbDOL.Name = "tbDOL"
        Me.tbDOL.Size = New System.Drawing.Size(360, 20)
        Me.tbDOL.TabIndex = 45
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(5, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 20)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Должность"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_O
        '
        Me.tbFIO_O.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFIO_O.Location = New System.Drawing.Point(540, 16)
        Me.tbFIO_O.Name = "tbFIO_O"
        Me.tbFIO_O.Size = New System.Drawing.Size(225, 20)
        Me.tbFIO_O.TabIndex = 43
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(459, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 20)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Отчество"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_I
        '
        Me.tbFIO_I.Location = New System.Drawing.Point(312, 16)
        Me.tbFIO_I.Name = "tbFIO_I"
        Me.tbFIO_I.Size = New System.Drawing.Size(141, 20)
        Me.tbFIO_I.TabIndex = 41
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(257, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 20)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Имя"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_F
        '
        Me.tbFIO_F.Location = New System.Drawing.Point(92, 16)
        Me.tbFIO_F.Name = "tbFIO_F"
        Me.tbFIO_F.Size = New System.Drawing.Size(159, 20)
        Me.tbFIO_F.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Фамилия"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClearLog
        '
        Me.btnClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearLog.Enabled = False
        Me.btnClearLog.Location = New System.Drawing.Point(206, 446)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(103, 23)
        Me.btnClearLog.TabIndex = 44
        Me.btnClearLog.Text = "Очистка журнала"
        Me.btnClearLog.UseVisualStyleBackColor = True
        Me.btnClearLog.Visible = False
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtocol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnProtocol.Location = New System.Drawing.Point(263, 431)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(166, 23)
        Me.btnProtocol.TabIndex = 45
        Me.btnProtocol.Text = "Просмотреть протокол"
        Me.btnProtocol.Visible = False
        '
        'btnJournal
        '
        Me.btnJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnJournal.Location = New System.Drawing.Point(3, 431)
        Me.btnJournal.Name = "btnJournal"
        Me.btnJournal.Size = New System.Drawing.Size(253, 23)
        Me.btnJournal.TabIndex = 46
        Me.btnJournal.Text = "Журнал регистрации архивных файлов"
        '
        'gbPeriod
        '
        Me.gbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPeriod.Controls.Add(Me.cmbDecade)
        Me.gbPeriod.Controls.Add(Me.cmbYear)
        Me.gbPeriod.Controls.Add(Me.cmbMonth)
        Me.gbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPeriod.Location = New System.Drawing.Point(3, 6)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(773, 46)
        Me.gbPeriod.TabIndex = 48
        Me.gbPeriod.TabStop = False
        Me.gbPeriod.Text = "Отчётный период - год, месяц и декада"
        '
        'cmbDecade
        '
        Me.cmbDecade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecade.Location = New System.Drawing.Point(254, 16)
        Me.cmbDecade.Name = "cmbDecade"
        Me.cmbDecade.Size = New System.Drawing.Size(247, 21)
        Me.cmbDecade.TabIndex = 4
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(6, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(98, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(110, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(138, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'Frm4498U_ES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(780, 463)
        Me.Controls.Add(Me.gbPeriod)
        Me.Controls.Add(Me.btnJournal)
        Me.Controls.Add(Me.btnProtocol)
        Me.Controls.Add(Me.btnClearLog)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnCreateArchive)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbES)
        Me.Controls.Add(Me.GbFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm4498U_ES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование ЭС и архивных файлов"
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.gbES.ResumeLayout(False)
        Me.gbES.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbPeriod.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnMonth_DATE_O As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_F As System.Windows.Forms.Button
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbDATE_F As System.Windows.Forms.TextBox
    Friend WithEvents tbNUM_F As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbArchName As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbArchFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbES As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbESCurFolder As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowserES As System.Windows.Forms.Button
    Friend WithEvents tbESFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCreateArchive As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFillNAMEB As System.Windows.Forms.Button
    Friend WithEvents tbNAMEB As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbEMAIL As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbTEL As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbDOL As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbFIO_O As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbFIO_I As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbFIO_F As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClearLog As System.Windows.Forms.Button
    Friend WithEvents btnProtocol As Windows.Forms.Button
    Friend WithEvents btnJournal As Windows.Forms.Button
    Friend WithEvents gbPeriod As Windows.Forms.GroupBox
    Friend WithEvents cmbDecade As Windows.Forms.ComboBox
    Friend WithEvents cmbYear As Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As Windows.Forms.ComboBox
End Class
