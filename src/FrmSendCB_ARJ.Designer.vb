<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSendCB_ARJ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSendCB_ARJ))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbEM = New System.Windows.Forms.GroupBox()
        Me.btnFbArc = New System.Windows.Forms.Button()
        Me.tbFilePathWithArc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GbContent = New System.Windows.Forms.GroupBox()
        Me.gridArch = New BCCAS.Data.GridView()
        Me.FileName = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DateArch = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileCreationTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FileLastWriteTime = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.btnCalReportDate = New System.Windows.Forms.Button()
        Me.tbReportDate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFbCreateArc = New System.Windows.Forms.Button()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnCreateArch = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbEM.SuspendLayout()
        Me.GbContent.SuspendLayout()
        CType(Me.gridArch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbEM
        '
        Me.gbEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEM.Controls.Add(Me.btnFbArc)
        Me.gbEM.Controls.Add(Me.tbFilePathWithArc)
        Me.gbEM.Controls.Add(Me.Label7)
        Me.gbEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbEM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbEM.Location = New System.Drawing.Point(8, 81)
        Me.gbEM.Name = "gbEM"
        Me.gbEM.Size = New System.Drawing.Size(695, 45)
        Me.gbEM.TabIndex = 7
        Me.gbEM.TabStop = False
        Me.gbEM.Text = "Каталог с архивными файлами, снабжёнными кодом аутентификации (КА)  и зашифрован" &
    "ными"
        '
        'btnFbArc
        '
        Me.btnFbArc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFbArc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFbArc.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFbArc.Location = New System.Drawing.Point(661, 15)
        Me.btnFbArc.Name = "btnFbArc"
        Me.btnFbArc.Size = New System.Drawing.Size(26, 22)
        Me.btnFbArc.TabIndex = 9
        Me.btnFbArc.TabStop = False
        '
        'tbFilePathWithArc
        '
        Me.tbFilePathWithArc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePathWithArc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFilePathWithArc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePathWithArc.Location = New System.Drawing.Point(267, 16)
        Me.tbFilePathWithArc.Name = "tbFilePathWithArc"
        Me.tbFilePathWithArc.ReadOnly = True
        Me.tbFilePathWithArc.Size = New System.Drawing.Size(388, 20)
        Me.tbFilePathWithArc.TabIndex = 8
        Me.tbFilePathWithArc.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(253, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Каталог с архивными файлами"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.gridArch)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 132)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(695, 187)
        Me.GbContent.TabIndex = 10
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список архивных файлов, снабжённых кодом аутентификации (КА)  и зашифрованных"
        '
        'gridArch
        '
        Me.gridArch.AllowUserToAddRows = False
        Me.gridArch.AllowUserToChooseRows = True
        Me.gridArch.AllowUserToDeleteRows = False
        Me.gridArch.AllowUserToOrderColumns = True
        Me.gridArch.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridArch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridArch.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridArch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridArch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridArch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.DateArch, Me.FileCreationTime, Me.FileLastWriteTime})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridArch.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridArch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridArch.Legend = Nothing
        Me.gridArch.Location = New System.Drawing.Point(3, 16)
        Me.gridArch.Name = "gridArch"
        Me.gridArch.ReadOnly = True
        Me.gridArch.RowHeadersVisible = False
        Me.gridArch.RowHeadersWidth = 45
        Me.gridArch.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridArch.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridArch.RowTemplate.Height = 19
        Me.gridArch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridArch.Size = New System.Drawing.Size(689, 168)
        Me.gridArch.TabIndex = 14
        '
        'FileName
        '
        Me.FileName.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileName.DataPropertyName = "FileName"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle5
        Me.FileName.HeaderText = "Наименование файла"
        Me.FileName.IsPrimaryKey = True
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Width = 250
        '
        'DateArch
        '
        Me.DateArch.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DateArch.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DateArch.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DateArch.DataPropertyName = "DateArch"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd.MM.yyyy"
        Me.DateArch.DefaultCellStyle = DataGridViewCellStyle6
        Me.DateArch.HeaderText = "Дата"
        Me.DateArch.Name = "DateArch"
        Me.DateArch.ReadOnly = True
        '
        'FileCreationTime
        '
        Me.FileCreationTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileCreationTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileCreationTime.DataPropertyName = "FileCreationTime"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "G"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.FileCreationTime.DefaultCellStyle = DataGridViewCellStyle7
        Me.FileCreationTime.HeaderText = "Дата создания"
        Me.FileCreationTime.Name = "FileCreationTime"
        Me.FileCreationTime.ReadOnly = True
        Me.FileCreationTime.Width = 115
        '
        'FileLastWriteTime
        '
        Me.FileLastWriteTime.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FileLastWriteTime.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FileLastWriteTime.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.FileLastWriteTime.DataPropertyName = "FileLastWriteTime"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "G"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.FileLastWriteTime.DefaultCellStyle = DataGridViewCellStyle8
        Me.FileLastWriteTime.HeaderText = "Дата последнего изменения"
        Me.FileLastWriteTime.Name = "FileLastWriteTime"
        Me.FileLastWriteTime.ReadOnly = True
        Me.FileLastWriteTime.Width = 186
        '
        'GbFile
        '
        Me.GbFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbFile.Controls.Add(Me.btnCalReportDate)
        Me.GbFile.Controls.Add(Me.tbReportDate)
        Me.GbFile.Controls.Add(Me.Label1)
        Me.GbFile.Controls.Add(Me.btnFbCreateArc)
        Me.GbFile.Controls.Add(Me.tbFilePath)
        Me.GbFile.Controls.Add(Me.Label23)
        Me.GbFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbFile.Location = New System.Drawing.Point(8, 8)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(695, 68)
        Me.GbFile.TabIndex = 1
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "Формирование транспортного файла"
        '
        'btnCalReportDate
        '
        Me.btnCalReportDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCalReportDate.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnCalReportDate.Location = New System.Drawing.Point(373, 39)
        Me.btnCalReportDate.Name = "btnCalReportDate"
        Me.btnCalReportDate.Size = New System.Drawing.Size(23, 22)
        Me.btnCalReportDate.TabIndex = 6
        Me.btnCalReportDate.TabStop = False
        '
        'tbReportDate
        '
        Me.tbReportDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbReportDate.Location = New System.Drawing.Point(267, 40)
        Me.tbReportDate.MaxLength = 10
        Me.tbReportDate.Name = "tbReportDate"
        Me.tbReportDate.Size = New System.Drawing.Size(100, 20)
        Me.tbReportDate.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Отчетная дата"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFbCreateArc
        '
        Me.btnFbCreateArc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFbCreateArc.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFbCreateArc.Location = New System.Drawing.Point(664, 15)
        Me.btnFbCreateArc.Name = "btnFbCreateArc"
        Me.btnFbCreateArc.Size = New System.Drawing.Size(24, 22)
        Me.btnFbCreateArc.TabIndex = 3
        Me.btnFbCreateArc.TabStop = False
        '
        'tbFilePath
        '
        Me.tbFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbFilePath.Location = New System.Drawing.Point(267, 16)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.Size = New System.Drawing.Size(391, 20)
        Me.tbFilePath.TabIndex = 2
        Me.tbFilePath.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(255, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Каталог с транспортными файлами"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCreateArch
        '
        Me.btnCreateArch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateArch.Location = New System.Drawing.Point(411, 325)
        Me.btnCreateArch.Name = "btnCreateArch"
        Me.btnCreateArch.Size = New System.Drawing.Size(208, 23)
        Me.btnCreateArch.TabIndex = 15
        Me.btnCreateArch.TabStop = False
        Me.btnCreateArch.Text = "Сформировать транспортный файл"
        Me.btnCreateArch.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(625, 325)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmSendCB_ARJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(715, 360)
        Me.Controls.Add(Me.btnCreateArch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GbFile)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.gbEM)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSendCB_ARJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Формирование транспортного файла (Приложение 2 к 4927-У, строка 124)"
        Me.gbEM.ResumeLayout(False)
        Me.gbEM.PerformLayout()
        Me.GbContent.ResumeLayout(False)
        CType(Me.gridArch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbFile.ResumeLayout(False)
        Me.GbFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbEM As System.Windows.Forms.GroupBox
    Friend WithEvents btnFbArc As System.Windows.Forms.Button
    Friend WithEvents tbFilePathWithArc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents gridArch As BCCAS.Data.GridView
    Friend WithEvents GbFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnFbCreateArc As System.Windows.Forms.Button
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCreateArch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbReportDate As TextBox
    Friend WithEvents btnCalReportDate As Button
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DateArch As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As BCCAS.Data.GridViewTextBoxColumn
End Class
