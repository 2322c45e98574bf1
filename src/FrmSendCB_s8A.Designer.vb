<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSendCB_s8A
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSendCB_s8A))
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.cmbDekade = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbNotes = New System.Windows.Forms.GroupBox()
        Me.tbPrim = New System.Windows.Forms.TextBox()
        Me.lbInformation = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnProtocol = New System.Windows.Forms.Button()
        Me.gbGauge = New System.Windows.Forms.GroupBox()
        Me.progressReport = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numPartMb = New System.Windows.Forms.NumericUpDown()
        Me.chkOneArchive = New System.Windows.Forms.CheckBox()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.chkNewDirectory = New System.Windows.Forms.CheckBox()
        Me.tbNewDirectory = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.grbPeriod.SuspendLayout()
        Me.gbNotes.SuspendLayout()
        Me.gbGauge.SuspendLayout()
        CType(Me.numPartMb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.cmbDekade)
        Me.grbPeriod.Controls.Add(Me.cmbMonth)
        Me.grbPeriod.Controls.Add(Me.cmbYear)
        Me.grbPeriod.Controls.Add(Me.Label2)
        Me.grbPeriod.Controls.Add(Me.Label1)
        Me.grbPeriod.Controls.Add(Me.Label7)
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(8, 8)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(744, 48)
        Me.grbPeriod.TabIndex = 0
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчетный период"
        '
        'cmbDekade
        '
        Me.cmbDekade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDekade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDekade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbDekade.FormattingEnabled = True
        Me.cmbDekade.Location = New System.Drawing.Point(461, 18)
        Me.cmbDekade.Name = "cmbDekade"
        Me.cmbDekade.Size = New System.Drawing.Size(276, 21)
        Me.cmbDekade.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(252, 18)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(139, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(66, 18)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(116, 21)
        Me.cmbYear.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(401, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Декада"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(192, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Месяц"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Год"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbNotes
        '
        Me.gbNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotes.Controls.Add(Me.tbPrim)
        Me.gbNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbNotes.Location = New System.Drawing.Point(8, 134)
        Me.gbNotes.Name = "gbNotes"
        Me.gbNotes.Size = New System.Drawing.Size(744, 44)
        Me.gbNotes.TabIndex = 3
        Me.gbNotes.TabStop = False
        Me.gbNotes.Text = "Примечание для сопроводительного письма в ЦБ России"
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(8, 16)
        Me.tbPrim.MaxLength = 108
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(729, 20)
        Me.tbPrim.TabIndex = 3
        '
        'lbInformation
        '
        Me.lbInformation.AutoSize = True
        Me.lbInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbInformation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbInformation.Location = New System.Drawing.Point(8, 59)
        Me.lbInformation.Name = "lbInformation"
        Me.lbInformation.Size = New System.Drawing.Size(734, 65)
        Me.lbInformation.TabIndex = 13
        Me.lbInformation.Text = resources.GetString("lbInformation.Text")
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(678, 347)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(597, 347)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(75, 23)
        Me.btnReport.TabIndex = 15
        Me.btnReport.TabStop = False
        Me.btnReport.Text = "Выполнить"
        Me.btnReport.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(8, 347)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(166, 23)
        Me.btnPreview.TabIndex = 16
        Me.btnPreview.TabStop = False
        Me.btnPreview.Text = "Предварительный просмотр"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Location = New System.Drawing.Point(181, 347)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(75, 23)
        Me.btnProtocol.TabIndex = 17
        Me.btnProtocol.TabStop = False
        Me.btnProtocol.Text = "Протокол"
        Me.btnProtocol.UseVisualStyleBackColor = True
        Me.btnProtocol.Visible = False
        '
        'gbGauge
        '
        Me.gbGauge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGauge.Controls.Add(Me.progressReport)
        Me.gbGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbGauge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbGauge.Location = New System.Drawing.Point(8, 287)
        Me.gbGauge.Name = "gbGauge"
        Me.gbGauge.Size = New System.Drawing.Size(745, 46)
        Me.gbGauge.TabIndex = 18
        Me.gbGauge.TabStop = False
        Me.gbGauge.Text = "Индикатор состояния процесса"
        '
        'progressReport
        '
        Me.progressReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progressReport.Location = New System.Drawing.Point(3, 16)
        Me.progressReport.Name = "progressReport"
        Me.progressReport.Size = New System.Drawing.Size(739, 27)
        Me.progressReport.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Размер части архивного файла (в мегабайтах)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numPartMb
        '
        Me.numPartMb.Location = New System.Drawing.Point(313, 66)
        Me.numPartMb.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numPartMb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPartMb.Name = "numPartMb"
        Me.numPartMb.Size = New System.Drawing.Size(55, 20)
        Me.numPartMb.TabIndex = 8
        Me.numPartMb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOneArchive
        '
        Me.chkOneArchive.AutoSize = True
        Me.chkOneArchive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkOneArchive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOneArchive.Location = New System.Drawing.Point(374, 69)
        Me.chkOneArchive.Name = "chkOneArchive"
        Me.chkOneArchive.Size = New System.Drawing.Size(183, 17)
        Me.chkOneArchive.TabIndex = 9
        Me.chkOneArchive.Text = "Сформировать одним архивом"
        Me.chkOneArchive.UseVisualStyleBackColor = True
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.chkNewDirectory)
        Me.GbFile.Controls.Add(Me.chkOneArchive)
        Me.GbFile.Controls.Add(Me.tbNewDirectory)
        Me.GbFile.Controls.Add(Me.numPartMb)
        Me.GbFile.Controls.Add(Me.BtnFolderBrowser)
        Me.GbFile.Controls.Add(Me.Label3)
        Me.GbFile.Controls.Add(Me.tbFilePath)
        Me.GbFile.Controls.Add(Me.Label23)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(8, 184)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(744, 97)
        Me.GbFile.TabIndex = 23
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Архивация информации"
        '
        'chkNewDirectory
        '
        Me.chkNewDirectory.BackColor = System.Drawing.Color.Silver
        Me.chkNewDirectory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNewDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewDirectory.Location = New System.Drawing.Point(5, 41)
        Me.chkNewDirectory.Name = "chkNewDirectory"
        Me.chkNewDirectory.Padding = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.chkNewDirectory.Size = New System.Drawing.Size(301, 20)
        Me.chkNewDirectory.TabIndex = 6
        Me.chkNewDirectory.TabStop = False
        Me.chkNewDirectory.Text = "Сформировать архивный файл в подкаталоге"
        Me.chkNewDirectory.UseVisualStyleBackColor = False
        '
        'tbNewDirectory
        '
        Me.tbNewDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewDirectory.Enabled = False
        Me.tbNewDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNewDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNewDirectory.Location = New System.Drawing.Point(313, 41)
        Me.tbNewDirectory.Name = "tbNewDirectory"
        Me.tbNewDirectory.Size = New System.Drawing.Size(424, 20)
        Me.tbNewDirectory.TabIndex = 7
        Me.tbNewDirectory.TabStop = False
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(713, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(24, 22)
        Me.BtnFolderBrowser.TabIndex = 5
        Me.BtnFolderBrowser.TabStop = False
        '
        'tbFilePath
        '
        Me.tbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePath.Location = New System.Drawing.Point(313, 16)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.Size = New System.Drawing.Size(394, 20)
        Me.tbFilePath.TabIndex = 4
        Me.tbFilePath.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(300, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Путь к каталогу с архивными файлами"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSendCB_s8A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(761, 377)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.gbGauge)
        Me.Controls.Add(Me.btnProtocol)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lbInformation)
        Me.Controls.Add(Me.gbNotes)
        Me.Controls.Add(Me.grbPeriod)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(740, 349)
        Me.Name = "FrmSendCB_s8A"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подготовка информации ВБК (контракты) для передачи в ЦБ России"
        Me.grbPeriod.ResumeLayout(False)
        Me.gbNotes.ResumeLayout(False)
        Me.gbNotes.PerformLayout()
        Me.gbGauge.ResumeLayout(False)
        CType(Me.numPartMb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbDekade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents gbNotes As System.Windows.Forms.GroupBox
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents lbInformation As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnProtocol As System.Windows.Forms.Button
    Friend WithEvents gbGauge As System.Windows.Forms.GroupBox
    Friend WithEvents progressReport As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numPartMb As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOneArchive As System.Windows.Forms.CheckBox
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
End Class
