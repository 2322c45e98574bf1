<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEDIT_UPOLNOM_R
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
        Me.tbDOL = New System.Windows.Forms.TextBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.txtDOL = New System.Windows.Forms.Label()
        Me.txtPRIM = New System.Windows.Forms.Label()
        Me.txtFIO = New System.Windows.Forms.Label()
        Me.tooltipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbBLOCK = New System.Windows.Forms.CheckBox()
        Me.txtBLOCK = New System.Windows.Forms.Label()
        Me.tbFIO = New System.Windows.Forms.TextBox()
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.gbMain.SuspendLayout()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbDOL
        '
        Me.tbDOL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOL.Location = New System.Drawing.Point(153, 49)
        Me.tbDOL.MaxLength = 100
        Me.tbDOL.Name = "tbDOL"
        Me.tbDOL.Size = New System.Drawing.Size(392, 20)
        Me.tbDOL.TabIndex = 2
        Me.tbDOL.Text = "Главный бухгалтер"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM.Location = New System.Drawing.Point(153, 75)
        Me.tbPRIM.MaxLength = 100
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(392, 20)
        Me.tbPRIM.TabIndex = 5
        Me.tbPRIM.Text = "Подписывает все документы клиента"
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
        'txtPRIM
        '
        Me.txtPRIM.BackColor = System.Drawing.Color.Silver
        Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPRIM.ForeColor = System.Drawing.Color.Black
        Me.txtPRIM.Location = New System.Drawing.Point(9, 75)
        Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtPRIM.Name = "txtPRIM"
        Me.txtPRIM.Size = New System.Drawing.Size(139, 20)
        Me.txtPRIM.TabIndex = 151
        Me.txtPRIM.Text = "Примечание"
        Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'tooltipHelp
        '
        Me.tooltipHelp.AutoPopDelay = 10000
        Me.tooltipHelp.InitialDelay = 500
        Me.tooltipHelp.ReshowDelay = 100
        '
        'cbBLOCK
        '
        Me.cbBLOCK.AutoSize = True
        Me.cbBLOCK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbBLOCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbBLOCK.ForeColor = System.Drawing.Color.Black
        Me.cbBLOCK.Location = New System.Drawing.Point(153, 105)
        Me.cbBLOCK.Name = "cbBLOCK"
        Me.cbBLOCK.Size = New System.Drawing.Size(15, 14)
        Me.cbBLOCK.TabIndex = 6
        Me.tooltipHelp.SetToolTip(Me.cbBLOCK, "Заблокированные уполномоченные лица не отображаются в списке при выборе ответстве" & _
        "нного должностного лица Банка")
        Me.cbBLOCK.UseVisualStyleBackColor = True
        '
        'txtBLOCK
        '
        Me.txtBLOCK.BackColor = System.Drawing.Color.Silver
        Me.txtBLOCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtBLOCK.ForeColor = System.Drawing.Color.Black
        Me.txtBLOCK.Location = New System.Drawing.Point(9, 101)
        Me.txtBLOCK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.txtBLOCK.Name = "txtBLOCK"
        Me.txtBLOCK.Size = New System.Drawing.Size(139, 20)
        Me.txtBLOCK.TabIndex = 156
        Me.txtBLOCK.Text = "Заблокирован"
        Me.txtBLOCK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tooltipHelp.SetToolTip(Me.txtBLOCK, "Заблокированные уполномоченные лица не отображаются в списке при выборе ответстве" & _
        "нного должностного лица Банка" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'tbFIO
        '
        Me.tbFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbFIO.Location = New System.Drawing.Point(153, 23)
        Me.tbFIO.MaxLength = 100
        Me.tbFIO.Name = "tbFIO"
        Me.tbFIO.Size = New System.Drawing.Size(392, 20)
        Me.tbFIO.TabIndex = 1
        Me.tbFIO.Text = "Иванов П.В."
        '
        'gbMain
        '
        Me.gbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMain.BackColor = System.Drawing.SystemColors.Control
        Me.gbMain.Controls.Add(Me.cbBLOCK)
        Me.gbMain.Controls.Add(Me.txtBLOCK)
        Me.gbMain.Controls.Add(Me.tbDOL)
        Me.gbMain.Controls.Add(Me.tbPRIM)
        Me.gbMain.Controls.Add(Me.txtPRIM)
        Me.gbMain.Controls.Add(Me.txtDOL)
        Me.gbMain.Controls.Add(Me.txtFIO)
        Me.gbMain.Controls.Add(Me.tbFIO)
        Me.gbMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbMain.Location = New System.Drawing.Point(7, 12)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(554, 138)
        Me.gbMain.TabIndex = 1
        Me.gbMain.TabStop = False
        Me.gbMain.Text = "Информация об уполномоченном лице"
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
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.Color.White
        Me.panelButtons.Controls.Add(Me.btnSave)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 156)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(569, 58)
        Me.panelButtons.TabIndex = 2
        '
        'FrmUPOLNOM_R
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(569, 214)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.panelButtons)
        Me.MinimumSize = New System.Drawing.Size(315, 237)
        Me.Name = "FrmUPOLNOM_R"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавление / Редактирование Уполномоченного лица Клиента Банка"
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_AuthorizedPersons
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbDOL As System.Windows.Forms.TextBox
    Friend WithEvents tooltipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents txtDOL As System.Windows.Forms.Label
    Friend WithEvents txtPRIM As System.Windows.Forms.Label
    Friend WithEvents txtFIO As System.Windows.Forms.Label
    Friend WithEvents cbBLOCK As System.Windows.Forms.CheckBox
    Friend WithEvents txtBLOCK As System.Windows.Forms.Label
    Friend WithEvents tbFIO As System.Windows.Forms.TextBox
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
End Class
