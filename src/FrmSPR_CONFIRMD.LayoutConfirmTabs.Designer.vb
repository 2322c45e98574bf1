Partial Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbNumberSpravki = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbD_PRED = New System.Windows.Forms.TextBox
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox
        Me.chkPR_NOT_CALC = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.па = New System.Windows.Forms.Label
        Me.cmbTYPES_CONFIRM = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbPrim = New System.Windows.Forms.TextBox
        Me.cmbTYPE = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox
        Me.cmbVALK = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkKOR = New System.Windows.Forms.CheckBox
        Me.tbKKURS = New System.Windows.Forms.TextBox
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.tbN_GTD = New System.Windows.Forms.TextBox
        Me.tbSUMP = New System.Windows.Forms.TextBox
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox
        Me.cmbVALP = New System.Windows.Forms.ComboBox
        Me.cmbKODD = New System.Windows.Forms.ComboBox
        Me.tbD_DOC = New System.Windows.Forms.TextBox
        Me.tbNPP = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.LN_PS = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.btnTuner = New System.Windows.Forms.Button
        Me.tbUNI_ID = New System.Windows.Forms.TextBox
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox
        Me.tbD_LOAD = New System.Windows.Forms.TextBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabSPR_CONFIRM = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.TabOSNOV = New System.Windows.Forms.TabPage
        Me.TabDopInfo = New System.Windows.Forms.TabPage
        Me.GBoxSELNEZO = New System.Windows.Forms.GroupBox
        Me.tbNPP_SELNEZO = New System.Windows.Forms.TextBox
        Me.tbSPR_ID_SELNEZO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GBoxPS_DR = New System.Windows.Forms.GroupBox
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.GBoxKONTR_SROK = New System.Windows.Forms.GroupBox
        Me.LbForFocus = New System.Windows.Forms.Label
        Me.tbD_KONTR_SROK = New System.Windows.Forms.TextBox
        Me.cmbKONTR_SROK = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.tbKONTR_SROK_PS = New System.Windows.Forms.TextBox
        Me.tbKONTR_SROK_DOGOVOR = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TabUpolnom = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GBoxOsnov.SuspendLayout()
        Me.TabSPR_CONFIRM.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.GBoxSELNEZO.SuspendLayout()
        Me.GBoxPS_DR.SuspendLayout()
        Me.GBoxKONTR_SROK.SuspendLayout()
        Me.TabUpolnom.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Справка о подтверждающих документах №"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNumberSpravki
        '
        Me.tbNumberSpravki.Location = New System.Drawing.Point(368, 5)
        Me.tbNumberSpravki.Name = "tbNumberSpravki"
        Me.tbNumberSpravki.Size = New System.Drawing.Size(88, 20)
        Me.tbNumberSpravki.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(474, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "от"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(512, 5)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PRED.TabIndex = 1
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_CALC)
        Me.GBoxOsnov.Controls.Add(Me.Label20)
        Me.GBoxOsnov.Controls.Add(Me.па)
        Me.GBoxOsnov.Controls.Add(Me.cmbTYPES_CONFIRM)
        Me.GBoxOsnov.Controls.Add(Me.Label18)
        Me.GBoxOsnov.Controls.Add(Me.cmbDIRECTION)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Controls.Add(Me.Label8)
        Me.GBoxOsnov.Controls.Add(Me.tbPrim)
        Me.GBoxOsnov.Controls.Add(Me.cmbTYPE)
        Me.GBoxOsnov.Controls.Add(Me.Label19)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALK)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALK)
        Me.GBoxOsnov.Controls.Add(Me.Label4)
        Me.GBoxOsnov.Controls.Add(Me.chkKOR)
        Me.GBoxOsnov.Controls.Add(Me.tbKKURS)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK)
        Me.GBoxOsnov.Controls.Add(Me.tbN_GTD)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODD)
        Me.GBoxOsnov.Controls.Add(Me.tbD_DOC)
        Me.GBoxOsnov.Controls.Add(Me.tbNPP)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.Label14)
        Me.GBoxOsnov.Controls.Add(Me.Label12)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.Label9)
        Me.GBoxOsnov.Controls.Add(Me.Label7)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Controls.Add(Me.Label3)
        Me.GBoxOsnov.Location = New System.Drawing.Point(8, 8)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(635, 390)
        Me.GBoxOsnov.TabIndex = 3
        Me.GBoxOsnov.TabStop = False
        '
        'chkPR_NOT_CALC
        '
        Me.chkPR_NOT_CALC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPR_NOT_CALC.Location = New System.Drawing.Point(604, 268)
        Me.chkPR_NOT_CALC.Name = "chkPR_NOT_CALC"
        Me.chkPR_NOT_CALC.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_CALC.TabIndex = 16
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(8, 265)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(590, 20)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Не учитывать в расчёте сальдо и в расчёте раздела 3.1 формы 0409665 и не показыть" & _
            " в ВБК"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'па
        '
        Me.па.BackColor = System.Drawing.Color.Silver
        Me.па.Location = New System.Drawing.Point(8, 215)
        Me.па.Name = "па"
        Me.па.Size = New System.Drawing.Size(229, 20)
        Me.па.TabIndex = 76
        Me.па.Text = "Кросс курс"
        Me.па.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPES_CONFIRM
        '
        Me.cmbTYPES_CONFIRM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPES_CONFIRM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPES_CONFIRM.Enabled = False
        Me.cmbTYPES_CONFIRM.Location = New System.Drawing.Point(243, 315)
        Me.cmbTYPES_CONFIRM.Name = "cmbTYPES_CONFIRM"
        Me.cmbTYPES_CONFIRM.Size = New System.Drawing.Size(374, 21)
        Me.cmbTYPES_CONFIRM.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 315)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(229, 21)
        Me.Label18.TabIndex = 124
        Me.Label18.Text = "Тип подтверждающего документа"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(243, 65)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(374, 21)
        Me.cmbDIRECTION.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(8, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(229, 21)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "Детализация кода вида документа"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(8, 340)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(229, 20)
        Me.Label8.TabIndex = 122
        Me.Label8.Text = "Примечание"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(243, 340)
        Me.tbPrim.MaxLength = 100
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(374, 20)
        Me.tbPrim.TabIndex = 19
        '
        'cmbTYPE
        '
        Me.cmbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE.Location = New System.Drawing.Point(243, 290)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(374, 21)
        Me.cmbTYPE.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 290)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(229, 21)
        Me.Label19.TabIndex = 119
        Me.Label19.Text = "Детализация смешанного контракта"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(320, 165)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(297, 21)
        Me.cmbNameVALK.TabIndex = 12
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(243, 165)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(71, 21)
        Me.cmbVALK.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(8, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(590, 20)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Признак корректировки записи"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkKOR.Location = New System.Drawing.Point(604, 243)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 15
        '
        'tbKKURS
        '
        Me.tbKKURS.Location = New System.Drawing.Point(243, 215)
        Me.tbKKURS.MaxLength = 20
        Me.tbKKURS.Name = "tbKKURS"
        Me.tbKKURS.Size = New System.Drawing.Size(144, 20)
        Me.tbKKURS.TabIndex = 14
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(243, 190)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(144, 20)
        Me.tbSUMK.TabIndex = 13
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_GTD.Location = New System.Drawing.Point(243, 90)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(374, 20)
        Me.tbN_GTD.TabIndex = 7
        '
        'tbSUMP
        '
        Me.tbSUMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMP.Location = New System.Drawing.Point(243, 140)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(144, 20)
        Me.tbSUMP.TabIndex = 10
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(320, 115)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(297, 21)
        Me.cmbNameVALP.TabIndex = 9
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(243, 115)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(71, 21)
        Me.cmbVALP.TabIndex = 8
        '
        'cmbKODD
        '
        Me.cmbKODD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Location = New System.Drawing.Point(243, 40)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(71, 21)
        Me.cmbKODD.TabIndex = 5
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Location = New System.Drawing.Point(320, 15)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(93, 20)
        Me.tbD_DOC.TabIndex = 4
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(144, 15)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(93, 20)
        Me.tbNPP.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(8, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(229, 20)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Сумма в валюте цены контракта "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(8, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(229, 21)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Валюта цены контракта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(229, 20)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Номер таможенной декларации"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(8, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(229, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Сумма документа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(229, 21)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Валюта документа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(8, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(229, 21)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Код вида документа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(243, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Дата"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 20)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Номер п/п"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(444, 508)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(116, 23)
        Me.cmdAdd.TabIndex = 20
        Me.cmdAdd.Text = "Добавить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(566, 508)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(116, 23)
        Me.cmbExit.TabIndex = 24
        Me.cmbExit.Text = "Закрыть"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "ПС №"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LN_PS
        '
        Me.LN_PS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LN_PS.Location = New System.Drawing.Point(64, 32)
        Me.LN_PS.Name = "LN_PS"
        Me.LN_PS.Size = New System.Drawing.Size(208, 20)
        Me.LN_PS.TabIndex = 36
        Me.LN_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(278, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(228, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Дата представления справки в Банк"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(512, 32)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PRED_BANK.TabIndex = 2
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(7, 508)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(136, 23)
        Me.BtnAutor.TabIndex = 22
        Me.BtnAutor.Text = "Авторизовать"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(149, 508)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(141, 23)
        Me.btnTuner.TabIndex = 23
        Me.btnTuner.Text = "Настройка формы"
        '
        'tbUNI_ID
        '
        Me.tbUNI_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUNI_ID.Enabled = False
        Me.tbUNI_ID.Location = New System.Drawing.Point(16, 80)
        Me.tbUNI_ID.MaxLength = 10
        Me.tbUNI_ID.Name = "tbUNI_ID"
        Me.tbUNI_ID.Size = New System.Drawing.Size(144, 20)
        Me.tbUNI_ID.TabIndex = 47
        Me.tbUNI_ID.Visible = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_AUTHORISE.Enabled = False
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(16, 56)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(144, 20)
        Me.tbD_AUTHORISE.TabIndex = 46
        Me.tbD_AUTHORISE.Visible = False
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_LOAD.Enabled = False
        Me.tbD_LOAD.Location = New System.Drawing.Point(16, 32)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.Size = New System.Drawing.Size(144, 20)
        Me.tbD_LOAD.TabIndex = 45
        Me.tbD_LOAD.Visible = False
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 15000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabUpolnom)
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(8, 64)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.SelectedIndex = 0
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(675, 432)
        Me.TabSPR_CONFIRM.TabIndex = 49
        Me.TabSPR_CONFIRM.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(667, 406)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(667, 406)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.GBoxSELNEZO)
        Me.TabDopInfo.Controls.Add(Me.GBoxPS_DR)
        Me.TabDopInfo.Controls.Add(Me.GBoxKONTR_SROK)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(667, 406)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'GBoxSELNEZO
        '
        Me.GBoxSELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxSELNEZO.Controls.Add(Me.tbNPP_SELNEZO)
        Me.GBoxSELNEZO.Controls.Add(Me.tbSPR_ID_SELNEZO)
        Me.GBoxSELNEZO.Controls.Add(Me.Label21)
        Me.GBoxSELNEZO.Controls.Add(Me.Label22)
        Me.GBoxSELNEZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxSELNEZO.Location = New System.Drawing.Point(8, 190)
        Me.GBoxSELNEZO.Name = "GBoxSELNEZO"
        Me.GBoxSELNEZO.Size = New System.Drawing.Size(635, 48)
        Me.GBoxSELNEZO.TabIndex = 50
        Me.GBoxSELNEZO.TabStop = False
        Me.GBoxSELNEZO.Text = "Информация о документе в ВК УВЭД"
        '
        'tbNPP_SELNEZO
        '
        Me.tbNPP_SELNEZO.Location = New System.Drawing.Point(481, 20)
        Me.tbNPP_SELNEZO.Name = "tbNPP_SELNEZO"
        Me.tbNPP_SELNEZO.ReadOnly = True
        Me.tbNPP_SELNEZO.Size = New System.Drawing.Size(104, 20)
        Me.tbNPP_SELNEZO.TabIndex = 10
        Me.tbNPP_SELNEZO.TabStop = False
        '
        'tbSPR_ID_SELNEZO
        '
        Me.tbSPR_ID_SELNEZO.Location = New System.Drawing.Point(104, 20)
        Me.tbSPR_ID_SELNEZO.Name = "tbSPR_ID_SELNEZO"
        Me.tbSPR_ID_SELNEZO.ReadOnly = True
        Me.tbSPR_ID_SELNEZO.Size = New System.Drawing.Size(240, 20)
        Me.tbSPR_ID_SELNEZO.TabIndex = 9
        Me.tbSPR_ID_SELNEZO.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 20)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Справка №"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(354, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Строка №"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxPS_DR
        '
        Me.GBoxPS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxPS_DR.Controls.Add(Me.tbD_CLOSE_DR)
        Me.GBoxPS_DR.Controls.Add(Me.Label58)
        Me.GBoxPS_DR.Controls.Add(Me.tbN_PS_DR)
        Me.GBoxPS_DR.Controls.Add(Me.Label53)
        Me.GBoxPS_DR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxPS_DR.Location = New System.Drawing.Point(8, 134)
        Me.GBoxPS_DR.Name = "GBoxPS_DR"
        Me.GBoxPS_DR.Size = New System.Drawing.Size(635, 48)
        Me.GBoxPS_DR.TabIndex = 49
        Me.GBoxPS_DR.TabStop = False
        Me.GBoxPS_DR.Text = "Сведения о паспорте сделки, ранее оформленном в другом уполномоченном банке"
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(481, 20)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.ReadOnly = True
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(104, 20)
        Me.tbD_CLOSE_DR.TabIndex = 8
        Me.tbD_CLOSE_DR.TabStop = False
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 20)
        Me.Label58.TabIndex = 17
        Me.Label58.Text = "ПС №"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Location = New System.Drawing.Point(104, 20)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.ReadOnly = True
        Me.tbN_PS_DR.Size = New System.Drawing.Size(240, 20)
        Me.tbN_PS_DR.TabIndex = 7
        Me.tbN_PS_DR.TabStop = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(354, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(121, 20)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Дата закрытия ПС"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxKONTR_SROK
        '
        Me.GBoxKONTR_SROK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxKONTR_SROK.Controls.Add(Me.LbForFocus)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbD_KONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.cmbKONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label55)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_PS)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_DOGOVOR)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label54)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label23)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label50)
        Me.GBoxKONTR_SROK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxKONTR_SROK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxKONTR_SROK.Location = New System.Drawing.Point(8, 8)
        Me.GBoxKONTR_SROK.Name = "GBoxKONTR_SROK"
        Me.GBoxKONTR_SROK.Size = New System.Drawing.Size(635, 120)
        Me.GBoxKONTR_SROK.TabIndex = 3
        Me.GBoxKONTR_SROK.TabStop = False
        Me.GBoxKONTR_SROK.Text = "Контрактные сроки"
        '
        'LbForFocus
        '
        Me.LbForFocus.Location = New System.Drawing.Point(560, 16)
        Me.LbForFocus.Name = "LbForFocus"
        Me.LbForFocus.Size = New System.Drawing.Size(8, 23)
        Me.LbForFocus.TabIndex = 150
        '
        'tbD_KONTR_SROK
        '
        Me.tbD_KONTR_SROK.Location = New System.Drawing.Point(352, 92)
        Me.tbD_KONTR_SROK.MaxLength = 10
        Me.tbD_KONTR_SROK.Name = "tbD_KONTR_SROK"
        Me.tbD_KONTR_SROK.Size = New System.Drawing.Size(112, 20)
        Me.tbD_KONTR_SROK.TabIndex = 4
        '
        'cmbKONTR_SROK
        '
        Me.cmbKONTR_SROK.Location = New System.Drawing.Point(352, 67)
        Me.cmbKONTR_SROK.MaxLength = 4
        Me.cmbKONTR_SROK.Name = "cmbKONTR_SROK"
        Me.cmbKONTR_SROK.Size = New System.Drawing.Size(112, 21)
        Me.cmbKONTR_SROK.TabIndex = 3
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 67)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(336, 21)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "Контрактный срок по ПД"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_PS
        '
        Me.tbKONTR_SROK_PS.Location = New System.Drawing.Point(352, 42)
        Me.tbKONTR_SROK_PS.MaxLength = 0
        Me.tbKONTR_SROK_PS.Name = "tbKONTR_SROK_PS"
        Me.tbKONTR_SROK_PS.ReadOnly = True
        Me.tbKONTR_SROK_PS.Size = New System.Drawing.Size(112, 20)
        Me.tbKONTR_SROK_PS.TabIndex = 2
        Me.tbKONTR_SROK_PS.TabStop = False
        '
        'tbKONTR_SROK_DOGOVOR
        '
        Me.tbKONTR_SROK_DOGOVOR.Location = New System.Drawing.Point(352, 17)
        Me.tbKONTR_SROK_DOGOVOR.MaxLength = 0
        Me.tbKONTR_SROK_DOGOVOR.Name = "tbKONTR_SROK_DOGOVOR"
        Me.tbKONTR_SROK_DOGOVOR.ReadOnly = True
        Me.tbKONTR_SROK_DOGOVOR.Size = New System.Drawing.Size(112, 20)
        Me.tbKONTR_SROK_DOGOVOR.TabIndex = 1
        Me.tbKONTR_SROK_DOGOVOR.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(8, 42)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(336, 20)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "Контрактный срок по ПС "
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(336, 20)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Контрактный срок по Контракту  "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(8, 92)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(336, 20)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Дата истечения контрактного срока по ПД"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabUpolnom
        '
        Me.TabUpolnom.Controls.Add(Me.GroupBox7)
        Me.TabUpolnom.Controls.Add(Me.GroupBox6)
        Me.TabUpolnom.Controls.Add(Me.GroupBox5)
        Me.TabUpolnom.Location = New System.Drawing.Point(4, 22)
        Me.TabUpolnom.Name = "TabUpolnom"
        Me.TabUpolnom.Size = New System.Drawing.Size(667, 406)
        Me.TabUpolnom.TabIndex = 3
        Me.TabUpolnom.Text = "3. Подписи уполномоченных лиц"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(652, 72)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(532, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(532, 20)
        Me.tbDOLUpolnomR2.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(652, 72)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(532, 20)
        Me.tbDOLUpolnomR1.TabIndex = 4
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(532, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 20)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(652, 72)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(532, 20)
        Me.tbDOLUpolnomB.TabIndex = 1
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(532, 21)
        Me.cmbFIOUpolnomB.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 44)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 20)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Должность"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSPR_CONFIRMD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(691, 543)
        Me.Controls.Add(Me.TabSPR_CONFIRM)
        Me.Controls.Add(Me.LN_PS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbUNI_ID)
        Me.Controls.Add(Me.tbD_AUTHORISE)
        Me.Controls.Add(Me.tbD_LOAD)
        Me.Controls.Add(Me.tbD_PRED_BANK)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbNumberSpravki)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_SPD
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(707, 582)
        Me.Name = "FrmSPR_CONFIRMD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GBoxOsnov.ResumeLayout(False)
        Me.GBoxOsnov.PerformLayout()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.TabDopInfo.ResumeLayout(False)
        Me.GBoxSELNEZO.ResumeLayout(False)
        Me.GBoxSELNEZO.PerformLayout()
        Me.GBoxPS_DR.ResumeLayout(False)
        Me.GBoxPS_DR.PerformLayout()
        Me.GBoxKONTR_SROK.ResumeLayout(False)
        Me.GBoxKONTR_SROK.PerformLayout()
        Me.TabUpolnom.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
