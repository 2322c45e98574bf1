<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_Info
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_Info))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbG03_NAM = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbG03_KPP = New System.Windows.Forms.TextBox()
        Me.tbG03_INN = New System.Windows.Forms.TextBox()
        Me.tbG03_OGRN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbNAMER = New System.Windows.Forms.TextBox()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.tbREGNUM = New System.Windows.Forms.TextBox()
        Me.TabSTAT = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOSNOV = New System.Windows.Forms.TabPage()
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox()
        Me.tbVAL_NAME = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbUPD_SF = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbDEL_SF = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbDATE_CANCEL = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbDATE_O = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbG08_KOD = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbG06_KOD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbG07_STOIM = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbG07_KOD = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbG04 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbREGNUM_CANCEL = New System.Windows.Forms.TextBox()
        Me.TabDopInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gridG10 = New BCCAS.Data.GridView()
        Me.GTD_G44_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G441_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G442 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G443 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabLoadInfo = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbSTAT_ID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbTEL_OPER = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbOPER = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.tbVBK_STATUS_Text = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.TabSTAT.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.GBoxOsnov.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridG10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLoadInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 20)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Регистрационный номер"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbG03_NAM)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.tbG03_KPP)
        Me.GroupBox1.Controls.Add(Me.tbG03_INN)
        Me.GroupBox1.Controls.Add(Me.tbG03_OGRN)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(630, 121)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Лицо, ответственное за финансовое урегулирование"
        '
        'tbG03_NAM
        '
        Me.tbG03_NAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG03_NAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG03_NAM.Location = New System.Drawing.Point(117, 16)
        Me.tbG03_NAM.Name = "tbG03_NAM"
        Me.tbG03_NAM.ReadOnly = True
        Me.tbG03_NAM.Size = New System.Drawing.Size(507, 20)
        Me.tbG03_NAM.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 20)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Наименование"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG03_KPP
        '
        Me.tbG03_KPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG03_KPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG03_KPP.Location = New System.Drawing.Point(117, 93)
        Me.tbG03_KPP.Name = "tbG03_KPP"
        Me.tbG03_KPP.ReadOnly = True
        Me.tbG03_KPP.Size = New System.Drawing.Size(507, 20)
        Me.tbG03_KPP.TabIndex = 18
        '
        'tbG03_INN
        '
        Me.tbG03_INN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG03_INN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG03_INN.Location = New System.Drawing.Point(117, 67)
        Me.tbG03_INN.Name = "tbG03_INN"
        Me.tbG03_INN.ReadOnly = True
        Me.tbG03_INN.Size = New System.Drawing.Size(507, 20)
        Me.tbG03_INN.TabIndex = 17
        '
        'tbG03_OGRN
        '
        Me.tbG03_OGRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG03_OGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG03_OGRN.Location = New System.Drawing.Point(117, 41)
        Me.tbG03_OGRN.Name = "tbG03_OGRN"
        Me.tbG03_OGRN.ReadOnly = True
        Me.tbG03_OGRN.Size = New System.Drawing.Size(507, 20)
        Me.tbG03_OGRN.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 20)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "КПП"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 20)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "ИНН"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 20)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "ОГРН"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER
        '
        Me.tbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMER.Location = New System.Drawing.Point(316, 14)
        Me.tbNAMER.Name = "tbNAMER"
        Me.tbNAMER.ReadOnly = True
        Me.tbNAMER.Size = New System.Drawing.Size(311, 20)
        Me.tbNAMER.TabIndex = 1
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(316, 38)
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.ReadOnly = True
        Me.tbN_PS.Size = New System.Drawing.Size(311, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'tbREGNUM
        '
        Me.tbREGNUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbREGNUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNUM.Location = New System.Drawing.Point(316, 62)
        Me.tbREGNUM.Name = "tbREGNUM"
        Me.tbREGNUM.ReadOnly = True
        Me.tbREGNUM.Size = New System.Drawing.Size(311, 20)
        Me.tbREGNUM.TabIndex = 3
        '
        'TabSTAT
        '
        Me.TabSTAT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSTAT.Controls.Add(Me.TabNotVisible)
        Me.TabSTAT.Controls.Add(Me.TabOSNOV)
        Me.TabSTAT.Controls.Add(Me.TabDopInfo)
        Me.TabSTAT.Controls.Add(Me.TabLoadInfo)
        Me.TabSTAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabSTAT.Location = New System.Drawing.Point(12, 12)
        Me.TabSTAT.Name = "TabSTAT"
        Me.TabSTAT.SelectedIndex = 0
        Me.TabSTAT.Size = New System.Drawing.Size(659, 400)
        Me.TabSTAT.TabIndex = 68
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(651, 374)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(651, 374)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxOsnov.Controls.Add(Me.tbVAL_NAME)
        Me.GBoxOsnov.Controls.Add(Me.Label17)
        Me.GBoxOsnov.Controls.Add(Me.tbUPD_SF)
        Me.GBoxOsnov.Controls.Add(Me.Label16)
        Me.GBoxOsnov.Controls.Add(Me.tbDEL_SF)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.tbDATE_CANCEL)
        Me.GBoxOsnov.Controls.Add(Me.Label13)
        Me.GBoxOsnov.Controls.Add(Me.tbDATE_O)
        Me.GBoxOsnov.Controls.Add(Me.Label12)
        Me.GBoxOsnov.Controls.Add(Me.tbG08_KOD)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Controls.Add(Me.tbG06_KOD)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.tbG07_STOIM)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Controls.Add(Me.tbG07_KOD)
        Me.GBoxOsnov.Controls.Add(Me.Label5)
        Me.GBoxOsnov.Controls.Add(Me.tbG04)
        Me.GBoxOsnov.Controls.Add(Me.Label4)
        Me.GBoxOsnov.Controls.Add(Me.tbREGNUM_CANCEL)
        Me.GBoxOsnov.Controls.Add(Me.Label1)
        Me.GBoxOsnov.Controls.Add(Me.Label2)
        Me.GBoxOsnov.Controls.Add(Me.Label3)
        Me.GBoxOsnov.Controls.Add(Me.tbNAMER)
        Me.GBoxOsnov.Controls.Add(Me.tbN_PS)
        Me.GBoxOsnov.Controls.Add(Me.tbREGNUM)
        Me.GBoxOsnov.Location = New System.Drawing.Point(8, 3)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(633, 362)
        Me.GBoxOsnov.TabIndex = 3
        Me.GBoxOsnov.TabStop = False
        '
        'tbVAL_NAME
        '
        Me.tbVAL_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVAL_NAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbVAL_NAME.Location = New System.Drawing.Point(366, 134)
        Me.tbVAL_NAME.Name = "tbVAL_NAME"
        Me.tbVAL_NAME.ReadOnly = True
        Me.tbVAL_NAME.Size = New System.Drawing.Size(261, 20)
        Me.tbVAL_NAME.TabIndex = 62
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 330)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(304, 20)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Дата и время корректировки"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbUPD_SF
        '
        Me.tbUPD_SF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUPD_SF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbUPD_SF.Location = New System.Drawing.Point(316, 330)
        Me.tbUPD_SF.Name = "tbUPD_SF"
        Me.tbUPD_SF.ReadOnly = True
        Me.tbUPD_SF.Size = New System.Drawing.Size(311, 20)
        Me.tbUPD_SF.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 306)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(304, 20)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Признак удаления"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDEL_SF
        '
        Me.tbDEL_SF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDEL_SF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDEL_SF.Location = New System.Drawing.Point(316, 306)
        Me.tbDEL_SF.Name = "tbDEL_SF"
        Me.tbDEL_SF.ReadOnly = True
        Me.tbDEL_SF.Size = New System.Drawing.Size(311, 20)
        Me.tbDEL_SF.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 268)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(304, 34)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "Дата аннулирования статформы с подачей новой статформы"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_CANCEL
        '
        Me.tbDATE_CANCEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_CANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_CANCEL.Location = New System.Drawing.Point(316, 268)
        Me.tbDATE_CANCEL.Name = "tbDATE_CANCEL"
        Me.tbDATE_CANCEL.ReadOnly = True
        Me.tbDATE_CANCEL.Size = New System.Drawing.Size(311, 20)
        Me.tbDATE_CANCEL.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 244)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(304, 20)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Месяц и год отгрузки (получения) товара"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_O
        '
        Me.tbDATE_O.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_O.Location = New System.Drawing.Point(316, 244)
        Me.tbDATE_O.Name = "tbDATE_O"
        Me.tbDATE_O.ReadOnly = True
        Me.tbDATE_O.Size = New System.Drawing.Size(311, 20)
        Me.tbDATE_O.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 220)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(304, 20)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Буквенный код страны отправления товаров"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG08_KOD
        '
        Me.tbG08_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG08_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG08_KOD.Location = New System.Drawing.Point(316, 220)
        Me.tbG08_KOD.Name = "tbG08_KOD"
        Me.tbG08_KOD.ReadOnly = True
        Me.tbG08_KOD.Size = New System.Drawing.Size(311, 20)
        Me.tbG08_KOD.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 196)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(304, 20)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Буквенный код страны назначения товаров"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG06_KOD
        '
        Me.tbG06_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG06_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG06_KOD.Location = New System.Drawing.Point(316, 196)
        Me.tbG06_KOD.Name = "tbG06_KOD"
        Me.tbG06_KOD.ReadOnly = True
        Me.tbG06_KOD.Size = New System.Drawing.Size(311, 20)
        Me.tbG06_KOD.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(304, 34)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Общая стоимость всех ввозимых (вывозимых) товаров"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG07_STOIM
        '
        Me.tbG07_STOIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG07_STOIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG07_STOIM.Location = New System.Drawing.Point(316, 158)
        Me.tbG07_STOIM.Name = "tbG07_STOIM"
        Me.tbG07_STOIM.ReadOnly = True
        Me.tbG07_STOIM.Size = New System.Drawing.Size(311, 20)
        Me.tbG07_STOIM.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(304, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Валюта цены договора"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG07_KOD
        '
        Me.tbG07_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG07_KOD.Location = New System.Drawing.Point(316, 134)
        Me.tbG07_KOD.Name = "tbG07_KOD"
        Me.tbG07_KOD.ReadOnly = True
        Me.tbG07_KOD.Size = New System.Drawing.Size(44, 20)
        Me.tbG07_KOD.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(304, 20)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Направление перемещения товаров"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG04
        '
        Me.tbG04.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbG04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbG04.Location = New System.Drawing.Point(316, 110)
        Me.tbG04.Name = "tbG04"
        Me.tbG04.ReadOnly = True
        Me.tbG04.Size = New System.Drawing.Size(311, 20)
        Me.tbG04.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(304, 20)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Номер аннулируемой статформы"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREGNUM_CANCEL
        '
        Me.tbREGNUM_CANCEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbREGNUM_CANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNUM_CANCEL.Location = New System.Drawing.Point(316, 86)
        Me.tbREGNUM_CANCEL.Name = "tbREGNUM_CANCEL"
        Me.tbREGNUM_CANCEL.ReadOnly = True
        Me.tbREGNUM_CANCEL.Size = New System.Drawing.Size(311, 20)
        Me.tbREGNUM_CANCEL.TabIndex = 4
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.GroupBox3)
        Me.TabDopInfo.Controls.Add(Me.GroupBox1)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(651, 374)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.gridG10)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(630, 230)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Предоставляемые документы (графа 10)"
        '
        'gridG10
        '
        Me.gridG10.AllowUserToAddRows = False
        Me.gridG10.AllowUserToDeleteRows = False
        Me.gridG10.AllowUserToOrderColumns = True
        Me.gridG10.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        Me.gridG10.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridG10.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridG10.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.gridG10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridG10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GTD_G44_ID, Me.G441_NAME, Me.G442, Me.G443})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridG10.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridG10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridG10.Legend = Nothing
        Me.gridG10.Location = New System.Drawing.Point(3, 16)
        Me.gridG10.Name = "gridG10"
        Me.gridG10.ReadOnly = True
        Me.gridG10.RowHeadersWidth = 45
        Me.gridG10.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridG10.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridG10.RowsNumbering = True
        Me.gridG10.RowTemplate.Height = 19
        Me.gridG10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridG10.Size = New System.Drawing.Size(624, 211)
        Me.gridG10.TabIndex = 22
        '
        'GTD_G44_ID
        '
        Me.GTD_G44_ID.AllowUserToSee = False
        Me.GTD_G44_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_G44_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GTD_G44_ID.DataPropertyName = "STAT_G10_ID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_G44_ID.DefaultCellStyle = DataGridViewCellStyle9
        Me.GTD_G44_ID.HeaderText = "STAT_G10_ID"
        Me.GTD_G44_ID.IsPrimaryKey = True
        Me.GTD_G44_ID.Name = "GTD_G44_ID"
        Me.GTD_G44_ID.ReadOnly = True
        Me.GTD_G44_ID.Visible = False
        Me.GTD_G44_ID.Width = 108
        '
        'G441_NAME
        '
        Me.G441_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G441_NAME.DataPropertyName = "G10_NAMD"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441_NAME.DefaultCellStyle = DataGridViewCellStyle10
        Me.G441_NAME.HeaderText = "Наименование документа"
        Me.G441_NAME.Name = "G441_NAME"
        Me.G441_NAME.ReadOnly = True
        Me.G441_NAME.Width = 250
        '
        'G442
        '
        Me.G442.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G442.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G442.DataPropertyName = "G10_NUMD"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G442.DefaultCellStyle = DataGridViewCellStyle11
        Me.G442.HeaderText = "Номер документа"
        Me.G442.Name = "G442"
        Me.G442.ReadOnly = True
        Me.G442.Width = 180
        '
        'G443
        '
        Me.G443.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G443.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G443.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.G443.DataPropertyName = "G10_DATD"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.G443.DefaultCellStyle = DataGridViewCellStyle12
        Me.G443.HeaderText = "Дата документа"
        Me.G443.Name = "G443"
        Me.G443.ReadOnly = True
        Me.G443.Width = 115
        '
        'TabLoadInfo
        '
        Me.TabLoadInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLoadInfo.Controls.Add(Me.Label22)
        Me.TabLoadInfo.Controls.Add(Me.tbSTAT_ID)
        Me.TabLoadInfo.Controls.Add(Me.Label21)
        Me.TabLoadInfo.Controls.Add(Me.tbTEL_OPER)
        Me.TabLoadInfo.Controls.Add(Me.Label20)
        Me.TabLoadInfo.Controls.Add(Me.tbOPER)
        Me.TabLoadInfo.Controls.Add(Me.Label19)
        Me.TabLoadInfo.Controls.Add(Me.Label14)
        Me.TabLoadInfo.Controls.Add(Me.tbD_LOAD)
        Me.TabLoadInfo.Controls.Add(Me.tbVBK_STATUS_Text)
        Me.TabLoadInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabLoadInfo.Name = "TabLoadInfo"
        Me.TabLoadInfo.Size = New System.Drawing.Size(651, 374)
        Me.TabLoadInfo.TabIndex = 3
        Me.TabLoadInfo.Text = "Информация о загрузке"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(182, 20)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "Порядковый номер ЭС"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSTAT_ID
        '
        Me.tbSTAT_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSTAT_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSTAT_ID.Location = New System.Drawing.Point(196, 9)
        Me.tbSTAT_ID.Name = "tbSTAT_ID"
        Me.tbSTAT_ID.ReadOnly = True
        Me.tbSTAT_ID.Size = New System.Drawing.Size(444, 20)
        Me.tbSTAT_ID.TabIndex = 64
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 125)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(182, 20)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "Телефон оператора"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTEL_OPER
        '
        Me.tbTEL_OPER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTEL_OPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTEL_OPER.Location = New System.Drawing.Point(196, 125)
        Me.tbTEL_OPER.Name = "tbTEL_OPER"
        Me.tbTEL_OPER.ReadOnly = True
        Me.tbTEL_OPER.Size = New System.Drawing.Size(444, 20)
        Me.tbTEL_OPER.TabIndex = 62
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(182, 20)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Оператор"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOPER
        '
        Me.tbOPER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOPER.Location = New System.Drawing.Point(196, 100)
        Me.tbOPER.Name = "tbOPER"
        Me.tbOPER.ReadOnly = True
        Me.tbOPER.Size = New System.Drawing.Size(444, 20)
        Me.tbOPER.TabIndex = 60
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 67)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(182, 28)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Результат переноса информации в ВБК"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(182, 28)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "Дата и время последней загрузки"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(196, 34)
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(444, 20)
        Me.tbD_LOAD.TabIndex = 56
        '
        'tbVBK_STATUS_Text
        '
        Me.tbVBK_STATUS_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVBK_STATUS_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbVBK_STATUS_Text.Location = New System.Drawing.Point(196, 67)
        Me.tbVBK_STATUS_Text.Name = "tbVBK_STATUS_Text"
        Me.tbVBK_STATUS_Text.ReadOnly = True
        Me.tbVBK_STATUS_Text.Size = New System.Drawing.Size(444, 20)
        Me.tbVBK_STATUS_Text.TabIndex = 58
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(596, 418)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 69
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmSTAT_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(683, 448)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabSTAT)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSTAT_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Детальная информация о статистической форме"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabSTAT.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.GBoxOsnov.ResumeLayout(False)
        Me.GBoxOsnov.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.gridG10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLoadInfo.ResumeLayout(False)
        Me.TabLoadInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbG03_NAM As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbG03_KPP As System.Windows.Forms.TextBox
    Friend WithEvents tbG03_INN As System.Windows.Forms.TextBox
    Friend WithEvents tbG03_OGRN As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbNAMER As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNUM As System.Windows.Forms.TextBox
    Friend WithEvents TabSTAT As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents GBoxOsnov As System.Windows.Forms.GroupBox
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbVBK_STATUS_Text As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabLoadInfo As System.Windows.Forms.TabPage
    Friend WithEvents gridG10 As BCCAS.Data.GridView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbTEL_OPER As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbOPER As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbSTAT_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbG04 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbREGNUM_CANCEL As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbUPD_SF As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbDEL_SF As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_CANCEL As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbDATE_O As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbG08_KOD As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbG06_KOD As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbG07_STOIM As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbG07_KOD As System.Windows.Forms.TextBox
    Friend WithEvents GTD_G44_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G441_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G442 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G443 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents tbVAL_NAME As System.Windows.Forms.TextBox
End Class
