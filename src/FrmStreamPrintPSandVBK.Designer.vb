Partial Class FrmStreamPrintPSandVBK
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbD_OFORM_PEREVOD_END As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OFORM_PEREVOD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tbD_PS_MOD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbD_PS_MOD_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkCreateDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents lbFormat As System.Windows.Forms.Label
    Friend WithEvents RadiobtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnXLS As System.Windows.Forms.RadioButton
    Friend WithEvents lbCopies As System.Windows.Forms.Label
    Friend WithEvents gbMakeDoc As System.Windows.Forms.GroupBox
    Friend WithEvents chkVBKxml As System.Windows.Forms.CheckBox
    Friend WithEvents nudCopies As System.Windows.Forms.NumericUpDown
#Region " Windows Form Designer generated code "

    'Обязательно для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура требуется для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Forms. 
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStreamPrintPSandVBK))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbD_PS_MOD_END = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbD_PS_MOD_BEG = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbD_OFORM_PEREVOD_END = New System.Windows.Forms.TextBox
        Me.tbD_OFORM_PEREVOD_BEG = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.RadiobtnClosePS = New System.Windows.Forms.RadioButton
        Me.RadiobtnOpenPS = New System.Windows.Forms.RadioButton
        Me.RadiobtnAllPS = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbD_CLOSE_PO = New System.Windows.Forms.TextBox
        Me.tbD_CLOSE_C = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbD_KONTR_PO = New System.Windows.Forms.TextBox
        Me.tbD_KONTR_C = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.gbNomerPS = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbN_PS_END = New System.Windows.Forms.TextBox
        Me.tbN_PS_BEG = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.lbN_PS_PO = New System.Windows.Forms.Label
        Me.lbN_PS_C = New System.Windows.Forms.Label
        Me.GridPrintDoc = New System.Windows.Forms.DataGrid
        Me.BtnFilter = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.TTForcmbKodContract = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ChkPrintVBK = New System.Windows.Forms.CheckBox
        Me.ChkPrintPS = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbCopies = New System.Windows.Forms.Label
        Me.nudCopies = New System.Windows.Forms.NumericUpDown
        Me.RadiobtnXLS = New System.Windows.Forms.RadioButton
        Me.RadiobtnPDF = New System.Windows.Forms.RadioButton
        Me.lbFormat = New System.Windows.Forms.Label
        Me.chkCreateDirectory = New System.Windows.Forms.CheckBox
        Me.RadiobtnDOC = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbPathToFile = New System.Windows.Forms.TextBox
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.ChkPrintToFile = New System.Windows.Forms.CheckBox
        Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnUnSelectAll = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.gbMakeDoc = New System.Windows.Forms.GroupBox
        Me.chkVBKxml = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.gbNomerPS.SuspendLayout()
        CType(Me.GridPrintDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMakeDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbD_PS_MOD_END)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.tbD_PS_MOD_BEG)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnFindG)
        Me.GroupBox1.Controls.Add(Me.cmbGroups)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbD_OFORM_PEREVOD_END)
        Me.GroupBox1.Controls.Add(Me.tbD_OFORM_PEREVOD_BEG)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.RadiobtnClosePS)
        Me.GroupBox1.Controls.Add(Me.RadiobtnOpenPS)
        Me.GroupBox1.Controls.Add(Me.RadiobtnAllPS)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbD_CLOSE_PO)
        Me.GroupBox1.Controls.Add(Me.tbD_CLOSE_C)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.tbD_KONTR_PO)
        Me.GroupBox1.Controls.Add(Me.tbD_KONTR_C)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.gbNomerPS)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(668, 275)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации "
        '
        'tbD_PS_MOD_END
        '
        Me.tbD_PS_MOD_END.Location = New System.Drawing.Point(568, 208)
        Me.tbD_PS_MOD_END.MaxLength = 10
        Me.tbD_PS_MOD_END.Name = "tbD_PS_MOD_END"
        Me.tbD_PS_MOD_END.Size = New System.Drawing.Size(84, 20)
        Me.tbD_PS_MOD_END.TabIndex = 69
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(538, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 20)
        Me.Label20.TabIndex = 68
        Me.Label20.Text = "по"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PS_MOD_BEG
        '
        Me.tbD_PS_MOD_BEG.Location = New System.Drawing.Point(441, 208)
        Me.tbD_PS_MOD_BEG.MaxLength = 10
        Me.tbD_PS_MOD_BEG.Name = "tbD_PS_MOD_BEG"
        Me.tbD_PS_MOD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS_MOD_BEG.TabIndex = 67
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(419, 208)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 20)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "с"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 34)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Дата последнего внесения изменений в раздел I «Учётная информация» / Дата послед" & _
            "него переоформления ПС"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(627, 16)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 64
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(192, 17)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(428, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(176, 21)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(419, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 20)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "с"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(419, 158)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 20)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "с"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(419, 183)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 20)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "с"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(538, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OFORM_PEREVOD_END
        '
        Me.tbD_OFORM_PEREVOD_END.Location = New System.Drawing.Point(568, 183)
        Me.tbD_OFORM_PEREVOD_END.MaxLength = 10
        Me.tbD_OFORM_PEREVOD_END.Name = "tbD_OFORM_PEREVOD_END"
        Me.tbD_OFORM_PEREVOD_END.Size = New System.Drawing.Size(84, 20)
        Me.tbD_OFORM_PEREVOD_END.TabIndex = 12
        '
        'tbD_OFORM_PEREVOD_BEG
        '
        Me.tbD_OFORM_PEREVOD_BEG.Location = New System.Drawing.Point(441, 183)
        Me.tbD_OFORM_PEREVOD_BEG.MaxLength = 10
        Me.tbD_OFORM_PEREVOD_BEG.Name = "tbD_OFORM_PEREVOD_BEG"
        Me.tbD_OFORM_PEREVOD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_OFORM_PEREVOD_BEG.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(400, 20)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Дата принятия УК ( ПС ) при переводе"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadiobtnClosePS
        '
        Me.RadiobtnClosePS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnClosePS.Location = New System.Drawing.Point(441, 250)
        Me.RadiobtnClosePS.Name = "RadiobtnClosePS"
        Me.RadiobtnClosePS.Size = New System.Drawing.Size(207, 20)
        Me.RadiobtnClosePS.TabIndex = 15
        Me.RadiobtnClosePS.Text = "Снятые с учёта / Закрытые"
        '
        'RadiobtnOpenPS
        '
        Me.RadiobtnOpenPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOpenPS.Location = New System.Drawing.Point(175, 250)
        Me.RadiobtnOpenPS.Name = "RadiobtnOpenPS"
        Me.RadiobtnOpenPS.Size = New System.Drawing.Size(233, 20)
        Me.RadiobtnOpenPS.TabIndex = 14
        Me.RadiobtnOpenPS.Text = "Состоящие на учёте / Открытые"
        '
        'RadiobtnAllPS
        '
        Me.RadiobtnAllPS.Checked = True
        Me.RadiobtnAllPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnAllPS.Location = New System.Drawing.Point(44, 250)
        Me.RadiobtnAllPS.Name = "RadiobtnAllPS"
        Me.RadiobtnAllPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadiobtnAllPS.Size = New System.Drawing.Size(84, 20)
        Me.RadiobtnAllPS.TabIndex = 13
        Me.RadiobtnAllPS.TabStop = True
        Me.RadiobtnAllPS.Text = "Все"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(538, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 20)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "по"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE_PO
        '
        Me.tbD_CLOSE_PO.Location = New System.Drawing.Point(568, 158)
        Me.tbD_CLOSE_PO.MaxLength = 10
        Me.tbD_CLOSE_PO.Name = "tbD_CLOSE_PO"
        Me.tbD_CLOSE_PO.Size = New System.Drawing.Size(84, 20)
        Me.tbD_CLOSE_PO.TabIndex = 10
        '
        'tbD_CLOSE_C
        '
        Me.tbD_CLOSE_C.Location = New System.Drawing.Point(441, 158)
        Me.tbD_CLOSE_C.MaxLength = 10
        Me.tbD_CLOSE_C.Name = "tbD_CLOSE_C"
        Me.tbD_CLOSE_C.Size = New System.Drawing.Size(80, 20)
        Me.tbD_CLOSE_C.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 158)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(400, 20)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Дата снятия с учёта контракта (договора) / Дата закрытия ПС"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_KONTR_PO
        '
        Me.tbD_KONTR_PO.Location = New System.Drawing.Point(568, 133)
        Me.tbD_KONTR_PO.MaxLength = 10
        Me.tbD_KONTR_PO.Name = "tbD_KONTR_PO"
        Me.tbD_KONTR_PO.Size = New System.Drawing.Size(84, 20)
        Me.tbD_KONTR_PO.TabIndex = 8
        '
        'tbD_KONTR_C
        '
        Me.tbD_KONTR_C.Location = New System.Drawing.Point(441, 133)
        Me.tbD_KONTR_C.MaxLength = 10
        Me.tbD_KONTR_C.Name = "tbD_KONTR_C"
        Me.tbD_KONTR_C.Size = New System.Drawing.Size(80, 20)
        Me.tbD_KONTR_C.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(538, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "по"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Дата подписания контракта"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(192, 44)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(428, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 21)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbNomerPS
        '
        Me.gbNomerPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNomerPS.Controls.Add(Me.Label18)
        Me.gbNomerPS.Controls.Add(Me.Label17)
        Me.gbNomerPS.Controls.Add(Me.tbN_PS_END)
        Me.gbNomerPS.Controls.Add(Me.tbN_PS_BEG)
        Me.gbNomerPS.Controls.Add(Me.Label4)
        Me.gbNomerPS.Controls.Add(Me.cmbKodContract)
        Me.gbNomerPS.Controls.Add(Me.Label7)
        Me.gbNomerPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbNomerPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbNomerPS.Location = New System.Drawing.Point(8, 65)
        Me.gbNomerPS.Name = "gbNomerPS"
        Me.gbNomerPS.Size = New System.Drawing.Size(652, 64)
        Me.gbNomerPS.TabIndex = 3
        Me.gbNomerPS.TabStop = False
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(374, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 20)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "по"
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(255, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 20)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "с"
        '
        'tbN_PS_END
        '
        Me.tbN_PS_END.Location = New System.Drawing.Point(404, 38)
        Me.tbN_PS_END.MaxLength = 8
        Me.tbN_PS_END.Name = "tbN_PS_END"
        Me.tbN_PS_END.Size = New System.Drawing.Size(80, 20)
        Me.tbN_PS_END.TabIndex = 6
        '
        'tbN_PS_BEG
        '
        Me.tbN_PS_BEG.Location = New System.Drawing.Point(277, 38)
        Me.tbN_PS_BEG.MaxLength = 8
        Me.tbN_PS_BEG.Name = "tbN_PS_BEG"
        Me.tbN_PS_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbN_PS_BEG.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(241, 20)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Номер УК ( ПС ) (1-8 разряд)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(184, 11)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(460, 21)
        Me.cmbKodContract.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Тип контракта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(627, 43)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'lbN_PS_PO
        '
        Me.lbN_PS_PO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_PS_PO.Location = New System.Drawing.Point(542, 15)
        Me.lbN_PS_PO.Name = "lbN_PS_PO"
        Me.lbN_PS_PO.Size = New System.Drawing.Size(112, 20)
        Me.lbN_PS_PO.TabIndex = 17
        Me.lbN_PS_PO.Text = "/ 9999 / 9999 / 9 / 0"
        Me.lbN_PS_PO.Visible = False
        '
        'lbN_PS_C
        '
        Me.lbN_PS_C.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_PS_C.Location = New System.Drawing.Point(543, 15)
        Me.lbN_PS_C.Name = "lbN_PS_C"
        Me.lbN_PS_C.Size = New System.Drawing.Size(116, 20)
        Me.lbN_PS_C.TabIndex = 14
        Me.lbN_PS_C.Text = "/ 0000 / 0000 / 1 / 0"
        Me.lbN_PS_C.Visible = False
        '
        'GridPrintDoc
        '
        Me.GridPrintDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridPrintDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPrintDoc.BackColor = System.Drawing.Color.White
        Me.GridPrintDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridPrintDoc.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridPrintDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridPrintDoc.CaptionVisible = False
        Me.GridPrintDoc.DataMember = ""
        Me.GridPrintDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridPrintDoc.ForeColor = System.Drawing.Color.Black
        Me.GridPrintDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridPrintDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridPrintDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridPrintDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridPrintDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridPrintDoc.Location = New System.Drawing.Point(8, 468)
        Me.GridPrintDoc.Name = "GridPrintDoc"
        Me.GridPrintDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridPrintDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridPrintDoc.ReadOnly = True
        Me.GridPrintDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridPrintDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridPrintDoc.Size = New System.Drawing.Size(668, 136)
        Me.GridPrintDoc.TabIndex = 26
        Me.GridPrintDoc.TabStop = False
        '
        'BtnFilter
        '
        Me.BtnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnFilter.Location = New System.Drawing.Point(7, 607)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(200, 23)
        Me.BtnFilter.TabIndex = 27
        Me.BtnFilter.Text = "Применить условия отбора"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(424, 607)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(200, 23)
        Me.BtnClear.TabIndex = 29
        Me.BtnClear.Text = "Очистить условия отбора"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(424, 637)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(200, 23)
        Me.BtnExit.TabIndex = 32
        Me.BtnExit.Text = "Закрыть"
        '
        'TTForcmbKodContract
        '
        Me.TTForcmbKodContract.AutoPopDelay = 15000
        Me.TTForcmbKodContract.InitialDelay = 500
        Me.TTForcmbKodContract.ReshowDelay = 100
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 637)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(200, 23)
        Me.btnPrint.TabIndex = 30
        Me.btnPrint.Text = "Выполнить"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkPrintVBK)
        Me.GroupBox2.Controls.Add(Me.ChkPrintPS)
        Me.GroupBox2.Controls.Add(Me.lbN_PS_PO)
        Me.GroupBox2.Controls.Add(Me.lbN_PS_C)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(668, 38)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Печать документов"
        '
        'ChkPrintVBK
        '
        Me.ChkPrintVBK.Checked = True
        Me.ChkPrintVBK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintVBK.Location = New System.Drawing.Point(441, 15)
        Me.ChkPrintVBK.Name = "ChkPrintVBK"
        Me.ChkPrintVBK.Size = New System.Drawing.Size(121, 20)
        Me.ChkPrintVBK.TabIndex = 18
        Me.ChkPrintVBK.Text = "Печатать ВБК"
        '
        'ChkPrintPS
        '
        Me.ChkPrintPS.Checked = True
        Me.ChkPrintPS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintPS.Location = New System.Drawing.Point(8, 15)
        Me.ChkPrintPS.Name = "ChkPrintPS"
        Me.ChkPrintPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintPS.Size = New System.Drawing.Size(415, 20)
        Me.ChkPrintPS.TabIndex = 17
        Me.ChkPrintPS.Text = "Печатать раздел I «Учётная информация» ВБК / Печатать ПС"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lbCopies)
        Me.GroupBox3.Controls.Add(Me.nudCopies)
        Me.GroupBox3.Controls.Add(Me.RadiobtnXLS)
        Me.GroupBox3.Controls.Add(Me.RadiobtnPDF)
        Me.GroupBox3.Controls.Add(Me.lbFormat)
        Me.GroupBox3.Controls.Add(Me.chkCreateDirectory)
        Me.GroupBox3.Controls.Add(Me.RadiobtnDOC)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.tbPathToFile)
        Me.GroupBox3.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox3.Controls.Add(Me.ChkPrintToFile)
        Me.GroupBox3.Controls.Add(Me.ChkPrintToPrinter)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 363)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(668, 100)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Способы печати/формирования документов"
        '
        'lbCopies
        '
        Me.lbCopies.AutoSize = True
        Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopies.Location = New System.Drawing.Point(168, 21)
        Me.lbCopies.Name = "lbCopies"
        Me.lbCopies.Size = New System.Drawing.Size(47, 13)
        Me.lbCopies.TabIndex = 30
        Me.lbCopies.Text = "Копии:"
        Me.lbCopies.Visible = False
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(224, 17)
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.TabIndex = 29
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Visible = False
        '
        'RadiobtnXLS
        '
        Me.RadiobtnXLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnXLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnXLS.Location = New System.Drawing.Point(602, 18)
        Me.RadiobtnXLS.Name = "RadiobtnXLS"
        Me.RadiobtnXLS.Size = New System.Drawing.Size(60, 20)
        Me.RadiobtnXLS.TabIndex = 23
        Me.RadiobtnXLS.Text = ".xls"
        Me.RadiobtnXLS.Visible = False
        '
        'RadiobtnPDF
        '
        Me.RadiobtnPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnPDF.Location = New System.Drawing.Point(542, 18)
        Me.RadiobtnPDF.Name = "RadiobtnPDF"
        Me.RadiobtnPDF.Size = New System.Drawing.Size(65, 20)
        Me.RadiobtnPDF.TabIndex = 28
        Me.RadiobtnPDF.Text = ".pdf"
        Me.RadiobtnPDF.Visible = False
        '
        'lbFormat
        '
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFormat.Location = New System.Drawing.Point(413, 21)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(59, 13)
        Me.lbFormat.TabIndex = 27
        Me.lbFormat.Text = "Формат:"
        Me.lbFormat.Visible = False
        '
        'chkCreateDirectory
        '
        Me.chkCreateDirectory.AutoSize = True
        Me.chkCreateDirectory.Enabled = False
        Me.chkCreateDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCreateDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateDirectory.Location = New System.Drawing.Point(223, 78)
        Me.chkCreateDirectory.Name = "chkCreateDirectory"
        Me.chkCreateDirectory.Size = New System.Drawing.Size(384, 17)
        Me.chkCreateDirectory.TabIndex = 26
        Me.chkCreateDirectory.Text = "Создать папку для каждого Клиента ([Наименование Клиента]_[ИНН])"
        Me.chkCreateDirectory.UseVisualStyleBackColor = True
        '
        'RadiobtnDOC
        '
        Me.RadiobtnDOC.Checked = True
        Me.RadiobtnDOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnDOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnDOC.Location = New System.Drawing.Point(480, 18)
        Me.RadiobtnDOC.Name = "RadiobtnDOC"
        Me.RadiobtnDOC.Size = New System.Drawing.Size(62, 20)
        Me.RadiobtnDOC.TabIndex = 22
        Me.RadiobtnDOC.TabStop = True
        Me.RadiobtnDOC.Text = ".doc"
        Me.RadiobtnDOC.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 40)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Каталог для файлов с печатными формами документов и xml-файлов ВБК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.Location = New System.Drawing.Point(223, 52)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(397, 20)
        Me.tbPathToFile.TabIndex = 24
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(626, 51)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 25
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkPrintToFile
        '
        Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToFile.Location = New System.Drawing.Point(293, 18)
        Me.ChkPrintToFile.Name = "ChkPrintToFile"
        Me.ChkPrintToFile.Size = New System.Drawing.Size(126, 20)
        Me.ChkPrintToFile.TabIndex = 21
        Me.ChkPrintToFile.Text = "В файл"
        '
        'ChkPrintToPrinter
        '
        Me.ChkPrintToPrinter.Checked = True
        Me.ChkPrintToPrinter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToPrinter.Location = New System.Drawing.Point(8, 18)
        Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
        Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintToPrinter.Size = New System.Drawing.Size(142, 20)
        Me.ChkPrintToPrinter.TabIndex = 20
        Me.ChkPrintToPrinter.Text = "На принтер"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectAll.Location = New System.Drawing.Point(216, 607)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(200, 23)
        Me.btnSelectAll.TabIndex = 28
        Me.btnSelectAll.Text = "Выбрать все"
        '
        'btnUnSelectAll
        '
        Me.btnUnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUnSelectAll.Location = New System.Drawing.Point(216, 637)
        Me.btnUnSelectAll.Name = "btnUnSelectAll"
        Me.btnUnSelectAll.Size = New System.Drawing.Size(200, 23)
        Me.btnUnSelectAll.TabIndex = 31
        Me.btnUnSelectAll.Text = "Отменить выбор всех"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 668)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(684, 20)
        Me.ProgressBar1.TabIndex = 27
        '
        'gbMakeDoc
        '
        Me.gbMakeDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMakeDoc.Controls.Add(Me.chkVBKxml)
        Me.gbMakeDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbMakeDoc.Location = New System.Drawing.Point(8, 321)
        Me.gbMakeDoc.Name = "gbMakeDoc"
        Me.gbMakeDoc.Size = New System.Drawing.Size(668, 38)
        Me.gbMakeDoc.TabIndex = 33
        Me.gbMakeDoc.TabStop = False
        Me.gbMakeDoc.Text = "Формирование документов"
        '
        'chkVBKxml
        '
        Me.chkVBKxml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVBKxml.Location = New System.Drawing.Point(8, 15)
        Me.chkVBKxml.Name = "chkVBKxml"
        Me.chkVBKxml.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVBKxml.Size = New System.Drawing.Size(415, 20)
        Me.chkVBKxml.TabIndex = 17
        Me.chkVBKxml.Text = "Формировать xml-файл ВБК"
        '
        'FrmStreamPrintPSandVBK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 688)
        Me.Controls.Add(Me.gbMakeDoc)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnUnSelectAll)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnFilter)
        Me.Controls.Add(Me.GridPrintDoc)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 635)
        Me.Name = "FrmStreamPrintPSandVBK"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Потоковая печать/формирование ВБК и раздела I ВБК «Учётная информация» ВБК ( ПС "& _
            ")"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbNomerPS.ResumeLayout(False)
        Me.gbNomerPS.PerformLayout()
        CType(Me.GridPrintDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMakeDoc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbNomerPS As System.Windows.Forms.GroupBox
    Friend WithEvents lbN_PS_PO As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_END As System.Windows.Forms.TextBox
    Friend WithEvents lbN_PS_C As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GridPrintDoc As System.Windows.Forms.DataGrid
    Friend WithEvents tbD_CLOSE_C As System.Windows.Forms.TextBox
    Friend WithEvents tbD_KONTR_PO As System.Windows.Forms.TextBox
    Friend WithEvents tbD_KONTR_C As System.Windows.Forms.TextBox
    Friend WithEvents tbD_CLOSE_PO As System.Windows.Forms.TextBox
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents TTForcmbKodContract As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPrintPS As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrintVBK As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbPathToFile As System.Windows.Forms.TextBox
    Friend WithEvents ChkPrintToFile As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrintToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadiobtnAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnOpenPS As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnClosePS As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents RadiobtnDOC As System.Windows.Forms.RadioButton
End Class
