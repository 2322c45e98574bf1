<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportPS
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tb18 As System.Windows.Forms.TextBox
    Friend WithEvents tb1013 As System.Windows.Forms.TextBox
    Friend WithEvents tb1518 As System.Windows.Forms.TextBox
    Friend WithEvents tb20 As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmAdd As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents txtError As System.Windows.Forms.Label
    Friend WithEvents txtN_PS As System.Windows.Forms.Label
    Friend WithEvents txtRPNB As System.Windows.Forms.Label
    Friend WithEvents txtNFB As System.Windows.Forms.Label
    Friend WithEvents txtT_PS As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb22 As System.Windows.Forms.TextBox
    Friend WithEvents btnAddVariant As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportPS))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtN_PS = New System.Windows.Forms.Label()
        Me.txtRPNB = New System.Windows.Forms.Label()
        Me.txtNFB = New System.Windows.Forms.Label()
        Me.txtT_PS = New System.Windows.Forms.Label()
        Me.tb18 = New System.Windows.Forms.TextBox()
        Me.tb1013 = New System.Windows.Forms.TextBox()
        Me.tb1518 = New System.Windows.Forms.TextBox()
        Me.tb20 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.cmAdd = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtError = New System.Windows.Forms.Label()
        Me.btnAddVariant = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb22 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(402, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Проверьте параметры ПС перед загрузкой ПС по базовому идентификатору."
        '
        'txtN_PS
        '
        Me.txtN_PS.AutoSize = True
        Me.txtN_PS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtN_PS.Location = New System.Drawing.Point(16, 56)
        Me.txtN_PS.Name = "txtN_PS"
        Me.txtN_PS.Size = New System.Drawing.Size(67, 13)
        Me.txtN_PS.TabIndex = 1
        Me.txtN_PS.Text = "Номер ПС"
        '
        'txtRPNB
        '
        Me.txtRPNB.AutoSize = True
        Me.txtRPNB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtRPNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRPNB.Location = New System.Drawing.Point(16, 88)
        Me.txtRPNB.Name = "txtRPNB"
        Me.txtRPNB.Size = New System.Drawing.Size(214, 13)
        Me.txtRPNB.TabIndex = 2
        Me.txtRPNB.Text = "Регистрационный номер банка ПС"
        '
        'txtNFB
        '
        Me.txtNFB.AutoSize = True
        Me.txtNFB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNFB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNFB.Location = New System.Drawing.Point(16, 120)
        Me.txtNFB.Name = "txtNFB"
        Me.txtNFB.Size = New System.Drawing.Size(161, 13)
        Me.txtNFB.TabIndex = 3
        Me.txtNFB.Text = "Номер филиала банка ПС"
        '
        'txtT_PS
        '
        Me.txtT_PS.AutoSize = True
        Me.txtT_PS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtT_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtT_PS.Location = New System.Drawing.Point(16, 152)
        Me.txtT_PS.Name = "txtT_PS"
        Me.txtT_PS.Size = New System.Drawing.Size(94, 13)
        Me.txtT_PS.TabIndex = 4
        Me.txtT_PS.Text = "Тип контракта"
        '
        'tb18
        '
        Me.tb18.Location = New System.Drawing.Point(256, 53)
        Me.tb18.MaxLength = 8
        Me.tb18.Name = "tb18"
        Me.tb18.Size = New System.Drawing.Size(96, 20)
        Me.tb18.TabIndex = 0
        '
        'tb1013
        '
        Me.tb1013.Location = New System.Drawing.Point(256, 85)
        Me.tb1013.MaxLength = 4
        Me.tb1013.Name = "tb1013"
        Me.tb1013.Size = New System.Drawing.Size(48, 20)
        Me.tb1013.TabIndex = 1
        '
        'tb1518
        '
        Me.tb1518.Location = New System.Drawing.Point(256, 117)
        Me.tb1518.MaxLength = 4
        Me.tb1518.Name = "tb1518"
        Me.tb1518.Size = New System.Drawing.Size(48, 20)
        Me.tb1518.TabIndex = 2
        '
        'tb20
        '
        Me.tb20.Location = New System.Drawing.Point(256, 149)
        Me.tb20.MaxLength = 1
        Me.tb20.Name = "tb20"
        Me.tb20.Size = New System.Drawing.Size(48, 20)
        Me.tb20.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(8, 241)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(424, 1)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(16, 265)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(104, 32)
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.Text = "Загрузить"
        '
        'cmAdd
        '
        Me.cmAdd.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Загрузить текущий ПС"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Загрузить все оставшиеся ПС"
        '
        'btnSkip
        '
        Me.btnSkip.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSkip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSkip.Location = New System.Drawing.Point(144, 265)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(104, 32)
        Me.btnSkip.TabIndex = 11
        Me.btnSkip.Text = "Пропустить"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(328, 265)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Отмена"
        '
        'txtError
        '
        Me.txtError.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtError.AutoSize = True
        Me.txtError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtError.ForeColor = System.Drawing.Color.Red
        Me.txtError.Location = New System.Drawing.Point(16, 214)
        Me.txtError.Name = "txtError"
        Me.txtError.Size = New System.Drawing.Size(276, 13)
        Me.txtError.TabIndex = 13
        Me.txtError.Text = "При последней загрузке произошла ошибка!"
        Me.txtError.Visible = False
        '
        'btnAddVariant
        '
        Me.btnAddVariant.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddVariant.Image = My.Resources.img_MoveDown_16x16
        Me.btnAddVariant.Location = New System.Drawing.Point(120, 265)
        Me.btnAddVariant.Name = "btnAddVariant"
        Me.btnAddVariant.Size = New System.Drawing.Size(20, 32)
        Me.btnAddVariant.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Признак резидента"
        '
        'tb22
        '
        Me.tb22.Location = New System.Drawing.Point(256, 181)
        Me.tb22.MaxLength = 1
        Me.tb22.Name = "tb22"
        Me.tb22.Size = New System.Drawing.Size(48, 20)
        Me.tb22.TabIndex = 16
        '
        'FrmImportPS
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(438, 305)
        Me.Controls.Add(Me.tb22)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnAddVariant)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tb20)
        Me.Controls.Add(Me.tb1518)
        Me.Controls.Add(Me.tb1013)
        Me.Controls.Add(Me.tb18)
        Me.Controls.Add(Me.txtT_PS)
        Me.Controls.Add(Me.txtNFB)
        Me.Controls.Add(Me.txtRPNB)
        Me.Controls.Add(Me.txtN_PS)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImportPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Загрузка паспортов сделок"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
