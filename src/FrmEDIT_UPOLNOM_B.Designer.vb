<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_UPOLNOM_B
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
        Me.components = New System.ComponentModel.Container()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.cbBLOCK = New System.Windows.Forms.CheckBox()
        Me.txtBLOCK = New System.Windows.Forms.Label()
        Me.gbCheckboxes = New System.Windows.Forms.GroupBox()
        Me.tableCheckboxes = New System.Windows.Forms.TableLayoutPanel()
        Me.panelCheckboxes2 = New System.Windows.Forms.Panel()
        Me.cb1459 = New System.Windows.Forms.CheckBox()
        Me.cbDFMVK_1216 = New System.Windows.Forms.CheckBox()
        Me.cb321 = New System.Windows.Forms.CheckBox()
        Me.cbPS = New System.Windows.Forms.CheckBox()
        Me.cb211 = New System.Windows.Forms.CheckBox()
        Me.cbSPR = New System.Windows.Forms.CheckBox()
        Me.panelCheckboxes1 = New System.Windows.Forms.Panel()
        Me.cb665 = New System.Windows.Forms.CheckBox()
        Me.cb308 = New System.Windows.Forms.CheckBox()
        Me.cb664 = New System.Windows.Forms.CheckBox()
        Me.cb402 = New System.Windows.Forms.CheckBox()
        Me.cb4512 = New System.Windows.Forms.CheckBox()
        Me.cbBDVO = New System.Windows.Forms.CheckBox()
        Me.tbTEL = New System.Windows.Forms.TextBox()
        Me.tbN_PECH = New System.Windows.Forms.TextBox()
        Me.tbDOL = New System.Windows.Forms.TextBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.txtTEL = New System.Windows.Forms.Label()
        Me.txtN_PECH = New System.Windows.Forms.Label()
        Me.txtDOL = New System.Windows.Forms.Label()
        Me.txtFIO = New System.Windows.Forms.Label()
        Me.tbFIO = New System.Windows.Forms.TextBox()
        Me.tooltipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelButtons.SuspendLayout()
        Me.gbMain.SuspendLayout()
        Me.gbCheckboxes.SuspendLayout()
        Me.tableCheckboxes.SuspendLayout()
        Me.panelCheckboxes2.SuspendLayout()
        Me.panelCheckboxes1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 390)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(692, 58)
        Me.panelButtons.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSave.Location = New System.Drawing.Point(484, 13)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 33)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCancel.Location = New System.Drawing.Point(583, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 33)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbMain
        '
        Me.gbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMain.BackColor = System.Drawing.SystemColors.Control
        Me.gbMain.Controls.Add(Me.cbBLOCK)
        Me.gbMain.Controls.Add(Me.txtBLOCK)
        Me.gbMain.Controls.Add(Me.gbCheckboxes)
        Me.gbMain.Controls.Add(Me.tbTEL)
        Me.gbMain.Controls.Add(Me.tbN_PECH)
        Me.gbMain.Controls.Add(Me.tbDOL)
        Me.gbMain.Controls.Add(Me.tbPRIM)
        Me.gbMain.Controls.Add(Me.txtPRIM)
        Me.gbMain.Controls.Add(Me.txtTEL)
        Me.gbMain.Controls.Add(Me.txtN_PECH)
        Me.gbMain.Controls.Add(Me.txtDOL)
        Me.gbMain.Controls.Add(Me.txtFIO)
        Me.gbMain.Controls.Add(Me.tbFIO)
        Me.gbMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbMain.Location = New System.Drawing.Point(7, 12)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(677, 372)
        Me.gbMain.TabIndex = 0
        Me.gbMain.TabStop = False
        Me.gbMain.Text = "Информация об уполномоченном лице"
        '
        'cbBLOCK
        '
        Me.cbBLOCK.AutoSize = True
        Me.cbBLOCK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbBLOCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbBLOCK.ForeColor = System.Drawing.Color.Black
        Me.cbBLOCK.Location = New System.Drawing.Point(153, 157)
        Me.cbBLOCK.Name = "cbBLOCK"
        Me.cbBLOCK.Size = New System.Drawing.Size(15, 14)
        Me.cbBLOCK.TabIndex = 6
        Me.tooltipHelp.SetToolTip(Me.cbBLOCK, "Заблокированные уполномоченные лица не отображаются в списке при выборе ответствен" & _
        "ного должностного лица Банка")
        Me.cbBLOCK.UseVisualStyleBackColor = True
        '
        'txtBLOCK
        '
        Me.txtBLOCK.BackColor = System.Drawing.Color.Silver
        Me.txtBLOCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtBLOCK.ForeColor = System.Drawing.Color.Black
        Me.txtBLOCK.Location = New System.Drawing.Point(9, 153)
        Me.txtBLOCK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtBLOCK.Name = "txtBLOCK"
        Me.txtBLOCK.Size = New System.Drawing.Size(139, 20)
        Me.txtBLOCK.TabIndex = 156
        Me.txtBLOCK.Text = "Заблокирован"
        Me.txtBLOCK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtBLOCK, "Заблокированные уполномоченные лица не отображаются в списке при выборе ответстве" & _
                "нного должностного лица Банка" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'gbCheckboxes
        '
        Me.gbCheckboxes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCheckboxes.Controls.Add(Me.tableCheckboxes)
        Me.gbCheckboxes.Location = New System.Drawing.Point(9, 196)
        Me.gbCheckboxes.Name = "gbCheckboxes"
        Me.gbCheckboxes.Size = New System.Drawing.Size(659, 168)
        Me.gbCheckboxes.TabIndex = 20
        Me.gbCheckboxes.TabStop = False
        Me.gbCheckboxes.Text = "Ответственный за формирование:"
        '
        'tableCheckboxes
        '
        Me.tableCheckboxes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tableCheckboxes.ColumnCount = 2
        Me.tableCheckboxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.69231!))
        Me.tableCheckboxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.30769!))
        Me.tableCheckboxes.Controls.Add(Me.panelCheckboxes2, 1, 0)
        Me.tableCheckboxes.Controls.Add(Me.panelCheckboxes1, 0, 0)
        Me.tableCheckboxes.Location = New System.Drawing.Point(3, 19)
        Me.tableCheckboxes.Name = "tableCheckboxes"
        Me.tableCheckboxes.RowCount = 1
        Me.tableCheckboxes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableCheckboxes.Size = New System.Drawing.Size(650, 143)
        Me.tableCheckboxes.TabIndex = 13
        '
        'panelCheckboxes2
        '
        Me.panelCheckboxes2.AutoSize = True
        Me.panelCheckboxes2.Controls.Add(Me.cb1459)
        Me.panelCheckboxes2.Controls.Add(Me.cbDFMVK_1216)
        Me.panelCheckboxes2.Controls.Add(Me.cb321)
        Me.panelCheckboxes2.Controls.Add(Me.cbPS)
        Me.panelCheckboxes2.Controls.Add(Me.cb211)
        Me.panelCheckboxes2.Controls.Add(Me.cbSPR)
        Me.panelCheckboxes2.Location = New System.Drawing.Point(300, 3)
        Me.panelCheckboxes2.Name = "panelCheckboxes2"
        Me.panelCheckboxes2.Size = New System.Drawing.Size(346, 133)
        Me.panelCheckboxes2.TabIndex = 1
        '
        'cb1459
        '
        Me.cb1459.AutoSize = True
        Me.cb1459.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb1459.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb1459.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb1459.Location = New System.Drawing.Point(3, 3)
        Me.cb1459.Name = "cb1459"
        Me.cb1459.Size = New System.Drawing.Size(340, 17)
        Me.cb1459.TabIndex = 7
        Me.cb1459.Text = "квитанции и приём информации о ДТ и статистических форм"
        Me.tooltipHelp.SetToolTip(Me.cb1459, "1459-П")
        '
        'cbDFMVK_1216
        '
        Me.cbDFMVK_1216.AutoSize = True
        Me.cbDFMVK_1216.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbDFMVK_1216.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbDFMVK_1216.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbDFMVK_1216.Location = New System.Drawing.Point(3, 69)
        Me.cbDFMVK_1216.Name = "cbDFMVK_1216"
        Me.cbDFMVK_1216.Size = New System.Drawing.Size(271, 17)
        Me.cbDFMVK_1216.TabIndex = 10
        Me.cbDFMVK_1216.Text = "запросы в Банк России ВБК по переводным УК"
        Me.tooltipHelp.SetToolTip(Me.cbDFMVK_1216, "Пункт 12.5 Инструкции Банка России 181-И")
        '
        'cb321
        '
        Me.cb321.AutoSize = True
        Me.cb321.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb321.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb321.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb321.Location = New System.Drawing.Point(3, 113)
        Me.cb321.Name = "cb321"
        Me.cb321.Size = New System.Drawing.Size(208, 17)
        Me.cb321.TabIndex = 12
        Me.cb321.Text = "ОЭС с сомнительными операциями"
        Me.tooltipHelp.SetToolTip(Me.cb321, "321-П")
        '
        'cbPS
        '
        Me.cbPS.AutoSize = True
        Me.cbPS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPS.Location = New System.Drawing.Point(3, 25)
        Me.cbPS.Name = "cbPS"
        Me.cbPS.Size = New System.Drawing.Size(77, 17)
        Me.cbPS.TabIndex = 8
        Me.cbPS.Text = "ВБК ( ПС )"
        Me.tooltipHelp.SetToolTip(Me.cbPS, "ВБК по контрактам и договорам, Паспорта сделок")
        '
        'cb211
        '
        Me.cb211.AutoSize = True
        Me.cb211.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb211.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb211.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb211.Location = New System.Drawing.Point(3, 91)
        Me.cb211.Name = "cb211"
        Me.cb211.Size = New System.Drawing.Size(270, 17)
        Me.cb211.TabIndex = 11
        Me.cb211.Text = "запросы в ФНС России по зарубежным счетам"
        Me.tooltipHelp.SetToolTip(Me.cb211, "211-ый приказ")
        '
        'cbSPR
        '
        Me.cbSPR.AutoSize = True
        Me.cbSPR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSPR.Location = New System.Drawing.Point(3, 47)
        Me.cbSPR.Name = "cbSPR"
        Me.cbSPR.Size = New System.Drawing.Size(97, 17)
        Me.cbSPR.TabIndex = 9
        Me.cbSPR.Text = "справки и ПД"
        '
        'panelCheckboxes1
        '
        Me.panelCheckboxes1.AutoSize = True
        Me.panelCheckboxes1.Controls.Add(Me.cb665)
        Me.panelCheckboxes1.Controls.Add(Me.cb308)
        Me.panelCheckboxes1.Controls.Add(Me.cb664)
        Me.panelCheckboxes1.Controls.Add(Me.cb402)
        Me.panelCheckboxes1.Controls.Add(Me.cb4512)
        Me.panelCheckboxes1.Controls.Add(Me.cbBDVO)
        Me.panelCheckboxes1.Location = New System.Drawing.Point(3, 3)
        Me.panelCheckboxes1.Name = "panelCheckboxes1"
        Me.panelCheckboxes1.Size = New System.Drawing.Size(291, 133)
        Me.panelCheckboxes1.TabIndex = 0
        '
        'cb665
        '
        Me.cb665.AutoSize = True
        Me.cb665.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb665.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb665.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb665.Location = New System.Drawing.Point(3, 3)
        Me.cb665.Name = "cb665"
        Me.cb665.Size = New System.Drawing.Size(105, 17)
        Me.cb665.TabIndex = 1
        Me.cb665.Text = "форма 0409665"
        '
        'cb308
        '
        Me.cb308.AutoSize = True
        Me.cb308.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb308.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb308.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb308.Location = New System.Drawing.Point(3, 91)
        Me.cb308.Name = "cb308"
        Me.cb308.Size = New System.Drawing.Size(275, 17)
        Me.cb308.TabIndex = 5
        Me.cb308.Text = "ЭС с нарушениями валютного законодательства"
        '
        'cb664
        '
        Me.cb664.AutoSize = True
        Me.cb664.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb664.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb664.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb664.Location = New System.Drawing.Point(3, 25)
        Me.cb664.Name = "cb664"
        Me.cb664.Size = New System.Drawing.Size(105, 17)
        Me.cb664.TabIndex = 2
        Me.cb664.Text = "форма 0409664"
        '
        'cb402
        '
        Me.cb402.AutoSize = True
        Me.cb402.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb402.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb402.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb402.Location = New System.Drawing.Point(3, 47)
        Me.cb402.Name = "cb402"
        Me.cb402.Size = New System.Drawing.Size(105, 17)
        Me.cb402.TabIndex = 3
        Me.cb402.Text = "форма 0409402"
        '
        'cb4512
        '
        Me.cb4512.AutoSize = True
        Me.cb4512.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb4512.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb4512.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb4512.Location = New System.Drawing.Point(3, 69)
        Me.cb4512.Name = "cb4512"
        Me.cb4512.Size = New System.Drawing.Size(291, 17)
        Me.cb4512.TabIndex = 4
        Me.cb4512.Text = "ЭС в рамках ежедневного обмена с Банком России"
        Me.tooltipHelp.SetToolTip(Me.cb4512, "ЭСВТ, ЭСКР, ЭКВТ, ЭККР  (4512-У), ЭС (172-У)")
        '
        'cbBDVO
        '
        Me.cbBDVO.AutoSize = True
        Me.cbBDVO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbBDVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbBDVO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbBDVO.Location = New System.Drawing.Point(3, 113)
        Me.cbBDVO.Name = "cbBDVO"
        Me.cbBDVO.Size = New System.Drawing.Size(57, 17)
        Me.cbBDVO.TabIndex = 6
        Me.cbBDVO.Text = "БДВО"
        '
        'tbTEL
        '
        Me.tbTEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbTEL.Location = New System.Drawing.Point(153, 101)
        Me.tbTEL.MaxLength = 50
        Me.tbTEL.Name = "tbTEL"
        Me.tbTEL.Size = New System.Drawing.Size(515, 20)
        Me.tbTEL.TabIndex = 4
        Me.tbTEL.Text = "тел.доб 1000"
        '
        'tbN_PECH
        '
        Me.tbN_PECH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PECH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PECH.Location = New System.Drawing.Point(153, 75)
        Me.tbN_PECH.MaxLength = 50
        Me.tbN_PECH.Name = "tbN_PECH"
        Me.tbN_PECH.Size = New System.Drawing.Size(515, 20)
        Me.tbN_PECH.TabIndex = 3
        Me.tbN_PECH.Text = "3"
        '
        'tbDOL
        '
        Me.tbDOL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOL.Location = New System.Drawing.Point(153, 49)
        Me.tbDOL.MaxLength = 100
        Me.tbDOL.Name = "tbDOL"
        Me.tbDOL.Size = New System.Drawing.Size(515, 20)
        Me.tbDOL.TabIndex = 2
        Me.tbDOL.Text = "Заместитель начальника отдела валютного контроля"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(153, 127)
        Me.tbPRIM.MaxLength = 100
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(515, 20)
        Me.tbPRIM.TabIndex = 5
        Me.tbPRIM.Text = "В отпуске до 01.03.2019"
        '
        'txtPRIM
        '
        Me.txtPRIM.BackColor = System.Drawing.Color.Silver
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(9, 127)
        Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(139, 20)
        Me.txtPRIM.TabIndex = 151
        Me.txtPRIM.Text = "Примечание"
        Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTEL
        '
        Me.txtTEL.BackColor = System.Drawing.Color.Silver
        Me.txtTEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTEL.ForeColor = System.Drawing.Color.Black
        Me.txtTEL.Location = New System.Drawing.Point(9, 101)
        Me.txtTEL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Size = New System.Drawing.Size(139, 20)
        Me.txtTEL.TabIndex = 150
        Me.txtTEL.Text = "Телефон"
        Me.txtTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_PECH
        '
        Me.txtN_PECH.BackColor = System.Drawing.Color.Silver
        Me.txtN_PECH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_PECH.ForeColor = System.Drawing.Color.Black
        Me.txtN_PECH.Location = New System.Drawing.Point(9, 75)
        Me.txtN_PECH.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtN_PECH.Name = "txtN_PECH"
        Me.txtN_PECH.Size = New System.Drawing.Size(139, 20)
        Me.txtN_PECH.TabIndex = 149
        Me.txtN_PECH.Text = "Номер печати"
        Me.txtN_PECH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDOL
        '
        Me.txtDOL.BackColor = System.Drawing.Color.Silver
        Me.txtDOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDOL.ForeColor = System.Drawing.Color.Black
        Me.txtDOL.Location = New System.Drawing.Point(9, 49)
        Me.txtDOL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtDOL.Name = "txtDOL"
        Me.txtDOL.Size = New System.Drawing.Size(139, 20)
        Me.txtDOL.TabIndex = 146
        Me.txtDOL.Text = "Должность"
        Me.txtDOL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFIO
        '
        Me.txtFIO.BackColor = System.Drawing.Color.Silver
        Me.txtFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFIO.ForeColor = System.Drawing.Color.Black
        Me.txtFIO.Location = New System.Drawing.Point(9, 23)
        Me.txtFIO.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtFIO.Name = "txtFIO"
        Me.txtFIO.Size = New System.Drawing.Size(139, 20)
        Me.txtFIO.TabIndex = 144
        Me.txtFIO.Text = "Ф.И.О."
        Me.txtFIO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO
        '
        Me.tbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO.Location = New System.Drawing.Point(153, 23)
        Me.tbFIO.MaxLength = 100
        Me.tbFIO.Name = "tbFIO"
        Me.tbFIO.Size = New System.Drawing.Size(515, 20)
        Me.tbFIO.TabIndex = 1
        Me.tbFIO.Text = "Петров С.В."
        '
        'tooltipHelp
        '
        Me.tooltipHelp.AutoPopDelay = 10000
        Me.tooltipHelp.InitialDelay = 500
        Me.tooltipHelp.ReshowDelay = 100
        Me.tooltipHelp.ShowAlways = True
        '
        'FrmEDIT_UPOLNOM_B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(692, 448)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.panelButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_AuthorizedPersons
        Me.MinimumSize = New System.Drawing.Size(308, 478)
        Me.Name = "FrmEDIT_UPOLNOM_B"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавление / Редактирование Уполномоченного лица Банка"
        Me.panelButtons.ResumeLayout(False)
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        Me.gbCheckboxes.ResumeLayout(False)
        Me.tableCheckboxes.ResumeLayout(False)
        Me.tableCheckboxes.PerformLayout()
        Me.panelCheckboxes2.ResumeLayout(False)
        Me.panelCheckboxes2.PerformLayout()
        Me.panelCheckboxes1.ResumeLayout(False)
        Me.panelCheckboxes1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents txtPRIM As System.Windows.Forms.Label
    Friend WithEvents txtTEL As System.Windows.Forms.Label
    Friend WithEvents txtN_PECH As System.Windows.Forms.Label
    Friend WithEvents txtDOL As System.Windows.Forms.Label
    Friend WithEvents txtFIO As System.Windows.Forms.Label
    Friend WithEvents tbFIO As System.Windows.Forms.TextBox
    Friend WithEvents tbTEL As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PECH As System.Windows.Forms.TextBox
    Friend WithEvents tbDOL As System.Windows.Forms.TextBox
    Friend WithEvents gbCheckboxes As System.Windows.Forms.GroupBox
    Friend WithEvents txtBLOCK As System.Windows.Forms.Label
    Friend WithEvents cbBLOCK As System.Windows.Forms.CheckBox
    Friend WithEvents tooltipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents tableCheckboxes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelCheckboxes2 As System.Windows.Forms.Panel
    Friend WithEvents cb1459 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDFMVK_1216 As System.Windows.Forms.CheckBox
    Friend WithEvents cb321 As System.Windows.Forms.CheckBox
    Friend WithEvents cbPS As System.Windows.Forms.CheckBox
    Friend WithEvents cb211 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSPR As System.Windows.Forms.CheckBox
    Friend WithEvents panelCheckboxes1 As System.Windows.Forms.Panel
    Friend WithEvents cb665 As System.Windows.Forms.CheckBox
    Friend WithEvents cb308 As System.Windows.Forms.CheckBox
    Friend WithEvents cb664 As System.Windows.Forms.CheckBox
    Friend WithEvents cb402 As System.Windows.Forms.CheckBox
    Friend WithEvents cb4512 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBDVO As System.Windows.Forms.CheckBox
End Class
