<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerOplataD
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerOplataD))
        Me.TabTuner = New System.Windows.Forms.TabControl()
        Me.TabAutoFill = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkRekv_DOGOVOR = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkAutoFillVID_USLUG = New System.Windows.Forms.CheckBox()
        Me.btnTunerVIDOP = New System.Windows.Forms.Button()
        Me.chkInPartner = New System.Windows.Forms.CheckBox()
        Me.chkD_SPR_PRED = New System.Windows.Forms.CheckBox()
        Me.TabMsg = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkViewMsgCHECK_402 = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_ACCEPT = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_SPR_PRED = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_00000 = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_CUR_MONTH = New System.Windows.Forms.CheckBox()
        Me.lbValutaLoad = New System.Windows.Forms.Label()
        Me.chkViewMsgCHECK_SUM_LIMIT = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgIN_PART_BANK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgKONTR_SROK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_DIR_AND_KODOP = New System.Windows.Forms.CheckBox()
        Me.btnHelp_TunerOplataDCheckSUMK = New System.Windows.Forms.Button()
        Me.chkViewMsgCHECK_TYPE_SCHET = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_CLOSE_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_SUMK_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgCHECK_D_END_PS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgEditPS = New System.Windows.Forms.CheckBox()
        Me.TabDouble = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkViewMsgDoubleSUMK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleDIRECTION = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleD_REFER = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVID_USLUG = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleSUMP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoublePS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleKODOP = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.TabTuner.SuspendLayout()
        Me.TabAutoFill.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabMsg.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabDouble.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTuner
        '
        Me.TabTuner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTuner.Controls.Add(Me.TabAutoFill)
        Me.TabTuner.Controls.Add(Me.TabMsg)
        Me.TabTuner.Controls.Add(Me.TabDouble)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.ItemSize = New System.Drawing.Size(250, 25)
        Me.TabTuner.Location = New System.Drawing.Point(8, 40)
        Me.TabTuner.Multiline = True
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(761, 523)
        Me.TabTuner.TabIndex = 0
        '
        'TabAutoFill
        '
        Me.TabAutoFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabAutoFill.Controls.Add(Me.GroupBox5)
        Me.TabAutoFill.Controls.Add(Me.GroupBox1)
        Me.TabAutoFill.Controls.Add(Me.chkD_SPR_PRED)
        Me.TabAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabAutoFill.Location = New System.Drawing.Point(4, 29)
        Me.TabAutoFill.Name = "TabAutoFill"
        Me.TabAutoFill.Size = New System.Drawing.Size(753, 490)
        Me.TabAutoFill.TabIndex = 0
        Me.TabAutoFill.Text = "Автоматическое заполнение полей"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(737, 136)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "из Контракта (Договора)"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.chkRekv_DOGOVOR)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(731, 117)
        Me.Panel4.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(584, 26)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "- Сведения о банке получателя платежа (при списании) или сведения о банке плательщика (при зачислении);"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(584, 32)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "- Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(528, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "- Номер УК (только для действующих УК);"
        '
        'chkRekv_DOGOVOR
        '
        Me.chkRekv_DOGOVOR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRekv_DOGOVOR.Location = New System.Drawing.Point(8, 8)
        Me.chkRekv_DOGOVOR.Name = "chkRekv_DOGOVOR"
        Me.chkRekv_DOGOVOR.Size = New System.Drawing.Size(600, 20)
        Me.chkRekv_DOGOVOR.TabIndex = 7
        Me.chkRekv_DOGOVOR.Text = "- Сведения о получателе платежа (при списании) или сведения о  плательщике (при зачислении);  "
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(737, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "из УК ( ПС )"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.chkInPartner)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(731, 117)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAutoFillVID_USLUG)
        Me.GroupBox4.Controls.Add(Me.btnTunerVIDOP)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(710, 64)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        '
        'chkAutoFillVID_USLUG
        '
        Me.chkAutoFillVID_USLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoFillVID_USLUG.Location = New System.Drawing.Point(8, 16)
        Me.chkAutoFillVID_USLUG.Name = "chkAutoFillVID_USLUG"
        Me.chkAutoFillVID_USLUG.Size = New System.Drawing.Size(392, 42)
        Me.chkAutoFillVID_USLUG.TabIndex = 5
        Me.chkAutoFillVID_USLUG.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера "
        '
        'btnTunerVIDOP
        '
        Me.btnTunerVIDOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTunerVIDOP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTunerVIDOP.Location = New System.Drawing.Point(408, 24)
        Me.btnTunerVIDOP.Name = "btnTunerVIDOP"
        Me.btnTunerVIDOP.Size = New System.Drawing.Size(176, 24)
        Me.btnTunerVIDOP.TabIndex = 6
        Me.btnTunerVIDOP.Text = "Настройка Кодов видов ВО"
        '
        'chkInPartner
        '
        Me.chkInPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInPartner.Location = New System.Drawing.Point(8, 8)
        Me.chkInPartner.Name = "chkInPartner"
        Me.chkInPartner.Size = New System.Drawing.Size(544, 32)
        Me.chkInPartner.TabIndex = 3
        Me.chkInPartner.Text = "Сведения о получателе платежа (при списании) или сведения о  плательщике (при зачислении) "
        '
        'chkD_SPR_PRED
        '
        Me.chkD_SPR_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkD_SPR_PRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_SPR_PRED.Location = New System.Drawing.Point(8, 296)
        Me.chkD_SPR_PRED.Name = "chkD_SPR_PRED"
        Me.chkD_SPR_PRED.Size = New System.Drawing.Size(616, 39)
        Me.chkD_SPR_PRED.TabIndex = 4
        Me.chkD_SPR_PRED.Text = "Дата представления справки (при списании) (для автоматического выявления нарушений)"
        '
        'TabMsg
        '
        Me.TabMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabMsg.Controls.Add(Me.GroupBox2)
        Me.TabMsg.Location = New System.Drawing.Point(4, 29)
        Me.TabMsg.Name = "TabMsg"
        Me.TabMsg.Size = New System.Drawing.Size(753, 490)
        Me.TabMsg.TabIndex = 1
        Me.TabMsg.Text = "Предупредительный контроль"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(737, 475)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Показывать предупреждающее сообщение в случае, если :"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_402)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_ACCEPT)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_SPR_PRED)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_00000)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_CUR_MONTH)
        Me.Panel2.Controls.Add(Me.lbValutaLoad)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_SUM_LIMIT)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgIN_PART_BANK)
        Me.Panel2.Controls.Add(Me.chkViewMsgKONTR_SROK)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_DIR_AND_KODOP)
        Me.Panel2.Controls.Add(Me.btnHelp_TunerOplataDCheckSUMK)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_TYPE_SCHET)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_CLOSE_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_SUMK_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgCHECK_D_END_PS)
        Me.Panel2.Controls.Add(Me.chkViewMsgEditPS)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(731, 456)
        Me.Panel2.TabIndex = 0
        '
        'chkViewMsgCHECK_402
        '
        Me.chkViewMsgCHECK_402.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_402.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_402.Location = New System.Drawing.Point(8, 381)
        Me.chkViewMsgCHECK_402.Name = "chkViewMsgCHECK_402"
        Me.chkViewMsgCHECK_402.Size = New System.Drawing.Size(714, 20)
        Me.chkViewMsgCHECK_402.TabIndex = 16
        Me.chkViewMsgCHECK_402.Text = "Предупреждать о необходимости заполнения cведений о расчётах за выполнение работ, оказание услуг, передачу информации..."
        '
        'chkViewMsgCHECK_D_ACCEPT
        '
        Me.chkViewMsgCHECK_D_ACCEPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_ACCEPT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_ACCEPT.Location = New System.Drawing.Point(8, 355)
        Me.chkViewMsgCHECK_D_ACCEPT.Name = "chkViewMsgCHECK_D_ACCEPT"
        Me.chkViewMsgCHECK_D_ACCEPT.Size = New System.Drawing.Size(592, 20)
        Me.chkViewMsgCHECK_D_ACCEPT.TabIndex = 15
        Me.chkViewMsgCHECK_D_ACCEPT.Text = "Отсутствует дата принятия справки о валютных операциях Банком"
        '
        'chkViewMsgCHECK_D_SPR_PRED
        '
        Me.chkViewMsgCHECK_D_SPR_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_SPR_PRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_SPR_PRED.Location = New System.Drawing.Point(8, 330)
        Me.chkViewMsgCHECK_D_SPR_PRED.Name = "chkViewMsgCHECK_D_SPR_PRED"
        Me.chkViewMsgCHECK_D_SPR_PRED.Size = New System.Drawing.Size(714, 20)
        Me.chkViewMsgCHECK_D_SPR_PRED.TabIndex = 14
        Me.chkViewMsgCHECK_D_SPR_PRED.Text = "Отсутствует дата представления документов, связанных с проведением операции (для автоматического выявления нарушений)"
        '
        'chkViewMsgCHECK_00000
        '
        Me.chkViewMsgCHECK_00000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_00000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_00000.Location = New System.Drawing.Point(8, 305)
        Me.chkViewMsgCHECK_00000.Name = "chkViewMsgCHECK_00000"
        Me.chkViewMsgCHECK_00000.Size = New System.Drawing.Size(592, 20)
        Me.chkViewMsgCHECK_00000.TabIndex = 13
        Me.chkViewMsgCHECK_00000.Text = "Предупреждать об указании кода вида операции ""00000"" при указанном номере УК"
        '
        'chkViewMsgCHECK_CUR_MONTH
        '
        Me.chkViewMsgCHECK_CUR_MONTH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_CUR_MONTH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_CUR_MONTH.Location = New System.Drawing.Point(8, 80)
        Me.chkViewMsgCHECK_CUR_MONTH.Name = "chkViewMsgCHECK_CUR_MONTH"
        Me.chkViewMsgCHECK_CUR_MONTH.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgCHECK_CUR_MONTH.TabIndex = 3
        Me.chkViewMsgCHECK_CUR_MONTH.Text = "Дата платежа не соответствует текущему месяцу"
        '
        'lbValutaLoad
        '
        Me.lbValutaLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbValutaLoad.Location = New System.Drawing.Point(8, 414)
        Me.lbValutaLoad.Name = "lbValutaLoad"
        Me.lbValutaLoad.Size = New System.Drawing.Size(602, 32)
        Me.lbValutaLoad.TabIndex = 15
        Me.lbValutaLoad.Text = "(*)  Внимание!  При расчете используется справочник курсов валют, последннее обновление справочника производилось: "
        '
        'chkViewMsgCHECK_SUM_LIMIT
        '
        Me.chkViewMsgCHECK_SUM_LIMIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_SUM_LIMIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_SUM_LIMIT.Location = New System.Drawing.Point(8, 180)
        Me.chkViewMsgCHECK_SUM_LIMIT.Name = "chkViewMsgCHECK_SUM_LIMIT"
        Me.chkViewMsgCHECK_SUM_LIMIT.Size = New System.Drawing.Size(625, 24)
        Me.chkViewMsgCHECK_SUM_LIMIT.TabIndex = 8
        Me.chkViewMsgCHECK_SUM_LIMIT.Text = "Общая сумма платежей по Контракту (Договору) в рублевом эквиваленте превышает установленный 181-И лимит *"
        '
        'chkViewMsgCHECK_F2_R62_G3_DATE_PS
        '
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.Location = New System.Drawing.Point(8, 280)
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.Name = "chkViewMsgCHECK_F2_R62_G3_DATE_PS"
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.Size = New System.Drawing.Size(592, 20)
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.TabIndex = 12
        Me.chkViewMsgCHECK_F2_R62_G3_DATE_PS.Text = "Дата платежа меньше даты, по состоянию на которую указывается задолженность по основному долгу  "
        '
        'chkViewMsgIN_PART_BANK
        '
        Me.chkViewMsgIN_PART_BANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgIN_PART_BANK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgIN_PART_BANK.Location = New System.Drawing.Point(8, 230)
        Me.chkViewMsgIN_PART_BANK.Name = "chkViewMsgIN_PART_BANK"
        Me.chkViewMsgIN_PART_BANK.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgIN_PART_BANK.TabIndex = 10
        Me.chkViewMsgIN_PART_BANK.Text = "Предупреждать о необходимости указания банка Иностранного Контрагента (для формы 0409402)"
        '
        'chkViewMsgKONTR_SROK
        '
        Me.chkViewMsgKONTR_SROK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgKONTR_SROK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgKONTR_SROK.Location = New System.Drawing.Point(8, 205)
        Me.chkViewMsgKONTR_SROK.Name = "chkViewMsgKONTR_SROK"
        Me.chkViewMsgKONTR_SROK.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgKONTR_SROK.TabIndex = 9
        Me.chkViewMsgKONTR_SROK.Text = "Предупреждать о необходимости заполнения контрактных сроков для авансовых платежей"
        '
        'chkViewMsgCHECK_D_PS
        '
        Me.chkViewMsgCHECK_D_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_PS.Location = New System.Drawing.Point(8, 55)
        Me.chkViewMsgCHECK_D_PS.Name = "chkViewMsgCHECK_D_PS"
        Me.chkViewMsgCHECK_D_PS.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgCHECK_D_PS.TabIndex = 2
        Me.chkViewMsgCHECK_D_PS.Text = "Дата платежа меньше даты постановки на учёт (даты подписания) УК ( ПС )"
        '
        'chkViewMsgCHECK_DIR_AND_KODOP
        '
        Me.chkViewMsgCHECK_DIR_AND_KODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_DIR_AND_KODOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_DIR_AND_KODOP.Location = New System.Drawing.Point(8, 105)
        Me.chkViewMsgCHECK_DIR_AND_KODOP.Name = "chkViewMsgCHECK_DIR_AND_KODOP"
        Me.chkViewMsgCHECK_DIR_AND_KODOP.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgCHECK_DIR_AND_KODOP.TabIndex = 4
        Me.chkViewMsgCHECK_DIR_AND_KODOP.Text = "Недопустимое сочетание: направление платежа и кода вида операции"
        '
        'btnHelp_TunerOplataDCheckSUMK
        '
        Me.btnHelp_TunerOplataDCheckSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp_TunerOplataDCheckSUMK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp_TunerOplataDCheckSUMK.Image = CType(resources.GetObject("btnHelp_TunerOplataDCheckSUMK.Image"), System.Drawing.Image)
        Me.btnHelp_TunerOplataDCheckSUMK.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnHelp_TunerOplataDCheckSUMK.Location = New System.Drawing.Point(696, 152)
        Me.btnHelp_TunerOplataDCheckSUMK.Name = "btnHelp_TunerOplataDCheckSUMK"
        Me.btnHelp_TunerOplataDCheckSUMK.Size = New System.Drawing.Size(26, 26)
        Me.btnHelp_TunerOplataDCheckSUMK.TabIndex = 7
        Me.btnHelp_TunerOplataDCheckSUMK.TabStop = False
        Me.btnHelp_TunerOplataDCheckSUMK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp_TunerOplataDCheckSUMK.Visible = False
        '
        'chkViewMsgCHECK_TYPE_SCHET
        '
        Me.chkViewMsgCHECK_TYPE_SCHET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_TYPE_SCHET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_TYPE_SCHET.Location = New System.Drawing.Point(8, 130)
        Me.chkViewMsgCHECK_TYPE_SCHET.Name = "chkViewMsgCHECK_TYPE_SCHET"
        Me.chkViewMsgCHECK_TYPE_SCHET.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgCHECK_TYPE_SCHET.TabIndex = 5
        Me.chkViewMsgCHECK_TYPE_SCHET.Text = "Отсутствует вид счёта"
        '
        'chkViewMsgCHECK_D_CLOSE_PS
        '
        Me.chkViewMsgCHECK_D_CLOSE_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_CLOSE_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_CLOSE_PS.Location = New System.Drawing.Point(8, 30)
        Me.chkViewMsgCHECK_D_CLOSE_PS.Name = "chkViewMsgCHECK_D_CLOSE_PS"
        Me.chkViewMsgCHECK_D_CLOSE_PS.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgCHECK_D_CLOSE_PS.TabIndex = 1
        Me.chkViewMsgCHECK_D_CLOSE_PS.Text = "Дата платежа превышает дату снятия с учёта (дату закрытия) УК ( ПС )"
        '
        'chkViewMsgCHECK_SUMK_PS
        '
        Me.chkViewMsgCHECK_SUMK_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_SUMK_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_SUMK_PS.Location = New System.Drawing.Point(8, 155)
        Me.chkViewMsgCHECK_SUMK_PS.Name = "chkViewMsgCHECK_SUMK_PS"
        Me.chkViewMsgCHECK_SUMK_PS.Size = New System.Drawing.Size(602, 24)
        Me.chkViewMsgCHECK_SUMK_PS.TabIndex = 6
        Me.chkViewMsgCHECK_SUMK_PS.Text = "Общая сумма платежей превышает сумму контракта / кредитного договора (только для платежей по УК ( ПС ))"
        '
        'chkViewMsgCHECK_D_END_PS
        '
        Me.chkViewMsgCHECK_D_END_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgCHECK_D_END_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgCHECK_D_END_PS.Location = New System.Drawing.Point(8, 5)
        Me.chkViewMsgCHECK_D_END_PS.Name = "chkViewMsgCHECK_D_END_PS"
        Me.chkViewMsgCHECK_D_END_PS.Size = New System.Drawing.Size(600, 20)
        Me.chkViewMsgCHECK_D_END_PS.TabIndex = 0
        Me.chkViewMsgCHECK_D_END_PS.Text = "Дата платежа превышает дату завершения исполнения обязательств по контракту (кредитному договору)"
        '
        'chkViewMsgEditPS
        '
        Me.chkViewMsgEditPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgEditPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgEditPS.Location = New System.Drawing.Point(8, 255)
        Me.chkViewMsgEditPS.Name = "chkViewMsgEditPS"
        Me.chkViewMsgEditPS.Size = New System.Drawing.Size(568, 20)
        Me.chkViewMsgEditPS.TabIndex = 11
        Me.chkViewMsgEditPS.Text = "Изменен УК ( ПС ) (предупреждать об актуальности сведений о получателе\плательщике платежа) "
        '
        'TabDouble
        '
        Me.TabDouble.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDouble.Controls.Add(Me.GroupBox3)
        Me.TabDouble.Location = New System.Drawing.Point(4, 29)
        Me.TabDouble.Name = "TabDouble"
        Me.TabDouble.Size = New System.Drawing.Size(753, 490)
        Me.TabDouble.TabIndex = 2
        Me.TabDouble.Text = "Контроль на дублирование информации"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(737, 320)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Показывать предупреждающее сообщение в случае совпадения следующих реквизитов :"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleSUMK)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleVALK)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleDIRECTION)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleD_REFER)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleVID_USLUG)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleSUMP)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoublePS)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleVALP)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleKODOP)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(3, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(731, 301)
        Me.Panel3.TabIndex = 0
        '
        'chkViewMsgDoubleSUMK
        '
        Me.chkViewMsgDoubleSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMK.Location = New System.Drawing.Point(8, 192)
        Me.chkViewMsgDoubleSUMK.Name = "chkViewMsgDoubleSUMK"
        Me.chkViewMsgDoubleSUMK.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleSUMK.TabIndex = 7
        Me.chkViewMsgDoubleSUMK.Text = "Сумма в валюте контракта"
        '
        'chkViewMsgDoubleVALK
        '
        Me.chkViewMsgDoubleVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALK.Location = New System.Drawing.Point(8, 160)
        Me.chkViewMsgDoubleVALK.Name = "chkViewMsgDoubleVALK"
        Me.chkViewMsgDoubleVALK.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALK.TabIndex = 6
        Me.chkViewMsgDoubleVALK.Text = "Валюта контракта"
        '
        'chkViewMsgDoubleDIRECTION
        '
        Me.chkViewMsgDoubleDIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleDIRECTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleDIRECTION.Location = New System.Drawing.Point(8, 32)
        Me.chkViewMsgDoubleDIRECTION.Name = "chkViewMsgDoubleDIRECTION"
        Me.chkViewMsgDoubleDIRECTION.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleDIRECTION.TabIndex = 2
        Me.chkViewMsgDoubleDIRECTION.Text = "Направление платежа"
        '
        'chkViewMsgDoubleD_REFER
        '
        Me.chkViewMsgDoubleD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleD_REFER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleD_REFER.Location = New System.Drawing.Point(8, 224)
        Me.chkViewMsgDoubleD_REFER.Name = "chkViewMsgDoubleD_REFER"
        Me.chkViewMsgDoubleD_REFER.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleD_REFER.TabIndex = 8
        Me.chkViewMsgDoubleD_REFER.Text = "Дата платежа"
        '
        'chkViewMsgDoubleVID_USLUG
        '
        Me.chkViewMsgDoubleVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVID_USLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVID_USLUG.Location = New System.Drawing.Point(8, 256)
        Me.chkViewMsgDoubleVID_USLUG.Name = "chkViewMsgDoubleVID_USLUG"
        Me.chkViewMsgDoubleVID_USLUG.Size = New System.Drawing.Size(536, 32)
        Me.chkViewMsgDoubleVID_USLUG.TabIndex = 9
        Me.chkViewMsgDoubleVID_USLUG.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера "
        '
        'chkViewMsgDoubleSUMP
        '
        Me.chkViewMsgDoubleSUMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMP.Location = New System.Drawing.Point(8, 128)
        Me.chkViewMsgDoubleSUMP.Name = "chkViewMsgDoubleSUMP"
        Me.chkViewMsgDoubleSUMP.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleSUMP.TabIndex = 5
        Me.chkViewMsgDoubleSUMP.Text = "Сумма платежа"
        '
        'chkViewMsgDoublePS
        '
        Me.chkViewMsgDoublePS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoublePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoublePS.Location = New System.Drawing.Point(8, 0)
        Me.chkViewMsgDoublePS.Name = "chkViewMsgDoublePS"
        Me.chkViewMsgDoublePS.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoublePS.TabIndex = 1
        Me.chkViewMsgDoublePS.Text = "Номер УК ( ПС )"
        '
        'chkViewMsgDoubleVALP
        '
        Me.chkViewMsgDoubleVALP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALP.Location = New System.Drawing.Point(8, 96)
        Me.chkViewMsgDoubleVALP.Name = "chkViewMsgDoubleVALP"
        Me.chkViewMsgDoubleVALP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALP.TabIndex = 4
        Me.chkViewMsgDoubleVALP.Text = "Валюта платежа"
        '
        'chkViewMsgDoubleKODOP
        '
        Me.chkViewMsgDoubleKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleKODOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleKODOP.Location = New System.Drawing.Point(8, 64)
        Me.chkViewMsgDoubleKODOP.Name = "chkViewMsgDoubleKODOP"
        Me.chkViewMsgDoubleKODOP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleKODOP.TabIndex = 3
        Me.chkViewMsgDoubleKODOP.Text = "Код вида операции"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(668, 569)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(7, 569)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 29
        Me.btnSave.Text = "Сохранить"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 23)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Использовать настройки в режиме"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Items.AddRange(New Object() {"Добавления ", "Коррекции", "Авторизации"})
        Me.cmbMode.Location = New System.Drawing.Point(200, 8)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(232, 21)
        Me.cmbMode.TabIndex = 0
        '
        'FrmTunerOplataD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(772, 601)
        Me.Controls.Add(Me.cmbMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerOplataD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка формы добавления, коррекции и авторизации информации "
        Me.TabTuner.ResumeLayout(False)
        Me.TabAutoFill.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabMsg.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabDouble.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabAutoFill As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabMsg As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnTunerVIDOP As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabDouble As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents chkInPartner As System.Windows.Forms.CheckBox
    Friend WithEvents chkD_SPR_PRED As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgEditPS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_D_END_PS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_D_CLOSE_PS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_SUMK_PS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_TYPE_SCHET As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp_TunerOplataDCheckSUMK As System.Windows.Forms.Button
    Friend WithEvents chkViewMsgDoubleD_REFER As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVID_USLUG As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleSUMP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoublePS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVALP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleKODOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleDIRECTION As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoFillVID_USLUG As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVALK As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleSUMK As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_DIR_AND_KODOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_D_PS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRekv_DOGOVOR As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkViewMsgKONTR_SROK As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgIN_PART_BANK As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_SUM_LIMIT As System.Windows.Forms.CheckBox
    Friend WithEvents lbValutaLoad As System.Windows.Forms.Label
    Friend WithEvents chkViewMsgCHECK_CUR_MONTH As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_00000 As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_D_ACCEPT As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_D_SPR_PRED As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_402 As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgCHECK_F2_R62_G3_DATE_PS As System.Windows.Forms.CheckBox
End Class
