Partial Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ. Следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbtnPrintExcel = New System.Windows.Forms.RadioButton
        Me.rbtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.rbtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUnSelectAllSPR = New System.Windows.Forms.Button
        Me.btnSelectAllSPR = New System.Windows.Forms.Button
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.chkListResidents = New System.Windows.Forms.CheckedListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DSOST = New System.Windows.Forms.Button
        Me.rbtnNotNull = New System.Windows.Forms.RadioButton
        Me.rbtnAll = New System.Windows.Forms.RadioButton
        Me.rbtnOtr = New System.Windows.Forms.RadioButton
        Me.rbtnPol = New System.Windows.Forms.RadioButton
        Me.rbtnNull = New System.Windows.Forms.RadioButton
        Me.tbDSOST = New System.Windows.Forms.TextBox
        Me.Label3_1 = New System.Windows.Forms.Label
        Me.TabList = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.TabResidents = New System.Windows.Forms.TabPage
        Me.TabPS = New System.Windows.Forms.TabPage
        Me.btnMonth_D_CLOSE_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PRED_PEREOF_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_MOD_PO = New System.Windows.Forms.Button
        Me.btnMonth_DEND_PO = New System.Windows.Forms.Button
        Me.btnMonth_DKONTR_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PRED_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_PO = New System.Windows.Forms.Button
        Me.btnMonth_D_CLOSE_C = New System.Windows.Forms.Button
        Me.btnMonth_D_DPRED_PEREOF_C = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_MOD_C = New System.Windows.Forms.Button
        Me.btnMonth_DEND_C = New System.Windows.Forms.Button
        Me.btnMonth_DKONTR_C = New System.Windows.Forms.Button
        Me.btnMonth_D_PRED_C = New System.Windows.Forms.Button
        Me.btnMonth_D_PS_C = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.rbtnAllPS = New System.Windows.Forms.RadioButton
        Me.rbtnClosePS = New System.Windows.Forms.RadioButton
        Me.rbtnOpenPS = New System.Windows.Forms.RadioButton
        Me.tbNameV = New System.Windows.Forms.TextBox
        Me.cmbKVALK = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbD_CLOSE_PO = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbD_CLOSE_C = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbD_PRED_PEREOF_PO = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbD_DPRED_PEREOF_C = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.tbD_PS_MOD_PO = New System.Windows.Forms.TextBox
        Me.tbD_PS_MOD_C = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbDEND_PO = New System.Windows.Forms.TextBox
        Me.tbDEND_C = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbDKONTR_PO = New System.Windows.Forms.TextBox
        Me.tbDKONTR_C = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbD_PRED_PO = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbD_PRED_C = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbD_PS_PO = New System.Windows.Forms.TextBox
        Me.tbD_PS_C = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbN_PS_PO = New System.Windows.Forms.TextBox
        Me.tbN_PS_C = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkVID_KONTR_9 = New System.Windows.Forms.CheckBox
        Me.chkVID_KONTR_4 = New System.Windows.Forms.CheckBox
        Me.chkVID_KONTR_3 = New System.Windows.Forms.CheckBox
        Me.chkVID_KONTR_2 = New System.Windows.Forms.CheckBox
        Me.chkVID_KONTR_1 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabList.SuspendLayout()
        Me.TabResidents.SuspendLayout()
        Me.TabPS.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.rbtnPrintExcel)
        Me.GroupBox4.Controls.Add(Me.rbtnPrintPrinter)
        Me.GroupBox4.Controls.Add(Me.rbtnPrintWindow)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 459)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(635, 48)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Способы печати"
        '
        'rbtnPrintExcel
        '
        Me.rbtnPrintExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPrintExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPrintExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.rbtnPrintExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtnPrintExcel.Location = New System.Drawing.Point(304, 18)
        Me.rbtnPrintExcel.Name = "rbtnPrintExcel"
        Me.rbtnPrintExcel.Size = New System.Drawing.Size(96, 25)
        Me.rbtnPrintExcel.TabIndex = 37
        Me.rbtnPrintExcel.Text = "MS Excel"
        Me.rbtnPrintExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbtnPrintPrinter
        '
        Me.rbtnPrintPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPrintPrinter.Location = New System.Drawing.Point(140, 22)
        Me.rbtnPrintPrinter.Name = "rbtnPrintPrinter"
        Me.rbtnPrintPrinter.Size = New System.Drawing.Size(130, 17)
        Me.rbtnPrintPrinter.TabIndex = 36
        Me.rbtnPrintPrinter.Text = "Печать на принтер"
        '
        'rbtnPrintWindow
        '
        Me.rbtnPrintWindow.Checked = True
        Me.rbtnPrintWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPrintWindow.Location = New System.Drawing.Point(8, 22)
        Me.rbtnPrintWindow.Name = "rbtnPrintWindow"
        Me.rbtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.rbtnPrintWindow.TabIndex = 35
        Me.rbtnPrintWindow.TabStop = True
        Me.rbtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(8, 519)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 48
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(551, 519)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 49
        Me.btnClose.Text = "Закрыть"
        '
        'btnUnSelectAllSPR
        '
        Me.btnUnSelectAllSPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAllSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAllSPR.Location = New System.Drawing.Point(107, 304)
        Me.btnUnSelectAllSPR.Name = "btnUnSelectAllSPR"
        Me.btnUnSelectAllSPR.Size = New System.Drawing.Size(93, 23)
        Me.btnUnSelectAllSPR.TabIndex = 2
        Me.btnUnSelectAllSPR.TabStop = False
        Me.btnUnSelectAllSPR.Text = "Отменить все"
        '
        'btnSelectAllSPR
        '
        Me.btnSelectAllSPR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllSPR.Location = New System.Drawing.Point(8, 304)
        Me.btnSelectAllSPR.Name = "btnSelectAllSPR"
        Me.btnSelectAllSPR.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectAllSPR.TabIndex = 1
        Me.btnSelectAllSPR.TabStop = False
        Me.btnSelectAllSPR.Text = "Выбрать все"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(595, 304)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.TabStop = False
        '
        'chkListResidents
        '
        Me.chkListResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkListResidents.CheckOnClick = True
        Me.chkListResidents.HorizontalScrollbar = True
        Me.chkListResidents.Location = New System.Drawing.Point(0, 45)
        Me.chkListResidents.Name = "chkListResidents"
        Me.chkListResidents.Size = New System.Drawing.Size(627, 244)
        Me.chkListResidents.Sorted = True
        Me.chkListResidents.TabIndex = 3
        Me.chkListResidents.TabStop = False
        Me.chkListResidents.ThreeDCheckBoxes = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnMonth_DSOST)
        Me.GroupBox3.Controls.Add(Me.rbtnNotNull)
        Me.GroupBox3.Controls.Add(Me.rbtnAll)
        Me.GroupBox3.Controls.Add(Me.rbtnOtr)
        Me.GroupBox3.Controls.Add(Me.rbtnPol)
        Me.GroupBox3.Controls.Add(Me.rbtnNull)
        Me.GroupBox3.Controls.Add(Me.tbDSOST)
        Me.GroupBox3.Controls.Add(Me.Label3_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 379)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(635, 76)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = ""
        Me.GroupBox3.Text = "Сальдо  расчётов"
        '
        'btnMonth_DSOST
        '
        Me.btnMonth_DSOST.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DSOST.Location = New System.Drawing.Point(337, 15)
        Me.btnMonth_DSOST.Name = "btnMonth_DSOST"
        Me.btnMonth_DSOST.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DSOST.TabIndex = 139
        Me.btnMonth_DSOST.TabStop = False
        '
        'rbtnNotNull
        '
        Me.rbtnNotNull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNotNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNotNull.Location = New System.Drawing.Point(192, 49)
        Me.rbtnNotNull.Name = "rbtnNotNull"
        Me.rbtnNotNull.Size = New System.Drawing.Size(88, 17)
        Me.rbtnNotNull.TabIndex = 31
        Me.rbtnNotNull.Text = "Не нулевое"
        '
        'rbtnAll
        '
        Me.rbtnAll.Checked = True
        Me.rbtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAll.Location = New System.Drawing.Point(8, 49)
        Me.rbtnAll.Name = "rbtnAll"
        Me.rbtnAll.Size = New System.Drawing.Size(64, 17)
        Me.rbtnAll.TabIndex = 29
        Me.rbtnAll.TabStop = True
        Me.rbtnAll.Text = "Любое"
        '
        'rbtnOtr
        '
        Me.rbtnOtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnOtr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOtr.Location = New System.Drawing.Point(440, 49)
        Me.rbtnOtr.Name = "rbtnOtr"
        Me.rbtnOtr.Size = New System.Drawing.Size(111, 17)
        Me.rbtnOtr.TabIndex = 33
        Me.rbtnOtr.Text = "Отрицательное"
        '
        'rbtnPol
        '
        Me.rbtnPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPol.Location = New System.Drawing.Point(304, 49)
        Me.rbtnPol.Name = "rbtnPol"
        Me.rbtnPol.Size = New System.Drawing.Size(111, 17)
        Me.rbtnPol.TabIndex = 32
        Me.rbtnPol.Text = "Положительное"
        '
        'rbtnNull
        '
        Me.rbtnNull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNull.Location = New System.Drawing.Point(96, 49)
        Me.rbtnNull.Name = "rbtnNull"
        Me.rbtnNull.Size = New System.Drawing.Size(72, 17)
        Me.rbtnNull.TabIndex = 30
        Me.rbtnNull.Text = "Нулевое"
        '
        'tbDSOST
        '
        Me.tbDSOST.Location = New System.Drawing.Point(220, 16)
        Me.tbDSOST.MaxLength = 10
        Me.tbDSOST.Name = "tbDSOST"
        Me.tbDSOST.Size = New System.Drawing.Size(112, 20)
        Me.tbDSOST.TabIndex = 28
        '
        'Label3_1
        '
        Me.Label3_1.BackColor = System.Drawing.Color.Silver
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_1.Location = New System.Drawing.Point(8, 16)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(200, 20)
        Me.Label3_1.TabIndex = 0
        Me.Label3_1.Text = "по состоянию на"
        Me.Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabList
        '
        Me.TabList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabList.Controls.Add(Me.TabNotVisible)
        Me.TabList.Controls.Add(Me.TabResidents)
        Me.TabList.Controls.Add(Me.TabPS)
        Me.TabList.HotTrack = True
        Me.TabList.Location = New System.Drawing.Point(8, 8)
        Me.TabList.Name = "TabList"
        Me.TabList.SelectedIndex = 0
        Me.TabList.Size = New System.Drawing.Size(635, 363)
        Me.TabList.TabIndex = 19
        Me.TabList.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(627, 337)
        Me.TabNotVisible.TabIndex = 0
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabResidents
        '
        Me.TabResidents.Controls.Add(Me.btnFindG)
        Me.TabResidents.Controls.Add(Me.cmbGroups)
        Me.TabResidents.Controls.Add(Me.Label29)
        Me.TabResidents.Controls.Add(Me.chkListResidents)
        Me.TabResidents.Controls.Add(Me.btnFindResident)
        Me.TabResidents.Controls.Add(Me.btnSelectAllSPR)
        Me.TabResidents.Controls.Add(Me.btnUnSelectAllSPR)
        Me.TabResidents.Location = New System.Drawing.Point(4, 22)
        Me.TabResidents.Name = "TabResidents"
        Me.TabResidents.Size = New System.Drawing.Size(627, 337)
        Me.TabResidents.TabIndex = 1
        Me.TabResidents.Text = "Клиенты Банка"
        '
        'TabPS
        '
        Me.TabPS.Controls.Add(Me.btnMonth_D_CLOSE_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PRED_PEREOF_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PS_MOD_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_DEND_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_DKONTR_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PRED_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PS_PO)
        Me.TabPS.Controls.Add(Me.btnMonth_D_CLOSE_C)
        Me.TabPS.Controls.Add(Me.btnMonth_D_DPRED_PEREOF_C)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PS_MOD_C)
        Me.TabPS.Controls.Add(Me.btnMonth_DEND_C)
        Me.TabPS.Controls.Add(Me.btnMonth_DKONTR_C)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PRED_C)
        Me.TabPS.Controls.Add(Me.btnMonth_D_PS_C)
        Me.TabPS.Controls.Add(Me.Label4)
        Me.TabPS.Controls.Add(Me.rbtnAllPS)
        Me.TabPS.Controls.Add(Me.rbtnClosePS)
        Me.TabPS.Controls.Add(Me.rbtnOpenPS)
        Me.TabPS.Controls.Add(Me.tbNameV)
        Me.TabPS.Controls.Add(Me.cmbKVALK)
        Me.TabPS.Controls.Add(Me.Label26)
        Me.TabPS.Controls.Add(Me.tbD_CLOSE_PO)
        Me.TabPS.Controls.Add(Me.Label24)
        Me.TabPS.Controls.Add(Me.tbD_CLOSE_C)
        Me.TabPS.Controls.Add(Me.Label23)
        Me.TabPS.Controls.Add(Me.Label21)
        Me.TabPS.Controls.Add(Me.tbD_PRED_PEREOF_PO)
        Me.TabPS.Controls.Add(Me.Label20)
        Me.TabPS.Controls.Add(Me.tbD_DPRED_PEREOF_C)
        Me.TabPS.Controls.Add(Me.Label18)
        Me.TabPS.Controls.Add(Me.Label17)
        Me.TabPS.Controls.Add(Me.Label14)
        Me.TabPS.Controls.Add(Me.Label11)
        Me.TabPS.Controls.Add(Me.Label25)
        Me.TabPS.Controls.Add(Me.tbD_PS_MOD_PO)
        Me.TabPS.Controls.Add(Me.tbD_PS_MOD_C)
        Me.TabPS.Controls.Add(Me.Label16)
        Me.TabPS.Controls.Add(Me.Label15)
        Me.TabPS.Controls.Add(Me.tbDEND_PO)
        Me.TabPS.Controls.Add(Me.tbDEND_C)
        Me.TabPS.Controls.Add(Me.Label13)
        Me.TabPS.Controls.Add(Me.Label12)
        Me.TabPS.Controls.Add(Me.tbDKONTR_PO)
        Me.TabPS.Controls.Add(Me.tbDKONTR_C)
        Me.TabPS.Controls.Add(Me.Label10)
        Me.TabPS.Controls.Add(Me.Label9)
        Me.TabPS.Controls.Add(Me.tbD_PRED_PO)
        Me.TabPS.Controls.Add(Me.Label8)
        Me.TabPS.Controls.Add(Me.tbD_PRED_C)
        Me.TabPS.Controls.Add(Me.Label6)
        Me.TabPS.Controls.Add(Me.Label22)
        Me.TabPS.Controls.Add(Me.Label5)
        Me.TabPS.Controls.Add(Me.Label1)
        Me.TabPS.Controls.Add(Me.tbD_PS_PO)
        Me.TabPS.Controls.Add(Me.tbD_PS_C)
        Me.TabPS.Controls.Add(Me.Label19)
        Me.TabPS.Controls.Add(Me.tbN_PS_PO)
        Me.TabPS.Controls.Add(Me.tbN_PS_C)
        Me.TabPS.Controls.Add(Me.Label3)
        Me.TabPS.Controls.Add(Me.Label2)
        Me.TabPS.Controls.Add(Me.chkVID_KONTR_9)
        Me.TabPS.Controls.Add(Me.chkVID_KONTR_4)
        Me.TabPS.Controls.Add(Me.chkVID_KONTR_3)
        Me.TabPS.Controls.Add(Me.chkVID_KONTR_2)
        Me.TabPS.Controls.Add(Me.chkVID_KONTR_1)
        Me.TabPS.Controls.Add(Me.Label7)
        Me.TabPS.Location = New System.Drawing.Point(4, 22)
        Me.TabPS.Name = "TabPS"
        Me.TabPS.Size = New System.Drawing.Size(627, 337)
        Me.TabPS.TabIndex = 2
        Me.TabPS.Text = "УК"
        '
        'btnMonth_D_CLOSE_PO
        '
        Me.btnMonth_D_CLOSE_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_PO.Location = New System.Drawing.Point(593, 221)
        Me.btnMonth_D_CLOSE_PO.Name = "btnMonth_D_CLOSE_PO"
        Me.btnMonth_D_CLOSE_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_CLOSE_PO.TabIndex = 145
        Me.btnMonth_D_CLOSE_PO.TabStop = False
        '
        'btnMonth_D_PRED_PEREOF_PO
        '
        Me.btnMonth_D_PRED_PEREOF_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_PEREOF_PO.Location = New System.Drawing.Point(593, 187)
        Me.btnMonth_D_PRED_PEREOF_PO.Name = "btnMonth_D_PRED_PEREOF_PO"
        Me.btnMonth_D_PRED_PEREOF_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PRED_PEREOF_PO.TabIndex = 144
        Me.btnMonth_D_PRED_PEREOF_PO.TabStop = False
        '
        'btnMonth_D_PS_MOD_PO
        '
        Me.btnMonth_D_PS_MOD_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_MOD_PO.Location = New System.Drawing.Point(593, 163)
        Me.btnMonth_D_PS_MOD_PO.Name = "btnMonth_D_PS_MOD_PO"
        Me.btnMonth_D_PS_MOD_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PS_MOD_PO.TabIndex = 143
        Me.btnMonth_D_PS_MOD_PO.TabStop = False
        '
        'btnMonth_DEND_PO
        '
        Me.btnMonth_DEND_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_PO.Location = New System.Drawing.Point(593, 139)
        Me.btnMonth_DEND_PO.Name = "btnMonth_DEND_PO"
        Me.btnMonth_DEND_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DEND_PO.TabIndex = 142
        Me.btnMonth_DEND_PO.TabStop = False
        '
        'btnMonth_DKONTR_PO
        '
        Me.btnMonth_DKONTR_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DKONTR_PO.Location = New System.Drawing.Point(593, 115)
        Me.btnMonth_DKONTR_PO.Name = "btnMonth_DKONTR_PO"
        Me.btnMonth_DKONTR_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DKONTR_PO.TabIndex = 141
        Me.btnMonth_DKONTR_PO.TabStop = False
        '
        'btnMonth_D_PRED_PO
        '
        Me.btnMonth_D_PRED_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_PO.Location = New System.Drawing.Point(593, 79)
        Me.btnMonth_D_PRED_PO.Name = "btnMonth_D_PRED_PO"
        Me.btnMonth_D_PRED_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PRED_PO.TabIndex = 140
        Me.btnMonth_D_PRED_PO.TabStop = False
        '
        'btnMonth_D_PS_PO
        '
        Me.btnMonth_D_PS_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_PO.Location = New System.Drawing.Point(593, 55)
        Me.btnMonth_D_PS_PO.Name = "btnMonth_D_PS_PO"
        Me.btnMonth_D_PS_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PS_PO.TabIndex = 139
        Me.btnMonth_D_PS_PO.TabStop = False
        '
        'btnMonth_D_CLOSE_C
        '
        Me.btnMonth_D_CLOSE_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_CLOSE_C.Location = New System.Drawing.Point(432, 221)
        Me.btnMonth_D_CLOSE_C.Name = "btnMonth_D_CLOSE_C"
        Me.btnMonth_D_CLOSE_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_CLOSE_C.TabIndex = 138
        Me.btnMonth_D_CLOSE_C.TabStop = False
        '
        'btnMonth_D_DPRED_PEREOF_C
        '
        Me.btnMonth_D_DPRED_PEREOF_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_DPRED_PEREOF_C.Location = New System.Drawing.Point(432, 187)
        Me.btnMonth_D_DPRED_PEREOF_C.Name = "btnMonth_D_DPRED_PEREOF_C"
        Me.btnMonth_D_DPRED_PEREOF_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_DPRED_PEREOF_C.TabIndex = 137
        Me.btnMonth_D_DPRED_PEREOF_C.TabStop = False
        '
        'btnMonth_D_PS_MOD_C
        '
        Me.btnMonth_D_PS_MOD_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_MOD_C.Location = New System.Drawing.Point(432, 163)
        Me.btnMonth_D_PS_MOD_C.Name = "btnMonth_D_PS_MOD_C"
        Me.btnMonth_D_PS_MOD_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PS_MOD_C.TabIndex = 136
        Me.btnMonth_D_PS_MOD_C.TabStop = False
        '
        'btnMonth_DEND_C
        '
        Me.btnMonth_DEND_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_C.Location = New System.Drawing.Point(432, 139)
        Me.btnMonth_DEND_C.Name = "btnMonth_DEND_C"
        Me.btnMonth_DEND_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DEND_C.TabIndex = 135
        Me.btnMonth_DEND_C.TabStop = False
        '
        'btnMonth_DKONTR_C
        '
        Me.btnMonth_DKONTR_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DKONTR_C.Location = New System.Drawing.Point(432, 115)
        Me.btnMonth_DKONTR_C.Name = "btnMonth_DKONTR_C"
        Me.btnMonth_DKONTR_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DKONTR_C.TabIndex = 134
        Me.btnMonth_DKONTR_C.TabStop = False
        '
        'btnMonth_D_PRED_C
        '
        Me.btnMonth_D_PRED_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PRED_C.Location = New System.Drawing.Point(432, 79)
        Me.btnMonth_D_PRED_C.Name = "btnMonth_D_PRED_C"
        Me.btnMonth_D_PRED_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PRED_C.TabIndex = 133
        Me.btnMonth_D_PRED_C.TabStop = False
        '
        'btnMonth_D_PS_C
        '
        Me.btnMonth_D_PS_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PS_C.Location = New System.Drawing.Point(432, 55)
        Me.btnMonth_D_PS_C.Name = "btnMonth_D_PS_C"
        Me.btnMonth_D_PS_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PS_C.TabIndex = 132
        Me.btnMonth_D_PS_C.TabStop = False
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(479, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 20)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "по"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtnAllPS
        '
        Me.rbtnAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAllPS.Location = New System.Drawing.Point(535, 284)
        Me.rbtnAllPS.Name = "rbtnAllPS"
        Me.rbtnAllPS.Size = New System.Drawing.Size(56, 20)
        Me.rbtnAllPS.TabIndex = 26
        Me.rbtnAllPS.Text = "Все"
        '
        'rbtnClosePS
        '
        Me.rbtnClosePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnClosePS.Location = New System.Drawing.Point(386, 284)
        Me.rbtnClosePS.Name = "rbtnClosePS"
        Me.rbtnClosePS.Size = New System.Drawing.Size(107, 20)
        Me.rbtnClosePS.TabIndex = 25
        Me.rbtnClosePS.Text = "Снятые с учёта"
        '
        'rbtnOpenPS
        '
        Me.rbtnOpenPS.Checked = True
        Me.rbtnOpenPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOpenPS.Location = New System.Drawing.Point(216, 284)
        Me.rbtnOpenPS.Name = "rbtnOpenPS"
        Me.rbtnOpenPS.Size = New System.Drawing.Size(136, 20)
        Me.rbtnOpenPS.TabIndex = 24
        Me.rbtnOpenPS.TabStop = True
        Me.rbtnOpenPS.Text = "Состоящие на учёте"
        '
        'tbNameV
        '
        Me.tbNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameV.Location = New System.Drawing.Point(322, 247)
        Me.tbNameV.Name = "tbNameV"
        Me.tbNameV.ReadOnly = True
        Me.tbNameV.Size = New System.Drawing.Size(294, 20)
        Me.tbNameV.TabIndex = 85
        Me.tbNameV.TabStop = False
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(216, 247)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(100, 21)
        Me.cmbKVALK.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 247)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(192, 21)
        Me.Label26.TabIndex = 83
        Me.Label26.Text = "Код валюты контракта"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE_PO
        '
        Me.tbD_CLOSE_PO.Location = New System.Drawing.Point(503, 222)
        Me.tbD_CLOSE_PO.MaxLength = 10
        Me.tbD_CLOSE_PO.Name = "tbD_CLOSE_PO"
        Me.tbD_CLOSE_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbD_CLOSE_PO.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(479, 222)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 20)
        Me.Label24.TabIndex = 81
        Me.Label24.Text = "по"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_CLOSE_C
        '
        Me.tbD_CLOSE_C.Location = New System.Drawing.Point(339, 222)
        Me.tbD_CLOSE_C.MaxLength = 10
        Me.tbD_CLOSE_C.Name = "tbD_CLOSE_C"
        Me.tbD_CLOSE_C.Size = New System.Drawing.Size(88, 20)
        Me.tbD_CLOSE_C.TabIndex = 20
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(323, 222)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(8, 17)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "с"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 222)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(308, 20)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Дата снятия с учёта УК"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF_PO
        '
        Me.tbD_PRED_PEREOF_PO.Location = New System.Drawing.Point(503, 188)
        Me.tbD_PRED_PEREOF_PO.MaxLength = 10
        Me.tbD_PRED_PEREOF_PO.Name = "tbD_PRED_PEREOF_PO"
        Me.tbD_PRED_PEREOF_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbD_PRED_PEREOF_PO.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(479, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 20)
        Me.Label20.TabIndex = 76
        Me.Label20.Text = "по"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_DPRED_PEREOF_C
        '
        Me.tbD_DPRED_PEREOF_C.Location = New System.Drawing.Point(339, 188)
        Me.tbD_DPRED_PEREOF_C.MaxLength = 10
        Me.tbD_DPRED_PEREOF_C.Name = "tbD_DPRED_PEREOF_C"
        Me.tbD_DPRED_PEREOF_C.Size = New System.Drawing.Size(88, 20)
        Me.tbD_DPRED_PEREOF_C.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(323, 188)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(8, 17)
        Me.Label18.TabIndex = 74
        Me.Label18.Text = "с"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(479, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 20)
        Me.Label17.TabIndex = 73
        Me.Label17.Text = "по"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(479, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 20)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "по"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(479, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "по"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 188)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(308, 30)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "Дата последнего представления документов в банк  для внесения изменений"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD_PO
        '
        Me.tbD_PS_MOD_PO.Location = New System.Drawing.Point(503, 164)
        Me.tbD_PS_MOD_PO.MaxLength = 10
        Me.tbD_PS_MOD_PO.Name = "tbD_PS_MOD_PO"
        Me.tbD_PS_MOD_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbD_PS_MOD_PO.TabIndex = 17
        '
        'tbD_PS_MOD_C
        '
        Me.tbD_PS_MOD_C.Location = New System.Drawing.Point(339, 164)
        Me.tbD_PS_MOD_C.MaxLength = 10
        Me.tbD_PS_MOD_C.Name = "tbD_PS_MOD_C"
        Me.tbD_PS_MOD_C.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PS_MOD_C.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(323, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(8, 17)
        Me.Label16.TabIndex = 66
        Me.Label16.Text = "с"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(308, 20)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "Дата последнего внесения изменений в УК"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDEND_PO
        '
        Me.tbDEND_PO.Location = New System.Drawing.Point(503, 140)
        Me.tbDEND_PO.MaxLength = 10
        Me.tbDEND_PO.Name = "tbDEND_PO"
        Me.tbDEND_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbDEND_PO.TabIndex = 15
        '
        'tbDEND_C
        '
        Me.tbDEND_C.Location = New System.Drawing.Point(339, 140)
        Me.tbDEND_C.MaxLength = 10
        Me.tbDEND_C.Name = "tbDEND_C"
        Me.tbDEND_C.Size = New System.Drawing.Size(88, 20)
        Me.tbDEND_C.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(323, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(8, 17)
        Me.Label13.TabIndex = 61
        Me.Label13.Text = "с"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(308, 20)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Дата завершения исполнения обязательств"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDKONTR_PO
        '
        Me.tbDKONTR_PO.Location = New System.Drawing.Point(503, 116)
        Me.tbDKONTR_PO.MaxLength = 10
        Me.tbDKONTR_PO.Name = "tbDKONTR_PO"
        Me.tbDKONTR_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbDKONTR_PO.TabIndex = 13
        '
        'tbDKONTR_C
        '
        Me.tbDKONTR_C.Location = New System.Drawing.Point(339, 116)
        Me.tbDKONTR_C.MaxLength = 10
        Me.tbDKONTR_C.Name = "tbDKONTR_C"
        Me.tbDKONTR_C.Size = New System.Drawing.Size(88, 20)
        Me.tbDKONTR_C.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(323, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(8, 17)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "с"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(308, 20)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Дата контракта"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PO
        '
        Me.tbD_PRED_PO.Location = New System.Drawing.Point(503, 80)
        Me.tbD_PRED_PO.MaxLength = 10
        Me.tbD_PRED_PO.Name = "tbD_PRED_PO"
        Me.tbD_PRED_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbD_PRED_PO.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(479, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 20)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "по"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_PRED_C
        '
        Me.tbD_PRED_C.Location = New System.Drawing.Point(339, 80)
        Me.tbD_PRED_C.MaxLength = 10
        Me.tbD_PRED_C.Name = "tbD_PRED_C"
        Me.tbD_PRED_C.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_C.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(323, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 17)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "с"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(308, 32)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Дата представления документов для постановки на учёт (принятия на обслуживание)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(323, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 17)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "с"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(479, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 20)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "по"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_PS_PO
        '
        Me.tbD_PS_PO.Location = New System.Drawing.Point(503, 56)
        Me.tbD_PS_PO.MaxLength = 10
        Me.tbD_PS_PO.Name = "tbD_PS_PO"
        Me.tbD_PS_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbD_PS_PO.TabIndex = 9
        '
        'tbD_PS_C
        '
        Me.tbD_PS_C.Location = New System.Drawing.Point(339, 56)
        Me.tbD_PS_C.MaxLength = 10
        Me.tbD_PS_C.Name = "tbD_PS_C"
        Me.tbD_PS_C.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PS_C.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(308, 20)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Дата присвоения УНК"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_PO
        '
        Me.tbN_PS_PO.Location = New System.Drawing.Point(503, 32)
        Me.tbN_PS_PO.MaxLength = 8
        Me.tbN_PS_PO.Name = "tbN_PS_PO"
        Me.tbN_PS_PO.Size = New System.Drawing.Size(85, 20)
        Me.tbN_PS_PO.TabIndex = 7
        '
        'tbN_PS_C
        '
        Me.tbN_PS_C.Location = New System.Drawing.Point(339, 32)
        Me.tbN_PS_C.MaxLength = 8
        Me.tbN_PS_C.Name = "tbN_PS_C"
        Me.tbN_PS_C.Size = New System.Drawing.Size(88, 20)
        Me.tbN_PS_C.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(323, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 17)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "с"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(308, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Номер УК (1-8 разряд)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkVID_KONTR_9
        '
        Me.chkVID_KONTR_9.Checked = True
        Me.chkVID_KONTR_9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVID_KONTR_9.Location = New System.Drawing.Point(408, 8)
        Me.chkVID_KONTR_9.Name = "chkVID_KONTR_9"
        Me.chkVID_KONTR_9.Size = New System.Drawing.Size(40, 20)
        Me.chkVID_KONTR_9.TabIndex = 5
        Me.chkVID_KONTR_9.Text = "9"
        '
        'chkVID_KONTR_4
        '
        Me.chkVID_KONTR_4.Checked = True
        Me.chkVID_KONTR_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVID_KONTR_4.Location = New System.Drawing.Point(360, 8)
        Me.chkVID_KONTR_4.Name = "chkVID_KONTR_4"
        Me.chkVID_KONTR_4.Size = New System.Drawing.Size(40, 20)
        Me.chkVID_KONTR_4.TabIndex = 4
        Me.chkVID_KONTR_4.Text = "4"
        '
        'chkVID_KONTR_3
        '
        Me.chkVID_KONTR_3.Checked = True
        Me.chkVID_KONTR_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVID_KONTR_3.Location = New System.Drawing.Point(312, 8)
        Me.chkVID_KONTR_3.Name = "chkVID_KONTR_3"
        Me.chkVID_KONTR_3.Size = New System.Drawing.Size(40, 20)
        Me.chkVID_KONTR_3.TabIndex = 3
        Me.chkVID_KONTR_3.Text = "3"
        '
        'chkVID_KONTR_2
        '
        Me.chkVID_KONTR_2.Checked = True
        Me.chkVID_KONTR_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVID_KONTR_2.Location = New System.Drawing.Point(264, 8)
        Me.chkVID_KONTR_2.Name = "chkVID_KONTR_2"
        Me.chkVID_KONTR_2.Size = New System.Drawing.Size(40, 20)
        Me.chkVID_KONTR_2.TabIndex = 2
        Me.chkVID_KONTR_2.Text = "2"
        '
        'chkVID_KONTR_1
        '
        Me.chkVID_KONTR_1.Checked = True
        Me.chkVID_KONTR_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVID_KONTR_1.Location = New System.Drawing.Point(216, 8)
        Me.chkVID_KONTR_1.Name = "chkVID_KONTR_1"
        Me.chkVID_KONTR_1.Size = New System.Drawing.Size(40, 20)
        Me.chkVID_KONTR_1.TabIndex = 1
        Me.chkVID_KONTR_1.Text = "1"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 20)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Вид контракта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(107, 519)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 50
        Me.btnClear.Text = "Очистить"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(593, 12)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 142
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(161, 13)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(423, 21)
        Me.cmbGroups.TabIndex = 140
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(1, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(152, 20)
        Me.Label29.TabIndex = 141
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPS_SALDO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 547)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.TabList)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPS_SALDO"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPS_SALDO"
        Me.Text = "Сальдо расчётов по учтённым контрактам"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabList.ResumeLayout(False)
        Me.TabResidents.ResumeLayout(False)
        Me.TabPS.ResumeLayout(False)
        Me.TabPS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
