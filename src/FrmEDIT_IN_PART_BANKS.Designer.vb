<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_IN_PART_BANKS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEDIT_IN_PART_BANKS))
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.cbHP = New System.Windows.Forms.CheckBox()
        Me.tbnFindSWIFT = New System.Windows.Forms.Button()
        Me.btnFindBIK = New System.Windows.Forms.Button()
        Me.txtHP = New System.Windows.Forms.Label()
        Me.txtSWIFT = New System.Windows.Forms.Label()
        Me.cmbKODS_Name = New System.Windows.Forms.ComboBox()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.tbBIK = New System.Windows.Forms.TextBox()
        Me.tbSWIFT = New System.Windows.Forms.TextBox()
        Me.txtBIK = New System.Windows.Forms.Label()
        Me.txtKODS = New System.Windows.Forms.Label()
        Me.txtNAMEB = New System.Windows.Forms.Label()
        Me.tbNAMEB = New System.Windows.Forms.TextBox()
        Me.tooltipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelButtons.SuspendLayout()
        Me.gbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 182)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(569, 58)
        Me.panelButtons.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSave.Location = New System.Drawing.Point(361, 13)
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
        Me.btnCancel.Location = New System.Drawing.Point(460, 13)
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
        Me.gbMain.Controls.Add(Me.cbHP)
        Me.gbMain.Controls.Add(Me.tbnFindSWIFT)
        Me.gbMain.Controls.Add(Me.btnFindBIK)
        Me.gbMain.Controls.Add(Me.txtHP)
        Me.gbMain.Controls.Add(Me.txtSWIFT)
        Me.gbMain.Controls.Add(Me.cmbKODS_Name)
        Me.gbMain.Controls.Add(Me.cmbKODS)
        Me.gbMain.Controls.Add(Me.tbBIK)
        Me.gbMain.Controls.Add(Me.tbSWIFT)
        Me.gbMain.Controls.Add(Me.txtBIK)
        Me.gbMain.Controls.Add(Me.txtKODS)
        Me.gbMain.Controls.Add(Me.txtNAMEB)
        Me.gbMain.Controls.Add(Me.tbNAMEB)
        Me.gbMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbMain.Location = New System.Drawing.Point(7, 12)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(554, 164)
        Me.gbMain.TabIndex = 4
        Me.gbMain.TabStop = False
        Me.gbMain.Text = "Реквизиты Банка"
        '
        'cbHP
        '
        Me.cbHP.AutoSize = True
        Me.cbHP.Location = New System.Drawing.Point(153, 131)
        Me.cbHP.Name = "cbHP"
        Me.cbHP.Size = New System.Drawing.Size(15, 14)
        Me.cbHP.TabIndex = 10
        Me.cbHP.UseVisualStyleBackColor = True
        '
        'tbnFindSWIFT
        '
        Me.tbnFindSWIFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbnFindSWIFT.Image = CType(resources.GetObject("tbnFindSWIFT.Image"), System.Drawing.Image)
        Me.tbnFindSWIFT.Location = New System.Drawing.Point(285, 100)
        Me.tbnFindSWIFT.Name = "tbnFindSWIFT"
        Me.tbnFindSWIFT.Size = New System.Drawing.Size(27, 22)
        Me.tbnFindSWIFT.TabIndex = 7
        Me.tbnFindSWIFT.TabStop = False
        '
        'btnFindBIK
        '
        Me.btnFindBIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindBIK.Image = CType(resources.GetObject("btnFindBIK.Image"), System.Drawing.Image)
        Me.btnFindBIK.Location = New System.Drawing.Point(285, 74)
        Me.btnFindBIK.Name = "btnFindBIK"
        Me.btnFindBIK.Size = New System.Drawing.Size(27, 22)
        Me.btnFindBIK.TabIndex = 5
        Me.btnFindBIK.TabStop = False
        '
        'txtHP
        '
        Me.txtHP.BackColor = System.Drawing.Color.Silver
        Me.txtHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtHP.ForeColor = System.Drawing.Color.Black
        Me.txtHP.Location = New System.Drawing.Point(9, 127)
        Me.txtHP.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(139, 21)
        Me.txtHP.TabIndex = 155
        Me.txtHP.Text = "Код НР"
        Me.txtHP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtHP, "Указывается для банка-нерезидента, который не является участником системы СВИФТ")
        '
        'txtSWIFT
        '
        Me.txtSWIFT.BackColor = System.Drawing.Color.Silver
        Me.txtSWIFT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSWIFT.ForeColor = System.Drawing.Color.Black
        Me.txtSWIFT.Location = New System.Drawing.Point(9, 101)
        Me.txtSWIFT.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtSWIFT.Name = "txtSWIFT"
        Me.txtSWIFT.Size = New System.Drawing.Size(139, 20)
        Me.txtSWIFT.TabIndex = 154
        Me.txtSWIFT.Text = "СВИФТ"
        Me.txtSWIFT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtSWIFT, "Указывается код банка по справочнику СВИФТ (для банка-нерезидента - участника сис" & _
                "темы СВИФТ)")
        '
        'cmbKODS_Name
        '
        Me.cmbKODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODS_Name.DisplayMember = "NAMES"
        Me.cmbKODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODS_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODS_Name.FormattingEnabled = True
        Me.cmbKODS_Name.Location = New System.Drawing.Point(238, 49)
        Me.cmbKODS_Name.MaxLength = 250
        Me.cmbKODS_Name.Name = "cmbKODS_Name"
        Me.cmbKODS_Name.Size = New System.Drawing.Size(307, 21)
        Me.cmbKODS_Name.TabIndex = 3
        Me.cmbKODS_Name.ValueMember = "KOD"
        '
        'cmbKODS
        '
        Me.cmbKODS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKODS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKODS.DisplayMember = "KOD"
        Me.cmbKODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODS.Location = New System.Drawing.Point(153, 49)
        Me.cmbKODS.MaxLength = 3
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODS.TabIndex = 2
        Me.cmbKODS.Text = "643"
        Me.cmbKODS.ValueMember = "KOD"
        '
        'tbBIK
        '
        Me.tbBIK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbBIK.Location = New System.Drawing.Point(153, 75)
        Me.tbBIK.MaxLength = 9
        Me.tbBIK.Name = "tbBIK"
        Me.tbBIK.Size = New System.Drawing.Size(129, 20)
        Me.tbBIK.TabIndex = 4
        Me.tbBIK.Text = "044525101"
        Me.tooltipHelp.SetToolTip(Me.tbBIK, "Указывается для уполномоченных банков")
        '
        'tbSWIFT
        '
        Me.tbSWIFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSWIFT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSWIFT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSWIFT.Location = New System.Drawing.Point(153, 101)
        Me.tbSWIFT.MaxLength = 11
        Me.tbSWIFT.Name = "tbSWIFT"
        Me.tbSWIFT.Size = New System.Drawing.Size(129, 20)
        Me.tbSWIFT.TabIndex = 6
        Me.tbSWIFT.Text = "EXMPRUMMXXX"
        Me.tooltipHelp.SetToolTip(Me.tbSWIFT, "Указывается код банка по справочнику СВИФТ (для банка-нерезидента - участника сис" & _
                "темы СВИФТ)")
        '
        'txtBIK
        '
        Me.txtBIK.BackColor = System.Drawing.Color.Silver
        Me.txtBIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtBIK.ForeColor = System.Drawing.Color.Black
        Me.txtBIK.Location = New System.Drawing.Point(9, 75)
        Me.txtBIK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtBIK.Name = "txtBIK"
        Me.txtBIK.Size = New System.Drawing.Size(139, 20)
        Me.txtBIK.TabIndex = 151
        Me.txtBIK.Text = "БИК"
        Me.txtBIK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtBIK, "Указывается для уполномоченных банков")
        '
        'txtKODS
        '
        Me.txtKODS.BackColor = System.Drawing.Color.Silver
        Me.txtKODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKODS.ForeColor = System.Drawing.Color.Black
        Me.txtKODS.Location = New System.Drawing.Point(9, 49)
        Me.txtKODS.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKODS.Name = "txtKODS"
        Me.txtKODS.Size = New System.Drawing.Size(139, 21)
        Me.txtKODS.TabIndex = 146
        Me.txtKODS.Text = "Код страны"
        Me.txtKODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNAMEB
        '
        Me.txtNAMEB.BackColor = System.Drawing.Color.Silver
        Me.txtNAMEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNAMEB.ForeColor = System.Drawing.Color.Black
        Me.txtNAMEB.Location = New System.Drawing.Point(9, 23)
        Me.txtNAMEB.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNAMEB.Name = "txtNAMEB"
        Me.txtNAMEB.Size = New System.Drawing.Size(139, 20)
        Me.txtNAMEB.TabIndex = 144
        Me.txtNAMEB.Text = "Наименование"
        Me.txtNAMEB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMEB
        '
        Me.tbNAMEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEB.Location = New System.Drawing.Point(153, 23)
        Me.tbNAMEB.MaxLength = 300
        Me.tbNAMEB.Name = "tbNAMEB"
        Me.tbNAMEB.Size = New System.Drawing.Size(392, 20)
        Me.tbNAMEB.TabIndex = 1
        Me.tbNAMEB.Text = "EXAMPLE-BANK"
        '
        'FrmEDIT_IN_PART_BANKS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(569, 240)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.panelButtons)
        Me.Icon = My.Resources.Resources.ico_InPartBank
        Me.Name = "FrmEDIT_IN_PART_BANKS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавление / Редактирование Банка Иностранного Контрагента"
        Me.panelButtons.ResumeLayout(False)
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents tbBIK As System.Windows.Forms.TextBox
    Friend WithEvents tbSWIFT As System.Windows.Forms.TextBox
    Friend WithEvents txtBIK As System.Windows.Forms.Label
    Friend WithEvents txtKODS As System.Windows.Forms.Label
    Friend WithEvents txtNAMEB As System.Windows.Forms.Label
    Friend WithEvents tbNAMEB As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODS_Name As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents txtSWIFT As System.Windows.Forms.Label
    Friend WithEvents txtHP As System.Windows.Forms.Label
    Friend WithEvents tooltipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents btnFindBIK As System.Windows.Forms.Button
    Friend WithEvents tbnFindSWIFT As System.Windows.Forms.Button
    Friend WithEvents cbHP As System.Windows.Forms.CheckBox
End Class
