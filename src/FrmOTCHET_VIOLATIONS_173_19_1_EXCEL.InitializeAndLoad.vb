' Defines a report filter dialog with a from/to reporting month and year, selectors for client
' group, client and number, five options checked by default, and Show, Clear and Close buttons,
' where Close is also the Cancel button. On load the month lists get a blank first entry, the year
' lists run from 2004 to the current year, and the group list starts with an all-groups entry.
Partial Public Class FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOTCHET_VIOLATIONS_173_19_1_EXCEL))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkVNotDef = New System.Windows.Forms.CheckBox()
        Me.chkVNotSend = New System.Windows.Forms.CheckBox()
        Me.chkVSend = New System.Windows.Forms.CheckBox()
        Me.chkMinusSaldo = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chk173_1_2 = New System.Windows.Forms.CheckBox()
        Me.chk173_1_1 = New System.Windows.Forms.CheckBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.lbPS = New System.Windows.Forms.Label()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnOpenInExcel = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cmbMonth_С = New System.Windows.Forms.ComboBox()
        Me.cmbYear_С = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbMonth_PO = New System.Windows.Forms.ComboBox()
        Me.cmbYear_PO = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkVNotDef)
        Me.GroupBox2.Controls.Add(Me.chkVNotSend)
        Me.GroupBox2.Controls.Add(Me.chkVSend)
        Me.GroupBox2.Controls.Add(Me.chkMinusSaldo)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.lbPS)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(604, 282)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора информации"
        '
        'chkVNotDef
        '
        Me.chkVNotDef.BackColor = System.Drawing.Color.Silver
        Me.chkVNotDef.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVNotDef.Checked = True
        Me.chkVNotDef.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVNotDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkVNotDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVNotDef.Location = New System.Drawing.Point(8, 197)
        Me.chkVNotDef.Name = "chkVNotDef"
        Me.chkVNotDef.Size = New System.Drawing.Size(556, 44)
        Me.chkVNotDef.TabIndex = 15
        Me.chkVNotDef.Text = "Отобразить информацию по нарушениям, которые не были выявлены, но предполагаемая дата выявления нарушения попадает в указанный пользователем отчетный период"
        Me.chkVNotDef.UseVisualStyleBackColor = False
        '
        'chkVNotSend
        '
        Me.chkVNotSend.BackColor = System.Drawing.Color.Silver
        Me.chkVNotSend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVNotSend.Checked = True
        Me.chkVNotSend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVNotSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkVNotSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVNotSend.Location = New System.Drawing.Point(8, 162)
        Me.chkVNotSend.Name = "chkVNotSend"
        Me.chkVNotSend.Size = New System.Drawing.Size(556, 30)
        Me.chkVNotSend.TabIndex = 14
        Me.chkVNotSend.Text = "Отобразить информацию по нарушениям, которые были выявлены, отмечены для включения в ЭС по 4498-У (308-П) и не отправлены в ЦБ"
        Me.chkVNotSend.UseVisualStyleBackColor = False
        '
        'chkVSend
        '
        Me.chkVSend.BackColor = System.Drawing.Color.Silver
        Me.chkVSend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVSend.Checked = True
        Me.chkVSend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkVSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVSend.Location = New System.Drawing.Point(8, 127)
        Me.chkVSend.Name = "chkVSend"
        Me.chkVSend.Size = New System.Drawing.Size(556, 30)
        Me.chkVSend.TabIndex = 13
        Me.chkVSend.Text = "Отобразить информацию по нарушениям, которые были выявлены и отправлены в ЦБ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(информация о нарушении присутствует в IV разделе ВБК)"
        Me.chkVSend.UseVisualStyleBackColor = False
        '
        'chkMinusSaldo
        '
        Me.chkMinusSaldo.BackColor = System.Drawing.Color.Silver
        Me.chkMinusSaldo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMinusSaldo.Checked = True
        Me.chkMinusSaldo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMinusSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkMinusSaldo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMinusSaldo.Location = New System.Drawing.Point(8, 102)
        Me.chkMinusSaldo.Name = "chkMinusSaldo"
        Me.chkMinusSaldo.Size = New System.Drawing.Size(556, 20)
        Me.chkMinusSaldo.TabIndex = 12
        Me.chkMinusSaldo.Text = "Отобразить  информацию только с отрицательным сальдо расчётов по УК"
        Me.chkMinusSaldo.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chk173_1_2)
        Me.GroupBox3.Controls.Add(Me.chk173_1_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 237)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(588, 37)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        '
        'chk173_1_2
        '
        Me.chk173_1_2.Checked = True
        Me.chk173_1_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk173_1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_2.Location = New System.Drawing.Point(346, 11)
        Me.chk173_1_2.Name = "chk173_1_2"
        Me.chk173_1_2.Size = New System.Drawing.Size(244, 24)
        Me.chk173_1_2.TabIndex = 18
        Me.chk173_1_2.Text = "173-ФЗ статья 19 часть 1 пункт 2  "
        '
        'chk173_1_1
        '
        Me.chk173_1_1.Checked = True
        Me.chk173_1_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chk173_1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_1.Location = New System.Drawing.Point(8, 11)
        Me.chk173_1_1.Name = "chk173_1_1"
        Me.chk173_1_1.Size = New System.Drawing.Size(332, 24)
        Me.chk173_1_1.TabIndex = 17
        Me.chk173_1_1.Text = "173-ФЗ статья 19 часть 1 пункт 1 и статья 24 часть 4"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(415, 69)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 11
        Me.btnFindPS.TabStop = False
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(183, 70)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(227, 21)
        Me.cmbPS.TabIndex = 10
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(8, 70)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(169, 20)
        Me.lbPS.TabIndex = 63
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(570, 19)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 7
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(183, 20)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(381, 21)
        Me.cmbGroups.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(169, 20)
        Me.Label29.TabIndex = 60
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(570, 44)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 9
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(183, 45)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(381, 21)
        Me.cmbResidents.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(520, 352)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 21
        Me.btnExit.Text = "Закрыть"
        '
        'btnOpenInExcel
        '
        Me.btnOpenInExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenInExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnOpenInExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnOpenInExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenInExcel.Location = New System.Drawing.Point(7, 352)
        Me.btnOpenInExcel.Name = "btnOpenInExcel"
        Me.btnOpenInExcel.Size = New System.Drawing.Size(85, 23)
        Me.btnOpenInExcel.TabIndex = 19
        Me.btnOpenInExcel.Text = "    Показать"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(98, 352)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "Очистить"
        '
        'cmbMonth_С
        '
        Me.cmbMonth_С.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth_С.Location = New System.Drawing.Point(33, 19)
        Me.cmbMonth_С.MaxDropDownItems = 13
        Me.cmbMonth_С.Name = "cmbMonth_С"
        Me.cmbMonth_С.Size = New System.Drawing.Size(169, 21)
        Me.cmbMonth_С.TabIndex = 1
        '
        'cmbYear_С
        '
        Me.cmbYear_С.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear_С.Location = New System.Drawing.Point(208, 19)
        Me.cmbYear_С.Name = "cmbYear_С"
        Me.cmbYear_С.Size = New System.Drawing.Size(81, 21)
        Me.cmbYear_С.Sorted = True
        Me.cmbYear_С.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbMonth_PO)
        Me.GroupBox1.Controls.Add(Me.cmbYear_PO)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbMonth_С)
        Me.GroupBox1.Controls.Add(Me.cmbYear_С)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 51)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Отчётный месяц и год"
        '
        'cmbMonth_PO
        '
        Me.cmbMonth_PO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth_PO.Location = New System.Drawing.Point(339, 19)
        Me.cmbMonth_PO.MaxDropDownItems = 13
        Me.cmbMonth_PO.Name = "cmbMonth_PO"
        Me.cmbMonth_PO.Size = New System.Drawing.Size(169, 21)
        Me.cmbMonth_PO.TabIndex = 3
        '
        'cmbYear_PO
        '
        Me.cmbYear_PO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear_PO.Location = New System.Drawing.Point(514, 19)
        Me.cmbYear_PO.Name = "cmbYear_PO"
        Me.cmbYear_PO.Size = New System.Drawing.Size(81, 21)
        Me.cmbYear_PO.Sorted = True
        Me.cmbYear_PO.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(310, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 20)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "по"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 20)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "с"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(616, 381)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnOpenInExcel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOTCHET_VIOLATIONS_173_19_1_EXCEL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Информация по УК с нарушениями ВЗ по 173-ФЗ статья 19 часть 1 и статья 24 часть 4 "
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private Sub FrmOTCHET_PS_OPEN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        '==========================================================================================
        cmbMonth_С.Items.Clear()
        ' The blank entry at index 0 makes SelectedIndex equal the month number, so index 3 is
        ' Март.
        cmbMonth_С.Items.Add("")
        cmbMonth_С.Items.Add("Январь")
        cmbMonth_С.Items.Add("Февраль")
        cmbMonth_С.Items.Add("Март")
        cmbMonth_С.Items.Add("Апрель")
        cmbMonth_С.Items.Add("Май")
        cmbMonth_С.Items.Add("Июнь")
        cmbMonth_С.Items.Add("Июль")
        cmbMonth_С.Items.Add("Август")
        cmbMonth_С.Items.Add("Сентябрь")
        cmbMonth_С.Items.Add("Октябрь")
        cmbMonth_С.Items.Add("Ноябрь")
        cmbMonth_С.Items.Add("Декабрь")
        '----------------------
        cmbYear_С.Items.Clear()
        ' The year combos are Sorted, and the blank string sorts before every four-digit year, so
        ' it stays first and the years ascend after it.
        cmbYear_С.Items.Add("")
        For i = 2004 To Now.Year
            cmbYear_С.Items.Add(CStr(i))
        Next
        '=========================================================
        cmbMonth_PO.Items.Clear()
        cmbMonth_PO.Items.Add("")
        cmbMonth_PO.Items.Add("Январь")
        cmbMonth_PO.Items.Add("Февраль")
        cmbMonth_PO.Items.Add("Март")
        cmbMonth_PO.Items.Add("Апрель")
        cmbMonth_PO.Items.Add("Май")
        cmbMonth_PO.Items.Add("Июнь")
        cmbMonth_PO.Items.Add("Июль")
        cmbMonth_PO.Items.Add("Авгуcт")
        cmbMonth_PO.Items.Add("Cентябрь")
        cmbMonth_PO.Items.Add("Октябрь")
        cmbMonth_PO.Items.Add("Ноябрь")
        cmbMonth_PO.Items.Add("Декабрь")
        '----------------------
        cmbYear_PO.Items.Clear()
        cmbYear_PO.Items.Add("")
        For i = 2004 To Now.Year
            cmbYear_PO.Items.Add(CStr(i))
        Next
        '====================================================
        cmbGroups.Items.Clear()
        ' DS_Groups is emptied before Read_Groups receives it along with the combo, so a repeated
        ' load starts from empty data.
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        i = Read_Groups(cmbGroups, DS_Groups)
        ' Index 0 is the '< все >' entry added before the read.
        cmbGroups.SelectedIndex = 0
        '===========================================================================================
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0
        SetLabelsBold(Me)
    End Sub

End Class
