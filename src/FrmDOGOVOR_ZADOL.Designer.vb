<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDOGOVOR_ZADOL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnMonth_DSOST As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_C As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkNoPS As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.RadioBtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DSOST = New System.Windows.Forms.Button
        Me.RadiobtnNotNul = New System.Windows.Forms.RadioButton
        Me.RadiobtnAll = New System.Windows.Forms.RadioButton
        Me.RadiobtnOtr = New System.Windows.Forms.RadioButton
        Me.RadiobtnPol = New System.Windows.Forms.RadioButton
        Me.RadiobtnNul = New System.Windows.Forms.RadioButton
        Me.tbDSOST = New System.Windows.Forms.TextBox
        Me.Label3_1 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.chkNoPS = New System.Windows.Forms.CheckBox
        Me.btnMonth_DEND_PO = New System.Windows.Forms.Button
        Me.btnMonth_DEND_C = New System.Windows.Forms.Button
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2_2 = New System.Windows.Forms.Label
        Me.tbDEND_PO = New System.Windows.Forms.TextBox
        Me.Label2_3 = New System.Windows.Forms.Label
        Me.tbDEND_C = New System.Windows.Forms.TextBox
        Me.Label2_1 = New System.Windows.Forms.Label
        Me.tbInPart = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnClrDogovor = New System.Windows.Forms.Button
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.chkAllDogovor = New System.Windows.Forms.CheckBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.RadioBtnPrintPrinter)
        Me.GroupBox4.Controls.Add(Me.RadioBtnPrintWindow)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 410)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(576, 48)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Способы печати"
        '
        'RadioBtnPrintPrinter
        '
        Me.RadioBtnPrintPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintPrinter.Location = New System.Drawing.Point(136, 18)
        Me.RadioBtnPrintPrinter.Name = "RadioBtnPrintPrinter"
        Me.RadioBtnPrintPrinter.Size = New System.Drawing.Size(152, 17)
        Me.RadioBtnPrintPrinter.TabIndex = 32
        Me.RadioBtnPrintPrinter.Text = "Печать на принтер"
        '
        'RadioBtnPrintWindow
        '
        Me.RadioBtnPrintWindow.Checked = True
        Me.RadioBtnPrintWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintWindow.Location = New System.Drawing.Point(8, 18)
        Me.RadioBtnPrintWindow.Name = "RadioBtnPrintWindow"
        Me.RadioBtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.RadioBtnPrintWindow.TabIndex = 31
        Me.RadioBtnPrintWindow.TabStop = True
        Me.RadioBtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(7, 466)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(492, 466)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnFindG)
        Me.GroupBox1.Controls.Add(Me.cmbGroups)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 79)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Клиент Банка"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(5, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(149, 20)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Клиент Банка"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(544, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 0
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(160, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(378, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(544, 44)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(160, 45)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(378, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnMonth_DSOST)
        Me.GroupBox3.Controls.Add(Me.RadiobtnNotNul)
        Me.GroupBox3.Controls.Add(Me.RadiobtnAll)
        Me.GroupBox3.Controls.Add(Me.RadiobtnOtr)
        Me.GroupBox3.Controls.Add(Me.RadiobtnPol)
        Me.GroupBox3.Controls.Add(Me.RadiobtnNul)
        Me.GroupBox3.Controls.Add(Me.tbDSOST)
        Me.GroupBox3.Controls.Add(Me.Label3_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 322)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(576, 80)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = ""
        Me.GroupBox3.Text = "Задолженность по основному долгу"
        '
        'btnMonth_DSOST
        '
        Me.btnMonth_DSOST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_DSOST.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DSOST.Location = New System.Drawing.Point(294, 17)
        Me.btnMonth_DSOST.Name = "btnMonth_DSOST"
        Me.btnMonth_DSOST.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DSOST.TabIndex = 18
        Me.btnMonth_DSOST.TabStop = False
        '
        'RadiobtnNotNul
        '
        Me.RadiobtnNotNul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnNotNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnNotNul.Location = New System.Drawing.Point(200, 49)
        Me.RadiobtnNotNul.Name = "RadiobtnNotNul"
        Me.RadiobtnNotNul.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnNotNul.TabIndex = 27
        Me.RadiobtnNotNul.Text = "Не нулевая"
        '
        'RadiobtnAll
        '
        Me.RadiobtnAll.Checked = True
        Me.RadiobtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnAll.Location = New System.Drawing.Point(8, 49)
        Me.RadiobtnAll.Name = "RadiobtnAll"
        Me.RadiobtnAll.Size = New System.Drawing.Size(72, 17)
        Me.RadiobtnAll.TabIndex = 19
        Me.RadiobtnAll.TabStop = True
        Me.RadiobtnAll.Text = "Любая"
        '
        'RadiobtnOtr
        '
        Me.RadiobtnOtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOtr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOtr.Location = New System.Drawing.Point(456, 49)
        Me.RadiobtnOtr.Name = "RadiobtnOtr"
        Me.RadiobtnOtr.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnOtr.TabIndex = 29
        Me.RadiobtnOtr.Text = "Отрицательная"
        '
        'RadiobtnPol
        '
        Me.RadiobtnPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnPol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnPol.Location = New System.Drawing.Point(320, 49)
        Me.RadiobtnPol.Name = "RadiobtnPol"
        Me.RadiobtnPol.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnPol.TabIndex = 28
        Me.RadiobtnPol.Text = "Положительная"
        '
        'RadiobtnNul
        '
        Me.RadiobtnNul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnNul.Location = New System.Drawing.Point(96, 49)
        Me.RadiobtnNul.Name = "RadiobtnNul"
        Me.RadiobtnNul.Size = New System.Drawing.Size(88, 17)
        Me.RadiobtnNul.TabIndex = 26
        Me.RadiobtnNul.Text = "Нулевая"
        '
        'tbDSOST
        '
        Me.tbDSOST.Location = New System.Drawing.Point(160, 18)
        Me.tbDSOST.MaxLength = 10
        Me.tbDSOST.Name = "tbDSOST"
        Me.tbDSOST.Size = New System.Drawing.Size(128, 20)
        Me.tbDSOST.TabIndex = 17
        '
        'Label3_1
        '
        Me.Label3_1.BackColor = System.Drawing.Color.Silver
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_1.Location = New System.Drawing.Point(8, 18)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(144, 20)
        Me.Label3_1.TabIndex = 0
        Me.Label3_1.Text = "по состоянию на"
        Me.Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.chkNoPS)
        Me.GroupBox9.Controls.Add(Me.btnMonth_DEND_PO)
        Me.GroupBox9.Controls.Add(Me.btnMonth_DEND_C)
        Me.GroupBox9.Controls.Add(Me.cmbKodContract)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.Label2_2)
        Me.GroupBox9.Controls.Add(Me.tbDEND_PO)
        Me.GroupBox9.Controls.Add(Me.Label2_3)
        Me.GroupBox9.Controls.Add(Me.tbDEND_C)
        Me.GroupBox9.Controls.Add(Me.Label2_1)
        Me.GroupBox9.Controls.Add(Me.tbInPart)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox9.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox9.Controls.Add(Me.chkAllDogovor)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 94)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(576, 222)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о Договоре"
        '
        'chkNoPS
        '
        Me.chkNoPS.BackColor = System.Drawing.Color.Silver
        Me.chkNoPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNoPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkNoPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoPS.Location = New System.Drawing.Point(8, 40)
        Me.chkNoPS.Name = "chkNoPS"
        Me.chkNoPS.Size = New System.Drawing.Size(382, 20)
        Me.chkNoPS.TabIndex = 7
        Me.chkNoPS.Text = "Договоры, которые не поставлены на учёт"
        Me.chkNoPS.UseVisualStyleBackColor = False
        '
        'btnMonth_DEND_PO
        '
        Me.btnMonth_DEND_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_PO.Location = New System.Drawing.Point(544, 65)
        Me.btnMonth_DEND_PO.Name = "btnMonth_DEND_PO"
        Me.btnMonth_DEND_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_PO.TabIndex = 134
        Me.btnMonth_DEND_PO.TabStop = False
        '
        'btnMonth_DEND_C
        '
        Me.btnMonth_DEND_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_C.Location = New System.Drawing.Point(395, 65)
        Me.btnMonth_DEND_C.Name = "btnMonth_DEND_C"
        Me.btnMonth_DEND_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_C.TabIndex = 133
        Me.btnMonth_DEND_C.TabStop = False
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(160, 91)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(410, 21)
        Me.cmbKodContract.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 20)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Тип договора"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_2.Location = New System.Drawing.Point(285, 70)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(13, 13)
        Me.Label2_2.TabIndex = 29
        Me.Label2_2.Text = "с"
        Me.Label2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDEND_PO
        '
        Me.tbDEND_PO.Location = New System.Drawing.Point(448, 66)
        Me.tbDEND_PO.MaxLength = 10
        Me.tbDEND_PO.Name = "tbDEND_PO"
        Me.tbDEND_PO.Size = New System.Drawing.Size(90, 20)
        Me.tbDEND_PO.TabIndex = 9
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_3.Location = New System.Drawing.Point(428, 70)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(19, 13)
        Me.Label2_3.TabIndex = 28
        Me.Label2_3.Text = "по"
        Me.Label2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDEND_C
        '
        Me.tbDEND_C.Location = New System.Drawing.Point(300, 66)
        Me.tbDEND_C.MaxLength = 10
        Me.tbDEND_C.Name = "tbDEND_C"
        Me.tbDEND_C.Size = New System.Drawing.Size(90, 20)
        Me.tbDEND_C.TabIndex = 8
        '
        'Label2_1
        '
        Me.Label2_1.BackColor = System.Drawing.Color.Silver
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_1.Location = New System.Drawing.Point(8, 66)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(276, 20)
        Me.Label2_1.TabIndex = 24
        Me.Label2_1.Text = "Дата завершения исполнения обязательств"
        Me.Label2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbInPart
        '
        Me.tbInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInPart.Location = New System.Drawing.Point(160, 166)
        Me.tbInPart.MaxLength = 0
        Me.tbInPart.Name = "tbInPart"
        Me.tbInPart.ReadOnly = True
        Me.tbInPart.Size = New System.Drawing.Size(410, 20)
        Me.tbInPart.TabIndex = 13
        Me.tbInPart.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 20)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Нерезидент"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(545, 192)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDogovor.TabIndex = 15
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Договоре")
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Location = New System.Drawing.Point(160, 141)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(128, 20)
        Me.tbD_KONTR.TabIndex = 12
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(8, 141)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(144, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(160, 116)
        Me.tbN_KONTR.MaxLength = 0
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(410, 20)
        Me.tbN_KONTR.TabIndex = 11
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 116)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(144, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Enabled = False
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(304, 192)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(232, 22)
        Me.btnFindDogovor.TabIndex = 14
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать договор"
        Me.ToolTip.SetToolTip(Me.btnFindDogovor, "Выбрать Договор, указанного Клиента Банка")
        '
        'chkAllDogovor
        '
        Me.chkAllDogovor.BackColor = System.Drawing.Color.Silver
        Me.chkAllDogovor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAllDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkAllDogovor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllDogovor.Location = New System.Drawing.Point(8, 15)
        Me.chkAllDogovor.Name = "chkAllDogovor"
        Me.chkAllDogovor.Size = New System.Drawing.Size(530, 20)
        Me.chkAllDogovor.TabIndex = 6
        Me.chkAllDogovor.Text = "Осуществить расчёт задолженности по всем договорам Клиента(ов) Банка"
        Me.chkAllDogovor.UseVisualStyleBackColor = False
        '
        'FrmDOGOVOR_ZADOL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(590, 494)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = My.Resources.Resources.ico_Contract
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDOGOVOR_ZADOL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmDOGOVOR_ZADOL"
        Me.Text = "Задолженность по основному долгу по договорам"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents RadiobtnOtr As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnPol As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnNul As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents BtnClrDogovor As System.Windows.Forms.Button
    Friend WithEvents chkAllDogovor As System.Windows.Forms.CheckBox
    Friend WithEvents tbDSOST As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbInPart As System.Windows.Forms.TextBox
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents tbDEND_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents tbDEND_C As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents RadiobtnNotNul As System.Windows.Forms.RadioButton
End Class
