<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmlDoc_Move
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
        Me.tableMain = New System.Windows.Forms.TableLayoutPanel()
        Me.txtUK = New System.Windows.Forms.Label()
        Me.gbO_ACCEPT = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtMoveDESC = New System.Windows.Forms.Label()
        Me.rb10_2 = New System.Windows.Forms.RadioButton()
        Me.rb11_5 = New System.Windows.Forms.RadioButton()
        Me.rb12_6 = New System.Windows.Forms.RadioButton()
        Me.rb13_3 = New System.Windows.Forms.RadioButton()
        Me.panelPasport7_1_1_15_1 = New System.Windows.Forms.Panel()
        Me.dtD_OFORM_PEREVOD = New System.Windows.Forms.DateTimePicker()
        Me.txtPasport = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panelPasport12_2 = New System.Windows.Forms.Panel()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.cbPasport_4 = New System.Windows.Forms.ComboBox()
        Me.cbAutoN_PS = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPasport_3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPasport_2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbPasport_1 = New System.Windows.Forms.MaskedTextBox()
        Me.cbPasport_5 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bAccept = New System.Windows.Forms.Button()
        Me.gbKB = New System.Windows.Forms.GroupBox()
        Me.dtKBDate1 = New System.Windows.Forms.DateTimePicker()
        Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.panelSynchResident = New System.Windows.Forms.Panel()
        Me.cbSynchResident = New System.Windows.Forms.CheckBox()
        Me.gbSynchResident = New System.Windows.Forms.GroupBox()
        Me.btnFindResidentExist = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtInnKpp = New System.Windows.Forms.Label()
        Me.txtOGRN = New System.Windows.Forms.Label()
        Me.txtOKPO = New System.Windows.Forms.Label()
        Me.txtBIK = New System.Windows.Forms.Label()
        Me.cmbSynchResident = New System.Windows.Forms.ComboBox()
        Me.panelDOP_SOGL = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dtD_DOP_SOGL = New System.Windows.Forms.DateTimePicker()
        Me.tbN_DOP_SOGL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tableMain.SuspendLayout()
        Me.gbO_ACCEPT.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.panelPasport7_1_1_15_1.SuspendLayout()
        Me.panelPasport12_2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gbKB.SuspendLayout()
        Me.panelSynchResident.SuspendLayout()
        Me.gbSynchResident.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panelDOP_SOGL.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableMain
        '
        Me.tableMain.AutoSize = True
        Me.tableMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tableMain.ColumnCount = 1
        Me.tableMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableMain.Controls.Add(Me.txtUK, 0, 1)
        Me.tableMain.Controls.Add(Me.gbO_ACCEPT, 0, 0)
        Me.tableMain.Controls.Add(Me.panelPasport7_1_1_15_1, 0, 2)
        Me.tableMain.Controls.Add(Me.panelPasport12_2, 0, 3)
        Me.tableMain.Controls.Add(Me.Panel3, 0, 8)
        Me.tableMain.Controls.Add(Me.gbKB, 0, 4)
        Me.tableMain.Controls.Add(Me.panelSynchResident, 0, 5)
        Me.tableMain.Controls.Add(Me.panelDOP_SOGL, 0, 7)
        Me.tableMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableMain.Location = New System.Drawing.Point(0, 0)
        Me.tableMain.Name = "tableMain"
        Me.tableMain.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tableMain.RowCount = 9
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableMain.Size = New System.Drawing.Size(620, 619)
        Me.tableMain.TabIndex = 0
        '
        'txtUK
        '
        Me.txtUK.AutoSize = True
        Me.txtUK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtUK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtUK.Location = New System.Drawing.Point(13, 134)
        Me.txtUK.Name = "txtUK"
        Me.txtUK.Size = New System.Drawing.Size(594, 16)
        Me.txtUK.TabIndex = 21
        Me.txtUK.Text = "Основные реквизиты {0}"
        Me.txtUK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbO_ACCEPT
        '
        Me.gbO_ACCEPT.Controls.Add(Me.TableLayoutPanel2)
        Me.gbO_ACCEPT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbO_ACCEPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbO_ACCEPT.Location = New System.Drawing.Point(10, 10)
        Me.gbO_ACCEPT.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
        Me.gbO_ACCEPT.Name = "gbO_ACCEPT"
        Me.gbO_ACCEPT.Size = New System.Drawing.Size(600, 103)
        Me.gbO_ACCEPT.TabIndex = 0
        Me.gbO_ACCEPT.TabStop = False
        Me.gbO_ACCEPT.Text = "Принять {0} на обслуживание на основании пункта Инструкции Банка России № 181-И:"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtMoveDESC, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rb10_2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rb11_5, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rb12_6, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rb13_3, 3, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 43.02325!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 56.97675!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(594, 84)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtMoveDESC
        '
        Me.txtMoveDESC.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtMoveDESC, 4)
        Me.txtMoveDESC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtMoveDESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtMoveDESC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtMoveDESC.Location = New System.Drawing.Point(3, 56)
        Me.txtMoveDESC.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.txtMoveDESC.Name = "txtMoveDESC"
        Me.txtMoveDESC.Size = New System.Drawing.Size(588, 26)
        Me.txtMoveDESC.TabIndex = 3
        Me.txtMoveDESC.Text = "Перевод контракта (кредитного договора) на обслуживание в новый банк УК, в случае" &
    " снятия с учета контракта (кредитного договора) по основаниям, указанным в подпу" &
    "нкте 6.1.1"
        '
        'rb10_2
        '
        Me.rb10_2.AutoSize = True
        Me.rb10_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb10_2.Location = New System.Drawing.Point(5, 15)
        Me.rb10_2.Margin = New System.Windows.Forms.Padding(5, 15, 3, 3)
        Me.rb10_2.Name = "rb10_2"
        Me.rb10_2.Size = New System.Drawing.Size(46, 17)
        Me.rb10_2.TabIndex = 2
        Me.rb10_2.Text = "10.2"
        Me.rb10_2.UseVisualStyleBackColor = True
        '
        'rb11_5
        '
        Me.rb11_5.AutoSize = True
        Me.rb11_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb11_5.Location = New System.Drawing.Point(123, 15)
        Me.rb11_5.Margin = New System.Windows.Forms.Padding(5, 15, 3, 3)
        Me.rb11_5.Name = "rb11_5"
        Me.rb11_5.Size = New System.Drawing.Size(46, 17)
        Me.rb11_5.TabIndex = 1
        Me.rb11_5.Text = "11.5"
        Me.rb11_5.UseVisualStyleBackColor = True
        '
        'rb12_6
        '
        Me.rb12_6.AutoSize = True
        Me.rb12_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb12_6.Location = New System.Drawing.Point(241, 15)
        Me.rb12_6.Margin = New System.Windows.Forms.Padding(5, 15, 3, 3)
        Me.rb12_6.Name = "rb12_6"
        Me.rb12_6.Size = New System.Drawing.Size(46, 17)
        Me.rb12_6.TabIndex = 3
        Me.rb12_6.Text = "12.6"
        Me.rb12_6.UseVisualStyleBackColor = True
        '
        'rb13_3
        '
        Me.rb13_3.AutoSize = True
        Me.rb13_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb13_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rb13_3.Location = New System.Drawing.Point(359, 15)
        Me.rb13_3.Margin = New System.Windows.Forms.Padding(5, 15, 3, 3)
        Me.rb13_3.Name = "rb13_3"
        Me.rb13_3.Size = New System.Drawing.Size(46, 17)
        Me.rb13_3.TabIndex = 4
        Me.rb13_3.Text = "13.3"
        Me.rb13_3.UseVisualStyleBackColor = True
        '
        'panelPasport7_1_1_15_1
        '
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.dtD_OFORM_PEREVOD)
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.txtPasport)
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.txtDate)
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.Label25)
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.Label3)
        Me.panelPasport7_1_1_15_1.Controls.Add(Me.Label4)
        Me.panelPasport7_1_1_15_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPasport7_1_1_15_1.Location = New System.Drawing.Point(10, 150)
        Me.panelPasport7_1_1_15_1.Margin = New System.Windows.Forms.Padding(0)
        Me.panelPasport7_1_1_15_1.MaximumSize = New System.Drawing.Size(600, 62)
        Me.panelPasport7_1_1_15_1.MinimumSize = New System.Drawing.Size(600, 62)
        Me.panelPasport7_1_1_15_1.Name = "panelPasport7_1_1_15_1"
        Me.panelPasport7_1_1_15_1.Size = New System.Drawing.Size(600, 62)
        Me.panelPasport7_1_1_15_1.TabIndex = 2
        '
        'dtD_OFORM_PEREVOD
        '
        Me.dtD_OFORM_PEREVOD.Location = New System.Drawing.Point(205, 39)
        Me.dtD_OFORM_PEREVOD.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtD_OFORM_PEREVOD.MinDate = New Date(2012, 10, 1, 0, 0, 0, 0)
        Me.dtD_OFORM_PEREVOD.Name = "dtD_OFORM_PEREVOD"
        Me.dtD_OFORM_PEREVOD.Size = New System.Drawing.Size(153, 20)
        Me.dtD_OFORM_PEREVOD.TabIndex = 3
        Me.dtD_OFORM_PEREVOD.Value = New Date(2012, 10, 1, 0, 0, 0, 0)
        '
        'txtPasport
        '
        Me.txtPasport.AutoSize = True
        Me.txtPasport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPasport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtPasport.Location = New System.Drawing.Point(202, 14)
        Me.txtPasport.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPasport.Name = "txtPasport"
        Me.txtPasport.Size = New System.Drawing.Size(135, 13)
        Me.txtPasport.TabIndex = 28
        Me.txtPasport.Text = "11112222/0505/2012/5/1"
        '
        'txtDate
        '
        Me.txtDate.AutoSize = True
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtDate.Location = New System.Drawing.Point(397, 14)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(65, 13)
        Me.txtDate.TabIndex = 27
        Me.txtDate.Text = "14/05/2012"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 41)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(177, 13)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "Дата принятия на обслуживание:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Уникальный номер:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(376, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "от"
        '
        'panelPasport12_2
        '
        Me.panelPasport12_2.Controls.Add(Me.dtDate)
        Me.panelPasport12_2.Controls.Add(Me.cbPasport_4)
        Me.panelPasport12_2.Controls.Add(Me.cbAutoN_PS)
        Me.panelPasport12_2.Controls.Add(Me.Label20)
        Me.panelPasport12_2.Controls.Add(Me.Label18)
        Me.panelPasport12_2.Controls.Add(Me.txtPasport_3)
        Me.panelPasport12_2.Controls.Add(Me.Label16)
        Me.panelPasport12_2.Controls.Add(Me.txtPasport_2)
        Me.panelPasport12_2.Controls.Add(Me.Label14)
        Me.panelPasport12_2.Controls.Add(Me.tbPasport_1)
        Me.panelPasport12_2.Controls.Add(Me.cbPasport_5)
        Me.panelPasport12_2.Controls.Add(Me.Label12)
        Me.panelPasport12_2.Controls.Add(Me.Label8)
        Me.panelPasport12_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPasport12_2.Location = New System.Drawing.Point(10, 212)
        Me.panelPasport12_2.Margin = New System.Windows.Forms.Padding(0)
        Me.panelPasport12_2.MaximumSize = New System.Drawing.Size(600, 62)
        Me.panelPasport12_2.MinimumSize = New System.Drawing.Size(600, 62)
        Me.panelPasport12_2.Name = "panelPasport12_2"
        Me.panelPasport12_2.Size = New System.Drawing.Size(600, 62)
        Me.panelPasport12_2.TabIndex = 2
        '
        'dtDate
        '
        Me.dtDate.CustomFormat = "dd/MM/yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(479, 11)
        Me.dtDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtDate.MinDate = New Date(2012, 10, 1, 0, 0, 0, 0)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(111, 20)
        Me.dtDate.TabIndex = 3
        Me.dtDate.Value = New Date(2019, 1, 1, 0, 0, 0, 0)
        '
        'cbPasport_4
        '
        Me.cbPasport_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_4.DisplayMember = "KOD"
        Me.cbPasport_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_4.DropDownWidth = 43
        Me.cbPasport_4.FormattingEnabled = True
        Me.cbPasport_4.Location = New System.Drawing.Point(311, 11)
        Me.cbPasport_4.Name = "cbPasport_4"
        Me.cbPasport_4.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_4.TabIndex = 5
        Me.cbPasport_4.ValueMember = "KOD"
        '
        'cbAutoN_PS
        '
        Me.cbAutoN_PS.AutoSize = True
        Me.cbAutoN_PS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbAutoN_PS.Location = New System.Drawing.Point(135, 42)
        Me.cbAutoN_PS.Name = "cbAutoN_PS"
        Me.cbAutoN_PS.Size = New System.Drawing.Size(350, 17)
        Me.cbAutoN_PS.TabIndex = 7
        Me.cbAutoN_PS.Text = "Получить новый рекомендованый системой уникальный номер"
        Me.cbAutoN_PS.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(359, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 20)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "/"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(295, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 20)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "/"
        '
        'txtPasport_3
        '
        Me.txtPasport_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPasport_3.AutoSize = True
        Me.txtPasport_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPasport_3.Location = New System.Drawing.Point(265, 15)
        Me.txtPasport_3.Name = "txtPasport_3"
        Me.txtPasport_3.Size = New System.Drawing.Size(31, 13)
        Me.txtPasport_3.TabIndex = 41
        Me.txtPasport_3.Text = "0000"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(253, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 20)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "/"
        '
        'txtPasport_2
        '
        Me.txtPasport_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPasport_2.AutoSize = True
        Me.txtPasport_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPasport_2.Location = New System.Drawing.Point(223, 15)
        Me.txtPasport_2.Name = "txtPasport_2"
        Me.txtPasport_2.Size = New System.Drawing.Size(31, 13)
        Me.txtPasport_2.TabIndex = 39
        Me.txtPasport_2.Text = "3328"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Уникальный номер:"
        '
        'tbPasport_1
        '
        Me.tbPasport_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_1.HidePromptOnLeave = True
        Me.tbPasport_1.Location = New System.Drawing.Point(135, 12)
        Me.tbPasport_1.Mask = "000000>A0"
        Me.tbPasport_1.Name = "tbPasport_1"
        Me.tbPasport_1.ResetOnPrompt = False
        Me.tbPasport_1.ResetOnSpace = False
        Me.tbPasport_1.Size = New System.Drawing.Size(71, 20)
        Me.tbPasport_1.TabIndex = 4
        Me.tbPasport_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbPasport_5
        '
        Me.cbPasport_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_5.FormattingEnabled = True
        Me.cbPasport_5.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cbPasport_5.Location = New System.Drawing.Point(375, 11)
        Me.cbPasport_5.Name = "cbPasport_5"
        Me.cbPasport_5.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_5.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(211, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 20)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "/"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(453, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "от"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.bCancel)
        Me.Panel3.Controls.Add(Me.bAccept)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 546)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.MinimumSize = New System.Drawing.Size(600, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Panel3.Size = New System.Drawing.Size(600, 73)
        Me.Panel3.TabIndex = 100
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(505, 27)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 15)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(96, 33)
        Me.bCancel.TabIndex = 101
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bAccept
        '
        Me.bAccept.Location = New System.Drawing.Point(370, 27)
        Me.bAccept.Name = "bAccept"
        Me.bAccept.Size = New System.Drawing.Size(129, 33)
        Me.bAccept.TabIndex = 100
        Me.bAccept.Text = "Принять"
        Me.bAccept.UseVisualStyleBackColor = True
        '
        'gbKB
        '
        Me.gbKB.Controls.Add(Me.dtKBDate1)
        Me.gbKB.Controls.Add(Me.cbKBPr1)
        Me.gbKB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbKB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKB.Location = New System.Drawing.Point(10, 284)
        Me.gbKB.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
        Me.gbKB.Name = "gbKB"
        Me.gbKB.Size = New System.Drawing.Size(600, 66)
        Me.gbKB.TabIndex = 39
        Me.gbKB.TabStop = False
        Me.gbKB.Text = "Способ и дата представления резидентом документов для принятия на обслуживание {0" &
    "}"
        '
        'dtKBDate1
        '
        Me.dtKBDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dtKBDate1.Location = New System.Drawing.Point(437, 32)
        Me.dtKBDate1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtKBDate1.MinDate = New Date(2012, 10, 1, 0, 0, 0, 0)
        Me.dtKBDate1.Name = "dtKBDate1"
        Me.dtKBDate1.Size = New System.Drawing.Size(153, 20)
        Me.dtKBDate1.TabIndex = 11
        Me.dtKBDate1.Value = New Date(2012, 10, 1, 0, 0, 0, 0)
        '
        'cbKBPr1
        '
        Me.cbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbKBPr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbKBPr1.FormattingEnabled = True
        Me.cbKBPr1.Items.AddRange(New Object() {"1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде"})
        Me.cbKBPr1.Location = New System.Drawing.Point(9, 31)
        Me.cbKBPr1.Name = "cbKBPr1"
        Me.cbKBPr1.Size = New System.Drawing.Size(399, 21)
        Me.cbKBPr1.TabIndex = 10
        '
        'panelSynchResident
        '
        Me.panelSynchResident.Controls.Add(Me.cbSynchResident)
        Me.panelSynchResident.Controls.Add(Me.gbSynchResident)
        Me.panelSynchResident.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSynchResident.Location = New System.Drawing.Point(10, 357)
        Me.panelSynchResident.Margin = New System.Windows.Forms.Padding(0)
        Me.panelSynchResident.Name = "panelSynchResident"
        Me.panelSynchResident.Size = New System.Drawing.Size(600, 112)
        Me.panelSynchResident.TabIndex = 40
        '
        'cbSynchResident
        '
        Me.cbSynchResident.AutoSize = True
        Me.cbSynchResident.Checked = True
        Me.cbSynchResident.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSynchResident.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSynchResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbSynchResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbSynchResident.Location = New System.Drawing.Point(9, 11)
        Me.cbSynchResident.Name = "cbSynchResident"
        Me.cbSynchResident.Size = New System.Drawing.Size(269, 17)
        Me.cbSynchResident.TabIndex = 40
        Me.cbSynchResident.Text = "Сопоставить с существующим Клиентом Банка"
        Me.cbSynchResident.UseVisualStyleBackColor = True
        '
        'gbSynchResident
        '
        Me.gbSynchResident.Controls.Add(Me.btnFindResidentExist)
        Me.gbSynchResident.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbSynchResident.Controls.Add(Me.cmbSynchResident)
        Me.gbSynchResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbSynchResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSynchResident.Location = New System.Drawing.Point(0, 12)
        Me.gbSynchResident.Name = "gbSynchResident"
        Me.gbSynchResident.Padding = New System.Windows.Forms.Padding(3, 3, 3, 8)
        Me.gbSynchResident.Size = New System.Drawing.Size(600, 97)
        Me.gbSynchResident.TabIndex = 40
        Me.gbSynchResident.TabStop = False
        '
        'btnFindResidentExist
        '
        Me.btnFindResidentExist.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResidentExist.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResidentExist.Location = New System.Drawing.Point(568, 29)
        Me.btnFindResidentExist.Name = "btnFindResidentExist"
        Me.btnFindResidentExist.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResidentExist.TabIndex = 42
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.txtInnKpp)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtOGRN)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtOKPO)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtBIK)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FlowLayoutPanel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 74)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(594, 15)
        Me.FlowLayoutPanel1.TabIndex = 7
        '
        'txtInnKpp
        '
        Me.txtInnKpp.AutoSize = True
        Me.txtInnKpp.Location = New System.Drawing.Point(3, 1)
        Me.txtInnKpp.Margin = New System.Windows.Forms.Padding(3, 1, 10, 1)
        Me.txtInnKpp.Name = "txtInnKpp"
        Me.txtInnKpp.Size = New System.Drawing.Size(71, 13)
        Me.txtInnKpp.TabIndex = 5
        Me.txtInnKpp.Text = "ИНН / КПП: "
        Me.txtInnKpp.Visible = False
        '
        'txtOGRN
        '
        Me.txtOGRN.AutoSize = True
        Me.txtOGRN.Location = New System.Drawing.Point(87, 1)
        Me.txtOGRN.Margin = New System.Windows.Forms.Padding(3, 1, 10, 1)
        Me.txtOGRN.Name = "txtOGRN"
        Me.txtOGRN.Size = New System.Drawing.Size(42, 13)
        Me.txtOGRN.TabIndex = 6
        Me.txtOGRN.Text = "ОГРН: "
        Me.txtOGRN.Visible = False
        '
        'txtOKPO
        '
        Me.txtOKPO.AutoSize = True
        Me.txtOKPO.Location = New System.Drawing.Point(142, 1)
        Me.txtOKPO.Margin = New System.Windows.Forms.Padding(3, 1, 10, 1)
        Me.txtOKPO.Name = "txtOKPO"
        Me.txtOKPO.Size = New System.Drawing.Size(44, 13)
        Me.txtOKPO.TabIndex = 4
        Me.txtOKPO.Text = "ОКПО: "
        Me.txtOKPO.Visible = False
        '
        'txtBIK
        '
        Me.txtBIK.AutoSize = True
        Me.txtBIK.Location = New System.Drawing.Point(199, 1)
        Me.txtBIK.Margin = New System.Windows.Forms.Padding(3, 1, 10, 1)
        Me.txtBIK.Name = "txtBIK"
        Me.txtBIK.Size = New System.Drawing.Size(139, 13)
        Me.txtBIK.TabIndex = 7
        Me.txtBIK.Text = "Базовый идентификатор: "
        Me.txtBIK.Visible = False
        '
        'cmbSynchResident
        '
        Me.cmbSynchResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSynchResident.DisplayMember = "NAMER"
        Me.cmbSynchResident.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSynchResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSynchResident.FormattingEnabled = True
        Me.cmbSynchResident.Location = New System.Drawing.Point(9, 30)
        Me.cmbSynchResident.Name = "cmbSynchResident"
        Me.cmbSynchResident.Size = New System.Drawing.Size(553, 21)
        Me.cmbSynchResident.TabIndex = 41
        Me.cmbSynchResident.ValueMember = "RESIDENT_ID"
        '
        'panelDOP_SOGL
        '
        Me.panelDOP_SOGL.Controls.Add(Me.GroupBox3)
        Me.panelDOP_SOGL.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelDOP_SOGL.Location = New System.Drawing.Point(10, 469)
        Me.panelDOP_SOGL.Margin = New System.Windows.Forms.Padding(0)
        Me.panelDOP_SOGL.Name = "panelDOP_SOGL"
        Me.panelDOP_SOGL.Size = New System.Drawing.Size(600, 77)
        Me.panelDOP_SOGL.TabIndex = 43
        Me.panelDOP_SOGL.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtD_DOP_SOGL)
        Me.GroupBox3.Controls.Add(Me.tbN_DOP_SOGL)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 62)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Укажите номер и дату дополнительного соглашения Контракта (Договора)"
        '
        'dtD_DOP_SOGL
        '
        Me.dtD_DOP_SOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.dtD_DOP_SOGL.Location = New System.Drawing.Point(437, 30)
        Me.dtD_DOP_SOGL.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtD_DOP_SOGL.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtD_DOP_SOGL.Name = "dtD_DOP_SOGL"
        Me.dtD_DOP_SOGL.Size = New System.Drawing.Size(153, 20)
        Me.dtD_DOP_SOGL.TabIndex = 2
        Me.dtD_DOP_SOGL.Value = New Date(2012, 10, 1, 0, 0, 0, 0)
        '
        'tbN_DOP_SOGL
        '
        Me.tbN_DOP_SOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_DOP_SOGL.Location = New System.Drawing.Point(59, 29)
        Me.tbN_DOP_SOGL.MaxLength = 100
        Me.tbN_DOP_SOGL.Name = "tbN_DOP_SOGL"
        Me.tbN_DOP_SOGL.Size = New System.Drawing.Size(295, 20)
        Me.tbN_DOP_SOGL.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(392, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Дата: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Номер: "
        '
        'FrmXmlDoc_Move
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(620, 619)
        Me.Controls.Add(Me.tableMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmXmlDoc_Move"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Принятие контракта (кредитного договора) на обслуживание"
        Me.tableMain.ResumeLayout(False)
        Me.tableMain.PerformLayout()
        Me.gbO_ACCEPT.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.panelPasport7_1_1_15_1.ResumeLayout(False)
        Me.panelPasport7_1_1_15_1.PerformLayout()
        Me.panelPasport12_2.ResumeLayout(False)
        Me.panelPasport12_2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.gbKB.ResumeLayout(False)
        Me.panelSynchResident.ResumeLayout(False)
        Me.panelSynchResident.PerformLayout()
        Me.gbSynchResident.ResumeLayout(False)
        Me.gbSynchResident.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.panelDOP_SOGL.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tableMain As TableLayoutPanel
    Friend WithEvents gbO_ACCEPT As GroupBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents rb12_6 As RadioButton
    Friend WithEvents rb11_5 As RadioButton
    Friend WithEvents txtMoveDESC As Label
    Friend WithEvents txtUK As Label
    Friend WithEvents panelPasport7_1_1_15_1 As Panel
    Friend WithEvents txtPasport As Label
    Friend WithEvents txtDate As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents panelPasport12_2 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents tbPasport_1 As MaskedTextBox
    Friend WithEvents cbPasport_5 As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cbAutoN_PS As CheckBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtPasport_3 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtPasport_2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents gbKB As GroupBox
    Friend WithEvents cbKBPr1 As ComboBox
    Friend WithEvents dtKBDate1 As DateTimePicker
    Friend WithEvents cbPasport_4 As ComboBox
    Friend WithEvents dtD_OFORM_PEREVOD As DateTimePicker
    Friend WithEvents bAccept As Button
    Friend WithEvents bCancel As Button
    Friend WithEvents dtDate As DateTimePicker
    Friend WithEvents gbSynchResident As GroupBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents txtInnKpp As Label
    Friend WithEvents txtOGRN As Label
    Friend WithEvents txtOKPO As Label
    Friend WithEvents txtBIK As Label
    Friend WithEvents cmbSynchResident As ComboBox
    Friend WithEvents cbSynchResident As CheckBox
    Friend WithEvents panelSynchResident As Panel
    Friend WithEvents panelDOP_SOGL As Panel
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents dtD_DOP_SOGL As DateTimePicker
    Friend WithEvents tbN_DOP_SOGL As TextBox
    Friend WithEvents btnFindResidentExist As Button
    Friend WithEvents rb13_3 As RadioButton
    Friend WithEvents rb10_2 As RadioButton
End Class
