Partial Class Frm664_PTK_PCD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура требуется для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664_PTK_PCD))
        Me.grdBANKS = New System.Windows.Forms.DataGrid
        Me.grMon = New System.Windows.Forms.GroupBox
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BtnFind = New System.Windows.Forms.Button
        Me.tbPath = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LblMsg = New System.Windows.Forms.Label
        Me.btnRun = New System.Windows.Forms.Button
        Me.btnProtokol = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.tbDOL_BOSS = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbFIO_BOSS = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbtnOther = New System.Windows.Forms.RadioButton
        Me.tbBIK_REGNB = New System.Windows.Forms.TextBox
        Me.rbtnREGNB = New System.Windows.Forms.RadioButton
        Me.rbtnBIK = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.tbDOL_ISPOLNITEL = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbFIO_ISPOLNITEL = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.tbTELEFON = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DATA = New System.Windows.Forms.Button
        Me.tbDATA = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.tbRegN = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbtnPeriod = New System.Windows.Forms.RadioButton
        Me.rbtnDec = New System.Windows.Forms.RadioButton
        Me.rbtnMon = New System.Windows.Forms.RadioButton
        Me.grDec = New System.Windows.Forms.GroupBox
        Me.cmbDec = New System.Windows.Forms.ComboBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.tbDOL_ACC = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbFIO_ACC = New System.Windows.Forms.ComboBox
        Me.btnFillRest = New System.Windows.Forms.Button
        Me.grbPeriod = New System.Windows.Forms.GroupBox
        Me.btnPeriodSelect = New System.Windows.Forms.Button
        Me.tbD_BEG = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnMonth_D_PO = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnMonth_D_C = New System.Windows.Forms.Button
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.btnCurBank = New System.Windows.Forms.Button
        CType(Me.grdBANKS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grMon.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.grDec.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.grbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdBANKS
        '
        Me.grdBANKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdBANKS.CaptionText = "Список Банков / Филиалов Банков (с БИКом/Рег.номером) информация по которым будет" & _
            " включена в отчёт"
        Me.grdBANKS.DataMember = ""
        Me.grdBANKS.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdBANKS.Location = New System.Drawing.Point(8, 440)
        Me.grdBANKS.Name = "grdBANKS"
        Me.grdBANKS.ReadOnly = True
        Me.grdBANKS.Size = New System.Drawing.Size(654, 117)
        Me.grdBANKS.TabIndex = 16
        Me.grdBANKS.TabStop = False
        '
        'grMon
        '
        Me.grMon.Controls.Add(Me.cmbYear)
        Me.grMon.Controls.Add(Me.cmbMonth)
        Me.grMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grMon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grMon.Location = New System.Drawing.Point(8, 38)
        Me.grMon.Name = "grMon"
        Me.grMon.Size = New System.Drawing.Size(261, 48)
        Me.grMon.TabIndex = 0
        Me.grMon.TabStop = False
        Me.grMon.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(179, 20)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(73, 21)
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(8, 20)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(159, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnFind)
        Me.GroupBox2.Controls.Add(Me.tbPath)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 87)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(652, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Полный путь к файлу"
        '
        'BtnFind
        '
        Me.BtnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFind.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFind.Location = New System.Drawing.Point(619, 19)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(24, 22)
        Me.BtnFind.TabIndex = 5
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPath
        '
        Me.tbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPath.Location = New System.Drawing.Point(8, 20)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(605, 20)
        Me.tbPath.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LblMsg)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 134)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(652, 71)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'LblMsg
        '
        Me.LblMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LblMsg.Location = New System.Drawing.Point(6, 13)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(640, 53)
        Me.LblMsg.TabIndex = 7
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(674, 15)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(93, 23)
        Me.btnRun.TabIndex = 17
        Me.btnRun.Text = "Выполнить"
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Location = New System.Drawing.Point(674, 55)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(93, 23)
        Me.btnProtokol.TabIndex = 18
        Me.btnProtokol.Text = "Протокол"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(674, 533)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Закрыть"
        '
        'StatusBar1
        '
        Me.StatusBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 561)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(788, 24)
        Me.StatusBar1.TabIndex = 18
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 771
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.tbDOL_BOSS)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cmbFIO_BOSS)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 206)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(652, 44)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Руководитель"
        '
        'tbDOL_BOSS
        '
        Me.tbDOL_BOSS.Location = New System.Drawing.Point(84, 17)
        Me.tbDOL_BOSS.MaxLength = 100
        Me.tbDOL_BOSS.Name = "tbDOL_BOSS"
        Me.tbDOL_BOSS.Size = New System.Drawing.Size(192, 20)
        Me.tbDOL_BOSS.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Должность"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(282, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Ф.И.О."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIO_BOSS
        '
        Me.cmbFIO_BOSS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_BOSS.Location = New System.Drawing.Point(358, 17)
        Me.cmbFIO_BOSS.MaxLength = 100
        Me.cmbFIO_BOSS.Name = "cmbFIO_BOSS"
        Me.cmbFIO_BOSS.Size = New System.Drawing.Size(285, 21)
        Me.cmbFIO_BOSS.TabIndex = 7
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.rbtnOther)
        Me.GroupBox7.Controls.Add(Me.tbBIK_REGNB)
        Me.GroupBox7.Controls.Add(Me.rbtnREGNB)
        Me.GroupBox7.Controls.Add(Me.rbtnBIK)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 389)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(652, 49)
        Me.GroupBox7.TabIndex = 21
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Идентификация Банка в ПТК ПСД:"
        '
        'rbtnOther
        '
        Me.rbtnOther.AutoSize = True
        Me.rbtnOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOther.Location = New System.Drawing.Point(297, 19)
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
        Me.tbBIK_REGNB.Location = New System.Drawing.Point(478, 18)
        Me.tbBIK_REGNB.MaxLength = 0
        Me.tbBIK_REGNB.Name = "tbBIK_REGNB"
        Me.tbBIK_REGNB.Size = New System.Drawing.Size(165, 20)
        Me.tbBIK_REGNB.TabIndex = 25
        '
        'rbtnREGNB
        '
        Me.rbtnREGNB.AutoSize = True
        Me.rbtnREGNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnREGNB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnREGNB.Location = New System.Drawing.Point(76, 19)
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
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOL_ISPOLNITEL)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cmbFIO_ISPOLNITEL)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 251)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(652, 43)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Исполнитель"
        '
        'tbDOL_ISPOLNITEL
        '
        Me.tbDOL_ISPOLNITEL.Location = New System.Drawing.Point(84, 17)
        Me.tbDOL_ISPOLNITEL.MaxLength = 100
        Me.tbDOL_ISPOLNITEL.Name = "tbDOL_ISPOLNITEL"
        Me.tbDOL_ISPOLNITEL.Size = New System.Drawing.Size(192, 20)
        Me.tbDOL_ISPOLNITEL.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(282, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Ф.И.О."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Должность"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIO_ISPOLNITEL
        '
        Me.cmbFIO_ISPOLNITEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_ISPOLNITEL.Location = New System.Drawing.Point(357, 17)
        Me.cmbFIO_ISPOLNITEL.MaxLength = 100
        Me.cmbFIO_ISPOLNITEL.Name = "cmbFIO_ISPOLNITEL"
        Me.cmbFIO_ISPOLNITEL.Size = New System.Drawing.Size(286, 21)
        Me.cmbFIO_ISPOLNITEL.TabIndex = 12
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.tbTELEFON)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 339)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(173, 48)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Телефон Исполнителя"
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Location = New System.Drawing.Point(7, 20)
        Me.tbTELEFON.MaxLength = 100
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(160, 20)
        Me.tbTELEFON.TabIndex = 16
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnMonth_DATA)
        Me.GroupBox8.Controls.Add(Me.tbDATA)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(187, 339)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(186, 48)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Дата "
        '
        'btnMonth_DATA
        '
        Me.btnMonth_DATA.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATA.Location = New System.Drawing.Point(135, 19)
        Me.btnMonth_DATA.Name = "btnMonth_DATA"
        Me.btnMonth_DATA.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATA.TabIndex = 132
        Me.btnMonth_DATA.TabStop = False
        '
        'tbDATA
        '
        Me.tbDATA.Location = New System.Drawing.Point(9, 20)
        Me.tbDATA.MaxLength = 10
        Me.tbDATA.Name = "tbDATA"
        Me.tbDATA.Size = New System.Drawing.Size(120, 20)
        Me.tbDATA.TabIndex = 18
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.tbRegN)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(380, 339)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Рег.номер / порядковый номер филиала"
        '
        'tbRegN
        '
        Me.tbRegN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN.Location = New System.Drawing.Point(10, 20)
        Me.tbRegN.MaxLength = 9
        Me.tbRegN.Name = "tbRegN"
        Me.tbRegN.Size = New System.Drawing.Size(135, 20)
        Me.tbRegN.TabIndex = 20
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.rbtnPeriod)
        Me.GroupBox10.Controls.Add(Me.rbtnDec)
        Me.GroupBox10.Controls.Add(Me.rbtnMon)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(652, 38)
        Me.GroupBox10.TabIndex = 32
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Вид отчётности"
        '
        'rbtnPeriod
        '
        Me.rbtnPeriod.AutoSize = True
        Me.rbtnPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPeriod.Location = New System.Drawing.Point(228, 15)
        Me.rbtnPeriod.Name = "rbtnPeriod"
        Me.rbtnPeriod.Size = New System.Drawing.Size(409, 17)
        Me.rbtnPeriod.TabIndex = 4
        Me.rbtnPeriod.Text = "за указанный отчётный период (письмо ЦБ № ИН-019-12/18 от 28.02.2022) "
        Me.rbtnPeriod.UseVisualStyleBackColor = True
        '
        'rbtnDec
        '
        Me.rbtnDec.AutoSize = True
        Me.rbtnDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDec.Location = New System.Drawing.Point(127, 15)
        Me.rbtnDec.Name = "rbtnDec"
        Me.rbtnDec.Size = New System.Drawing.Size(73, 17)
        Me.rbtnDec.TabIndex = 1
        Me.rbtnDec.Text = "декадная"
        Me.rbtnDec.UseVisualStyleBackColor = True
        '
        'rbtnMon
        '
        Me.rbtnMon.AutoSize = True
        Me.rbtnMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnMon.Location = New System.Drawing.Point(11, 14)
        Me.rbtnMon.Name = "rbtnMon"
        Me.rbtnMon.Size = New System.Drawing.Size(74, 17)
        Me.rbtnMon.TabIndex = 0
        Me.rbtnMon.Text = "месячная"
        Me.rbtnMon.UseVisualStyleBackColor = True
        '
        'grDec
        '
        Me.grDec.Controls.Add(Me.cmbDec)
        Me.grDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grDec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grDec.Location = New System.Drawing.Point(275, 38)
        Me.grDec.Name = "grDec"
        Me.grDec.Size = New System.Drawing.Size(70, 48)
        Me.grDec.TabIndex = 33
        Me.grDec.TabStop = False
        Me.grDec.Text = "Декада"
        '
        'cmbDec
        '
        Me.cmbDec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDec.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbDec.Location = New System.Drawing.Point(8, 20)
        Me.cmbDec.Name = "cmbDec"
        Me.cmbDec.Size = New System.Drawing.Size(56, 21)
        Me.cmbDec.TabIndex = 3
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbDOL_ACC)
        Me.GroupBox11.Controls.Add(Me.Label5)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.Controls.Add(Me.cmbFIO_ACC)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(8, 296)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(652, 43)
        Me.GroupBox11.TabIndex = 13
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Главный бухгалтер"
        '
        'tbDOL_ACC
        '
        Me.tbDOL_ACC.Location = New System.Drawing.Point(84, 17)
        Me.tbDOL_ACC.MaxLength = 100
        Me.tbDOL_ACC.Name = "tbDOL_ACC"
        Me.tbDOL_ACC.Size = New System.Drawing.Size(192, 20)
        Me.tbDOL_ACC.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(282, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Ф.И.О."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Должность"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFIO_ACC
        '
        Me.cmbFIO_ACC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_ACC.ItemHeight = 13
        Me.cmbFIO_ACC.Location = New System.Drawing.Point(357, 17)
        Me.cmbFIO_ACC.MaxLength = 100
        Me.cmbFIO_ACC.Name = "cmbFIO_ACC"
        Me.cmbFIO_ACC.Size = New System.Drawing.Size(286, 21)
        Me.cmbFIO_ACC.TabIndex = 12
        '
        'btnFillRest
        '
        Me.btnFillRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillRest.Location = New System.Drawing.Point(674, 90)
        Me.btnFillRest.Name = "btnFillRest"
        Me.btnFillRest.Size = New System.Drawing.Size(93, 83)
        Me.btnFillRest.TabIndex = 34
        Me.btnFillRest.TabStop = False
        Me.btnFillRest.Text = "Заполнить остатки на начало отчётного периода"
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.btnPeriodSelect)
        Me.grbPeriod.Controls.Add(Me.tbD_BEG)
        Me.grbPeriod.Controls.Add(Me.Label9)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_PO)
        Me.grbPeriod.Controls.Add(Me.Label10)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_C)
        Me.grbPeriod.Controls.Add(Me.tbD_END)
        Me.grbPeriod.Enabled = False
        Me.grbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(351, 38)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(309, 48)
        Me.grbPeriod.TabIndex = 37
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчётный период"
        '
        'btnPeriodSelect
        '
        Me.btnPeriodSelect.Image = My.Resources.Resources.img_Load_16x16
        Me.btnPeriodSelect.Location = New System.Drawing.Point(280, 16)
        Me.btnPeriodSelect.Name = "btnPeriodSelect"
        Me.btnPeriodSelect.Size = New System.Drawing.Size(23, 22)
        Me.btnPeriodSelect.TabIndex = 92
        Me.btnPeriodSelect.UseVisualStyleBackColor = True
        '
        'tbD_BEG
        '
        Me.tbD_BEG.Location = New System.Drawing.Point(24, 18)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "с"
        '
        'btnMonth_D_PO
        '
        Me.btnMonth_D_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PO.Location = New System.Drawing.Point(251, 16)
        Me.btnMonth_D_PO.Name = "btnMonth_D_PO"
        Me.btnMonth_D_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PO.TabIndex = 7
        Me.btnMonth_D_PO.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(141, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "по"
        '
        'btnMonth_D_C
        '
        Me.btnMonth_D_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_C.Location = New System.Drawing.Point(111, 17)
        Me.btnMonth_D_C.Name = "btnMonth_D_C"
        Me.btnMonth_D_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_C.TabIndex = 4
        Me.btnMonth_D_C.TabStop = False
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(165, 18)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_END.TabIndex = 6
        '
        'btnCurBank
        '
        Me.btnCurBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCurBank.Enabled = False
        Me.btnCurBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCurBank.Location = New System.Drawing.Point(674, 440)
        Me.btnCurBank.Name = "btnCurBank"
        Me.btnCurBank.Size = New System.Drawing.Size(93, 63)
        Me.btnCurBank.TabIndex = 38
        Me.btnCurBank.Text = "Выбрать текущий Банк/Филиал"
        '
        'Frm664_PTK_PCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(771, 584)
        Me.Controls.Add(Me.btnCurBank)
        Me.Controls.Add(Me.grbPeriod)
        Me.Controls.Add(Me.btnFillRest)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.grDec)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grMon)
        Me.Controls.Add(Me.grdBANKS)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm664_PTK_PCD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Экспорт информации в программно-технологический комплекс подготовки и сбора дан" & _
            "ных (ПТК ПСД)"
        CType(Me.grdBANKS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grMon.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.grDec.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.grbPeriod.ResumeLayout(False)
        Me.grbPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
