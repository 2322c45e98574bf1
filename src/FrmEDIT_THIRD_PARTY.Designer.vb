<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_THIRD_PARTY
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
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.cmbKODS_Name = New System.Windows.Forms.ComboBox()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.txtINN = New System.Windows.Forms.Label()
        Me.txtKODS = New System.Windows.Forms.Label()
        Me.txtNAME = New System.Windows.Forms.Label()
        Me.tbNAME = New System.Windows.Forms.TextBox()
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
        Me.panelButtons.Location = New System.Drawing.Point(0, 156)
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
        Me.gbMain.Controls.Add(Me.tbPRIM)
        Me.gbMain.Controls.Add(Me.txtPRIM)
        Me.gbMain.Controls.Add(Me.tbINN)
        Me.gbMain.Controls.Add(Me.cmbKODS_Name)
        Me.gbMain.Controls.Add(Me.cmbKODS)
        Me.gbMain.Controls.Add(Me.txtINN)
        Me.gbMain.Controls.Add(Me.txtKODS)
        Me.gbMain.Controls.Add(Me.txtNAME)
        Me.gbMain.Controls.Add(Me.tbNAME)
        Me.gbMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbMain.Location = New System.Drawing.Point(7, 12)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(554, 138)
        Me.gbMain.TabIndex = 4
        Me.gbMain.TabStop = False
        Me.gbMain.Text = "Информация о третьем лице"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(153, 101)
        Me.tbPRIM.MaxLength = 100
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(392, 20)
        Me.tbPRIM.TabIndex = 161
        Me.tbPRIM.Text = "Примечание"
        '
        'txtPRIM
        '
        Me.txtPRIM.BackColor = System.Drawing.Color.Silver
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(9, 101)
        Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(139, 20)
        Me.txtPRIM.TabIndex = 162
        Me.txtPRIM.Text = "Примечание"
        Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(153, 75)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(125, 20)
        Me.tbINN.TabIndex = 160
        Me.tbINN.Text = "123456789012"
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
        Me.cmbKODS_Name.TabIndex = 153
        Me.cmbKODS_Name.ValueMember = "KOD"
        '
        'cmbKODS
        '
        Me.cmbKODS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKODS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKODS.DisplayMember = "KOD"
        Me.cmbKODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODS.FormattingEnabled = True
        Me.cmbKODS.Location = New System.Drawing.Point(153, 49)
        Me.cmbKODS.MaxLength = 3
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODS.TabIndex = 152
        Me.cmbKODS.Text = "840"
        Me.cmbKODS.ValueMember = "KOD"
        '
        'txtINN
        '
        Me.txtINN.BackColor = System.Drawing.Color.Silver
        Me.txtINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtINN.ForeColor = System.Drawing.Color.Black
        Me.txtINN.Location = New System.Drawing.Point(9, 75)
        Me.txtINN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(139, 20)
        Me.txtINN.TabIndex = 151
        Me.txtINN.Text = "ИНН"
        Me.txtINN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtINN, "Указывается для уполномоченных банков")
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
        'txtNAME
        '
        Me.txtNAME.BackColor = System.Drawing.Color.Silver
        Me.txtNAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNAME.ForeColor = System.Drawing.Color.Black
        Me.txtNAME.Location = New System.Drawing.Point(9, 23)
        Me.txtNAME.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(139, 20)
        Me.txtNAME.TabIndex = 144
        Me.txtNAME.Text = "Наименование"
        Me.txtNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAME
        '
        Me.tbNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAME.Location = New System.Drawing.Point(153, 23)
        Me.tbNAME.MaxLength = 300
        Me.tbNAME.Name = "tbNAME"
        Me.tbNAME.Size = New System.Drawing.Size(392, 20)
        Me.tbNAME.TabIndex = 1
        Me.tbNAME.Text = "ИП Иванов И.И."
        '
        'FrmEDIT_THIRD_PARTY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(569, 214)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.panelButtons)
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_AuthorizedPersons
        Me.Name = "FrmEDIT_THIRD_PARTY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавление / Редактирование Третьего лица"
        Me.panelButtons.ResumeLayout(False)
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents txtINN As System.Windows.Forms.Label
    Friend WithEvents txtKODS As System.Windows.Forms.Label
    Friend WithEvents txtNAME As System.Windows.Forms.Label
    Friend WithEvents tbNAME As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODS_Name As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents tooltipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents txtPRIM As System.Windows.Forms.Label

End Class
