<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOTСHET_OPLATA_2
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms.
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnMonth_DREF_PO = New System.Windows.Forms.Button
        Me.btnMonth_DREF_C = New System.Windows.Forms.Button
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.cmbDOGOVOR = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtNPP_PO = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNPP_C = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtN_SCHET = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSWIFT = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadiobtnPS = New System.Windows.Forms.RadioButton
        Me.RadioBtnNoPS = New System.Windows.Forms.RadioButton
        Me.RadioBtnAll = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbtnPR_NOT_BANK_UK = New System.Windows.Forms.RadioButton
        Me.rbtnNoBankUK = New System.Windows.Forms.RadioButton
        Me.RadioBtnBankPS = New System.Windows.Forms.RadioButton
        Me.RadioBtnBankNotRF = New System.Windows.Forms.RadioButton
        Me.RadioBtnAnyBank = New System.Windows.Forms.RadioButton
        Me.cmbNameCountry_IN_BANK = New System.Windows.Forms.ComboBox
        Me.cmbKODS_IN_BANK = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbTYPE_99010 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbTYPE = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.CmbNameCountry = New System.Windows.Forms.ComboBox
        Me.CmbCountry = New System.Windows.Forms.ComboBox
        Me.cmbKODOP_PO = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.lbPS = New System.Windows.Forms.Label
        Me.cmbKODOP_C = New System.Windows.Forms.ComboBox
        Me.cmbNaprav = New System.Windows.Forms.ComboBox
        Me.txtNameV = New System.Windows.Forms.TextBox
        Me.cmbKVALP = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDREF_PO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDREF_C = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrint = New System.Windows.Forms.RadioButton
        Me.RadioBtnView = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.BtnSort = New System.Windows.Forms.Button
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnFindG)
        Me.GroupBox2.Controls.Add(Me.cmbGroups)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DREF_PO)
        Me.GroupBox2.Controls.Add(Me.btnMonth_DREF_C)
        Me.GroupBox2.Controls.Add(Me.cmbKodContract)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox2.Controls.Add(Me.cmbDOGOVOR)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtNPP_PO)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtNPP_C)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtN_SCHET)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtSWIFT)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.cmbNameCountry_IN_BANK)
        Me.GroupBox2.Controls.Add(Me.cmbKODS_IN_BANK)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE_99010)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.btnFindResident)
        Me.GroupBox2.Controls.Add(Me.CmbNameCountry)
        Me.GroupBox2.Controls.Add(Me.CmbCountry)
        Me.GroupBox2.Controls.Add(Me.cmbKODOP_PO)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.lbPS)
        Me.GroupBox2.Controls.Add(Me.cmbKODOP_C)
        Me.GroupBox2.Controls.Add(Me.cmbNaprav)
        Me.GroupBox2.Controls.Add(Me.txtNameV)
        Me.GroupBox2.Controls.Add(Me.cmbKVALP)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDREF_PO)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDREF_C)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbResidents)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 546)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Условия отбора "
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(517, 17)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 63
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(222, 18)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(290, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(208, 21)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMonth_DREF_PO
        '
        Me.btnMonth_DREF_PO.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_PO.Location = New System.Drawing.Point(519, 282)
        Me.btnMonth_DREF_PO.Name = "btnMonth_DREF_PO"
        Me.btnMonth_DREF_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_PO.TabIndex = 52
        Me.btnMonth_DREF_PO.TabStop = False
        '
        'btnMonth_DREF_C
        '
        Me.btnMonth_DREF_C.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DREF_C.Location = New System.Drawing.Point(361, 282)
        Me.btnMonth_DREF_C.Name = "btnMonth_DREF_C"
        Me.btnMonth_DREF_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DREF_C.TabIndex = 51
        Me.btnMonth_DREF_C.TabStop = False
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(222, 68)
        Me.cmbKodContract.MaxLength = 300
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(290, 21)
        Me.cmbKodContract.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(208, 21)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Вид Контракта (Договора)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.Location = New System.Drawing.Point(518, 91)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(26, 23)
        Me.btnFindDogovor.TabIndex = 8
        '
        'cmbDOGOVOR
        '
        Me.cmbDOGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDOGOVOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDOGOVOR.Location = New System.Drawing.Point(222, 92)
        Me.cmbDOGOVOR.Name = "cmbDOGOVOR"
        Me.cmbDOGOVOR.Size = New System.Drawing.Size(290, 21)
        Me.cmbDOGOVOR.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(208, 21)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Номер Контракта (Договора)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNPP_PO
        '
        Me.txtNPP_PO.Location = New System.Drawing.Point(431, 260)
        Me.txtNPP_PO.MaxLength = 10
        Me.txtNPP_PO.Name = "txtNPP_PO"
        Me.txtNPP_PO.Size = New System.Drawing.Size(81, 20)
        Me.txtNPP_PO.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(407, 260)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 20)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "по"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNPP_C
        '
        Me.txtNPP_C.Location = New System.Drawing.Point(275, 260)
        Me.txtNPP_C.MaxLength = 10
        Me.txtNPP_C.Name = "txtNPP_C"
        Me.txtNPP_C.Size = New System.Drawing.Size(80, 20)
        Me.txtNPP_C.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(256, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "с"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(243, 20)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Номер п/п"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_SCHET
        '
        Me.txtN_SCHET.Location = New System.Drawing.Point(257, 386)
        Me.txtN_SCHET.MaxLength = 20
        Me.txtN_SCHET.Name = "txtN_SCHET"
        Me.txtN_SCHET.Size = New System.Drawing.Size(287, 20)
        Me.txtN_SCHET.TabIndex = 45
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 386)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(243, 20)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "Контекст для номера счёта"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSWIFT
        '
        Me.txtSWIFT.Location = New System.Drawing.Point(257, 363)
        Me.txtSWIFT.MaxLength = 11
        Me.txtSWIFT.Name = "txtSWIFT"
        Me.txtSWIFT.Size = New System.Drawing.Size(287, 20)
        Me.txtSWIFT.TabIndex = 43
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 363)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(243, 20)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = """СВИФТ"" - код Банка - нерезидента"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RadiobtnPS)
        Me.GroupBox3.Controls.Add(Me.RadioBtnNoPS)
        Me.GroupBox3.Controls.Add(Me.RadioBtnAll)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 488)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(536, 48)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Идентификация на УК"
        '
        'RadiobtnPS
        '
        Me.RadiobtnPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnPS.Location = New System.Drawing.Point(136, 21)
        Me.RadiobtnPS.Name = "RadiobtnPS"
        Me.RadiobtnPS.Size = New System.Drawing.Size(107, 20)
        Me.RadiobtnPS.TabIndex = 54
        Me.RadiobtnPS.Text = "Платежи по УК"
        '
        'RadioBtnNoPS
        '
        Me.RadioBtnNoPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnNoPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnNoPS.Location = New System.Drawing.Point(264, 21)
        Me.RadioBtnNoPS.Name = "RadioBtnNoPS"
        Me.RadioBtnNoPS.Size = New System.Drawing.Size(120, 20)
        Me.RadioBtnNoPS.TabIndex = 55
        Me.RadioBtnNoPS.Text = "Платежи без УК"
        '
        'RadioBtnAll
        '
        Me.RadioBtnAll.Checked = True
        Me.RadioBtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnAll.Location = New System.Drawing.Point(8, 21)
        Me.RadioBtnAll.Name = "RadioBtnAll"
        Me.RadioBtnAll.Size = New System.Drawing.Size(100, 20)
        Me.RadioBtnAll.TabIndex = 53
        Me.RadioBtnAll.TabStop = True
        Me.RadioBtnAll.Text = "Все платежи"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.rbtnPR_NOT_BANK_UK)
        Me.GroupBox4.Controls.Add(Me.rbtnNoBankUK)
        Me.GroupBox4.Controls.Add(Me.RadioBtnBankPS)
        Me.GroupBox4.Controls.Add(Me.RadioBtnBankNotRF)
        Me.GroupBox4.Controls.Add(Me.RadioBtnAnyBank)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 410)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(536, 72)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Проведение расчётов через счета"
        '
        'rbtnPR_NOT_BANK_UK
        '
        Me.rbtnPR_NOT_BANK_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPR_NOT_BANK_UK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPR_NOT_BANK_UK.Location = New System.Drawing.Point(249, 40)
        Me.rbtnPR_NOT_BANK_UK.Name = "rbtnPR_NOT_BANK_UK"
        Me.rbtnPR_NOT_BANK_UK.Size = New System.Drawing.Size(253, 20)
        Me.rbtnPR_NOT_BANK_UK.TabIndex = 51
        Me.rbtnPR_NOT_BANK_UK.Text = "В УБ, отличном от банка УК"
        '
        'rbtnNoBankUK
        '
        Me.rbtnNoBankUK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNoBankUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNoBankUK.Location = New System.Drawing.Point(249, 19)
        Me.rbtnNoBankUK.Name = "rbtnNoBankUK"
        Me.rbtnNoBankUK.Size = New System.Drawing.Size(107, 20)
        Me.rbtnNoBankUK.TabIndex = 49
        Me.rbtnNoBankUK.Text = "Не в банке УК"
        '
        'RadioBtnBankPS
        '
        Me.RadioBtnBankPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnBankPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnBankPS.Location = New System.Drawing.Point(136, 19)
        Me.RadioBtnBankPS.Name = "RadioBtnBankPS"
        Me.RadioBtnBankPS.Size = New System.Drawing.Size(107, 20)
        Me.RadioBtnBankPS.TabIndex = 48
        Me.RadioBtnBankPS.Text = "В банке УК"
        '
        'RadioBtnBankNotRF
        '
        Me.RadioBtnBankNotRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnBankNotRF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnBankNotRF.Location = New System.Drawing.Point(8, 40)
        Me.RadioBtnBankNotRF.Name = "RadioBtnBankNotRF"
        Me.RadioBtnBankNotRF.Size = New System.Drawing.Size(264, 20)
        Me.RadioBtnBankNotRF.TabIndex = 50
        Me.RadioBtnBankNotRF.Text = "В банках за пределами территории РФ"
        '
        'RadioBtnAnyBank
        '
        Me.RadioBtnAnyBank.Checked = True
        Me.RadioBtnAnyBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnAnyBank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnAnyBank.Location = New System.Drawing.Point(8, 19)
        Me.RadioBtnAnyBank.Name = "RadioBtnAnyBank"
        Me.RadioBtnAnyBank.Size = New System.Drawing.Size(112, 20)
        Me.RadioBtnAnyBank.TabIndex = 47
        Me.RadioBtnAnyBank.TabStop = True
        Me.RadioBtnAnyBank.Text = "В любых банках"
        '
        'cmbNameCountry_IN_BANK
        '
        Me.cmbNameCountry_IN_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameCountry_IN_BANK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameCountry_IN_BANK.Location = New System.Drawing.Point(343, 339)
        Me.cmbNameCountry_IN_BANK.Name = "cmbNameCountry_IN_BANK"
        Me.cmbNameCountry_IN_BANK.Size = New System.Drawing.Size(201, 21)
        Me.cmbNameCountry_IN_BANK.TabIndex = 41
        '
        'cmbKODS_IN_BANK
        '
        Me.cmbKODS_IN_BANK.Location = New System.Drawing.Point(257, 339)
        Me.cmbKODS_IN_BANK.Name = "cmbKODS_IN_BANK"
        Me.cmbKODS_IN_BANK.Size = New System.Drawing.Size(80, 21)
        Me.cmbKODS_IN_BANK.TabIndex = 40
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 339)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(243, 21)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Код страны банка - нерезидента"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 306)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(243, 30)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Код страны банка - получателя (отправителя) платежа"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE_99010
        '
        Me.cmbTYPE_99010.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_99010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_99010.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE_99010.Location = New System.Drawing.Point(257, 236)
        Me.cmbTYPE_99010.Name = "cmbTYPE_99010"
        Me.cmbTYPE_99010.Size = New System.Drawing.Size(287, 21)
        Me.cmbTYPE_99010.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 236)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(243, 21)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Детализация для кода 99010"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE
        '
        Me.cmbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE.Location = New System.Drawing.Point(257, 212)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(287, 21)
        Me.cmbTYPE.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 212)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(243, 21)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Детализация для кодов 35010 и 35020"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 21)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Код вида операции"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(518, 115)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 11
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(518, 42)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        '
        'CmbNameCountry
        '
        Me.CmbNameCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbNameCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameCountry.Location = New System.Drawing.Point(343, 306)
        Me.CmbNameCountry.Name = "CmbNameCountry"
        Me.CmbNameCountry.Size = New System.Drawing.Size(201, 21)
        Me.CmbNameCountry.TabIndex = 38
        '
        'CmbCountry
        '
        Me.CmbCountry.Location = New System.Drawing.Point(257, 306)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(80, 21)
        Me.CmbCountry.TabIndex = 37
        '
        'cmbKODOP_PO
        '
        Me.cmbKODOP_PO.Location = New System.Drawing.Point(408, 188)
        Me.cmbKODOP_PO.MaxLength = 5
        Me.cmbKODOP_PO.Name = "cmbKODOP_PO"
        Me.cmbKODOP_PO.Size = New System.Drawing.Size(136, 21)
        Me.cmbKODOP_PO.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(384, 188)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "по"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(239, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "с"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(222, 116)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(290, 21)
        Me.cmbPS.TabIndex = 10
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(8, 116)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(208, 21)
        Me.lbPS.TabIndex = 9
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODOP_C
        '
        Me.cmbKODOP_C.Location = New System.Drawing.Point(257, 188)
        Me.cmbKODOP_C.MaxLength = 5
        Me.cmbKODOP_C.Name = "cmbKODOP_C"
        Me.cmbKODOP_C.Size = New System.Drawing.Size(119, 21)
        Me.cmbKODOP_C.TabIndex = 19
        '
        'cmbNaprav
        '
        Me.cmbNaprav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNaprav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaprav.Location = New System.Drawing.Point(222, 140)
        Me.cmbNaprav.Name = "cmbNaprav"
        Me.cmbNaprav.Size = New System.Drawing.Size(290, 21)
        Me.cmbNaprav.TabIndex = 13
        '
        'txtNameV
        '
        Me.txtNameV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameV.Enabled = False
        Me.txtNameV.Location = New System.Drawing.Point(272, 164)
        Me.txtNameV.Name = "txtNameV"
        Me.txtNameV.Size = New System.Drawing.Size(272, 20)
        Me.txtNameV.TabIndex = 16
        '
        'cmbKVALP
        '
        Me.cmbKVALP.Location = New System.Drawing.Point(222, 164)
        Me.cmbKVALP.MaxLength = 3
        Me.cmbKVALP.Name = "cmbKVALP"
        Me.cmbKVALP.Size = New System.Drawing.Size(48, 21)
        Me.cmbKVALP.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 21)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Код валюты платежа"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDREF_PO
        '
        Me.txtDREF_PO.Location = New System.Drawing.Point(431, 283)
        Me.txtDREF_PO.MaxLength = 10
        Me.txtDREF_PO.Name = "txtDREF_PO"
        Me.txtDREF_PO.Size = New System.Drawing.Size(81, 20)
        Me.txtDREF_PO.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(407, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(256, 283)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDREF_C
        '
        Me.txtDREF_C.Location = New System.Drawing.Point(275, 283)
        Me.txtDREF_C.MaxLength = 10
        Me.txtDREF_C.Name = "txtDREF_C"
        Me.txtDREF_C.Size = New System.Drawing.Size(80, 20)
        Me.txtDREF_C.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 283)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(243, 20)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Дата платежа"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Признак (направление) платежа"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(222, 43)
        Me.cmbResidents.MaxLength = 300
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(290, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioBtnPrint)
        Me.GroupBox1.Controls.Add(Me.RadioBtnView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 556)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 48)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'RadioBtnPrint
        '
        Me.RadioBtnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrint.Location = New System.Drawing.Point(144, 22)
        Me.RadioBtnPrint.Name = "RadioBtnPrint"
        Me.RadioBtnPrint.Size = New System.Drawing.Size(144, 16)
        Me.RadioBtnPrint.TabIndex = 58
        Me.RadioBtnPrint.Text = "Печать на принтер"
        '
        'RadioBtnView
        '
        Me.RadioBtnView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioBtnView.Checked = True
        Me.RadioBtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnView.Location = New System.Drawing.Point(16, 22)
        Me.RadioBtnView.Name = "RadioBtnView"
        Me.RadioBtnView.Size = New System.Drawing.Size(120, 16)
        Me.RadioBtnView.TabIndex = 57
        Me.RadioBtnView.TabStop = True
        Me.RadioBtnView.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 617)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 59
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(106, 617)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 60
        Me.btnClear.Text = "Очистить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(470, 617)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 62
        Me.btnExit.Text = "Закрыть"
        '
        'BtnSort
        '
        Me.BtnSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnSort.Location = New System.Drawing.Point(205, 617)
        Me.BtnSort.Name = "BtnSort"
        Me.BtnSort.Size = New System.Drawing.Size(93, 23)
        Me.BtnSort.TabIndex = 61
        Me.BtnSort.Text = "Сортировать"
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'FrmOTСHET_OPLATA_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(569, 643)
        Me.Controls.Add(Me.BtnSort)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_Oplata
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmOTСHET_OPLATA_2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Список платежей (дополнительная форма)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbNameCountry As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODOP_PO As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents cmbKODOP_C As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNaprav As System.Windows.Forms.ComboBox
    Friend WithEvents txtNameV As System.Windows.Forms.TextBox
    Friend WithEvents cmbKVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_C As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnView As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSort As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobtnPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnNoPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE_99010 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameCountry_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnBankPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnBankNotRF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnAnyBank As System.Windows.Forms.RadioButton
    Friend WithEvents txtN_SCHET As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSWIFT As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtNPP_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNPP_C As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents cmbDOGOVOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_DREF_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DREF_PO As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents rbtnPR_NOT_BANK_UK As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNoBankUK As System.Windows.Forms.RadioButton

End Class
