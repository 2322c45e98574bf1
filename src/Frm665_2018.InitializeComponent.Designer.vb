Partial Class Frm665_2018
    Inherits System.Windows.Forms.Form

    'Примечание: для следующей процедуры требуется редактор форм Windows Forms.
    'Для ее изменения используйте редактор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm665_2018))
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbPrintForm = New System.Windows.Forms.GroupBox()
        Me.btnfbdPrint = New System.Windows.Forms.Button()
        Me.tbPrintFilePath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkCreatePrintForm = New System.Windows.Forms.CheckBox()
        Me.bntClose = New System.Windows.Forms.Button()
        Me.btnMakeReport = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.grbHead = New System.Windows.Forms.GroupBox()
        Me.tbH_DOL = New System.Windows.Forms.TextBox()
        Me.cmbH_FIO = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grbExecutor = New System.Windows.Forms.GroupBox()
        Me.tbE_EMAIL = New System.Windows.Forms.TextBox()
        Me.tbE_TEL = New System.Windows.Forms.TextBox()
        Me.tbE_DOL = New System.Windows.Forms.TextBox()
        Me.cmbE_FIO = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbD_SIGN = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.gbGauge = New System.Windows.Forms.GroupBox()
        Me.status = New System.Windows.Forms.StatusStrip()
        Me.lbInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnMonth_D_SIGN = New System.Windows.Forms.Button()
        Me.chkCreateXml = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbTUName = New System.Windows.Forms.ComboBox()
        Me.cmbTUCode = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnfbdXml = New System.Windows.Forms.Button()
        Me.tbXmlFilePath = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnPRIMClear = New System.Windows.Forms.Button()
        Me.btnPRIMShow = New System.Windows.Forms.Button()
        Me.chkKLIKO = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnfbdKLIKO = New System.Windows.Forms.Button()
        Me.tbKLIKOFilePath = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkPTK_PCD = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbRegN = New System.Windows.Forms.TextBox()
        Me.grbPTK_PCD_Bank = New System.Windows.Forms.GroupBox()
        Me.rbtnOther = New System.Windows.Forms.RadioButton()
        Me.tbBIK_REGNB = New System.Windows.Forms.TextBox()
        Me.rbtnREGNB = New System.Windows.Forms.RadioButton()
        Me.rbtnBIK = New System.Windows.Forms.RadioButton()
        Me.btnfbdPTK_PCD = New System.Windows.Forms.Button()
        Me.tbPTK_PCDFilePath = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grbPeriod.SuspendLayout()
        Me.gbPrintForm.SuspendLayout()
        Me.grbHead.SuspendLayout()
        Me.grbExecutor.SuspendLayout()
        Me.gbGauge.SuspendLayout()
        Me.status.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grbPTK_PCD_Bank.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.cmbMonth)
        Me.grbPeriod.Controls.Add(Me.cmbYear)
        Me.grbPeriod.Controls.Add(Me.Label2)
        Me.grbPeriod.Controls.Add(Me.Label1)
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(3, 3)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(728, 48)
        Me.grbPeriod.TabIndex = 1
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчётный период"
        '
        'cmbMonth
        '
        Me.cmbMonth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(252, 18)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(470, 21)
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
        Me.Label2.Location = New System.Drawing.Point(192, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Месяц"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Год"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbPrintForm
        '
        Me.gbPrintForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPrintForm.Controls.Add(Me.btnfbdPrint)
        Me.gbPrintForm.Controls.Add(Me.tbPrintFilePath)
        Me.gbPrintForm.Controls.Add(Me.Label3)
        Me.gbPrintForm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPrintForm.Location = New System.Drawing.Point(3, 137)
        Me.gbPrintForm.Name = "gbPrintForm"
        Me.gbPrintForm.Size = New System.Drawing.Size(728, 46)
        Me.gbPrintForm.TabIndex = 6
        Me.gbPrintForm.TabStop = False
        '
        'btnfbdPrint
        '
        Me.btnfbdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfbdPrint.Enabled = False
        Me.btnfbdPrint.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnfbdPrint.Location = New System.Drawing.Point(698, 17)
        Me.btnfbdPrint.Name = "btnfbdPrint"
        Me.btnfbdPrint.Size = New System.Drawing.Size(24, 22)
        Me.btnfbdPrint.TabIndex = 39
        Me.btnfbdPrint.TabStop = False
        '
        'tbPrintFilePath
        '
        Me.tbPrintFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrintFilePath.Enabled = False
        Me.tbPrintFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPrintFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPrintFilePath.Location = New System.Drawing.Point(281, 18)
        Me.tbPrintFilePath.Name = "tbPrintFilePath"
        Me.tbPrintFilePath.ReadOnly = True
        Me.tbPrintFilePath.Size = New System.Drawing.Size(411, 20)
        Me.tbPrintFilePath.TabIndex = 38
        Me.tbPrintFilePath.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Каталог для файлов MS Word с отчётами"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCreatePrintForm
        '
        Me.chkCreatePrintForm.AutoSize = True
        Me.chkCreatePrintForm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkCreatePrintForm.Location = New System.Drawing.Point(10, 134)
        Me.chkCreatePrintForm.Name = "chkCreatePrintForm"
        Me.chkCreatePrintForm.Size = New System.Drawing.Size(193, 17)
        Me.chkCreatePrintForm.TabIndex = 7
        Me.chkCreatePrintForm.Text = "Формирование печатной формы"
        Me.chkCreatePrintForm.UseVisualStyleBackColor = True
        '
        'bntClose
        '
        Me.bntClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bntClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bntClose.Location = New System.Drawing.Point(656, 622)
        Me.bntClose.Name = "bntClose"
        Me.bntClose.Size = New System.Drawing.Size(75, 23)
        Me.bntClose.TabIndex = 20
        Me.bntClose.TabStop = False
        Me.bntClose.Text = "Закрыть"
        Me.bntClose.UseVisualStyleBackColor = True
        '
        'btnMakeReport
        '
        Me.btnMakeReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMakeReport.Location = New System.Drawing.Point(520, 622)
        Me.btnMakeReport.Name = "btnMakeReport"
        Me.btnMakeReport.Size = New System.Drawing.Size(130, 23)
        Me.btnMakeReport.TabIndex = 21
        Me.btnMakeReport.TabStop = False
        Me.btnMakeReport.Text = "Сформировать отчёт"
        Me.btnMakeReport.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnView.Location = New System.Drawing.Point(6, 622)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(124, 23)
        Me.btnView.TabIndex = 22
        Me.btnView.TabStop = False
        Me.btnView.Text = "Просмотреть отчёт"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.Location = New System.Drawing.Point(136, 622)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(135, 23)
        Me.btnDetails.TabIndex = 23
        Me.btnDetails.TabStop = False
        Me.btnDetails.Text = "Подробности расчёта"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'grbHead
        '
        Me.grbHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbHead.Controls.Add(Me.tbH_DOL)
        Me.grbHead.Controls.Add(Me.cmbH_FIO)
        Me.grbHead.Controls.Add(Me.Label5)
        Me.grbHead.Controls.Add(Me.Label4)
        Me.grbHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbHead.Location = New System.Drawing.Point(3, 189)
        Me.grbHead.Name = "grbHead"
        Me.grbHead.Size = New System.Drawing.Size(725, 65)
        Me.grbHead.TabIndex = 9
        Me.grbHead.TabStop = False
        Me.grbHead.Text = "Сведения о Руководителе"
        '
        'tbH_DOL
        '
        Me.tbH_DOL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbH_DOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbH_DOL.Location = New System.Drawing.Point(94, 39)
        Me.tbH_DOL.Name = "tbH_DOL"
        Me.tbH_DOL.Size = New System.Drawing.Size(625, 20)
        Me.tbH_DOL.TabIndex = 11
        '
        'cmbH_FIO
        '
        Me.cmbH_FIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbH_FIO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbH_FIO.DisplayMember = "FIO"
        Me.cmbH_FIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbH_FIO.FormattingEnabled = True
        Me.cmbH_FIO.Location = New System.Drawing.Point(94, 16)
        Me.cmbH_FIO.Name = "cmbH_FIO"
        Me.cmbH_FIO.Size = New System.Drawing.Size(625, 21)
        Me.cmbH_FIO.TabIndex = 10
        Me.cmbH_FIO.ValueMember = "FIO"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 20)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Должность"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 20)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "ФИО"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbExecutor
        '
        Me.grbExecutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbExecutor.Controls.Add(Me.tbE_EMAIL)
        Me.grbExecutor.Controls.Add(Me.tbE_TEL)
        Me.grbExecutor.Controls.Add(Me.tbE_DOL)
        Me.grbExecutor.Controls.Add(Me.cmbE_FIO)
        Me.grbExecutor.Controls.Add(Me.Label9)
        Me.grbExecutor.Controls.Add(Me.Label8)
        Me.grbExecutor.Controls.Add(Me.Label7)
        Me.grbExecutor.Controls.Add(Me.Label6)
        Me.grbExecutor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbExecutor.Location = New System.Drawing.Point(3, 260)
        Me.grbExecutor.Name = "grbExecutor"
        Me.grbExecutor.Size = New System.Drawing.Size(725, 91)
        Me.grbExecutor.TabIndex = 12
        Me.grbExecutor.TabStop = False
        Me.grbExecutor.Text = "Сведения об Исполнителе"
        '
        'tbE_EMAIL
        '
        Me.tbE_EMAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbE_EMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbE_EMAIL.Location = New System.Drawing.Point(382, 62)
        Me.tbE_EMAIL.Name = "tbE_EMAIL"
        Me.tbE_EMAIL.Size = New System.Drawing.Size(337, 20)
        Me.tbE_EMAIL.TabIndex = 15
        '
        'tbE_TEL
        '
        Me.tbE_TEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbE_TEL.Location = New System.Drawing.Point(94, 62)
        Me.tbE_TEL.Name = "tbE_TEL"
        Me.tbE_TEL.Size = New System.Drawing.Size(133, 20)
        Me.tbE_TEL.TabIndex = 14
        '
        'tbE_DOL
        '
        Me.tbE_DOL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbE_DOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbE_DOL.Location = New System.Drawing.Point(94, 39)
        Me.tbE_DOL.Name = "tbE_DOL"
        Me.tbE_DOL.Size = New System.Drawing.Size(625, 20)
        Me.tbE_DOL.TabIndex = 13
        '
        'cmbE_FIO
        '
        Me.cmbE_FIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbE_FIO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbE_FIO.DisplayMember = "FIO"
        Me.cmbE_FIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbE_FIO.FormattingEnabled = True
        Me.cmbE_FIO.Location = New System.Drawing.Point(94, 15)
        Me.cmbE_FIO.Name = "cmbE_FIO"
        Me.cmbE_FIO.Size = New System.Drawing.Size(625, 21)
        Me.cmbE_FIO.TabIndex = 12
        Me.cmbE_FIO.ValueMember = "FIO"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(234, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 20)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Электронная почта"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 20)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Телефон"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 20)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Должность"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 20)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "ФИО"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 354)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 20)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Дата подписания"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SIGN
        '
        Me.tbD_SIGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_SIGN.Location = New System.Drawing.Point(130, 354)
        Me.tbD_SIGN.Name = "tbD_SIGN"
        Me.tbD_SIGN.Size = New System.Drawing.Size(100, 20)
        Me.tbD_SIGN.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 377)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Пояснение"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(130, 378)
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(536, 20)
        Me.tbPRIM.TabIndex = 17
        '
        'gbGauge
        '
        Me.gbGauge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGauge.Controls.Add(Me.status)
        Me.gbGauge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbGauge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbGauge.Location = New System.Drawing.Point(3, 578)
        Me.gbGauge.Name = "gbGauge"
        Me.gbGauge.Size = New System.Drawing.Size(728, 33)
        Me.gbGauge.TabIndex = 49
        Me.gbGauge.TabStop = False
        '
        'status
        '
        Me.status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbInfo})
        Me.status.Location = New System.Drawing.Point(3, 8)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(722, 22)
        Me.status.TabIndex = 0
        Me.status.Text = "StatusStrip1"
        '
        'lbInfo
        '
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(0, 17)
        '
        'btnMonth_D_SIGN
        '
        Me.btnMonth_D_SIGN.Image = CType(resources.GetObject("btnMonth_D_SIGN.Image"), System.Drawing.Image)
        Me.btnMonth_D_SIGN.Location = New System.Drawing.Point(236, 353)
        Me.btnMonth_D_SIGN.Name = "btnMonth_D_SIGN"
        Me.btnMonth_D_SIGN.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_SIGN.TabIndex = 50
        Me.btnMonth_D_SIGN.TabStop = False
        '
        'chkCreateXml
        '
        Me.chkCreateXml.AutoSize = True
        Me.chkCreateXml.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkCreateXml.Location = New System.Drawing.Point(10, 54)
        Me.chkCreateXml.Name = "chkCreateXml"
        Me.chkCreateXml.Size = New System.Drawing.Size(158, 17)
        Me.chkCreateXml.TabIndex = 2
        Me.chkCreateXml.Text = "Формирование xml файла"
        Me.chkCreateXml.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbTUName)
        Me.GroupBox1.Controls.Add(Me.cmbTUCode)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.btnfbdXml)
        Me.GroupBox1.Controls.Add(Me.tbXmlFilePath)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'cmbTUName
        '
        Me.cmbTUName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTUName.DisplayMember = "Name"
        Me.cmbTUName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTUName.Enabled = False
        Me.cmbTUName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTUName.FormattingEnabled = True
        Me.cmbTUName.Location = New System.Drawing.Point(341, 43)
        Me.cmbTUName.Name = "cmbTUName"
        Me.cmbTUName.Size = New System.Drawing.Size(381, 21)
        Me.cmbTUName.TabIndex = 5
        Me.cmbTUName.ValueMember = "Code"
        '
        'cmbTUCode
        '
        Me.cmbTUCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbTUCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTUCode.DisplayMember = "Code"
        Me.cmbTUCode.Enabled = False
        Me.cmbTUCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTUCode.FormattingEnabled = True
        Me.cmbTUCode.Location = New System.Drawing.Point(281, 43)
        Me.cmbTUCode.MaxLength = 2
        Me.cmbTUCode.Name = "cmbTUCode"
        Me.cmbTUCode.Size = New System.Drawing.Size(54, 21)
        Me.cmbTUCode.TabIndex = 4
        Me.cmbTUCode.ValueMember = "Code"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(269, 20)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Код ТУ Банка России"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnfbdXml
        '
        Me.btnfbdXml.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfbdXml.Enabled = False
        Me.btnfbdXml.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnfbdXml.Location = New System.Drawing.Point(698, 18)
        Me.btnfbdXml.Name = "btnfbdXml"
        Me.btnfbdXml.Size = New System.Drawing.Size(24, 22)
        Me.btnfbdXml.TabIndex = 39
        Me.btnfbdXml.TabStop = False
        '
        'tbXmlFilePath
        '
        Me.tbXmlFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbXmlFilePath.Enabled = False
        Me.tbXmlFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbXmlFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbXmlFilePath.Location = New System.Drawing.Point(281, 19)
        Me.tbXmlFilePath.Name = "tbXmlFilePath"
        Me.tbXmlFilePath.ReadOnly = True
        Me.tbXmlFilePath.Size = New System.Drawing.Size(411, 20)
        Me.tbXmlFilePath.TabIndex = 38
        Me.tbXmlFilePath.TabStop = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(269, 20)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Каталог для xml файлов с отчётами"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPRIMClear
        '
        Me.btnPRIMClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPRIMClear.Enabled = False
        Me.btnPRIMClear.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnPRIMClear.Location = New System.Drawing.Point(701, 377)
        Me.btnPRIMClear.Name = "btnPRIMClear"
        Me.btnPRIMClear.Size = New System.Drawing.Size(24, 22)
        Me.btnPRIMClear.TabIndex = 83
        Me.btnPRIMClear.TabStop = False
        Me.btnPRIMClear.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnPRIMShow
        '
        Me.btnPRIMShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPRIMShow.Enabled = False
        Me.btnPRIMShow.Image = My.Resources.Resources.img_Zoom_16x16
        Me.btnPRIMShow.Location = New System.Drawing.Point(672, 377)
        Me.btnPRIMShow.Name = "btnPRIMShow"
        Me.btnPRIMShow.Size = New System.Drawing.Size(24, 22)
        Me.btnPRIMShow.TabIndex = 82
        Me.btnPRIMShow.TabStop = False
        '
        'chkKLIKO
        '
        Me.chkKLIKO.AutoSize = True
        Me.chkKLIKO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkKLIKO.Location = New System.Drawing.Point(10, 402)
        Me.chkKLIKO.Name = "chkKLIKO"
        Me.chkKLIKO.Size = New System.Drawing.Size(357, 17)
        Me.chkKLIKO.TabIndex = 85
        Me.chkKLIKO.TabStop = False
        Me.chkKLIKO.Text = "Экспорт информации в программу подготовки отчётности KLIKO"
        Me.chkKLIKO.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnfbdKLIKO)
        Me.GroupBox2.Controls.Add(Me.tbKLIKOFilePath)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 405)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(728, 46)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        '
        'btnfbdKLIKO
        '
        Me.btnfbdKLIKO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfbdKLIKO.Enabled = False
        Me.btnfbdKLIKO.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnfbdKLIKO.Location = New System.Drawing.Point(698, 17)
        Me.btnfbdKLIKO.Name = "btnfbdKLIKO"
        Me.btnfbdKLIKO.Size = New System.Drawing.Size(24, 22)
        Me.btnfbdKLIKO.TabIndex = 39
        Me.btnfbdKLIKO.TabStop = False
        '
        'tbKLIKOFilePath
        '
        Me.tbKLIKOFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKLIKOFilePath.Enabled = False
        Me.tbKLIKOFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKLIKOFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKLIKOFilePath.Location = New System.Drawing.Point(220, 18)
        Me.tbKLIKOFilePath.Name = "tbKLIKOFilePath"
        Me.tbKLIKOFilePath.ReadOnly = True
        Me.tbKLIKOFilePath.Size = New System.Drawing.Size(472, 20)
        Me.tbKLIKOFilePath.TabIndex = 38
        Me.tbKLIKOFilePath.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(208, 20)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Каталог для файлов с данными"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPTK_PCD
        '
        Me.chkPTK_PCD.AutoSize = True
        Me.chkPTK_PCD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkPTK_PCD.Location = New System.Drawing.Point(10, 454)
        Me.chkPTK_PCD.Name = "chkPTK_PCD"
        Me.chkPTK_PCD.Size = New System.Drawing.Size(553, 17)
        Me.chkPTK_PCD.TabIndex = 87
        Me.chkPTK_PCD.TabStop = False
        Me.chkPTK_PCD.Text = "Экспорт информации в программно-технологический комплекс подготовки и сбора данных " & _
            "(ПТК ПСД)"
        Me.chkPTK_PCD.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.tbRegN)
        Me.GroupBox3.Controls.Add(Me.grbPTK_PCD_Bank)
        Me.GroupBox3.Controls.Add(Me.btnfbdPTK_PCD)
        Me.GroupBox3.Controls.Add(Me.tbPTK_PCDFilePath)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 457)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(728, 121)
        Me.GroupBox3.TabIndex = 86
        Me.GroupBox3.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(310, 20)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Регистрационный / Порядковый номер филиала"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRegN
        '
        Me.tbRegN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN.Enabled = False
        Me.tbRegN.Location = New System.Drawing.Point(322, 43)
        Me.tbRegN.MaxLength = 9
        Me.tbRegN.Name = "tbRegN"
        Me.tbRegN.Size = New System.Drawing.Size(123, 20)
        Me.tbRegN.TabIndex = 20
        Me.tbRegN.TabStop = False
        '
        'grbPTK_PCD_Bank
        '
        Me.grbPTK_PCD_Bank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPTK_PCD_Bank.Controls.Add(Me.rbtnOther)
        Me.grbPTK_PCD_Bank.Controls.Add(Me.tbBIK_REGNB)
        Me.grbPTK_PCD_Bank.Controls.Add(Me.rbtnREGNB)
        Me.grbPTK_PCD_Bank.Controls.Add(Me.rbtnBIK)
        Me.grbPTK_PCD_Bank.Enabled = False
        Me.grbPTK_PCD_Bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbPTK_PCD_Bank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPTK_PCD_Bank.Location = New System.Drawing.Point(6, 67)
        Me.grbPTK_PCD_Bank.Name = "grbPTK_PCD_Bank"
        Me.grbPTK_PCD_Bank.Size = New System.Drawing.Size(716, 49)
        Me.grbPTK_PCD_Bank.TabIndex = 41
        Me.grbPTK_PCD_Bank.TabStop = False
        Me.grbPTK_PCD_Bank.Text = "Идентификация Банка в ПТК ПСД:"
        '
        'rbtnOther
        '
        Me.rbtnOther.AutoSize = True
        Me.rbtnOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOther.Location = New System.Drawing.Point(256, 19)
        Me.rbtnOther.Name = "rbtnOther"
        Me.rbtnOther.Size = New System.Drawing.Size(155, 17)
        Me.rbtnOther.TabIndex = 24
        Me.rbtnOther.Text = "Указать другое значение"
        Me.rbtnOther.UseVisualStyleBackColor = True
        '
        'tbBIK_REGNB
        '
        Me.tbBIK_REGNB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBIK_REGNB.Enabled = False
        Me.tbBIK_REGNB.Location = New System.Drawing.Point(417, 19)
        Me.tbBIK_REGNB.MaxLength = 0
        Me.tbBIK_REGNB.Name = "tbBIK_REGNB"
        Me.tbBIK_REGNB.Size = New System.Drawing.Size(293, 20)
        Me.tbBIK_REGNB.TabIndex = 25
        Me.tbBIK_REGNB.TabStop = False
        '
        'rbtnREGNB
        '
        Me.rbtnREGNB.AutoSize = True
        Me.rbtnREGNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnREGNB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnREGNB.Location = New System.Drawing.Point(65, 19)
        Me.rbtnREGNB.Name = "rbtnREGNB"
        Me.rbtnREGNB.Size = New System.Drawing.Size(185, 17)
        Me.rbtnREGNB.TabIndex = 23
        Me.rbtnREGNB.Text = "Регистрационный номер Банка"
        Me.rbtnREGNB.UseVisualStyleBackColor = True
        '
        'rbtnBIK
        '
        Me.rbtnBIK.AutoSize = True
        Me.rbtnBIK.Checked = True
        Me.rbtnBIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnBIK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnBIK.Location = New System.Drawing.Point(7, 19)
        Me.rbtnBIK.Name = "rbtnBIK"
        Me.rbtnBIK.Size = New System.Drawing.Size(47, 17)
        Me.rbtnBIK.TabIndex = 22
        Me.rbtnBIK.TabStop = True
        Me.rbtnBIK.Text = "БИК"
        Me.rbtnBIK.UseVisualStyleBackColor = True
        '
        'btnfbdPTK_PCD
        '
        Me.btnfbdPTK_PCD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfbdPTK_PCD.Enabled = False
        Me.btnfbdPTK_PCD.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnfbdPTK_PCD.Location = New System.Drawing.Point(698, 17)
        Me.btnfbdPTK_PCD.Name = "btnfbdPTK_PCD"
        Me.btnfbdPTK_PCD.Size = New System.Drawing.Size(24, 22)
        Me.btnfbdPTK_PCD.TabIndex = 39
        Me.btnfbdPTK_PCD.TabStop = False
        '
        'tbPTK_PCDFilePath
        '
        Me.tbPTK_PCDFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPTK_PCDFilePath.Enabled = False
        Me.tbPTK_PCDFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPTK_PCDFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPTK_PCDFilePath.Location = New System.Drawing.Point(220, 18)
        Me.tbPTK_PCDFilePath.Name = "tbPTK_PCDFilePath"
        Me.tbPTK_PCDFilePath.ReadOnly = True
        Me.tbPTK_PCDFilePath.Size = New System.Drawing.Size(472, 20)
        Me.tbPTK_PCDFilePath.TabIndex = 38
        Me.tbPTK_PCDFilePath.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 20)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Каталог для файлов с данными"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm665_2018
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bntClose
        Me.ClientSize = New System.Drawing.Size(734, 652)
        Me.Controls.Add(Me.chkPTK_PCD)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.chkKLIKO)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnPRIMClear)
        Me.Controls.Add(Me.btnPRIMShow)
        Me.Controls.Add(Me.chkCreateXml)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnMonth_D_SIGN)
        Me.Controls.Add(Me.gbGauge)
        Me.Controls.Add(Me.tbPRIM)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tbD_SIGN)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.grbExecutor)
        Me.Controls.Add(Me.grbHead)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnMakeReport)
        Me.Controls.Add(Me.chkCreatePrintForm)
        Me.Controls.Add(Me.bntClose)
        Me.Controls.Add(Me.gbPrintForm)
        Me.Controls.Add(Me.grbPeriod)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm665_2018"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Отчёт по форме 0409665"
        Me.grbPeriod.ResumeLayout(False)
        Me.gbPrintForm.ResumeLayout(False)
        Me.gbPrintForm.PerformLayout()
        Me.grbHead.ResumeLayout(False)
        Me.grbHead.PerformLayout()
        Me.grbExecutor.ResumeLayout(False)
        Me.grbExecutor.PerformLayout()
        Me.gbGauge.ResumeLayout(False)
        Me.gbGauge.PerformLayout()
        Me.status.ResumeLayout(False)
        Me.status.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grbPTK_PCD_Bank.ResumeLayout(False)
        Me.grbPTK_PCD_Bank.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
