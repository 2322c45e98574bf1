<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGTD_Info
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGTD_Info))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbG092 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbG097 = New System.Windows.Forms.TextBox()
        Me.tbG091 = New System.Windows.Forms.TextBox()
        Me.tbG090 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbNAMER = New System.Windows.Forms.TextBox()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.tbND = New System.Windows.Forms.TextBox()
        Me.tbG011 = New System.Windows.Forms.TextBox()
        Me.tbG0121 = New System.Windows.Forms.TextBox()
        Me.tbG07 = New System.Windows.Forms.TextBox()
        Me.tbG221 = New System.Windows.Forms.TextBox()
        Me.tbG222 = New System.Windows.Forms.TextBox()
        Me.tbG28221 = New System.Windows.Forms.TextBox()
        Me.tbG28212 = New System.Windows.Forms.TextBox()
        Me.tbGD0 = New System.Windows.Forms.TextBox()
        Me.tbGD1 = New System.Windows.Forms.TextBox()
        Me.tbDEL_FLAG = New System.Windows.Forms.TextBox()
        Me.TabGTD = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOSNOV = New System.Windows.Forms.TabPage()
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.tbSUM_N = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.TabDopInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tbPR_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_265FZ = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gridG44 = New BCCAS.Data.GridView()
        Me.GTD_G44_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G441 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G441_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G442 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.G443 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbG40_LIST = New System.Windows.Forms.TextBox()
        Me.TabLoadInfo = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbGTD_ID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbTEL_OPER = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbOPER = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.tbVBK_STATUS_Text = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.TabGTD.SuspendLayout
        Me.TabOSNOV.SuspendLayout
        Me.GBoxOsnov.SuspendLayout
        Me.TabDopInfo.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox3.SuspendLayout
        CType(Me.gridG44,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox2.SuspendLayout
        Me.TabLoadInfo.SuspendLayout
        Me.SuspendLayout
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Клиент Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Номер УК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 20)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Номер ДТ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Направление перемещения товаров"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 20)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Код заявляемой таможенной процедуры"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 33)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Код особенностей таможенного декларирования товаров"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbG092)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.tbG097)
        Me.GroupBox1.Controls.Add(Me.tbG091)
        Me.GroupBox1.Controls.Add(Me.tbG090)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(630, 121)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Лицо, ответственное за финансовое урегулирование"
        '
        'tbG092
        '
        Me.tbG092.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG092.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG092.Location = New System.Drawing.Point(117, 16)
        Me.tbG092.Name = "tbG092"
        Me.tbG092.ReadOnly = true
        Me.tbG092.Size = New System.Drawing.Size(507, 20)
        Me.tbG092.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 20)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Наименование"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbG097
        '
        Me.tbG097.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG097.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG097.Location = New System.Drawing.Point(117, 93)
        Me.tbG097.Name = "tbG097"
        Me.tbG097.ReadOnly = true
        Me.tbG097.Size = New System.Drawing.Size(507, 20)
        Me.tbG097.TabIndex = 18
        '
        'tbG091
        '
        Me.tbG091.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG091.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG091.Location = New System.Drawing.Point(117, 67)
        Me.tbG091.Name = "tbG091"
        Me.tbG091.ReadOnly = true
        Me.tbG091.Size = New System.Drawing.Size(507, 20)
        Me.tbG091.TabIndex = 17
        '
        'tbG090
        '
        Me.tbG090.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG090.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG090.Location = New System.Drawing.Point(117, 41)
        Me.tbG090.Name = "tbG090"
        Me.tbG090.ReadOnly = true
        Me.tbG090.Size = New System.Drawing.Size(507, 20)
        Me.tbG090.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 20)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "ОГРН"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 271)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(250, 20)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Код валюты договора"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 296)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 33)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Общая стоимость товара,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"в единицах валюты договора"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 412)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(250, 20)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Код характера сделки"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 437)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(250, 33)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Код особенностей внешнеэкономической сделки"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 475)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(250, 33)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Решение таможенного органа в отношении выпуска товаров"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 513)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(250, 33)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Дата выпуска (условного выпуска) товаров"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 551)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(250, 20)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "Признак удаления ДТ"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMER
        '
        Me.tbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbNAMER.Location = New System.Drawing.Point(262, 17)
        Me.tbNAMER.Name = "tbNAMER"
        Me.tbNAMER.ReadOnly = true
        Me.tbNAMER.Size = New System.Drawing.Size(365, 20)
        Me.tbNAMER.TabIndex = 1
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(262, 42)
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.ReadOnly = true
        Me.tbN_PS.Size = New System.Drawing.Size(365, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'tbND
        '
        Me.tbND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbND.Location = New System.Drawing.Point(262, 67)
        Me.tbND.Name = "tbND"
        Me.tbND.ReadOnly = true
        Me.tbND.Size = New System.Drawing.Size(365, 20)
        Me.tbND.TabIndex = 3
        '
        'tbG011
        '
        Me.tbG011.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG011.Location = New System.Drawing.Point(262, 92)
        Me.tbG011.Name = "tbG011"
        Me.tbG011.ReadOnly = true
        Me.tbG011.Size = New System.Drawing.Size(365, 20)
        Me.tbG011.TabIndex = 4
        '
        'tbG0121
        '
        Me.tbG0121.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG0121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG0121.Location = New System.Drawing.Point(262, 208)
        Me.tbG0121.Name = "tbG0121"
        Me.tbG0121.ReadOnly = true
        Me.tbG0121.Size = New System.Drawing.Size(365, 20)
        Me.tbG0121.TabIndex = 7
        '
        'tbG07
        '
        Me.tbG07.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG07.Location = New System.Drawing.Point(262, 233)
        Me.tbG07.Name = "tbG07"
        Me.tbG07.ReadOnly = true
        Me.tbG07.Size = New System.Drawing.Size(365, 20)
        Me.tbG07.TabIndex = 8
        '
        'tbG221
        '
        Me.tbG221.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG221.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG221.Location = New System.Drawing.Point(262, 271)
        Me.tbG221.Name = "tbG221"
        Me.tbG221.ReadOnly = true
        Me.tbG221.Size = New System.Drawing.Size(365, 20)
        Me.tbG221.TabIndex = 9
        '
        'tbG222
        '
        Me.tbG222.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG222.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG222.Location = New System.Drawing.Point(262, 296)
        Me.tbG222.Name = "tbG222"
        Me.tbG222.ReadOnly = true
        Me.tbG222.Size = New System.Drawing.Size(365, 20)
        Me.tbG222.TabIndex = 10
        '
        'tbG28221
        '
        Me.tbG28221.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG28221.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG28221.Location = New System.Drawing.Point(262, 412)
        Me.tbG28221.Name = "tbG28221"
        Me.tbG28221.ReadOnly = true
        Me.tbG28221.Size = New System.Drawing.Size(365, 20)
        Me.tbG28221.TabIndex = 12
        '
        'tbG28212
        '
        Me.tbG28212.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG28212.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbG28212.Location = New System.Drawing.Point(262, 437)
        Me.tbG28212.Name = "tbG28212"
        Me.tbG28212.ReadOnly = true
        Me.tbG28212.Size = New System.Drawing.Size(365, 20)
        Me.tbG28212.TabIndex = 13
        '
        'tbGD0
        '
        Me.tbGD0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbGD0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbGD0.Location = New System.Drawing.Point(262, 475)
        Me.tbGD0.Name = "tbGD0"
        Me.tbGD0.ReadOnly = true
        Me.tbGD0.Size = New System.Drawing.Size(365, 20)
        Me.tbGD0.TabIndex = 14
        '
        'tbGD1
        '
        Me.tbGD1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbGD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbGD1.Location = New System.Drawing.Point(262, 513)
        Me.tbGD1.Name = "tbGD1"
        Me.tbGD1.ReadOnly = true
        Me.tbGD1.Size = New System.Drawing.Size(365, 20)
        Me.tbGD1.TabIndex = 15
        '
        'tbDEL_FLAG
        '
        Me.tbDEL_FLAG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbDEL_FLAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbDEL_FLAG.Location = New System.Drawing.Point(262, 551)
        Me.tbDEL_FLAG.Name = "tbDEL_FLAG"
        Me.tbDEL_FLAG.ReadOnly = true
        Me.tbDEL_FLAG.Size = New System.Drawing.Size(365, 20)
        Me.tbDEL_FLAG.TabIndex = 16
        '
        'TabGTD
        '
        Me.TabGTD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabGTD.Controls.Add(Me.TabNotVisible)
        Me.TabGTD.Controls.Add(Me.TabOSNOV)
        Me.TabGTD.Controls.Add(Me.TabDopInfo)
        Me.TabGTD.Controls.Add(Me.TabLoadInfo)
        Me.TabGTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.TabGTD.Location = New System.Drawing.Point(12, 12)
        Me.TabGTD.Name = "TabGTD"
        Me.TabGTD.SelectedIndex = 0
        Me.TabGTD.Size = New System.Drawing.Size(659, 618)
        Me.TabGTD.TabIndex = 68
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(651, 592)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(651, 592)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GBoxOsnov.Controls.Add(Me.Label25)
        Me.GBoxOsnov.Controls.Add(Me.tbPR1_DU)
        Me.GBoxOsnov.Controls.Add(Me.tbSUM_N)
        Me.GBoxOsnov.Controls.Add(Me.Label24)
        Me.GBoxOsnov.Controls.Add(Me.Label23)
        Me.GBoxOsnov.Controls.Add(Me.tbPR_DU)
        Me.GBoxOsnov.Controls.Add(Me.Label1)
        Me.GBoxOsnov.Controls.Add(Me.tbDEL_FLAG)
        Me.GBoxOsnov.Controls.Add(Me.Label2)
        Me.GBoxOsnov.Controls.Add(Me.tbGD1)
        Me.GBoxOsnov.Controls.Add(Me.Label3)
        Me.GBoxOsnov.Controls.Add(Me.tbGD0)
        Me.GBoxOsnov.Controls.Add(Me.tbNAMER)
        Me.GBoxOsnov.Controls.Add(Me.Label17)
        Me.GBoxOsnov.Controls.Add(Me.tbN_PS)
        Me.GBoxOsnov.Controls.Add(Me.Label16)
        Me.GBoxOsnov.Controls.Add(Me.tbG28212)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.tbND)
        Me.GBoxOsnov.Controls.Add(Me.tbG28221)
        Me.GBoxOsnov.Controls.Add(Me.Label4)
        Me.GBoxOsnov.Controls.Add(Me.tbG222)
        Me.GBoxOsnov.Controls.Add(Me.Label5)
        Me.GBoxOsnov.Controls.Add(Me.tbG221)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Controls.Add(Me.tbG07)
        Me.GBoxOsnov.Controls.Add(Me.tbG011)
        Me.GBoxOsnov.Controls.Add(Me.tbG0121)
        Me.GBoxOsnov.Controls.Add(Me.Label13)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.Label12)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Location = New System.Drawing.Point(8, 3)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(633, 580)
        Me.GBoxOsnov.TabIndex = 3
        Me.GBoxOsnov.TabStop = false
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 157)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(250, 46)
        Me.Label25.TabIndex = 59
        Me.Label25.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рынк"& _ 
    "ной стоимости"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPR1_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbPR1_DU.Location = New System.Drawing.Point(262, 157)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = true
        Me.tbPR1_DU.Size = New System.Drawing.Size(365, 20)
        Me.tbPR1_DU.TabIndex = 6
        '
        'tbSUM_N
        '
        Me.tbSUM_N.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbSUM_N.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbSUM_N.Location = New System.Drawing.Point(262, 334)
        Me.tbSUM_N.Name = "tbSUM_N"
        Me.tbSUM_N.ReadOnly = true
        Me.tbSUM_N.Size = New System.Drawing.Size(365, 20)
        Me.tbSUM_N.TabIndex = 11
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 334)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(250, 73)
        Me.Label24.TabIndex = 57
        Me.Label24.Text = "Общая стоимость невыпущенной таможенными органами части товаров, в единицах валют"& _ 
    "ы договора,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"в случае, если в графе GD0 ЭС по ДТ указаны символы «**»"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 119)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(250, 33)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPR_DU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbPR_DU.Location = New System.Drawing.Point(262, 119)
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = true
        Me.tbPR_DU.Size = New System.Drawing.Size(365, 20)
        Me.tbPR_DU.TabIndex = 5
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.GroupBox4)
        Me.TabDopInfo.Controls.Add(Me.GroupBox3)
        Me.TabDopInfo.Controls.Add(Me.GroupBox2)
        Me.TabDopInfo.Controls.Add(Me.GroupBox1)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(651, 592)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.tbPR_265FZ)
        Me.GroupBox4.Controls.Add(Me.tbSUM2_N_265FZ)
        Me.GroupBox4.Controls.Add(Me.tbSUM2_265FZ)
        Me.GroupBox4.Controls.Add(Me.tbSUM1_N_265FZ)
        Me.GroupBox4.Controls.Add(Me.tbSUM1_265FZ)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(630, 175)
        Me.GroupBox4.TabIndex = 196
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 с"& _ 
    "т.2 265-ФЗ"
        '
        'tbPR_265FZ
        '
        Me.tbPR_265FZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPR_265FZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbPR_265FZ.Location = New System.Drawing.Point(243, 27)
        Me.tbPR_265FZ.Multiline = true
        Me.tbPR_265FZ.Name = "tbPR_265FZ"
        Me.tbPR_265FZ.ReadOnly = true
        Me.tbPR_265FZ.Size = New System.Drawing.Size(381, 35)
        Me.tbPR_265FZ.TabIndex = 195
        Me.tbPR_265FZ.TabStop = false
        '
        'tbSUM2_N_265FZ
        '
        Me.tbSUM2_N_265FZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbSUM2_N_265FZ.Location = New System.Drawing.Point(451, 143)
        Me.tbSUM2_N_265FZ.MaxLength = 20
        Me.tbSUM2_N_265FZ.Name = "tbSUM2_N_265FZ"
        Me.tbSUM2_N_265FZ.ReadOnly = true
        Me.tbSUM2_N_265FZ.Size = New System.Drawing.Size(173, 20)
        Me.tbSUM2_N_265FZ.TabIndex = 20
        Me.tbSUM2_N_265FZ.TabStop = false
        '
        'tbSUM2_265FZ
        '
        Me.tbSUM2_265FZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbSUM2_265FZ.Location = New System.Drawing.Point(451, 119)
        Me.tbSUM2_265FZ.MaxLength = 20
        Me.tbSUM2_265FZ.Name = "tbSUM2_265FZ"
        Me.tbSUM2_265FZ.ReadOnly = true
        Me.tbSUM2_265FZ.Size = New System.Drawing.Size(173, 20)
        Me.tbSUM2_265FZ.TabIndex = 19
        Me.tbSUM2_265FZ.TabStop = false
        '
        'tbSUM1_N_265FZ
        '
        Me.tbSUM1_N_265FZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbSUM1_N_265FZ.Location = New System.Drawing.Point(451, 93)
        Me.tbSUM1_N_265FZ.MaxLength = 20
        Me.tbSUM1_N_265FZ.Name = "tbSUM1_N_265FZ"
        Me.tbSUM1_N_265FZ.ReadOnly = true
        Me.tbSUM1_N_265FZ.Size = New System.Drawing.Size(173, 20)
        Me.tbSUM1_N_265FZ.TabIndex = 18
        Me.tbSUM1_N_265FZ.TabStop = false
        '
        'tbSUM1_265FZ
        '
        Me.tbSUM1_265FZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbSUM1_265FZ.Location = New System.Drawing.Point(451, 68)
        Me.tbSUM1_265FZ.MaxLength = 20
        Me.tbSUM1_265FZ.Name = "tbSUM1_265FZ"
        Me.tbSUM1_265FZ.ReadOnly = true
        Me.tbSUM1_265FZ.Size = New System.Drawing.Size(173, 20)
        Me.tbSUM1_265FZ.TabIndex = 17
        Me.tbSUM1_265FZ.TabStop = false
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(7, 143)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(438, 20)
        Me.Label49.TabIndex = 15
        Me.Label49.Text = "Стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(8, 118)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(437, 20)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Стоимость товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(7, 93)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(438, 20)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 68)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(437, 20)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "Стоимость товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 27)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(229, 20)
        Me.Label46.TabIndex = 11
        Me.Label46.Text = "Признак группы кодов ТН ВЭД"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.gridG44)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 405)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(630, 174)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Предоставляемые документы (графа 44)"
        '
        'gridG44
        '
        Me.gridG44.AllowUserToAddRows = false
        Me.gridG44.AllowUserToDeleteRows = false
        Me.gridG44.AllowUserToOrderColumns = true
        Me.gridG44.AllowUserToResizeRows = false
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        Me.gridG44.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gridG44.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridG44.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.gridG44.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridG44.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GTD_G44_ID, Me.G441, Me.G441_NAME, Me.G442, Me.G443})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridG44.DefaultCellStyle = DataGridViewCellStyle18
        Me.gridG44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridG44.Legend = Nothing
        Me.gridG44.Location = New System.Drawing.Point(3, 16)
        Me.gridG44.Name = "gridG44"
        Me.gridG44.ReadOnly = true
        Me.gridG44.RowHeadersWidth = 45
        Me.gridG44.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridG44.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridG44.RowsNumbering = true
        Me.gridG44.RowTemplate.Height = 19
        Me.gridG44.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridG44.Size = New System.Drawing.Size(624, 155)
        Me.gridG44.TabIndex = 22
        '
        'GTD_G44_ID
        '
        Me.GTD_G44_ID.AllowUserToSee = false
        Me.GTD_G44_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_G44_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GTD_G44_ID.DataPropertyName = "GTD_G44_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GTD_G44_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.GTD_G44_ID.HeaderText = "GTD_G44_ID"
        Me.GTD_G44_ID.IsPrimaryKey = true
        Me.GTD_G44_ID.Name = "GTD_G44_ID"
        Me.GTD_G44_ID.ReadOnly = true
        Me.GTD_G44_ID.Visible = false
        Me.GTD_G44_ID.Width = 108
        '
        'G441
        '
        Me.G441.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G441.DataPropertyName = "G441"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441.DefaultCellStyle = DataGridViewCellStyle3
        Me.G441.HeaderText = "Код вида документа"
        Me.G441.Name = "G441"
        Me.G441.ReadOnly = true
        Me.G441.Width = 140
        '
        'G441_NAME
        '
        Me.G441_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G441_NAME.DataPropertyName = "G441_NAME"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G441_NAME.DefaultCellStyle = DataGridViewCellStyle4
        Me.G441_NAME.HeaderText = "Наименование вида документа"
        Me.G441_NAME.Name = "G441_NAME"
        Me.G441_NAME.ReadOnly = true
        Me.G441_NAME.Width = 142
        '
        'G442
        '
        Me.G442.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G442.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G442.DataPropertyName = "G442"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.G442.DefaultCellStyle = DataGridViewCellStyle5
        Me.G442.HeaderText = "Номер документа"
        Me.G442.Name = "G442"
        Me.G442.ReadOnly = true
        Me.G442.Width = 126
        '
        'G443
        '
        Me.G443.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G443.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G443.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.G443.DataPropertyName = "G443"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd.MM.yyyy"
        Me.G443.DefaultCellStyle = DataGridViewCellStyle6
        Me.G443.HeaderText = "Дата документа"
        Me.G443.Name = "G443"
        Me.G443.ReadOnly = true
        Me.G443.Width = 118
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbG40_LIST)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(11, 320)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(627, 79)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Номер ДТ при помещении товара под предшествующую таможенную процедуру (графа 40)"
        '
        'tbG40_LIST
        '
        Me.tbG40_LIST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbG40_LIST.Location = New System.Drawing.Point(6, 19)
        Me.tbG40_LIST.Multiline = true
        Me.tbG40_LIST.Name = "tbG40_LIST"
        Me.tbG40_LIST.ReadOnly = true
        Me.tbG40_LIST.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbG40_LIST.Size = New System.Drawing.Size(615, 51)
        Me.tbG40_LIST.TabIndex = 20
        '
        'TabLoadInfo
        '
        Me.TabLoadInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLoadInfo.Controls.Add(Me.Label22)
        Me.TabLoadInfo.Controls.Add(Me.tbGTD_ID)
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
        Me.TabLoadInfo.Size = New System.Drawing.Size(651, 592)
        Me.TabLoadInfo.TabIndex = 3
        Me.TabLoadInfo.Text = "Информация о загрузке"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(182, 20)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "Порядковый номер ЭС"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbGTD_ID
        '
        Me.tbGTD_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbGTD_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbGTD_ID.Location = New System.Drawing.Point(196, 9)
        Me.tbGTD_ID.Name = "tbGTD_ID"
        Me.tbGTD_ID.ReadOnly = true
        Me.tbGTD_ID.Size = New System.Drawing.Size(444, 20)
        Me.tbGTD_ID.TabIndex = 64
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.tbTEL_OPER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbTEL_OPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbTEL_OPER.Location = New System.Drawing.Point(196, 125)
        Me.tbTEL_OPER.Name = "tbTEL_OPER"
        Me.tbTEL_OPER.ReadOnly = true
        Me.tbTEL_OPER.Size = New System.Drawing.Size(444, 20)
        Me.tbTEL_OPER.TabIndex = 62
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.tbOPER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbOPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbOPER.Location = New System.Drawing.Point(196, 100)
        Me.tbOPER.Name = "tbOPER"
        Me.tbOPER.ReadOnly = true
        Me.tbOPER.Size = New System.Drawing.Size(444, 20)
        Me.tbOPER.TabIndex = 60
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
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
        Me.tbD_LOAD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(196, 34)
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = true
        Me.tbD_LOAD.Size = New System.Drawing.Size(444, 20)
        Me.tbD_LOAD.TabIndex = 56
        '
        'tbVBK_STATUS_Text
        '
        Me.tbVBK_STATUS_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbVBK_STATUS_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbVBK_STATUS_Text.Location = New System.Drawing.Point(196, 67)
        Me.tbVBK_STATUS_Text.Name = "tbVBK_STATUS_Text"
        Me.tbVBK_STATUS_Text.ReadOnly = true
        Me.tbVBK_STATUS_Text.Size = New System.Drawing.Size(444, 20)
        Me.tbVBK_STATUS_Text.TabIndex = 58
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(596, 636)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 69
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = true
        '
        'FrmGTD_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(683, 666)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabGTD)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(684, 610)
        Me.Name = "FrmGTD_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Детальная информация о декларации на товары"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.TabGTD.ResumeLayout(false)
        Me.TabOSNOV.ResumeLayout(false)
        Me.GBoxOsnov.ResumeLayout(false)
        Me.GBoxOsnov.PerformLayout
        Me.TabDopInfo.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        CType(Me.gridG44,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.TabLoadInfo.ResumeLayout(false)
        Me.TabLoadInfo.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbG092 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbG097 As System.Windows.Forms.TextBox
    Friend WithEvents tbG091 As System.Windows.Forms.TextBox
    Friend WithEvents tbG090 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbNAMER As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents tbND As System.Windows.Forms.TextBox
    Friend WithEvents tbG011 As System.Windows.Forms.TextBox
    Friend WithEvents tbG0121 As System.Windows.Forms.TextBox
    Friend WithEvents tbG07 As System.Windows.Forms.TextBox
    Friend WithEvents tbG221 As System.Windows.Forms.TextBox
    Friend WithEvents tbG222 As System.Windows.Forms.TextBox
    Friend WithEvents tbG28221 As System.Windows.Forms.TextBox
    Friend WithEvents tbG28212 As System.Windows.Forms.TextBox
    Friend WithEvents tbGD0 As System.Windows.Forms.TextBox
    Friend WithEvents tbGD1 As System.Windows.Forms.TextBox
    Friend WithEvents tbDEL_FLAG As System.Windows.Forms.TextBox
    Friend WithEvents TabGTD As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents GBoxOsnov As System.Windows.Forms.GroupBox
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbG40_LIST As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbVBK_STATUS_Text As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabLoadInfo As System.Windows.Forms.TabPage
    Friend WithEvents gridG44 As BCCAS.Data.GridView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbTEL_OPER As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbOPER As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbGTD_ID As System.Windows.Forms.TextBox
    Friend WithEvents GTD_G44_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G441 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G441_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G442 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G443 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbPR_DU As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_N As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbPR1_DU As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPR_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
End Class
