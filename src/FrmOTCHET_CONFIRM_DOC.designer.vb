Partial Class FrmOTCHET_CONFIRM_DOC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnMonth_DZAP_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DZAP_C As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents chkPR1_DU As System.Windows.Forms.CheckBox
    Friend WithEvents rbExcel As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNameV As System.Windows.Forms.TextBox
    Friend WithEvents cmbKVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDZAP_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDZAP_C As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lbSchetOrPS As System.Windows.Forms.Label
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODD As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDOGOVOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnPD_DOG As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPD_PS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAllPD_DOG As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPD_SPR As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPD_NO_SPR As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAllPD_SPR As System.Windows.Forms.RadioButton
    Friend WithEvents gbPD_SPR As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPR1_DU = New System.Windows.Forms.CheckBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnMonth_DZAP_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DZAP_C = New System.Windows.Forms.Button()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.cmbDOGOVOR = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.lbSchetOrPS = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbKODD = New System.Windows.Forms.ComboBox()
        Me.txtNameV = New System.Windows.Forms.TextBox()
        Me.cmbKVALK = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDZAP_PO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDZAP_C = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbExcel = New System.Windows.Forms.RadioButton()
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton()
        Me.RadioBtnView = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbtnPD_DOG = New System.Windows.Forms.RadioButton()
        Me.rbtnPD_PS = New System.Windows.Forms.RadioButton()
        Me.rbtnAllPD_DOG = New System.Windows.Forms.RadioButton()
        Me.gbPD_SPR = New System.Windows.Forms.GroupBox()
        Me.rbtnPD_SPR = New System.Windows.Forms.RadioButton()
        Me.rbtnPD_NO_SPR = New System.Windows.Forms.RadioButton()
        Me.rbtnAllPD_SPR = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbPD_SPR.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkPR1_DU)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DZAP_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DZAP_C)
        Me.GroupBox2.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox2.Controls.Add(Me.cmbDOGOVOR)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbDIRECTION)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.lbSchetOrPS)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbKODD)
        Me.GroupBox2.Controls.Add(Me.txtNameV)
        Me.GroupBox2.Controls.Add(Me.cmbKVALK)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDZAP_PO)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDZAP_C)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(677, 250)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'chkPR1_DU
        '
        Me.chkPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPR1_DU.BackColor = System.Drawing.Color.Silver
        Me.chkPR1_DU.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPR1_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPR1_DU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR1_DU.Location = New System.Drawing.Point(8, 222)
        Me.chkPR1_DU.Name = "chkPR1_DU"
        Me.chkPR1_DU.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.chkPR1_DU.Size = New System.Drawing.Size(625, 20)
        Me.chkPR1_DU.TabIndex = 11
        Me.chkPR1_DU.Text = "Завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной ст" & _
            "имости"
        Me.chkPR1_DU.UseVisualStyleBackColor = False
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(641, 21)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 136
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(200, 22)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(433, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(183, 20)
        Me.Label29.TabIndex = 134
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DZAP_PO
        '
        Me.btnMonth_DZAP_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DZAP_PO.Location = New System.Drawing.Point(534, 146)
        Me.btnMonth_DZAP_PO.Name = "btnMonth_DZAP_PO"
        Me.btnMonth_DZAP_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DZAP_PO.TabIndex = 133
        Me.btnMonth_DZAP_PO.TabStop = False
        '
        'btnMonth_DZAP_C
        '
        Me.btnMonth_DZAP_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DZAP_C.Location = New System.Drawing.Point(342, 146)
        Me.btnMonth_DZAP_C.Name = "btnMonth_DZAP_C"
        Me.btnMonth_DZAP_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DZAP_C.TabIndex = 132
        Me.btnMonth_DZAP_C.TabStop = False
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(641, 71)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 127
        Me.btnFindDogovor.TabStop = False
        '
        'cmbDOGOVOR
        '
        Me.cmbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDOGOVOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDOGOVOR.Location = New System.Drawing.Point(200, 72)
        Me.cmbDOGOVOR.Name = "cmbDOGOVOR"
        Me.cmbDOGOVOR.Size = New System.Drawing.Size(433, 21)
        Me.cmbDOGOVOR.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(183, 20)
        Me.Label16.TabIndex = 128
        Me.Label16.Text = "Номер Контракта (Договора)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(326, 197)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(307, 21)
        Me.cmbDIRECTION.TabIndex = 10
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(641, 46)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(200, 97)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(433, 21)
        Me.cmbPS.TabIndex = 3
        '
        'lbSchetOrPS
        '
        Me.lbSchetOrPS.BackColor = System.Drawing.Color.Silver
        Me.lbSchetOrPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSchetOrPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbSchetOrPS.Location = New System.Drawing.Point(8, 97)
        Me.lbSchetOrPS.Name = "lbSchetOrPS"
        Me.lbSchetOrPS.Size = New System.Drawing.Size(183, 20)
        Me.lbSchetOrPS.TabIndex = 30
        Me.lbSchetOrPS.Text = "Номер УК"
        Me.lbSchetOrPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(312, 21)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Детализация кодов вида документа 01, 02, 04, 14"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODD
        '
        Me.cmbKODD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Items.AddRange(New Object() {"< все >", "1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbKODD.Location = New System.Drawing.Point(200, 122)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(433, 21)
        Me.cmbKODD.TabIndex = 5
        '
        'txtNameV
        '
        Me.txtNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameV.Location = New System.Drawing.Point(326, 172)
        Me.txtNameV.Name = "txtNameV"
        Me.txtNameV.ReadOnly = True
        Me.txtNameV.Size = New System.Drawing.Size(307, 20)
        Me.txtNameV.TabIndex = 9
        Me.txtNameV.TabStop = False
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(200, 172)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(120, 21)
        Me.cmbKVALK.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(183, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Код валюты документа"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDZAP_PO
        '
        Me.txtDZAP_PO.Location = New System.Drawing.Point(408, 147)
        Me.txtDZAP_PO.MaxLength = 10
        Me.txtDZAP_PO.Name = "txtDZAP_PO"
        Me.txtDZAP_PO.Size = New System.Drawing.Size(120, 20)
        Me.txtDZAP_PO.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(379, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(200, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDZAP_C
        '
        Me.txtDZAP_C.Location = New System.Drawing.Point(216, 147)
        Me.txtDZAP_C.MaxLength = 10
        Me.txtDZAP_C.Name = "txtDZAP_C"
        Me.txtDZAP_C.Size = New System.Drawing.Size(120, 20)
        Me.txtDZAP_C.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Дата документа"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Код вида документа"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(200, 47)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(433, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(641, 96)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 4
        Me.btnFindPS.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbExcel)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 376)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(677, 48)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'rbExcel
        '
        Me.rbExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbExcel.Location = New System.Drawing.Point(280, 19)
        Me.rbExcel.Name = "rbExcel"
        Me.rbExcel.Size = New System.Drawing.Size(216, 20)
        Me.rbExcel.TabIndex = 40
        Me.rbExcel.Text = "Экспорт информации в Excel"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(130, 19)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 20)
        Me.RadioBtnPrint.TabIndex = 38
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(4, 19)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 20)
        Me.RadioBtnView.TabIndex = 37
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(593, 439)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 42
        Me.btnExit.Text = "Закрыть"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(106, 439)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 41
        Me.btnClear.Text = "Очистить"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 439)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 40
        Me.btnPrint.Text = "Выполнить"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.rbtnPD_DOG)
        Me.GroupBox4.Controls.Add(Me.rbtnPD_PS)
        Me.GroupBox4.Controls.Add(Me.rbtnAllPD_DOG)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(677, 48)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Идентификация на Контракт (Договор) или на УК"
        '
        'rbtnPD_DOG
        '
        Me.rbtnPD_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPD_DOG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPD_DOG.Location = New System.Drawing.Point(136, 23)
        Me.rbtnPD_DOG.Name = "rbtnPD_DOG"
        Me.rbtnPD_DOG.Size = New System.Drawing.Size(248, 20)
        Me.rbtnPD_DOG.TabIndex = 30
        Me.rbtnPD_DOG.Text = "ПД по Контракту (Договору)"
        '
        'rbtnPD_PS
        '
        Me.rbtnPD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPD_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPD_PS.Location = New System.Drawing.Point(392, 23)
        Me.rbtnPD_PS.Name = "rbtnPD_PS"
        Me.rbtnPD_PS.Size = New System.Drawing.Size(120, 20)
        Me.rbtnPD_PS.TabIndex = 31
        Me.rbtnPD_PS.Text = "ПД по УК"
        '
        'rbtnAllPD_DOG
        '
        Me.rbtnAllPD_DOG.Checked = True
        Me.rbtnAllPD_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnAllPD_DOG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAllPD_DOG.Location = New System.Drawing.Point(8, 23)
        Me.rbtnAllPD_DOG.Name = "rbtnAllPD_DOG"
        Me.rbtnAllPD_DOG.Size = New System.Drawing.Size(100, 20)
        Me.rbtnAllPD_DOG.TabIndex = 29
        Me.rbtnAllPD_DOG.TabStop = True
        Me.rbtnAllPD_DOG.Text = "Все ПД"
        '
        'gbPD_SPR
        '
        Me.gbPD_SPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPD_SPR.Controls.Add(Me.rbtnPD_SPR)
        Me.gbPD_SPR.Controls.Add(Me.rbtnPD_NO_SPR)
        Me.gbPD_SPR.Controls.Add(Me.rbtnAllPD_SPR)
        Me.gbPD_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPD_SPR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPD_SPR.Location = New System.Drawing.Point(8, 320)
        Me.gbPD_SPR.Name = "gbPD_SPR"
        Me.gbPD_SPR.Size = New System.Drawing.Size(677, 48)
        Me.gbPD_SPR.TabIndex = 32
        Me.gbPD_SPR.TabStop = False
        Me.gbPD_SPR.Text = "Включение в Справку о ПД"
        '
        'rbtnPD_SPR
        '
        Me.rbtnPD_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPD_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPD_SPR.Location = New System.Drawing.Point(136, 23)
        Me.rbtnPD_SPR.Name = "rbtnPD_SPR"
        Me.rbtnPD_SPR.Size = New System.Drawing.Size(248, 20)
        Me.rbtnPD_SPR.TabIndex = 34
        Me.rbtnPD_SPR.Text = "ПД по УК, включённые в Справки о ПД"
        '
        'rbtnPD_NO_SPR
        '
        Me.rbtnPD_NO_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPD_NO_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPD_NO_SPR.Location = New System.Drawing.Point(392, 23)
        Me.rbtnPD_NO_SPR.Name = "rbtnPD_NO_SPR"
        Me.rbtnPD_NO_SPR.Size = New System.Drawing.Size(264, 20)
        Me.rbtnPD_NO_SPR.TabIndex = 35
        Me.rbtnPD_NO_SPR.Text = "ПД по УК, не включённые в Справки о ПД"
        '
        'rbtnAllPD_SPR
        '
        Me.rbtnAllPD_SPR.Checked = True
        Me.rbtnAllPD_SPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnAllPD_SPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAllPD_SPR.Location = New System.Drawing.Point(8, 23)
        Me.rbtnAllPD_SPR.Name = "rbtnAllPD_SPR"
        Me.rbtnAllPD_SPR.Size = New System.Drawing.Size(100, 20)
        Me.rbtnAllPD_SPR.TabIndex = 33
        Me.rbtnAllPD_SPR.TabStop = True
        Me.rbtnAllPD_SPR.Text = "Все ПД"
        '
        'FrmOTCHET_CONFIRM_DOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(692, 468)
        Me.Controls.Add(Me.gbPD_SPR)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_PD
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOTCHET_CONFIRM_DOC"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Список подтверждающих документов"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.gbPD_SPR.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
