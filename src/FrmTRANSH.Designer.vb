<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTRANSH
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents tbSUM_TR As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODP As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gridTRANSH As System.Windows.Forms.DataGrid
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTRANSH))
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tbSUM_TR = New System.Windows.Forms.TextBox()
        Me.cmbKODP = New System.Windows.Forms.ComboBox()
        Me.gridTRANSH = New System.Windows.Forms.DataGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        CType(Me.gridTRANSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label45.Location = New System.Drawing.Point(7, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(312, 20)
        Me.Label45.TabIndex = 26
        Me.Label45.Text = "Сумма транша"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 62)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(312, 21)
        Me.Label46.TabIndex = 27
        Me.Label46.Text = "Код срока привлечения (предоставления) транша"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUM_TR
        '
        Me.tbSUM_TR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUM_TR.Location = New System.Drawing.Point(325, 35)
        Me.tbSUM_TR.MaxLength = 20
        Me.tbSUM_TR.Name = "tbSUM_TR"
        Me.tbSUM_TR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_TR.Size = New System.Drawing.Size(109, 20)
        Me.tbSUM_TR.TabIndex = 3
        '
        'cmbKODP
        '
        Me.cmbKODP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODP.Items.AddRange(New Object() {"до 30 дней", "от 31 до 90 дней", "от 91 до 180 дней", "от 181 дня до 1 года", "от 1 года до 3 лет", "свыше 3 лет", "до востребования"})
        Me.cmbKODP.Location = New System.Drawing.Point(325, 62)
        Me.cmbKODP.Name = "cmbKODP"
        Me.cmbKODP.Size = New System.Drawing.Size(234, 21)
        Me.cmbKODP.TabIndex = 4
        '
        'gridTRANSH
        '
        Me.gridTRANSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTRANSH.CaptionVisible = False
        Me.gridTRANSH.DataMember = ""
        Me.gridTRANSH.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridTRANSH.Location = New System.Drawing.Point(7, 115)
        Me.gridTRANSH.Name = "gridTRANSH"
        Me.gridTRANSH.ReadOnly = True
        Me.gridTRANSH.Size = New System.Drawing.Size(514, 172)
        Me.gridTRANSH.TabIndex = 31
        Me.gridTRANSH.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(527, 115)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 5
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(527, 144)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 6
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel.Location = New System.Drawing.Point(527, 173)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(32, 23)
        Me.btnDel.TabIndex = 7
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(527, 264)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(32, 23)
        Me.btnExit.TabIndex = 8
        '
        'cmbVALK
        '
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.Location = New System.Drawing.Point(250, 7)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(69, 21)
        Me.cmbVALK.TabIndex = 1
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameVALK.Location = New System.Drawing.Point(325, 7)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(234, 21)
        Me.cmbNameVALK.TabIndex = 2
        Me.cmbNameVALK.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(237, 21)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Валюта кредитного договора "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 20)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Ожидаемая дата поступления транша "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_OZHID.Location = New System.Drawing.Point(325, 87)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(109, 20)
        Me.tbD_OZHID.TabIndex = 77
        '
        'FrmTRANSH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(562, 299)
        Me.Controls.Add(Me.tbD_OZHID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbNameVALK)
        Me.Controls.Add(Me.cmbVALK)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gridTRANSH)
        Me.Controls.Add(Me.cmbKODP)
        Me.Controls.Add(Me.tbSUM_TR)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTRANSH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Информация о траншах"
        Me.Icon = My.Resources.Resources.ico_UK
        CType(Me.gridTRANSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
End Class
