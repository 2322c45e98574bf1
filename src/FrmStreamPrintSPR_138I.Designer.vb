<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStreamPrintSPR_138I
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStreamPrintSPR_138I))
        Me.gbConditions = New System.Windows.Forms.GroupBox()
        Me.lbUK_Info = New System.Windows.Forms.Label()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.lbPS = New System.Windows.Forms.Label()
        Me.btnSelDate6 = New System.Windows.Forms.Button()
        Me.btnSelDate4 = New System.Windows.Forms.Button()
        Me.btnSelDate2 = New System.Windows.Forms.Button()
        Me.btnSelDate5 = New System.Windows.Forms.Button()
        Me.btnSelDate3 = New System.Windows.Forms.Button()
        Me.btnSelDate1 = New System.Windows.Forms.Button()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT_END = New System.Windows.Forms.TextBox()
        Me.tbD_ACCEPT_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbD_PRED_END = New System.Windows.Forms.TextBox()
        Me.tbD_PRED_BEG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkSPR_Kor = New System.Windows.Forms.CheckBox()
        Me.chkSPR_First = New System.Windows.Forms.CheckBox()
        Me.cmbSPR_TYPE = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbD_SPR_END = New System.Windows.Forms.TextBox()
        Me.tbD_SPR_BEG = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.gbPrint = New System.Windows.Forms.GroupBox()
        Me.lbCopies = New System.Windows.Forms.Label()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.RadiobtnXLS = New System.Windows.Forms.RadioButton()
        Me.RadiobtnPDF = New System.Windows.Forms.RadioButton()
        Me.lbFormat = New System.Windows.Forms.Label()
        Me.chkCreateDirectory = New System.Windows.Forms.CheckBox()
        Me.RadiobtnDOC = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.ChkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox()
        Me.gbSPR_GRID = New System.Windows.Forms.GroupBox()
        Me.gridSPR = New BCCAS.Data.GridView()
        Me.SPR_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnFilter = New System.Windows.Forms.Button()
        Me.gbConditions.SuspendLayout()
        Me.gbPrint.SuspendLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSPR_GRID.SuspendLayout()
        CType(Me.gridSPR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbConditions
        '
        Me.gbConditions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConditions.Controls.Add(Me.lbUK_Info)
        Me.gbConditions.Controls.Add(Me.btnFindPS)
        Me.gbConditions.Controls.Add(Me.cmbPS)
        Me.gbConditions.Controls.Add(Me.lbPS)
        Me.gbConditions.Controls.Add(Me.btnSelDate6)
        Me.gbConditions.Controls.Add(Me.btnSelDate4)
        Me.gbConditions.Controls.Add(Me.btnSelDate2)
        Me.gbConditions.Controls.Add(Me.btnSelDate5)
        Me.gbConditions.Controls.Add(Me.btnSelDate3)
        Me.gbConditions.Controls.Add(Me.btnSelDate1)
        Me.gbConditions.Controls.Add(Me.btnFindG)
        Me.gbConditions.Controls.Add(Me.cmbGroups)
        Me.gbConditions.Controls.Add(Me.Label12)
        Me.gbConditions.Controls.Add(Me.Label8)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_END)
        Me.gbConditions.Controls.Add(Me.tbD_ACCEPT_BEG)
        Me.gbConditions.Controls.Add(Me.Label9)
        Me.gbConditions.Controls.Add(Me.Label10)
        Me.gbConditions.Controls.Add(Me.Label4)
        Me.gbConditions.Controls.Add(Me.tbD_PRED_END)
        Me.gbConditions.Controls.Add(Me.tbD_PRED_BEG)
        Me.gbConditions.Controls.Add(Me.Label5)
        Me.gbConditions.Controls.Add(Me.Label7)
        Me.gbConditions.Controls.Add(Me.chkSPR_Kor)
        Me.gbConditions.Controls.Add(Me.chkSPR_First)
        Me.gbConditions.Controls.Add(Me.cmbSPR_TYPE)
        Me.gbConditions.Controls.Add(Me.Label3)
        Me.gbConditions.Controls.Add(Me.Label15)
        Me.gbConditions.Controls.Add(Me.tbD_SPR_END)
        Me.gbConditions.Controls.Add(Me.tbD_SPR_BEG)
        Me.gbConditions.Controls.Add(Me.Label11)
        Me.gbConditions.Controls.Add(Me.Label1)
        Me.gbConditions.Controls.Add(Me.cmbResidents)
        Me.gbConditions.Controls.Add(Me.Label6)
        Me.gbConditions.Controls.Add(Me.btnFindResident)
        Me.gbConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbConditions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbConditions.Location = New System.Drawing.Point(8, 8)
        Me.gbConditions.Name = "gbConditions"
        Me.gbConditions.Size = New System.Drawing.Size(742, 246)
        Me.gbConditions.TabIndex = 0
        Me.gbConditions.TabStop = False
        Me.gbConditions.Text = "Условия отбора информации "
        '
        'lbUK_Info
        '
        Me.lbUK_Info.AutoSize = True
        Me.lbUK_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbUK_Info.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbUK_Info.Location = New System.Drawing.Point(210, 148)
        Me.lbUK_Info.Name = "lbUK_Info"
        Me.lbUK_Info.Size = New System.Drawing.Size(507, 13)
        Me.lbUK_Info.TabIndex = 74
        Me.lbUK_Info.Text = "* в отбор будут включены СВО, содержащие строки с информацией о данном УК (ПС)"
        Me.lbUK_Info.Visible = False
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(711, 123)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 9
        Me.btnFindPS.TabStop = False
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(210, 124)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(496, 21)
        Me.cmbPS.TabIndex = 8
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(6, 124)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(198, 21)
        Me.lbPS.TabIndex = 73
        Me.lbPS.Text = "Номер УК ( ПС )"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelDate6
        '
        Me.btnSelDate6.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate6.Location = New System.Drawing.Point(577, 219)
        Me.btnSelDate6.Name = "btnSelDate6"
        Me.btnSelDate6.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate6.TabIndex = 52
        Me.btnSelDate6.TabStop = False
        '
        'btnSelDate4
        '
        Me.btnSelDate4.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate4.Location = New System.Drawing.Point(577, 194)
        Me.btnSelDate4.Name = "btnSelDate4"
        Me.btnSelDate4.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate4.TabIndex = 51
        Me.btnSelDate4.TabStop = False
        '
        'btnSelDate2
        '
        Me.btnSelDate2.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate2.Location = New System.Drawing.Point(577, 169)
        Me.btnSelDate2.Name = "btnSelDate2"
        Me.btnSelDate2.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate2.TabIndex = 50
        Me.btnSelDate2.TabStop = False
        '
        'btnSelDate5
        '
        Me.btnSelDate5.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate5.Location = New System.Drawing.Point(367, 219)
        Me.btnSelDate5.Name = "btnSelDate5"
        Me.btnSelDate5.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate5.TabIndex = 49
        Me.btnSelDate5.TabStop = False
        '
        'btnSelDate3
        '
        Me.btnSelDate3.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate3.Location = New System.Drawing.Point(367, 194)
        Me.btnSelDate3.Name = "btnSelDate3"
        Me.btnSelDate3.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate3.TabIndex = 48
        Me.btnSelDate3.TabStop = False
        '
        'btnSelDate1
        '
        Me.btnSelDate1.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelDate1.Location = New System.Drawing.Point(367, 169)
        Me.btnSelDate1.Name = "btnSelDate1"
        Me.btnSelDate1.Size = New System.Drawing.Size(23, 22)
        Me.btnSelDate1.TabIndex = 47
        Me.btnSelDate1.TabStop = False
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(711, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 1
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(210, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(496, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 21)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Группа Клиентов Банка"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(210, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 20)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "с"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ACCEPT_END
        '
        Me.tbD_ACCEPT_END.Location = New System.Drawing.Point(451, 220)
        Me.tbD_ACCEPT_END.MaxLength = 10
        Me.tbD_ACCEPT_END.Name = "tbD_ACCEPT_END"
        Me.tbD_ACCEPT_END.Size = New System.Drawing.Size(120, 20)
        Me.tbD_ACCEPT_END.TabIndex = 15
        '
        'tbD_ACCEPT_BEG
        '
        Me.tbD_ACCEPT_BEG.Location = New System.Drawing.Point(241, 220)
        Me.tbD_ACCEPT_BEG.MaxLength = 10
        Me.tbD_ACCEPT_BEG.Name = "tbD_ACCEPT_BEG"
        Me.tbD_ACCEPT_BEG.Size = New System.Drawing.Size(120, 20)
        Me.tbD_ACCEPT_BEG.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(409, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "по"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(198, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Дата принятия Банком"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(210, 194)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "с"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_END
        '
        Me.tbD_PRED_END.Location = New System.Drawing.Point(451, 195)
        Me.tbD_PRED_END.MaxLength = 10
        Me.tbD_PRED_END.Name = "tbD_PRED_END"
        Me.tbD_PRED_END.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PRED_END.TabIndex = 13
        '
        'tbD_PRED_BEG
        '
        Me.tbD_PRED_BEG.Location = New System.Drawing.Point(241, 195)
        Me.tbD_PRED_BEG.MaxLength = 10
        Me.tbD_PRED_BEG.Name = "tbD_PRED_BEG"
        Me.tbD_PRED_BEG.Size = New System.Drawing.Size(120, 20)
        Me.tbD_PRED_BEG.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(409, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 20)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "по"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(198, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Дата представления в Банк"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSPR_Kor
        '
        Me.chkSPR_Kor.AutoSize = True
        Me.chkSPR_Kor.Checked = True
        Me.chkSPR_Kor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSPR_Kor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSPR_Kor.Location = New System.Drawing.Point(376, 102)
        Me.chkSPR_Kor.Name = "chkSPR_Kor"
        Me.chkSPR_Kor.Size = New System.Drawing.Size(316, 17)
        Me.chkSPR_Kor.TabIndex = 7
        Me.chkSPR_Kor.Text = "Справки, содержащие строки с корректировкой"
        Me.chkSPR_Kor.UseVisualStyleBackColor = True
        '
        'chkSPR_First
        '
        Me.chkSPR_First.AutoSize = True
        Me.chkSPR_First.Checked = True
        Me.chkSPR_First.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSPR_First.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSPR_First.Location = New System.Drawing.Point(211, 102)
        Me.chkSPR_First.Name = "chkSPR_First"
        Me.chkSPR_First.Size = New System.Drawing.Size(145, 17)
        Me.chkSPR_First.TabIndex = 6
        Me.chkSPR_First.Text = "Первичные справки"
        Me.chkSPR_First.UseVisualStyleBackColor = True
        '
        'cmbSPR_TYPE
        '
        Me.cmbSPR_TYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSPR_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSPR_TYPE.FormattingEnabled = True
        Me.cmbSPR_TYPE.Items.AddRange(New Object() {"Справки о подтверждающих документах / Справки о валютных операциях", "Справки о подтверждающих документах", "Справки о валютных операциях"})
        Me.cmbSPR_TYPE.Location = New System.Drawing.Point(210, 75)
        Me.cmbSPR_TYPE.Name = "cmbSPR_TYPE"
        Me.cmbSPR_TYPE.Size = New System.Drawing.Size(496, 21)
        Me.cmbSPR_TYPE.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 21)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Тип справки"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(210, 169)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 20)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "с"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_END
        '
        Me.tbD_SPR_END.Location = New System.Drawing.Point(451, 170)
        Me.tbD_SPR_END.MaxLength = 10
        Me.tbD_SPR_END.Name = "tbD_SPR_END"
        Me.tbD_SPR_END.Size = New System.Drawing.Size(120, 20)
        Me.tbD_SPR_END.TabIndex = 11
        '
        'tbD_SPR_BEG
        '
        Me.tbD_SPR_BEG.Location = New System.Drawing.Point(241, 170)
        Me.tbD_SPR_BEG.MaxLength = 10
        Me.tbD_SPR_BEG.Name = "tbD_SPR_BEG"
        Me.tbD_SPR_BEG.Size = New System.Drawing.Size(120, 20)
        Me.tbD_SPR_BEG.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(409, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "по"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Дата справки"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(210, 47)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(496, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(198, 21)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(711, 46)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.TabStop = False
        '
        'gbPrint
        '
        Me.gbPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPrint.Controls.Add(Me.lbCopies)
        Me.gbPrint.Controls.Add(Me.nudCopies)
        Me.gbPrint.Controls.Add(Me.RadiobtnXLS)
        Me.gbPrint.Controls.Add(Me.RadiobtnPDF)
        Me.gbPrint.Controls.Add(Me.lbFormat)
        Me.gbPrint.Controls.Add(Me.chkCreateDirectory)
        Me.gbPrint.Controls.Add(Me.RadiobtnDOC)
        Me.gbPrint.Controls.Add(Me.Label2)
        Me.gbPrint.Controls.Add(Me.tbPathToFile)
        Me.gbPrint.Controls.Add(Me.BtnFolderBrowser)
        Me.gbPrint.Controls.Add(Me.ChkPrintToFile)
        Me.gbPrint.Controls.Add(Me.ChkPrintToPrinter)
        Me.gbPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPrint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPrint.Location = New System.Drawing.Point(8, 260)
        Me.gbPrint.Name = "gbPrint"
        Me.gbPrint.Size = New System.Drawing.Size(742, 98)
        Me.gbPrint.TabIndex = 20
        Me.gbPrint.TabStop = False
        Me.gbPrint.Text = "Печать / формирование документов"
        '
        'lbCopies
        '
        Me.lbCopies.AutoSize = True
        Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopies.Location = New System.Drawing.Point(175, 21)
        Me.lbCopies.Name = "lbCopies"
        Me.lbCopies.Size = New System.Drawing.Size(47, 13)
        Me.lbCopies.TabIndex = 22
        Me.lbCopies.Text = "Копии:"
        Me.lbCopies.Visible = False
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(228, 17)
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.TabIndex = 23
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Visible = False
        '
        'RadiobtnXLS
        '
        Me.RadiobtnXLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnXLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnXLS.Location = New System.Drawing.Point(621, 18)
        Me.RadiobtnXLS.Name = "RadiobtnXLS"
        Me.RadiobtnXLS.Size = New System.Drawing.Size(48, 20)
        Me.RadiobtnXLS.TabIndex = 28
        Me.RadiobtnXLS.Text = ".xls"
        Me.RadiobtnXLS.Visible = False
        '
        'RadiobtnPDF
        '
        Me.RadiobtnPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnPDF.Location = New System.Drawing.Point(561, 18)
        Me.RadiobtnPDF.Name = "RadiobtnPDF"
        Me.RadiobtnPDF.Size = New System.Drawing.Size(48, 20)
        Me.RadiobtnPDF.TabIndex = 27
        Me.RadiobtnPDF.Text = ".pdf"
        Me.RadiobtnPDF.Visible = False
        '
        'lbFormat
        '
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFormat.Location = New System.Drawing.Point(433, 21)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(59, 13)
        Me.lbFormat.TabIndex = 25
        Me.lbFormat.Text = "Формат:"
        Me.lbFormat.Visible = False
        '
        'chkCreateDirectory
        '
        Me.chkCreateDirectory.AutoSize = True
        Me.chkCreateDirectory.Enabled = False
        Me.chkCreateDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCreateDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateDirectory.Location = New System.Drawing.Point(223, 73)
        Me.chkCreateDirectory.Name = "chkCreateDirectory"
        Me.chkCreateDirectory.Size = New System.Drawing.Size(302, 17)
        Me.chkCreateDirectory.TabIndex = 32
        Me.chkCreateDirectory.Text = "Создать подкаталог ""[Наименование Клиента] [ИНН]"""
        Me.chkCreateDirectory.UseVisualStyleBackColor = True
        '
        'RadiobtnDOC
        '
        Me.RadiobtnDOC.Checked = True
        Me.RadiobtnDOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnDOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnDOC.Location = New System.Drawing.Point(499, 18)
        Me.RadiobtnDOC.Name = "RadiobtnDOC"
        Me.RadiobtnDOC.Size = New System.Drawing.Size(48, 20)
        Me.RadiobtnDOC.TabIndex = 26
        Me.RadiobtnDOC.TabStop = True
        Me.RadiobtnDOC.Text = ".doc"
        Me.RadiobtnDOC.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 40)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Каталог для файлов с печатными формами документов"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.Location = New System.Drawing.Point(223, 47)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(483, 20)
        Me.tbPathToFile.TabIndex = 30
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(711, 46)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 31
        '
        'ChkPrintToFile
        '
        Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToFile.Location = New System.Drawing.Point(312, 18)
        Me.ChkPrintToFile.Name = "ChkPrintToFile"
        Me.ChkPrintToFile.Size = New System.Drawing.Size(114, 20)
        Me.ChkPrintToFile.TabIndex = 24
        Me.ChkPrintToFile.Text = "Печать в файл"
        '
        'ChkPrintToPrinter
        '
        Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToPrinter.Location = New System.Drawing.Point(7, 18)
        Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
        Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintToPrinter.Size = New System.Drawing.Size(144, 20)
        Me.ChkPrintToPrinter.TabIndex = 21
        Me.ChkPrintToPrinter.Text = "Печать на принтер"
        '
        'gbSPR_GRID
        '
        Me.gbSPR_GRID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSPR_GRID.Controls.Add(Me.gridSPR)
        Me.gbSPR_GRID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbSPR_GRID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSPR_GRID.Location = New System.Drawing.Point(8, 361)
        Me.gbSPR_GRID.Name = "gbSPR_GRID"
        Me.gbSPR_GRID.Size = New System.Drawing.Size(742, 207)
        Me.gbSPR_GRID.TabIndex = 33
        Me.gbSPR_GRID.TabStop = False
        Me.gbSPR_GRID.Text = "Список СПД / СВО Клиента Банка"
        '
        'gridSPR
        '
        Me.gridSPR.AllowUserToAddRows = False
        Me.gridSPR.AllowUserToChooseRows = True
        Me.gridSPR.AllowUserToDeleteRows = False
        Me.gridSPR.AllowUserToOrderColumns = True
        Me.gridSPR.AllowUserToResizeRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.LightGray
        Me.gridSPR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.gridSPR.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSPR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.gridSPR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSPR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SPR_TYPE, Me.SPR_ID, Me.D_SPR, Me.D_PRED_BANK, Me.D_ACCEPT, Me.N_PS, Me.KOR, Me.PS_ID})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSPR.DefaultCellStyle = DataGridViewCellStyle32
        Me.gridSPR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSPR.Legend = Nothing
        Me.gridSPR.Location = New System.Drawing.Point(3, 16)
        Me.gridSPR.Name = "gridSPR"
        Me.gridSPR.ReadOnly = True
        Me.gridSPR.RowHeadersVisible = False
        Me.gridSPR.RowHeadersWidth = 45
        Me.gridSPR.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSPR.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.gridSPR.RowTemplate.Height = 19
        Me.gridSPR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSPR.Size = New System.Drawing.Size(736, 188)
        Me.gridSPR.TabIndex = 34
        '
        'SPR_TYPE
        '
        Me.SPR_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_TYPE.DataPropertyName = "SPR_TYPE"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_TYPE.DefaultCellStyle = DataGridViewCellStyle34
        Me.SPR_TYPE.HeaderText = "Тип справки"
        Me.SPR_TYPE.IsPrimaryKey = True
        Me.SPR_TYPE.Name = "SPR_TYPE"
        Me.SPR_TYPE.ReadOnly = True
        Me.SPR_TYPE.Width = 60
        '
        'SPR_ID
        '
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle35
        Me.SPR_ID.HeaderText = "№ справки"
        Me.SPR_ID.IsPrimaryKey = True
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 60
        '
        'D_SPR
        '
        Me.D_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_SPR.DataPropertyName = "D_PRED"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "dd.MM.yyyy"
        Me.D_SPR.DefaultCellStyle = DataGridViewCellStyle36
        Me.D_SPR.HeaderText = "Дата справки"
        Me.D_SPR.Name = "D_SPR"
        Me.D_SPR.ReadOnly = True
        Me.D_SPR.Width = 85
        '
        'D_PRED_BANK
        '
        Me.D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle3
        Me.D_PRED_BANK.HeaderText = "Дата представления в Банк"
        Me.D_PRED_BANK.Name = "D_PRED_BANK"
        Me.D_PRED_BANK.ReadOnly = True
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle4
        Me.D_ACCEPT.HeaderText = "Дата принятия Банком"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Width = 85
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle5
        Me.N_PS.HeaderText = "Номер УК ( ПС ) (указывается для СПД)"
        Me.N_PS.IsPrimaryKey = True
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 150
        '
        'KOR
        '
        Me.KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle6
        Me.KOR.HeaderText = "Содержит строки с корректировкой"
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Width = 120
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 603)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(762, 20)
        Me.ProgressBar1.TabIndex = 39
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(572, 574)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(86, 23)
        Me.btnPrint.TabIndex = 37
        Me.btnPrint.Text = "Выполнить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(664, 574)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 23)
        Me.btnExit.TabIndex = 38
        Me.btnExit.Text = "Закрыть"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Location = New System.Drawing.Point(180, 574)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(163, 23)
        Me.BtnClear.TabIndex = 36
        Me.BtnClear.Text = "Очистить условия отбора"
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.Location = New System.Drawing.Point(8, 574)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(163, 23)
        Me.BtnFilter.TabIndex = 35
        Me.BtnFilter.Text = "Применить условия отбора"
        '
        'FrmStreamPrintSPR_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 623)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnFilter)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.gbSPR_GRID)
        Me.Controls.Add(Me.gbPrint)
        Me.Controls.Add(Me.gbConditions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(743, 566)
        Me.Name = "FrmStreamPrintSPR_138I"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Потоковая печать справок "
        Me.gbConditions.ResumeLayout(False)
        Me.gbConditions.PerformLayout()
        Me.gbPrint.ResumeLayout(False)
        Me.gbPrint.PerformLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSPR_GRID.ResumeLayout(False)
        CType(Me.gridSPR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbConditions As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbD_SPR_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_SPR_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents gbPrint As System.Windows.Forms.GroupBox
    Friend WithEvents lbCopies As System.Windows.Forms.Label
    Friend WithEvents nudCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadiobtnXLS As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents lbFormat As System.Windows.Forms.Label
    Friend WithEvents chkCreateDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents RadiobtnDOC As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbPathToFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents ChkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrintToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSPR_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSPR_Kor As System.Windows.Forms.CheckBox
    Friend WithEvents chkSPR_First As System.Windows.Forms.CheckBox
    Friend WithEvents gbSPR_GRID As System.Windows.Forms.GroupBox
    Friend WithEvents gridSPR As BCCAS.Data.GridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PRED_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbD_ACCEPT_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_ACCEPT_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSelDate6 As System.Windows.Forms.Button
    Friend WithEvents btnSelDate4 As System.Windows.Forms.Button
    Friend WithEvents btnSelDate2 As System.Windows.Forms.Button
    Friend WithEvents btnSelDate5 As System.Windows.Forms.Button
    Friend WithEvents btnSelDate3 As System.Windows.Forms.Button
    Friend WithEvents btnSelDate1 As System.Windows.Forms.Button
    Friend WithEvents SPR_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_SPR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_ACCEPT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents lbUK_Info As System.Windows.Forms.Label
End Class
