<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTCHET_VIOLATIONS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOTCHET_VIOLATIONS))
        Me.grpConditions = New System.Windows.Forms.GroupBox
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnMonth_DATE_CRT_VIOLATION_PO = New System.Windows.Forms.Button
        Me.btnMonth_DATE_DEF_VIOLATION_PO = New System.Windows.Forms.Button
        Me.btnMonth_DATE_VIOLATION_PO = New System.Windows.Forms.Button
        Me.btnMonth_DATE_CRT_VIOLATION_C = New System.Windows.Forms.Button
        Me.btnMonth_DATE_DEF_VIOLATION_C = New System.Windows.Forms.Button
        Me.btnMonth_DATE_VIOLATION_C = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbPR_TO_REP = New System.Windows.Forms.ComboBox
        Me.tbDATE_CRT_VIOLATION_PO = New System.Windows.Forms.TextBox
        Me.tbDATE_DEF_VIOLATION_PO = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbDATE_CRT_VIOLATION_C = New System.Windows.Forms.TextBox
        Me.tbDATE_DEF_VIOLATION_C = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbDATE_VIOLATION_PO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbDATE_VIOLATION_C = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbVIOLATIONS = New System.Windows.Forms.ComboBox
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.cmbDOGOVOR = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.lbPS = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton
        Me.RadioBtnView = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbDecade = New System.Windows.Forms.ComboBox
        Me.grpConditions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpConditions
        '
        Me.grpConditions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpConditions.Controls.Add(Me.btnFindG)
        Me.grpConditions.Controls.Add(Me.cmbGroups)
        Me.grpConditions.Controls.Add(Me.Label29)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_CRT_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_CRT_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.btnMonth_DATE_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.Label15)
        Me.grpConditions.Controls.Add(Me.cmbPR_TO_REP)
        Me.grpConditions.Controls.Add(Me.tbDATE_CRT_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.tbDATE_DEF_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.Label13)
        Me.grpConditions.Controls.Add(Me.Label12)
        Me.grpConditions.Controls.Add(Me.tbDATE_CRT_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.tbDATE_DEF_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.Label11)
        Me.grpConditions.Controls.Add(Me.Label7)
        Me.grpConditions.Controls.Add(Me.Label5)
        Me.grpConditions.Controls.Add(Me.Label4)
        Me.grpConditions.Controls.Add(Me.tbDATE_VIOLATION_PO)
        Me.grpConditions.Controls.Add(Me.Label10)
        Me.grpConditions.Controls.Add(Me.tbDATE_VIOLATION_C)
        Me.grpConditions.Controls.Add(Me.Label9)
        Me.grpConditions.Controls.Add(Me.Label8)
        Me.grpConditions.Controls.Add(Me.cmbStatus)
        Me.grpConditions.Controls.Add(Me.Label3)
        Me.grpConditions.Controls.Add(Me.Label2)
        Me.grpConditions.Controls.Add(Me.cmbVIOLATIONS)
        Me.grpConditions.Controls.Add(Me.btnFindDogovor)
        Me.grpConditions.Controls.Add(Me.cmbDOGOVOR)
        Me.grpConditions.Controls.Add(Me.Label16)
        Me.grpConditions.Controls.Add(Me.btnFindPS)
        Me.grpConditions.Controls.Add(Me.cmbPS)
        Me.grpConditions.Controls.Add(Me.lbPS)
        Me.grpConditions.Controls.Add(Me.cmbResidents)
        Me.grpConditions.Controls.Add(Me.Label1)
        Me.grpConditions.Controls.Add(Me.btnFindResident)
        Me.grpConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grpConditions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grpConditions.Location = New System.Drawing.Point(8, 5)
        Me.grpConditions.Name = "grpConditions"
        Me.grpConditions.Size = New System.Drawing.Size(568, 320)
        Me.grpConditions.TabIndex = 0
        Me.grpConditions.TabStop = False
        Me.grpConditions.Text = "Условия отбора "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(533, 74)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 4
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(198, 75)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(328, 21)
        Me.cmbGroups.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(184, 20)
        Me.Label29.TabIndex = 139
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DATE_CRT_VIOLATION_PO
        '
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Location = New System.Drawing.Point(501, 266)
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Name = "btnMonth_DATE_CRT_VIOLATION_PO"
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_CRT_VIOLATION_PO.TabIndex = 137
        Me.btnMonth_DATE_CRT_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION_PO
        '
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Location = New System.Drawing.Point(501, 242)
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Name = "btnMonth_DATE_DEF_VIOLATION_PO"
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_DEF_VIOLATION_PO.TabIndex = 136
        Me.btnMonth_DATE_DEF_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_VIOLATION_PO
        '
        Me.btnMonth_DATE_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_VIOLATION_PO.Location = New System.Drawing.Point(501, 218)
        Me.btnMonth_DATE_VIOLATION_PO.Name = "btnMonth_DATE_VIOLATION_PO"
        Me.btnMonth_DATE_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_VIOLATION_PO.TabIndex = 135
        Me.btnMonth_DATE_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_CRT_VIOLATION_C
        '
        Me.btnMonth_DATE_CRT_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_CRT_VIOLATION_C.Location = New System.Drawing.Point(326, 266)
        Me.btnMonth_DATE_CRT_VIOLATION_C.Name = "btnMonth_DATE_CRT_VIOLATION_C"
        Me.btnMonth_DATE_CRT_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_CRT_VIOLATION_C.TabIndex = 134
        Me.btnMonth_DATE_CRT_VIOLATION_C.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION_C
        '
        Me.btnMonth_DATE_DEF_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION_C.Location = New System.Drawing.Point(326, 242)
        Me.btnMonth_DATE_DEF_VIOLATION_C.Name = "btnMonth_DATE_DEF_VIOLATION_C"
        Me.btnMonth_DATE_DEF_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_DEF_VIOLATION_C.TabIndex = 133
        Me.btnMonth_DATE_DEF_VIOLATION_C.TabStop = False
        '
        'btnMonth_DATE_VIOLATION_C
        '
        Me.btnMonth_DATE_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_VIOLATION_C.Location = New System.Drawing.Point(326, 218)
        Me.btnMonth_DATE_VIOLATION_C.Name = "btnMonth_DATE_VIOLATION_C"
        Me.btnMonth_DATE_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_VIOLATION_C.TabIndex = 132
        Me.btnMonth_DATE_VIOLATION_C.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 291)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(184, 20)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Включение в ЭС"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_TO_REP
        '
        Me.cmbPR_TO_REP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_TO_REP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_TO_REP.Location = New System.Drawing.Point(198, 291)
        Me.cmbPR_TO_REP.Name = "cmbPR_TO_REP"
        Me.cmbPR_TO_REP.Size = New System.Drawing.Size(330, 21)
        Me.cmbPR_TO_REP.TabIndex = 33
        '
        'tbDATE_CRT_VIOLATION_PO
        '
        Me.tbDATE_CRT_VIOLATION_PO.Location = New System.Drawing.Point(388, 267)
        Me.tbDATE_CRT_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_CRT_VIOLATION_PO.Name = "tbDATE_CRT_VIOLATION_PO"
        Me.tbDATE_CRT_VIOLATION_PO.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_CRT_VIOLATION_PO.TabIndex = 31
        '
        'tbDATE_DEF_VIOLATION_PO
        '
        Me.tbDATE_DEF_VIOLATION_PO.Location = New System.Drawing.Point(388, 243)
        Me.tbDATE_DEF_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_DEF_VIOLATION_PO.Name = "tbDATE_DEF_VIOLATION_PO"
        Me.tbDATE_DEF_VIOLATION_PO.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_DEF_VIOLATION_PO.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(363, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "по"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(363, 246)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "по"
        '
        'tbDATE_CRT_VIOLATION_C
        '
        Me.tbDATE_CRT_VIOLATION_C.Location = New System.Drawing.Point(213, 267)
        Me.tbDATE_CRT_VIOLATION_C.MaxLength = 10
        Me.tbDATE_CRT_VIOLATION_C.Name = "tbDATE_CRT_VIOLATION_C"
        Me.tbDATE_CRT_VIOLATION_C.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_CRT_VIOLATION_C.TabIndex = 29
        '
        'tbDATE_DEF_VIOLATION_C
        '
        Me.tbDATE_DEF_VIOLATION_C.Location = New System.Drawing.Point(213, 243)
        Me.tbDATE_DEF_VIOLATION_C.MaxLength = 10
        Me.tbDATE_DEF_VIOLATION_C.Name = "tbDATE_DEF_VIOLATION_C"
        Me.tbDATE_DEF_VIOLATION_C.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_DEF_VIOLATION_C.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(197, 270)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 20)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "с"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(197, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "с"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Дата ввода нарушения"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Дата выявления нарушения"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_VIOLATION_PO
        '
        Me.tbDATE_VIOLATION_PO.Location = New System.Drawing.Point(388, 219)
        Me.tbDATE_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_VIOLATION_PO.Name = "tbDATE_VIOLATION_PO"
        Me.tbDATE_VIOLATION_PO.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_VIOLATION_PO.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(363, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "по"
        '
        'tbDATE_VIOLATION_C
        '
        Me.tbDATE_VIOLATION_C.Location = New System.Drawing.Point(213, 219)
        Me.tbDATE_VIOLATION_C.MaxLength = 10
        Me.tbDATE_VIOLATION_C.Name = "tbDATE_VIOLATION_C"
        Me.tbDATE_VIOLATION_C.Size = New System.Drawing.Size(110, 20)
        Me.tbDATE_VIOLATION_C.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(197, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "с"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Дата нарушения"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(198, 195)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(328, 21)
        Me.cmbStatus.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 195)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Статус информации"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Нарушение"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVIOLATIONS
        '
        Me.cmbVIOLATIONS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVIOLATIONS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVIOLATIONS.Location = New System.Drawing.Point(198, 171)
        Me.cmbVIOLATIONS.Name = "cmbVIOLATIONS"
        Me.cmbVIOLATIONS.Size = New System.Drawing.Size(328, 21)
        Me.cmbVIOLATIONS.TabIndex = 14
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(533, 122)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 9
        '
        'cmbDOGOVOR
        '
        Me.cmbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDOGOVOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDOGOVOR.Location = New System.Drawing.Point(198, 123)
        Me.cmbDOGOVOR.Name = "cmbDOGOVOR"
        Me.cmbDOGOVOR.Size = New System.Drawing.Size(328, 21)
        Me.cmbDOGOVOR.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(184, 20)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Номер Контракта (Договора)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(533, 146)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 12
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(198, 147)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(328, 21)
        Me.cmbPS.TabIndex = 11
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(8, 147)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(184, 20)
        Me.lbPS.TabIndex = 10
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(198, 99)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(328, 21)
        Me.cmbResidents.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(533, 98)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 6
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(6, 19)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(94, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 1
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(106, 19)
        Me.cmbMonth.MaxDropDownItems = 13
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(169, 21)
        Me.cmbMonth.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 331)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(570, 48)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(136, 18)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 16)
        Me.RadioBtnPrint.TabIndex = 36
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(8, 18)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 16)
        Me.RadioBtnView.TabIndex = 35
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 391)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 37
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(106, 391)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 38
        Me.btnClear.Text = "Очистить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(486, 391)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 39
        Me.btnExit.Text = "Закрыть"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cmbDecade)
        Me.GroupBox4.Controls.Add(Me.cmbYear)
        Me.GroupBox4.Controls.Add(Me.cmbMonth)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(15, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(552, 48)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Отчётный период - год, месяц и декада"
        '
        'cmbDecade
        '
        Me.cmbDecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecade.Location = New System.Drawing.Point(281, 19)
        Me.cmbDecade.Name = "cmbDecade"
        Me.cmbDecade.Size = New System.Drawing.Size(263, 21)
        Me.cmbDecade.TabIndex = 3
        '
        'FrmOTCHET_VIOLATIONS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(584, 417)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpConditions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FrmOTCHET_VIOLATIONS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Нарушения актов Валютного Законодательства"
        Me.grpConditions.ResumeLayout(False)
        Me.grpConditions.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMonth_DATE_CRT_VIOLATION_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_DEF_VIOLATION_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_VIOLATION_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_CRT_VIOLATION_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_DEF_VIOLATION_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_VIOLATION_C As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDecade As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDOGOVOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbVIOLATIONS As System.Windows.Forms.ComboBox
    Friend WithEvents tbDATE_CRT_VIOLATION_PO As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_DEF_VIOLATION_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_CRT_VIOLATION_C As System.Windows.Forms.TextBox
    Friend WithEvents tbDATE_DEF_VIOLATION_C As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_VIOLATION_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_VIOLATION_C As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbPR_TO_REP As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpConditions As System.Windows.Forms.GroupBox
End Class
