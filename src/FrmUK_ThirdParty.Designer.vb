<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUK_ThirdParty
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
        Me.tbNAME = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKODS_Name = New System.Windows.Forms.ComboBox()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.txtKODS = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbThirdParty = New System.Windows.Forms.ComboBox()
        Me.gbVBK = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.helpTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbVBK.SuspendLayout()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbNAME
        '
        Me.tbNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbNAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAME.Location = New System.Drawing.Point(153, 23)
        Me.tbNAME.MaxLength = 500
        Me.tbNAME.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbNAME.Name = "tbNAME"
        Me.tbNAME.Size = New System.Drawing.Size(392, 20)
        Me.tbNAME.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Наименование"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(153, 75)
        Me.tbINN.MaxLength = 12
        Me.tbINN.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(392, 20)
        Me.tbINN.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "ИНН"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS_Name
        '
        Me.cmbKODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODS_Name.DisplayMember = "NAMES"
        Me.cmbKODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODS_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODS_Name.FormattingEnabled = True
        Me.cmbKODS_Name.Location = New System.Drawing.Point(240, 49)
        Me.cmbKODS_Name.MaxLength = 250
        Me.cmbKODS_Name.Name = "cmbKODS_Name"
        Me.cmbKODS_Name.Size = New System.Drawing.Size(305, 21)
        Me.cmbKODS_Name.TabIndex = 3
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
        Me.cmbKODS.TabIndex = 2
        Me.cmbKODS.Text = "643"
        Me.cmbKODS.ValueMember = "KOD"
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
        Me.txtKODS.TabIndex = 154
        Me.txtKODS.Text = "Код страны"
        Me.txtKODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(153, 101)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.MinimumSize = New System.Drawing.Size(4, 20)
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(392, 20)
        Me.tbPRIM.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 20)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Примечание"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbThirdParty
        '
        Me.cmbThirdParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmbThirdParty.DisplayMember = "NAME"
        Me.cmbThirdParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThirdParty.FormattingEnabled = True
        Me.cmbThirdParty.Location = New System.Drawing.Point(160, 16)
        Me.cmbThirdParty.Name = "cmbThirdParty"
        Me.cmbThirdParty.Size = New System.Drawing.Size(373, 21)
        Me.cmbThirdParty.TabIndex = 0
        Me.cmbThirdParty.ValueMember = "THIRD_PARTY_ID"
        '
        'gbVBK
        '
        Me.gbVBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVBK.Controls.Add(Me.tbPRIM)
        Me.gbVBK.Controls.Add(Me.Label9)
        Me.gbVBK.Controls.Add(Me.tbNAME)
        Me.gbVBK.Controls.Add(Me.Label2)
        Me.gbVBK.Controls.Add(Me.Label1)
        Me.gbVBK.Controls.Add(Me.cmbKODS_Name)
        Me.gbVBK.Controls.Add(Me.tbINN)
        Me.gbVBK.Controls.Add(Me.cmbKODS)
        Me.gbVBK.Controls.Add(Me.txtKODS)
        Me.gbVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbVBK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbVBK.Location = New System.Drawing.Point(7, 47)
        Me.gbVBK.Name = "gbVBK"
        Me.gbVBK.Size = New System.Drawing.Size(554, 138)
        Me.gbVBK.TabIndex = 1
        Me.gbVBK.TabStop = False
        Me.gbVBK.Text = "Сведения для ВБК"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 21)
        Me.Label3.TabIndex = 159
        Me.Label3.Text = "Третье лицо"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(537, 15)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(26, 23)
        Me.btnAdd.TabIndex = 160
        Me.btnAdd.TabStop = False
        Me.helpTip.SetToolTip(Me.btnAdd, "Создание третьего лица в справочнике")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnFill
        '
        Me.btnFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFill.Location = New System.Drawing.Point(15, 13)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(165, 33)
        Me.btnFill.TabIndex = 161
        Me.btnFill.Text = "Заполнить из справочника"
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnFill)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 192)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(569, 58)
        Me.panelButtons.TabIndex = 162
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
        'FrmUK_ThirdParty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 250)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gbVBK)
        Me.Controls.Add(Me.cmbThirdParty)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(516, 244)
        Me.Name = "FrmUK_ThirdParty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmUK_ThirdParty"
        Me.gbVBK.ResumeLayout(False)
        Me.gbVBK.PerformLayout()
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbNAME As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tbINN As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbKODS_Name As ComboBox
    Friend WithEvents cmbKODS As ComboBox
    Friend WithEvents txtKODS As Label
    Friend WithEvents tbPRIM As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbThirdParty As ComboBox
    Friend WithEvents gbVBK As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnFill As Button
    Friend WithEvents panelButtons As Panel
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents helpTip As ToolTip
End Class
