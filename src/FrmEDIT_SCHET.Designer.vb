<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_SCHET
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEDIT_SCHET))
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbSCHET = New System.Windows.Forms.GroupBox()
        Me.tbKSTR = New System.Windows.Forms.TextBox()
        Me.txtKSTR = New System.Windows.Forms.Label()
        Me.cmbKODV_Name = New System.Windows.Forms.ComboBox()
        Me.cmbKODV = New System.Windows.Forms.ComboBox()
        Me.cmbTYPES_SCHETS = New System.Windows.Forms.ComboBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.txtTYPES_SCHETS_NAME_TYPE = New System.Windows.Forms.Label()
        Me.txtKODV = New System.Windows.Forms.Label()
        Me.dateSelectD_OPEN = New System.Windows.Forms.Button()
        Me.dateD_OPEN = New System.Windows.Forms.TextBox()
        Me.txtD_OPEN = New System.Windows.Forms.Label()
        Me.txtN_SCHET = New System.Windows.Forms.Label()
        Me.tbN_SCHET = New System.Windows.Forms.TextBox()
        Me.panelButtons.SuspendLayout
        Me.gbSCHET.SuspendLayout
        Me.SuspendLayout
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 199)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(507, 58)
        Me.panelButtons.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSave.Location = New System.Drawing.Point(299, 13)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 33)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.UseVisualStyleBackColor = true
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnCancel.Location = New System.Drawing.Point(398, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 33)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'gbSCHET
        '
        Me.gbSCHET.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gbSCHET.BackColor = System.Drawing.SystemColors.Control
        Me.gbSCHET.Controls.Add(Me.tbKSTR)
        Me.gbSCHET.Controls.Add(Me.txtKSTR)
        Me.gbSCHET.Controls.Add(Me.cmbKODV_Name)
        Me.gbSCHET.Controls.Add(Me.cmbKODV)
        Me.gbSCHET.Controls.Add(Me.cmbTYPES_SCHETS)
        Me.gbSCHET.Controls.Add(Me.tbPRIM)
        Me.gbSCHET.Controls.Add(Me.txtPRIM)
        Me.gbSCHET.Controls.Add(Me.txtTYPES_SCHETS_NAME_TYPE)
        Me.gbSCHET.Controls.Add(Me.txtKODV)
        Me.gbSCHET.Controls.Add(Me.dateSelectD_OPEN)
        Me.gbSCHET.Controls.Add(Me.dateD_OPEN)
        Me.gbSCHET.Controls.Add(Me.txtD_OPEN)
        Me.gbSCHET.Controls.Add(Me.txtN_SCHET)
        Me.gbSCHET.Controls.Add(Me.tbN_SCHET)
        Me.gbSCHET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.gbSCHET.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(204,Byte),Integer))
        Me.gbSCHET.Location = New System.Drawing.Point(7, 12)
        Me.gbSCHET.Name = "gbSCHET"
        Me.gbSCHET.Size = New System.Drawing.Size(492, 181)
        Me.gbSCHET.TabIndex = 0
        Me.gbSCHET.TabStop = false
        Me.gbSCHET.Text = "Информация о счёте"
        '
        'tbKSTR
        '
        Me.tbKSTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbKSTR.Location = New System.Drawing.Point(267, 152)
        Me.tbKSTR.MaxLength = 3
        Me.tbKSTR.Name = "tbKSTR"
        Me.tbKSTR.Size = New System.Drawing.Size(81, 20)
        Me.tbKSTR.TabIndex = 7
        '
        'txtKSTR
        '
        Me.txtKSTR.BackColor = System.Drawing.Color.Silver
        Me.txtKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtKSTR.ForeColor = System.Drawing.Color.Black
        Me.txtKSTR.Location = New System.Drawing.Point(9, 152)
        Me.txtKSTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKSTR.Name = "txtKSTR"
        Me.txtKSTR.Size = New System.Drawing.Size(253, 20)
        Me.txtKSTR.TabIndex = 152
        Me.txtKSTR.Text = "Код страны регистрации Клиента Банка"
        Me.txtKSTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODV_Name
        '
        Me.cmbKODV_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbKODV_Name.DisplayMember = "NAMEV"
        Me.cmbKODV_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODV_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.cmbKODV_Name.FormattingEnabled = true
        Me.cmbKODV_Name.Location = New System.Drawing.Point(238, 75)
        Me.cmbKODV_Name.MaxLength = 250
        Me.cmbKODV_Name.Name = "cmbKODV_Name"
        Me.cmbKODV_Name.Size = New System.Drawing.Size(245, 21)
        Me.cmbKODV_Name.TabIndex = 4
        Me.cmbKODV_Name.ValueMember = "KOD"
        '
        'cmbKODV
        '
        Me.cmbKODV.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKODV.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKODV.DisplayMember = "KOD"
        Me.cmbKODV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.cmbKODV.FormattingEnabled = true
        Me.cmbKODV.Location = New System.Drawing.Point(153, 75)
        Me.cmbKODV.MaxLength = 3
        Me.cmbKODV.Name = "cmbKODV"
        Me.cmbKODV.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODV.TabIndex = 3
        Me.cmbKODV.Text = "643"
        Me.cmbKODV.ValueMember = "KOD"
        '
        'cmbTYPES_SCHETS
        '
        Me.cmbTYPES_SCHETS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbTYPES_SCHETS.DisplayMember = "NAME_TYPE"
        Me.cmbTYPES_SCHETS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPES_SCHETS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.cmbTYPES_SCHETS.FormattingEnabled = true
        Me.cmbTYPES_SCHETS.Location = New System.Drawing.Point(153, 101)
        Me.cmbTYPES_SCHETS.Name = "cmbTYPES_SCHETS"
        Me.cmbTYPES_SCHETS.Size = New System.Drawing.Size(330, 21)
        Me.cmbTYPES_SCHETS.TabIndex = 5
        Me.cmbTYPES_SCHETS.ValueMember = "TYPE_SCHET_ID"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(153, 127)
        Me.tbPRIM.MaxLength = 100
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(330, 20)
        Me.tbPRIM.TabIndex = 6
        Me.tbPRIM.Text = "Примечание"
        '
        'txtPRIM
        '
        Me.txtPRIM.BackColor = System.Drawing.Color.Silver
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(9, 127)
        Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(139, 20)
        Me.txtPRIM.TabIndex = 151
        Me.txtPRIM.Text = "Примечание"
        Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTYPES_SCHETS_NAME_TYPE
        '
        Me.txtTYPES_SCHETS_NAME_TYPE.BackColor = System.Drawing.Color.Silver
        Me.txtTYPES_SCHETS_NAME_TYPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtTYPES_SCHETS_NAME_TYPE.ForeColor = System.Drawing.Color.Black
        Me.txtTYPES_SCHETS_NAME_TYPE.Location = New System.Drawing.Point(9, 101)
        Me.txtTYPES_SCHETS_NAME_TYPE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtTYPES_SCHETS_NAME_TYPE.Name = "txtTYPES_SCHETS_NAME_TYPE"
        Me.txtTYPES_SCHETS_NAME_TYPE.Size = New System.Drawing.Size(139, 21)
        Me.txtTYPES_SCHETS_NAME_TYPE.TabIndex = 150
        Me.txtTYPES_SCHETS_NAME_TYPE.Text = "Вид счёта"
        Me.txtTYPES_SCHETS_NAME_TYPE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKODV
        '
        Me.txtKODV.BackColor = System.Drawing.Color.Silver
        Me.txtKODV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtKODV.ForeColor = System.Drawing.Color.Black
        Me.txtKODV.Location = New System.Drawing.Point(9, 75)
        Me.txtKODV.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtKODV.Name = "txtKODV"
        Me.txtKODV.Size = New System.Drawing.Size(139, 21)
        Me.txtKODV.TabIndex = 149
        Me.txtKODV.Text = "Код валюты счёта"
        Me.txtKODV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dateSelectD_OPEN
        '
        Me.dateSelectD_OPEN.AutoSize = true
        Me.dateSelectD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateSelectD_OPEN.Image = CType(resources.GetObject("dateSelectD_OPEN.Image"),System.Drawing.Image)
        Me.dateSelectD_OPEN.Location = New System.Drawing.Point(237, 48)
        Me.dateSelectD_OPEN.Name = "dateSelectD_OPEN"
        Me.dateSelectD_OPEN.Size = New System.Drawing.Size(25, 22)
        Me.dateSelectD_OPEN.TabIndex = 148
        Me.dateSelectD_OPEN.TabStop = false
        '
        'dateD_OPEN
        '
        Me.dateD_OPEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.dateD_OPEN.ForeColor = System.Drawing.Color.Black
        Me.dateD_OPEN.Location = New System.Drawing.Point(153, 49)
        Me.dateD_OPEN.MaxLength = 10
        Me.dateD_OPEN.Name = "dateD_OPEN"
        Me.dateD_OPEN.Size = New System.Drawing.Size(81, 20)
        Me.dateD_OPEN.TabIndex = 2
        Me.dateD_OPEN.Text = "19.12.2014"
        '
        'txtD_OPEN
        '
        Me.txtD_OPEN.BackColor = System.Drawing.Color.Silver
        Me.txtD_OPEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtD_OPEN.ForeColor = System.Drawing.Color.Black
        Me.txtD_OPEN.Location = New System.Drawing.Point(9, 49)
        Me.txtD_OPEN.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtD_OPEN.Name = "txtD_OPEN"
        Me.txtD_OPEN.Size = New System.Drawing.Size(139, 20)
        Me.txtD_OPEN.TabIndex = 146
        Me.txtD_OPEN.Text = "Дата открытия"
        Me.txtD_OPEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtN_SCHET
        '
        Me.txtN_SCHET.BackColor = System.Drawing.Color.Silver
        Me.txtN_SCHET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.txtN_SCHET.ForeColor = System.Drawing.Color.Black
        Me.txtN_SCHET.Location = New System.Drawing.Point(9, 23)
        Me.txtN_SCHET.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtN_SCHET.Name = "txtN_SCHET"
        Me.txtN_SCHET.Size = New System.Drawing.Size(139, 20)
        Me.txtN_SCHET.TabIndex = 144
        Me.txtN_SCHET.Text = "Номер счёта"
        Me.txtN_SCHET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_SCHET
        '
        Me.tbN_SCHET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tbN_SCHET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.tbN_SCHET.Location = New System.Drawing.Point(153, 23)
        Me.tbN_SCHET.MaxLength = 50
        Me.tbN_SCHET.Name = "tbN_SCHET"
        Me.tbN_SCHET.Size = New System.Drawing.Size(330, 20)
        Me.tbN_SCHET.TabIndex = 1
        Me.tbN_SCHET.Text = "00000111112222233333"
        '
        'FrmEDIT_SCHET
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(507, 257)
        Me.Controls.Add(Me.gbSCHET)
        Me.Controls.Add(Me.panelButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.Icon = My.Resources.Resources.ico_BankCard
        Me.Name = "FrmEDIT_SCHET"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавление / Редактирование Счёта"
        Me.panelButtons.ResumeLayout(false)
        Me.gbSCHET.ResumeLayout(false)
        Me.gbSCHET.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbSCHET As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKODV_Name As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODV As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTYPES_SCHETS As System.Windows.Forms.ComboBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents txtPRIM As System.Windows.Forms.Label
    Friend WithEvents txtTYPES_SCHETS_NAME_TYPE As System.Windows.Forms.Label
    Friend WithEvents txtKODV As System.Windows.Forms.Label
    Friend WithEvents dateSelectD_OPEN As System.Windows.Forms.Button
    Friend WithEvents dateD_OPEN As System.Windows.Forms.TextBox
    Friend WithEvents txtD_OPEN As System.Windows.Forms.Label
    Friend WithEvents txtN_SCHET As System.Windows.Forms.Label
    Friend WithEvents tbN_SCHET As System.Windows.Forms.TextBox
    Friend WithEvents txtKSTR As System.Windows.Forms.Label
    Friend WithEvents tbKSTR As System.Windows.Forms.TextBox
End Class
