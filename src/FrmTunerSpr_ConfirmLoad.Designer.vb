<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerSpr_ConfirmLoad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerSpr_ConfirmLoad))
        Me.TabTuner = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GridControl = New System.Windows.Forms.DataGrid()
        Me.TabAutoFill = New System.Windows.Forms.TabPage()
        Me.gbDate = New System.Windows.Forms.GroupBox()
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabDouble = New System.Windows.Forms.TabPage()
        Me.gbDoubleLoad = New System.Windows.Forms.GroupBox()
        Me.rbtnLoadDouble = New System.Windows.Forms.RadioButton()
        Me.rbtnNotLoadDouble = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkViewMsgDoubleN_REFER = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleKODS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleSUMK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALK = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleDIRECTION = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleD_REFER = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVID_USLUG = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleSUMP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoublePS = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleVALP = New System.Windows.Forms.CheckBox()
        Me.chkViewMsgDoubleKODOP = New System.Windows.Forms.CheckBox()
        Me.TabOther = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkDelSpr = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TabTuner.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAutoFill.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.TabDouble.SuspendLayout()
        Me.gbDoubleLoad.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabOther.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTuner
        '
        Me.TabTuner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTuner.Controls.Add(Me.TabNotVisible)
        Me.TabTuner.Controls.Add(Me.TabControl)
        Me.TabTuner.Controls.Add(Me.TabAutoFill)
        Me.TabTuner.Controls.Add(Me.TabDouble)
        Me.TabTuner.Controls.Add(Me.TabOther)
        Me.TabTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabTuner.HotTrack = True
        Me.TabTuner.ItemSize = New System.Drawing.Size(250, 25)
        Me.TabTuner.Location = New System.Drawing.Point(8, 8)
        Me.TabTuner.Multiline = True
        Me.TabTuner.Name = "TabTuner"
        Me.TabTuner.SelectedIndex = 0
        Me.TabTuner.Size = New System.Drawing.Size(734, 478)
        Me.TabTuner.TabIndex = 0
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 29)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(726, 445)
        Me.TabNotVisible.TabIndex = 4
        '
        'TabControl
        '
        Me.TabControl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabControl.Controls.Add(Me.Panel2)
        Me.TabControl.Location = New System.Drawing.Point(4, 29)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(726, 445)
        Me.TabControl.TabIndex = 1
        Me.TabControl.Text = "Логический контроль"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(722, 441)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GridControl)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(710, 430)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GridControl
        '
        Me.GridControl.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridControl.BackColor = System.Drawing.Color.White
        Me.GridControl.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridControl.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GridControl.CaptionForeColor = System.Drawing.Color.White
        Me.GridControl.CaptionVisible = False
        Me.GridControl.DataMember = ""
        Me.GridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridControl.ForeColor = System.Drawing.Color.Black
        Me.GridControl.GridLineColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridControl.HeaderForeColor = System.Drawing.Color.Black
        Me.GridControl.LinkColor = System.Drawing.Color.Maroon
        Me.GridControl.Location = New System.Drawing.Point(3, 16)
        Me.GridControl.Name = "GridControl"
        Me.GridControl.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridControl.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridControl.PreferredRowHeight = 25
        Me.GridControl.ReadOnly = True
        Me.GridControl.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridControl.SelectionForeColor = System.Drawing.Color.White
        Me.GridControl.Size = New System.Drawing.Size(704, 411)
        Me.GridControl.TabIndex = 13
        Me.GridControl.TabStop = False
        '
        'TabAutoFill
        '
        Me.TabAutoFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabAutoFill.Controls.Add(Me.gbDate)
        Me.TabAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabAutoFill.Location = New System.Drawing.Point(4, 29)
        Me.TabAutoFill.Name = "TabAutoFill"
        Me.TabAutoFill.Size = New System.Drawing.Size(726, 445)
        Me.TabAutoFill.TabIndex = 0
        Me.TabAutoFill.Text = "Автоматическое заполнение полей"
        '
        'gbDate
        '
        Me.gbDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDate.Controls.Add(Me.tbD_ACCEPT)
        Me.gbDate.Controls.Add(Me.Label4)
        Me.gbDate.Controls.Add(Me.tbD_PRED)
        Me.gbDate.Controls.Add(Me.Label1)
        Me.gbDate.Controls.Add(Me.tbD_PRED_BANK)
        Me.gbDate.Controls.Add(Me.Label3)
        Me.gbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDate.Location = New System.Drawing.Point(8, 8)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(704, 109)
        Me.gbDate.TabIndex = 42
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Управление датами"
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(268, 53)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(128, 20)
        Me.tbD_ACCEPT.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Дата заполнения справки"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(268, 80)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(128, 20)
        Me.tbD_PRED.TabIndex = 16
        Me.tbD_PRED.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(254, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Дата принятия справки Банком"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(268, 24)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(128, 20)
        Me.tbD_PRED_BANK.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Дата представления справки в Банк "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDouble
        '
        Me.TabDouble.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDouble.Controls.Add(Me.gbDoubleLoad)
        Me.TabDouble.Controls.Add(Me.GroupBox3)
        Me.TabDouble.Location = New System.Drawing.Point(4, 29)
        Me.TabDouble.Name = "TabDouble"
        Me.TabDouble.Size = New System.Drawing.Size(726, 445)
        Me.TabDouble.TabIndex = 2
        Me.TabDouble.Text = "Контроль на дублирование информации"
        '
        'gbDoubleLoad
        '
        Me.gbDoubleLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDoubleLoad.Controls.Add(Me.rbtnLoadDouble)
        Me.gbDoubleLoad.Controls.Add(Me.rbtnNotLoadDouble)
        Me.gbDoubleLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDoubleLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDoubleLoad.Location = New System.Drawing.Point(8, 8)
        Me.gbDoubleLoad.Name = "gbDoubleLoad"
        Me.gbDoubleLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbDoubleLoad.Size = New System.Drawing.Size(710, 47)
        Me.gbDoubleLoad.TabIndex = 0
        Me.gbDoubleLoad.TabStop = False
        Me.gbDoubleLoad.Text = "В случае выявления дублирования информации вывести соответствующее сообщение в протокол и"
        '
        'rbtnLoadDouble
        '
        Me.rbtnLoadDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnLoadDouble.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnLoadDouble.Location = New System.Drawing.Point(8, 20)
        Me.rbtnLoadDouble.Name = "rbtnLoadDouble"
        Me.rbtnLoadDouble.Size = New System.Drawing.Size(136, 24)
        Me.rbtnLoadDouble.TabIndex = 1
        Me.rbtnLoadDouble.Text = "  загрузить данные"
        '
        'rbtnNotLoadDouble
        '
        Me.rbtnNotLoadDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNotLoadDouble.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNotLoadDouble.Location = New System.Drawing.Point(144, 20)
        Me.rbtnNotLoadDouble.Name = "rbtnNotLoadDouble"
        Me.rbtnNotLoadDouble.Size = New System.Drawing.Size(208, 24)
        Me.rbtnNotLoadDouble.TabIndex = 2
        Me.rbtnNotLoadDouble.Text = " не загружать данные"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(710, 376)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Осуществлять контроль на дублирование информации по реквизитам :"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleN_REFER)
        Me.Panel3.Controls.Add(Me.chkViewMsgDoubleKODS)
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
        Me.Panel3.Size = New System.Drawing.Size(704, 357)
        Me.Panel3.TabIndex = 0
        '
        'chkViewMsgDoubleN_REFER
        '
        Me.chkViewMsgDoubleN_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleN_REFER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleN_REFER.Location = New System.Drawing.Point(8, 328)
        Me.chkViewMsgDoubleN_REFER.Name = "chkViewMsgDoubleN_REFER"
        Me.chkViewMsgDoubleN_REFER.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleN_REFER.TabIndex = 14
        Me.chkViewMsgDoubleN_REFER.Text = "Номер референса"
        '
        'chkViewMsgDoubleKODS
        '
        Me.chkViewMsgDoubleKODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleKODS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleKODS.Location = New System.Drawing.Point(8, 296)
        Me.chkViewMsgDoubleKODS.Name = "chkViewMsgDoubleKODS"
        Me.chkViewMsgDoubleKODS.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleKODS.TabIndex = 13
        Me.chkViewMsgDoubleKODS.Text = "Код страны банка - получателя (отправителя) платежа"
        '
        'chkViewMsgDoubleSUMK
        '
        Me.chkViewMsgDoubleSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMK.Location = New System.Drawing.Point(8, 192)
        Me.chkViewMsgDoubleSUMK.Name = "chkViewMsgDoubleSUMK"
        Me.chkViewMsgDoubleSUMK.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleSUMK.TabIndex = 10
        Me.chkViewMsgDoubleSUMK.Text = "Сумма в валюте цены контракта"
        '
        'chkViewMsgDoubleVALK
        '
        Me.chkViewMsgDoubleVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALK.Location = New System.Drawing.Point(8, 160)
        Me.chkViewMsgDoubleVALK.Name = "chkViewMsgDoubleVALK"
        Me.chkViewMsgDoubleVALK.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALK.TabIndex = 9
        Me.chkViewMsgDoubleVALK.Text = "Валюта цены контракта"
        '
        'chkViewMsgDoubleDIRECTION
        '
        Me.chkViewMsgDoubleDIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleDIRECTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleDIRECTION.Location = New System.Drawing.Point(8, 32)
        Me.chkViewMsgDoubleDIRECTION.Name = "chkViewMsgDoubleDIRECTION"
        Me.chkViewMsgDoubleDIRECTION.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleDIRECTION.TabIndex = 5
        Me.chkViewMsgDoubleDIRECTION.Text = "Направление платежа"
        '
        'chkViewMsgDoubleD_REFER
        '
        Me.chkViewMsgDoubleD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleD_REFER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleD_REFER.Location = New System.Drawing.Point(8, 224)
        Me.chkViewMsgDoubleD_REFER.Name = "chkViewMsgDoubleD_REFER"
        Me.chkViewMsgDoubleD_REFER.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleD_REFER.TabIndex = 11
        Me.chkViewMsgDoubleD_REFER.Text = "Дата платежа"
        '
        'chkViewMsgDoubleVID_USLUG
        '
        Me.chkViewMsgDoubleVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVID_USLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVID_USLUG.Location = New System.Drawing.Point(8, 256)
        Me.chkViewMsgDoubleVID_USLUG.Name = "chkViewMsgDoubleVID_USLUG"
        Me.chkViewMsgDoubleVID_USLUG.Size = New System.Drawing.Size(632, 32)
        Me.chkViewMsgDoubleVID_USLUG.TabIndex = 12
        Me.chkViewMsgDoubleVID_USLUG.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера "
        '
        'chkViewMsgDoubleSUMP
        '
        Me.chkViewMsgDoubleSUMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleSUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleSUMP.Location = New System.Drawing.Point(8, 128)
        Me.chkViewMsgDoubleSUMP.Name = "chkViewMsgDoubleSUMP"
        Me.chkViewMsgDoubleSUMP.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoubleSUMP.TabIndex = 8
        Me.chkViewMsgDoubleSUMP.Text = "Сумма платежа"
        '
        'chkViewMsgDoublePS
        '
        Me.chkViewMsgDoublePS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoublePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoublePS.Location = New System.Drawing.Point(8, 0)
        Me.chkViewMsgDoublePS.Name = "chkViewMsgDoublePS"
        Me.chkViewMsgDoublePS.Size = New System.Drawing.Size(416, 20)
        Me.chkViewMsgDoublePS.TabIndex = 4
        Me.chkViewMsgDoublePS.Text = "Номер Паспорта сделки"
        '
        'chkViewMsgDoubleVALP
        '
        Me.chkViewMsgDoubleVALP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleVALP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleVALP.Location = New System.Drawing.Point(8, 96)
        Me.chkViewMsgDoubleVALP.Name = "chkViewMsgDoubleVALP"
        Me.chkViewMsgDoubleVALP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleVALP.TabIndex = 7
        Me.chkViewMsgDoubleVALP.Text = "Валюта платежа"
        '
        'chkViewMsgDoubleKODOP
        '
        Me.chkViewMsgDoubleKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkViewMsgDoubleKODOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkViewMsgDoubleKODOP.Location = New System.Drawing.Point(8, 64)
        Me.chkViewMsgDoubleKODOP.Name = "chkViewMsgDoubleKODOP"
        Me.chkViewMsgDoubleKODOP.Size = New System.Drawing.Size(496, 20)
        Me.chkViewMsgDoubleKODOP.TabIndex = 6
        Me.chkViewMsgDoubleKODOP.Text = "Код вида валютной операции"
        '
        'TabOther
        '
        Me.TabOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabOther.Controls.Add(Me.GroupBox5)
        Me.TabOther.Location = New System.Drawing.Point(4, 29)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(726, 445)
        Me.TabOther.TabIndex = 5
        Me.TabOther.Text = "Прочее"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkDelSpr)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(710, 72)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'chkDelSpr
        '
        Me.chkDelSpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkDelSpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelSpr.Location = New System.Drawing.Point(8, 24)
        Me.chkDelSpr.Name = "chkDelSpr"
        Me.chkDelSpr.Size = New System.Drawing.Size(696, 32)
        Me.chkDelSpr.TabIndex = 12
        Me.chkDelSpr.Text = "Осуществлять проверку существования в базе данных загружаемой справки и, в случае ее наличия, предварительно удалять"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(648, 502)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 31
        Me.BtnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(7, 502)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Сохранить"
        '
        'FrmTunerSpr_ConfirmLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(752, 534)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerSpr_ConfirmLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настроить загрузку CПД (ПД)"
        Me.TabTuner.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAutoFill.ResumeLayout(False)
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.TabDouble.ResumeLayout(False)
        Me.gbDoubleLoad.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabOther.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbD_ACCEPT As System.Windows.Forms.TextBox
    Friend WithEvents TabAutoFill As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabDouble As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkViewMsgDoubleD_REFER As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVID_USLUG As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleSUMP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoublePS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVALP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleKODOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleDIRECTION As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleVALK As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleSUMK As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl As System.Windows.Forms.TabPage
    Friend WithEvents rbtnLoadDouble As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNotLoadDouble As System.Windows.Forms.RadioButton
    Friend WithEvents GridControl As System.Windows.Forms.DataGrid
    Friend WithEvents gbDoubleLoad As System.Windows.Forms.GroupBox
    Friend WithEvents chkViewMsgDoubleKODS As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewMsgDoubleN_REFER As System.Windows.Forms.CheckBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabOther As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDelSpr As System.Windows.Forms.CheckBox
End Class
