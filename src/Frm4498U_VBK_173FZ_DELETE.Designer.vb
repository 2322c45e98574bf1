<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm4498U_VBK_173FZ_DELETE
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U_VBK_173FZ_DELETE))
    Me.panelButtons = New System.Windows.Forms.Panel()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.gb = New System.Windows.Forms.GroupBox()
    Me.tbPRIM = New System.Windows.Forms.TextBox()
    Me.txtPRIM = New System.Windows.Forms.Label()
    Me.txtFIO_OTV = New System.Windows.Forms.Label()
    Me.tbFIO_OTV = New System.Windows.Forms.TextBox()
    Me.panelButtons.SuspendLayout()
    Me.gb.SuspendLayout()
    Me.SuspendLayout()
    '
    'panelButtons
    '
    Me.panelButtons.BackColor = System.Drawing.Color.White
    Me.panelButtons.Controls.Add(Me.btnSave)
    Me.panelButtons.Controls.Add(Me.btnCancel)
    Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.panelButtons.Location = New System.Drawing.Point(0, 100)
    Me.panelButtons.Name = "panelButtons"
    Me.panelButtons.Size = New System.Drawing.Size(507, 58)
    Me.panelButtons.TabIndex = 0
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnSave.Location = New System.Drawing.Point(299, 13)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(93, 33)
    Me.btnSave.TabIndex = 100
    Me.btnSave.Text = "Исключить"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.btnCancel.Location = New System.Drawing.Point(398, 13)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(93, 33)
    Me.btnCancel.TabIndex = 101
    Me.btnCancel.Text = "Отмена"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'gb
    '
    Me.gb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gb.BackColor = System.Drawing.SystemColors.Control
    Me.gb.Controls.Add(Me.tbPRIM)
    Me.gb.Controls.Add(Me.txtPRIM)
    Me.gb.Controls.Add(Me.txtFIO_OTV)
    Me.gb.Controls.Add(Me.tbFIO_OTV)
    Me.gb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.gb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.gb.Location = New System.Drawing.Point(7, 12)
    Me.gb.Name = "gb"
    Me.gb.Size = New System.Drawing.Size(492, 82)
    Me.gb.TabIndex = 0
    Me.gb.TabStop = False
    Me.gb.Text = "Информация, необходимая для исключения нарушения из ВБК"
    '
    'tbPRIM
    '
    Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.tbPRIM.Location = New System.Drawing.Point(153, 51)
    Me.tbPRIM.MaxLength = 500
    Me.tbPRIM.Name = "tbPRIM"
    Me.tbPRIM.Size = New System.Drawing.Size(330, 20)
    Me.tbPRIM.TabIndex = 6
    '
    'txtPRIM
    '
    Me.txtPRIM.BackColor = System.Drawing.Color.Silver
    Me.txtPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.txtPRIM.ForeColor = System.Drawing.Color.Black
    Me.txtPRIM.Location = New System.Drawing.Point(9, 50)
    Me.txtPRIM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
    Me.txtPRIM.Name = "txtPRIM"
    Me.txtPRIM.Size = New System.Drawing.Size(139, 20)
    Me.txtPRIM.TabIndex = 151
    Me.txtPRIM.Text = "Обоснование"
    Me.txtPRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtFIO_OTV
    '
    Me.txtFIO_OTV.BackColor = System.Drawing.Color.Silver
    Me.txtFIO_OTV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.txtFIO_OTV.ForeColor = System.Drawing.Color.Black
    Me.txtFIO_OTV.Location = New System.Drawing.Point(9, 23)
    Me.txtFIO_OTV.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
    Me.txtFIO_OTV.Name = "txtFIO_OTV"
    Me.txtFIO_OTV.Size = New System.Drawing.Size(139, 20)
    Me.txtFIO_OTV.TabIndex = 144
    Me.txtFIO_OTV.Text = "Ответственное лицо"
    Me.txtFIO_OTV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'tbFIO_OTV
    '
    Me.tbFIO_OTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbFIO_OTV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.tbFIO_OTV.Location = New System.Drawing.Point(153, 23)
    Me.tbFIO_OTV.MaxLength = 100
    Me.tbFIO_OTV.Name = "tbFIO_OTV"
    Me.tbFIO_OTV.Size = New System.Drawing.Size(330, 20)
    Me.tbFIO_OTV.TabIndex = 1
    '
    'Frm4498U_VBK_173FZ_DELETE
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(507, 158)
    Me.Controls.Add(Me.gb)
    Me.Controls.Add(Me.panelButtons)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Frm4498U_VBK_173FZ_DELETE"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Не выявлять нарушение и исключить из ВБК"
    Me.panelButtons.ResumeLayout(False)
    Me.gb.ResumeLayout(False)
    Me.gb.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents panelButtons As Panel
  Friend WithEvents btnSave As Button
  Friend WithEvents btnCancel As Button
  Friend WithEvents gb As GroupBox
  Friend WithEvents tbPRIM As TextBox
  Friend WithEvents txtPRIM As Label
  Friend WithEvents txtFIO_OTV As Label
  Friend WithEvents tbFIO_OTV As TextBox
End Class
