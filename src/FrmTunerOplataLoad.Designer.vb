<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTunerOplataLoad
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

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTunerOplataLoad))
        Me.TabTuner = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GridControl = New System.Windows.Forms.DataGrid()
        Me.TabAutoFill = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkKODS_IN_PART = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkTypeSchetByMask = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkInPartner = New System.Windows.Forms.CheckBox()
        Me.TabDouble = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GridDouble = New System.Windows.Forms.DataGrid()
        Me.TabOther = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkD_REFER_AND_N_REFER_UNIQ = New System.Windows.Forms.CheckBox()
        Me.chkDelUniqD_REFERandN_REFER = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TabTuner.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAutoFill.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabDouble.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridDouble, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(711, 429)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GridControl
        '
        Me.GridControl.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl.BackColor = System.Drawing.Color.White
        Me.GridControl.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridControl.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GridControl.CaptionForeColor = System.Drawing.Color.White
        Me.GridControl.CaptionVisible = False
        Me.GridControl.DataMember = ""
        Me.GridControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridControl.ForeColor = System.Drawing.Color.Black
        Me.GridControl.GridLineColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridControl.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridControl.HeaderForeColor = System.Drawing.Color.Black
        Me.GridControl.LinkColor = System.Drawing.Color.Maroon
        Me.GridControl.Location = New System.Drawing.Point(2, 16)
        Me.GridControl.Name = "GridControl"
        Me.GridControl.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridControl.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridControl.PreferredRowHeight = 25
        Me.GridControl.ReadOnly = True
        Me.GridControl.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridControl.SelectionForeColor = System.Drawing.Color.White
        Me.GridControl.Size = New System.Drawing.Size(706, 411)
        Me.GridControl.TabIndex = 13
        Me.GridControl.TabStop = False
        '
        'TabAutoFill
        '
        Me.TabAutoFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabAutoFill.Controls.Add(Me.GroupBox6)
        Me.TabAutoFill.Controls.Add(Me.Label7)
        Me.TabAutoFill.Controls.Add(Me.GroupBox4)
        Me.TabAutoFill.Controls.Add(Me.GroupBox1)
        Me.TabAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabAutoFill.Location = New System.Drawing.Point(4, 29)
        Me.TabAutoFill.Name = "TabAutoFill"
        Me.TabAutoFill.Size = New System.Drawing.Size(726, 445)
        Me.TabAutoFill.TabIndex = 0
        Me.TabAutoFill.Text = "Автоматическое заполнение полей*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.chkKODS_IN_PART)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 270)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(712, 72)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "из реквизитов Банка Иностранного Контрагента"
        '
        'chkKODS_IN_PART
        '
        Me.chkKODS_IN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkKODS_IN_PART.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKODS_IN_PART.Location = New System.Drawing.Point(6, 19)
        Me.chkKODS_IN_PART.Name = "chkKODS_IN_PART"
        Me.chkKODS_IN_PART.Size = New System.Drawing.Size(616, 39)
        Me.chkKODS_IN_PART.TabIndex = 7
        Me.chkKODS_IN_PART.Text = "Код страны Иностранного Контрагента"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(672, 23)
        Me.Label7.TabIndex = 6
        Me.Label7.Tag = ""
        Me.Label7.Text = "(* автоматическое заполнение полей осуществляется в случае отсутствия соответствующих полей в XML документе)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.chkTypeSchetByMask)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(712, 152)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 22)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "счёта по вкладам (депозитам) :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 22)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "корреспондентские счета :"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 22)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "расчетные счета :"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(216, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(456, 22)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "30231, 31601-31609, 42501-42507, 42601-42607, 42609-42615, 44001-44007"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(216, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(456, 22)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "30111, 30122, 30123"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(216, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(456, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "40401-40406, 40409-40410, 40501-40505, 40601-40603, 40701-40704, 40802 , 40803-40807, 40809, 40812-40815, 40820"
        '
        'chkTypeSchetByMask
        '
        Me.chkTypeSchetByMask.Location = New System.Drawing.Point(10, 10)
        Me.chkTypeSchetByMask.Name = "chkTypeSchetByMask"
        Me.chkTypeSchetByMask.Size = New System.Drawing.Size(699, 32)
        Me.chkTypeSchetByMask.TabIndex = 0
        Me.chkTypeSchetByMask.Text = "Определять тип счета автоматически по маске счета при отсутствии явного указания типа счета в  XML- файле "
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(712, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "из УК (ПС) / Контракта (кредитного договора)"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(10, 10)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.chkInPartner)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(706, 53)
        Me.Panel1.TabIndex = 0
        '
        'chkInPartner
        '
        Me.chkInPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInPartner.Location = New System.Drawing.Point(8, 8)
        Me.chkInPartner.Name = "chkInPartner"
        Me.chkInPartner.Size = New System.Drawing.Size(544, 32)
        Me.chkInPartner.TabIndex = 1
        Me.chkInPartner.Text = "Сведения о получателе платежа (при списании) или сведения о плательщике (при зачислении) "
        '
        'TabDouble
        '
        Me.TabDouble.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDouble.Controls.Add(Me.GroupBox3)
        Me.TabDouble.Location = New System.Drawing.Point(4, 29)
        Me.TabDouble.Name = "TabDouble"
        Me.TabDouble.Size = New System.Drawing.Size(726, 445)
        Me.TabDouble.TabIndex = 2
        Me.TabDouble.Text = "Контроль на дублирование информации"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.GridDouble)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(710, 433)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Осуществлять контроль на дублирование информации по реквизитам :"
        '
        'GridDouble
        '
        Me.GridDouble.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDouble.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDouble.BackColor = System.Drawing.Color.White
        Me.GridDouble.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDouble.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GridDouble.CaptionForeColor = System.Drawing.Color.White
        Me.GridDouble.CaptionVisible = False
        Me.GridDouble.DataMember = ""
        Me.GridDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDouble.ForeColor = System.Drawing.Color.Black
        Me.GridDouble.GridLineColor = System.Drawing.Color.Silver
        Me.GridDouble.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDouble.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDouble.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDouble.LinkColor = System.Drawing.Color.Maroon
        Me.GridDouble.Location = New System.Drawing.Point(2, 16)
        Me.GridDouble.Name = "GridDouble"
        Me.GridDouble.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDouble.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDouble.PreferredRowHeight = 25
        Me.GridDouble.ReadOnly = True
        Me.GridDouble.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDouble.SelectionForeColor = System.Drawing.Color.White
        Me.GridDouble.Size = New System.Drawing.Size(705, 410)
        Me.GridDouble.TabIndex = 14
        Me.GridDouble.TabStop = False
        '
        'TabOther
        '
        Me.TabOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabOther.Controls.Add(Me.GroupBox5)
        Me.TabOther.Location = New System.Drawing.Point(4, 29)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(726, 445)
        Me.TabOther.TabIndex = 3
        Me.TabOther.Text = "Прочее"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkD_REFER_AND_N_REFER_UNIQ)
        Me.GroupBox5.Controls.Add(Me.chkDelUniqD_REFERandN_REFER)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(710, 104)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Особенности информационной системы Банка"
        '
        'chkD_REFER_AND_N_REFER_UNIQ
        '
        Me.chkD_REFER_AND_N_REFER_UNIQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_REFER_AND_N_REFER_UNIQ.Location = New System.Drawing.Point(8, 24)
        Me.chkD_REFER_AND_N_REFER_UNIQ.Name = "chkD_REFER_AND_N_REFER_UNIQ"
        Me.chkD_REFER_AND_N_REFER_UNIQ.Size = New System.Drawing.Size(336, 20)
        Me.chkD_REFER_AND_N_REFER_UNIQ.TabIndex = 10
        Me.chkD_REFER_AND_N_REFER_UNIQ.Text = "Дата платежа и номер референса являются уникальными"
        '
        'chkDelUniqD_REFERandN_REFER
        '
        Me.chkDelUniqD_REFERandN_REFER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelUniqD_REFERandN_REFER.Location = New System.Drawing.Point(8, 56)
        Me.chkDelUniqD_REFERandN_REFER.Name = "chkDelUniqD_REFERandN_REFER"
        Me.chkDelUniqD_REFERandN_REFER.Size = New System.Drawing.Size(696, 32)
        Me.chkDelUniqD_REFERandN_REFER.TabIndex = 12
        Me.chkDelUniqD_REFERandN_REFER.Text = "Осуществлять проверку существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса и, в случае их наличия, предварительно удалять такие платежи"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(646, 502)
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
        'FrmTunerOplataLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(751, 533)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TabTuner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTunerOplataLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка загрузки Платежей"
        Me.TabTuner.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAutoFill.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabDouble.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridDouble, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOther.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabAutoFill As System.Windows.Forms.TabPage
    Friend WithEvents TabTuner As System.Windows.Forms.TabControl
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabDouble As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkInPartner As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl As System.Windows.Forms.TabPage
    Friend WithEvents GridControl As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkTypeSchetByMask As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabOther As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents chkD_REFER_AND_N_REFER_UNIQ As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelUniqD_REFERandN_REFER As System.Windows.Forms.CheckBox
    Friend WithEvents GridDouble As System.Windows.Forms.DataGrid
    Friend WithEvents chkKODS_IN_PART As CheckBox
    Friend WithEvents GroupBox6 As GroupBox
End Class
