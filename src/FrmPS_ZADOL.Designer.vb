<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPS_ZADOL
    Inherits System.Windows.Forms.Form

    'Forms overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnMonth_DEND_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DSOST As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents rbtnAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnClosePS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnOpenPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.RadioBtnPrintPrinter = New System.Windows.Forms.RadioButton()
        Me.RadioBtnPrintWindow = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.rbtnAllPS = New System.Windows.Forms.RadioButton()
        Me.rbtnClosePS = New System.Windows.Forms.RadioButton()
        Me.rbtnOpenPS = New System.Windows.Forms.RadioButton()
        Me.btnMonth_DEND_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DEND_C = New System.Windows.Forms.Button()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.txtDEND_PO = New System.Windows.Forms.TextBox()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.txtDEND_C = New System.Windows.Forms.TextBox()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DSOST = New System.Windows.Forms.Button()
        Me.RadiobtnAll = New System.Windows.Forms.RadioButton()
        Me.RadiobtnOtr = New System.Windows.Forms.RadioButton()
        Me.RadiobtnPol = New System.Windows.Forms.RadioButton()
        Me.RadiobtnNul = New System.Windows.Forms.RadioButton()
        Me.txtDSOST = New System.Windows.Forms.TextBox()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.ChkPSChangeValk = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.RadioBtnPrintPrinter)
        Me.GroupBox44.Controls.Add(Me.RadioBtnPrintWindow)
        Me.GroupBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox44.Location = New System.Drawing.Point(8, 359)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(593, 48)
        Me.GroupBox44.TabIndex = 18
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Способы печати"
        '
        'RadioBtnPrintPrinter
        '
        Me.RadioBtnPrintPrinter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadioBtnPrintPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintPrinter.Location = New System.Drawing.Point(155, 21)
        Me.RadioBtnPrintPrinter.Name = "RadioBtnPrintPrinter"
        Me.RadioBtnPrintPrinter.Size = New System.Drawing.Size(152, 17)
        Me.RadioBtnPrintPrinter.TabIndex = 20
        Me.RadioBtnPrintPrinter.Text = "Печать на принтер"
        '
        'RadioBtnPrintWindow
        '
        Me.RadioBtnPrintWindow.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadioBtnPrintWindow.Checked = True
        Me.RadioBtnPrintWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintWindow.Location = New System.Drawing.Point(27, 21)
        Me.RadioBtnPrintWindow.Name = "RadioBtnPrintWindow"
        Me.RadioBtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.RadioBtnPrintWindow.TabIndex = 19
        Me.RadioBtnPrintWindow.TabStop = True
        Me.RadioBtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(7, 415)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(508, 415)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnFindResident)
        Me.GroupBox11.Controls.Add(Me.cmbResidents)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(8, 63)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(593, 48)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(562, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(11, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(545, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.rbtnAllPS)
        Me.GroupBox22.Controls.Add(Me.rbtnClosePS)
        Me.GroupBox22.Controls.Add(Me.rbtnOpenPS)
        Me.GroupBox22.Controls.Add(Me.btnMonth_DEND_PO)
        Me.GroupBox22.Controls.Add(Me.btnMonth_DEND_C)
        Me.GroupBox22.Controls.Add(Me.Label2_2)
        Me.GroupBox22.Controls.Add(Me.txtDEND_PO)
        Me.GroupBox22.Controls.Add(Me.Label2_3)
        Me.GroupBox22.Controls.Add(Me.txtDEND_C)
        Me.GroupBox22.Controls.Add(Me.Label2_1)
        Me.GroupBox22.Controls.Add(Me.cmbPS)
        Me.GroupBox22.Controls.Add(Me.btnFindPS)
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox22.Location = New System.Drawing.Point(8, 119)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(593, 111)
        Me.GroupBox22.TabIndex = 3
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "УК"
        '
        'rbtnAllPS
        '
        Me.rbtnAllPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAllPS.Location = New System.Drawing.Point(346, 79)
        Me.rbtnAllPS.Name = "rbtnAllPS"
        Me.rbtnAllPS.Size = New System.Drawing.Size(56, 20)
        Me.rbtnAllPS.TabIndex = 10
        Me.rbtnAllPS.Text = "Все"
        '
        'rbtnClosePS
        '
        Me.rbtnClosePS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnClosePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnClosePS.Location = New System.Drawing.Point(196, 79)
        Me.rbtnClosePS.Name = "rbtnClosePS"
        Me.rbtnClosePS.Size = New System.Drawing.Size(107, 20)
        Me.rbtnClosePS.TabIndex = 9
        Me.rbtnClosePS.Text = "Снятые с учёта"
        '
        'rbtnOpenPS
        '
        Me.rbtnOpenPS.Checked = True
        Me.rbtnOpenPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnOpenPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOpenPS.Location = New System.Drawing.Point(27, 79)
        Me.rbtnOpenPS.Name = "rbtnOpenPS"
        Me.rbtnOpenPS.Size = New System.Drawing.Size(136, 20)
        Me.rbtnOpenPS.TabIndex = 8
        Me.rbtnOpenPS.TabStop = True
        Me.rbtnOpenPS.Text = "Состоящие на учёте"
        '
        'btnMonth_DEND_PO
        '
        Me.btnMonth_DEND_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_PO.Location = New System.Drawing.Point(562, 47)
        Me.btnMonth_DEND_PO.Name = "btnMonth_DEND_PO"
        Me.btnMonth_DEND_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_PO.TabIndex = 133
        Me.btnMonth_DEND_PO.TabStop = False
        '
        'btnMonth_DEND_C
        '
        Me.btnMonth_DEND_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DEND_C.Location = New System.Drawing.Point(405, 47)
        Me.btnMonth_DEND_C.Name = "btnMonth_DEND_C"
        Me.btnMonth_DEND_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DEND_C.TabIndex = 132
        Me.btnMonth_DEND_C.TabStop = False
        '
        'Label2_2
        '
        Me.Label2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_2.Location = New System.Drawing.Point(285, 51)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(16, 20)
        Me.Label2_2.TabIndex = 25
        Me.Label2_2.Text = "с"
        '
        'txtDEND_PO
        '
        Me.txtDEND_PO.Location = New System.Drawing.Point(458, 48)
        Me.txtDEND_PO.MaxLength = 10
        Me.txtDEND_PO.Name = "txtDEND_PO"
        Me.txtDEND_PO.Size = New System.Drawing.Size(98, 20)
        Me.txtDEND_PO.TabIndex = 7
        '
        'Label2_3
        '
        Me.Label2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_3.Location = New System.Drawing.Point(437, 51)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(27, 20)
        Me.Label2_3.TabIndex = 23
        Me.Label2_3.Text = "по"
        '
        'txtDEND_C
        '
        Me.txtDEND_C.Location = New System.Drawing.Point(301, 48)
        Me.txtDEND_C.MaxLength = 10
        Me.txtDEND_C.Name = "txtDEND_C"
        Me.txtDEND_C.Size = New System.Drawing.Size(98, 20)
        Me.txtDEND_C.TabIndex = 6
        '
        'Label2_1
        '
        Me.Label2_1.BackColor = System.Drawing.Color.Silver
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_1.Location = New System.Drawing.Point(11, 48)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(273, 20)
        Me.Label2_1.TabIndex = 21
        Me.Label2_1.Text = "Дата завершения исполнения обязательств"
        Me.Label2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS
        '
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(11, 16)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(545, 21)
        Me.cmbPS.TabIndex = 4
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(562, 15)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.btnMonth_DSOST)
        Me.GroupBox33.Controls.Add(Me.RadiobtnAll)
        Me.GroupBox33.Controls.Add(Me.RadiobtnOtr)
        Me.GroupBox33.Controls.Add(Me.RadiobtnPol)
        Me.GroupBox33.Controls.Add(Me.RadiobtnNul)
        Me.GroupBox33.Controls.Add(Me.txtDSOST)
        Me.GroupBox33.Controls.Add(Me.Label3_1)
        Me.GroupBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox33.Location = New System.Drawing.Point(8, 236)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(593, 80)
        Me.GroupBox33.TabIndex = 11
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Tag = ""
        Me.GroupBox33.Text = "Задолженность по основному долгу"
        '
        'btnMonth_DSOST
        '
        Me.btnMonth_DSOST.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DSOST.Location = New System.Drawing.Point(262, 21)
        Me.btnMonth_DSOST.Name = "btnMonth_DSOST"
        Me.btnMonth_DSOST.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DSOST.TabIndex = 132
        Me.btnMonth_DSOST.TabStop = False
        '
        'RadiobtnAll
        '
        Me.RadiobtnAll.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadiobtnAll.Checked = True
        Me.RadiobtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnAll.Location = New System.Drawing.Point(27, 53)
        Me.RadiobtnAll.Name = "RadiobtnAll"
        Me.RadiobtnAll.Size = New System.Drawing.Size(112, 17)
        Me.RadiobtnAll.TabIndex = 13
        Me.RadiobtnAll.TabStop = True
        Me.RadiobtnAll.Text = "Любая"
        '
        'RadiobtnOtr
        '
        Me.RadiobtnOtr.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadiobtnOtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOtr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOtr.Location = New System.Drawing.Point(427, 53)
        Me.RadiobtnOtr.Name = "RadiobtnOtr"
        Me.RadiobtnOtr.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnOtr.TabIndex = 16
        Me.RadiobtnOtr.Text = "Отрицательная"
        '
        'RadiobtnPol
        '
        Me.RadiobtnPol.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadiobtnPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnPol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnPol.Location = New System.Drawing.Point(283, 53)
        Me.RadiobtnPol.Name = "RadiobtnPol"
        Me.RadiobtnPol.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnPol.TabIndex = 15
        Me.RadiobtnPol.Text = "Положительная"
        '
        'RadiobtnNul
        '
        Me.RadiobtnNul.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.RadiobtnNul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnNul.Location = New System.Drawing.Point(155, 53)
        Me.RadiobtnNul.Name = "RadiobtnNul"
        Me.RadiobtnNul.Size = New System.Drawing.Size(111, 17)
        Me.RadiobtnNul.TabIndex = 14
        Me.RadiobtnNul.Text = "Нулевая"
        '
        'txtDSOST
        '
        Me.txtDSOST.Location = New System.Drawing.Point(156, 22)
        Me.txtDSOST.MaxLength = 10
        Me.txtDSOST.Name = "txtDSOST"
        Me.txtDSOST.Size = New System.Drawing.Size(100, 20)
        Me.txtDSOST.TabIndex = 12
        '
        'Label3_1
        '
        Me.Label3_1.BackColor = System.Drawing.Color.Silver
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_1.Location = New System.Drawing.Point(11, 22)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(136, 20)
        Me.Label3_1.TabIndex = 27
        Me.Label3_1.Text = "по состоянию на"
        Me.Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkPSChangeValk
        '
        Me.ChkPSChangeValk.BackColor = System.Drawing.Color.Silver
        Me.ChkPSChangeValk.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPSChangeValk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkPSChangeValk.Location = New System.Drawing.Point(19, 325)
        Me.ChkPSChangeValk.Name = "ChkPSChangeValk"
        Me.ChkPSChangeValk.Size = New System.Drawing.Size(545, 20)
        Me.ChkPSChangeValk.TabIndex = 17
        Me.ChkPSChangeValk.Text = "Только УК, у которых менялась валюта кредитного договора"
        Me.ChkPSChangeValk.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Группа Клиентов Банка"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(562, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 65
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(11, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(545, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'FrmPS_ZADOL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(605, 447)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChkPSChangeValk)
        Me.Controls.Add(Me.GroupBox22)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox44)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox33)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPS_ZADOL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPS_ZADOL"
        Me.Text = "Задолженность по основному долгу по учтённым договорам"
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents txtDEND_PO As System.Windows.Forms.TextBox
    Friend WithEvents txtDEND_C As System.Windows.Forms.TextBox
    Friend WithEvents RadiobtnOtr As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnPol As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnNul As System.Windows.Forms.RadioButton
    Friend WithEvents txtDSOST As System.Windows.Forms.TextBox
    Friend WithEvents RadiobtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents ChkPSChangeValk As System.Windows.Forms.CheckBox

End Class
