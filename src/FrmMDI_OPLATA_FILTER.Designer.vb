<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMDI_OPLATA_FILTER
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

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblKVALP = New System.Windows.Forms.Label()
        Me.ChkLstBoxKVALP = New System.Windows.Forms.CheckedListBox()
        Me.lblKVALK = New System.Windows.Forms.Label()
        Me.ChkLstBoxKVALK = New System.Windows.Forms.CheckedListBox()
        Me.lblKODOP = New System.Windows.Forms.Label()
        Me.ChkLstBoxKODOP = New System.Windows.Forms.CheckedListBox()
        Me.lblVidUslug = New System.Windows.Forms.Label()
        Me.ChkLstBoxVidUslug = New System.Windows.Forms.CheckedListBox()
        Me.lblUK = New System.Windows.Forms.Label()
        Me.ChkLstBoxUK = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDirection = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDREF_C = New System.Windows.Forms.TextBox()
        Me.txtDREF_PO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtD_PLAT_C = New System.Windows.Forms.TextBox()
        Me.txtD_PLAT_PO = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtD_LOAD_C = New System.Windows.Forms.TextBox()
        Me.txtD_LOAD_PO = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSUMP_C = New System.Windows.Forms.TextBox()
        Me.txtSUMP_PO = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSUMK_C = New System.Windows.Forms.TextBox()
        Me.txtSUMK_PO = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_OUT = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTypeSchet = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInPart = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblKVALP
        '
        Me.lblKVALP.Text = "Валюта отправителя"
        Me.lblKVALP.Location = New System.Drawing.Point(8, 8)
        Me.lblKVALP.Name = "lblKVALP"
        Me.lblKVALP.Size = New System.Drawing.Size(146, 16)
        Me.lblKVALP.TabIndex = 0
        '
        'ChkLstBoxKVALP
        '
        Me.ChkLstBoxKVALP.CheckOnClick = True
        Me.ChkLstBoxKVALP.Location = New System.Drawing.Point(8, 26)
        Me.ChkLstBoxKVALP.Name = "ChkLstBoxKVALP"
        Me.ChkLstBoxKVALP.Size = New System.Drawing.Size(146, 160)
        Me.ChkLstBoxKVALP.TabIndex = 1
        '
        'lblKVALK
        '
        Me.lblKVALK.Text = "Валюта получателя"
        Me.lblKVALK.Location = New System.Drawing.Point(158, 8)
        Me.lblKVALK.Name = "lblKVALK"
        Me.lblKVALK.Size = New System.Drawing.Size(146, 16)
        Me.lblKVALK.TabIndex = 2
        '
        'ChkLstBoxKVALK
        '
        Me.ChkLstBoxKVALK.CheckOnClick = True
        Me.ChkLstBoxKVALK.Location = New System.Drawing.Point(158, 26)
        Me.ChkLstBoxKVALK.Name = "ChkLstBoxKVALK"
        Me.ChkLstBoxKVALK.Size = New System.Drawing.Size(146, 160)
        Me.ChkLstBoxKVALK.TabIndex = 3
        '
        'lblKODOP
        '
        Me.lblKODOP.Text = "Коды видов операций"
        Me.lblKODOP.Location = New System.Drawing.Point(308, 8)
        Me.lblKODOP.Name = "lblKODOP"
        Me.lblKODOP.Size = New System.Drawing.Size(146, 16)
        Me.lblKODOP.TabIndex = 4
        '
        'ChkLstBoxKODOP
        '
        Me.ChkLstBoxKODOP.CheckOnClick = True
        Me.ChkLstBoxKODOP.Location = New System.Drawing.Point(308, 26)
        Me.ChkLstBoxKODOP.Name = "ChkLstBoxKODOP"
        Me.ChkLstBoxKODOP.Size = New System.Drawing.Size(146, 160)
        Me.ChkLstBoxKODOP.TabIndex = 5
        '
        'lblVidUslug
        '
        Me.lblVidUslug.Text = "Виды услуг"
        Me.lblVidUslug.Location = New System.Drawing.Point(458, 8)
        Me.lblVidUslug.Name = "lblVidUslug"
        Me.lblVidUslug.Size = New System.Drawing.Size(146, 16)
        Me.lblVidUslug.TabIndex = 6
        '
        'ChkLstBoxVidUslug
        '
        Me.ChkLstBoxVidUslug.CheckOnClick = True
        Me.ChkLstBoxVidUslug.Location = New System.Drawing.Point(458, 26)
        Me.ChkLstBoxVidUslug.Name = "ChkLstBoxVidUslug"
        Me.ChkLstBoxVidUslug.Size = New System.Drawing.Size(146, 160)
        Me.ChkLstBoxVidUslug.TabIndex = 7
        '
        'lblUK
        '
        Me.lblUK.Text = "Номера УК"
        Me.lblUK.Location = New System.Drawing.Point(608, 8)
        Me.lblUK.Name = "lblUK"
        Me.lblUK.Size = New System.Drawing.Size(146, 16)
        Me.lblUK.TabIndex = 8
        '
        'ChkLstBoxUK
        '
        Me.ChkLstBoxUK.CheckOnClick = True
        Me.ChkLstBoxUK.Location = New System.Drawing.Point(608, 26)
        Me.ChkLstBoxUK.Name = "ChkLstBoxUK"
        Me.ChkLstBoxUK.Size = New System.Drawing.Size(146, 160)
        Me.ChkLstBoxUK.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Text = "Направление"
        Me.Label1.Location = New System.Drawing.Point(8, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 16)
        Me.Label1.TabIndex = 10
        '
        'cmbDirection
        '
        Me.cmbDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDirection.Location = New System.Drawing.Point(272, 196)
        Me.cmbDirection.Name = "cmbDirection"
        Me.cmbDirection.Size = New System.Drawing.Size(200, 20)
        Me.cmbDirection.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Text = "Дата проверки с / по"
        Me.Label2.Location = New System.Drawing.Point(8, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(260, 16)
        Me.Label2.TabIndex = 12
        '
        'txtDREF_C
        '
        Me.txtDREF_C.MaxLength = 10
        Me.txtDREF_C.Location = New System.Drawing.Point(272, 222)
        Me.txtDREF_C.Name = "txtDREF_C"
        Me.txtDREF_C.Size = New System.Drawing.Size(80, 20)
        Me.txtDREF_C.TabIndex = 13
        '
        'txtDREF_PO
        '
        Me.txtDREF_PO.MaxLength = 10
        Me.txtDREF_PO.Location = New System.Drawing.Point(360, 222)
        Me.txtDREF_PO.Name = "txtDREF_PO"
        Me.txtDREF_PO.Size = New System.Drawing.Size(80, 20)
        Me.txtDREF_PO.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Text = "Дата платежа с / по"
        Me.Label3.Location = New System.Drawing.Point(8, 251)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 16)
        Me.Label3.TabIndex = 15
        '
        'txtD_PLAT_C
        '
        Me.txtD_PLAT_C.MaxLength = 10
        Me.txtD_PLAT_C.Location = New System.Drawing.Point(272, 248)
        Me.txtD_PLAT_C.Name = "txtD_PLAT_C"
        Me.txtD_PLAT_C.Size = New System.Drawing.Size(80, 20)
        Me.txtD_PLAT_C.TabIndex = 16
        '
        'txtD_PLAT_PO
        '
        Me.txtD_PLAT_PO.MaxLength = 10
        Me.txtD_PLAT_PO.Location = New System.Drawing.Point(360, 248)
        Me.txtD_PLAT_PO.Name = "txtD_PLAT_PO"
        Me.txtD_PLAT_PO.Size = New System.Drawing.Size(80, 20)
        Me.txtD_PLAT_PO.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.Text = "Дата загрузки с / по"
        Me.Label4.Location = New System.Drawing.Point(8, 277)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(260, 16)
        Me.Label4.TabIndex = 18
        '
        'txtD_LOAD_C
        '
        Me.txtD_LOAD_C.MaxLength = 10
        Me.txtD_LOAD_C.Location = New System.Drawing.Point(272, 274)
        Me.txtD_LOAD_C.Name = "txtD_LOAD_C"
        Me.txtD_LOAD_C.Size = New System.Drawing.Size(80, 20)
        Me.txtD_LOAD_C.TabIndex = 19
        '
        'txtD_LOAD_PO
        '
        Me.txtD_LOAD_PO.MaxLength = 10
        Me.txtD_LOAD_PO.Location = New System.Drawing.Point(360, 274)
        Me.txtD_LOAD_PO.Name = "txtD_LOAD_PO"
        Me.txtD_LOAD_PO.Size = New System.Drawing.Size(80, 20)
        Me.txtD_LOAD_PO.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.Text = "Сумма в валюте отправителя с / по"
        Me.Label5.Location = New System.Drawing.Point(8, 303)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(260, 16)
        Me.Label5.TabIndex = 21
        '
        'txtSUMP_C
        '
        Me.txtSUMP_C.Location = New System.Drawing.Point(272, 300)
        Me.txtSUMP_C.Name = "txtSUMP_C"
        Me.txtSUMP_C.Size = New System.Drawing.Size(120, 20)
        Me.txtSUMP_C.TabIndex = 22
        '
        'txtSUMP_PO
        '
        Me.txtSUMP_PO.Location = New System.Drawing.Point(400, 300)
        Me.txtSUMP_PO.Name = "txtSUMP_PO"
        Me.txtSUMP_PO.Size = New System.Drawing.Size(120, 20)
        Me.txtSUMP_PO.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.Text = "Сумма в валюте получателя с / по"
        Me.Label6.Location = New System.Drawing.Point(8, 329)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 16)
        Me.Label6.TabIndex = 24
        '
        'txtSUMK_C
        '
        Me.txtSUMK_C.Location = New System.Drawing.Point(272, 326)
        Me.txtSUMK_C.Name = "txtSUMK_C"
        Me.txtSUMK_C.Size = New System.Drawing.Size(120, 20)
        Me.txtSUMK_C.TabIndex = 25
        '
        'txtSUMK_PO
        '
        Me.txtSUMK_PO.Location = New System.Drawing.Point(400, 326)
        Me.txtSUMK_PO.Name = "txtSUMK_PO"
        Me.txtSUMK_PO.Size = New System.Drawing.Size(120, 20)
        Me.txtSUMK_PO.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.Text = "Признак инвестиционной прибыли нерезидента"
        Me.Label7.Location = New System.Drawing.Point(8, 355)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(260, 16)
        Me.Label7.TabIndex = 27
        '
        'cmbPRIZ_OUT
        '
        Me.cmbPRIZ_OUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_OUT.Location = New System.Drawing.Point(272, 352)
        Me.cmbPRIZ_OUT.Name = "cmbPRIZ_OUT"
        Me.cmbPRIZ_OUT.Size = New System.Drawing.Size(200, 20)
        Me.cmbPRIZ_OUT.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.Text = "Тип счета"
        Me.Label8.Location = New System.Drawing.Point(8, 381)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(260, 16)
        Me.Label8.TabIndex = 29
        '
        'cmbTypeSchet
        '
        Me.cmbTypeSchet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeSchet.Location = New System.Drawing.Point(272, 378)
        Me.cmbTypeSchet.Name = "cmbTypeSchet"
        Me.cmbTypeSchet.Size = New System.Drawing.Size(200, 20)
        Me.cmbTypeSchet.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.Text = "Наименование нерезидента"
        Me.Label9.Location = New System.Drawing.Point(8, 407)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 16)
        Me.Label9.TabIndex = 31
        '
        'txtInPart
        '
        Me.txtInPart.MaxLength = 250
        Me.txtInPart.Location = New System.Drawing.Point(272, 404)
        Me.txtInPart.Name = "txtInPart"
        Me.txtInPart.Size = New System.Drawing.Size(420, 20)
        Me.txtInPart.TabIndex = 32
        '
        'btnOK
        '
        Me.btnOK.Text = "Применить"
        Me.btnOK.Location = New System.Drawing.Point(420, 438)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 23)
        Me.btnOK.TabIndex = 33
        '
        'btnClear
        '
        Me.btnClear.Text = "Очистить"
        Me.btnClear.Location = New System.Drawing.Point(526, 438)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 23)
        Me.btnClear.TabIndex = 34
        '
        'btnCancel
        '
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(632, 438)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 23)
        Me.btnCancel.TabIndex = 35
        '
        'FrmMDI_OPLATA_FILTER
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(758, 470)
        Me.Controls.Add(Me.lblKVALP)
        Me.Controls.Add(Me.ChkLstBoxKVALP)
        Me.Controls.Add(Me.lblKVALK)
        Me.Controls.Add(Me.ChkLstBoxKVALK)
        Me.Controls.Add(Me.lblKODOP)
        Me.Controls.Add(Me.ChkLstBoxKODOP)
        Me.Controls.Add(Me.lblVidUslug)
        Me.Controls.Add(Me.ChkLstBoxVidUslug)
        Me.Controls.Add(Me.lblUK)
        Me.Controls.Add(Me.ChkLstBoxUK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbDirection)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDREF_C)
        Me.Controls.Add(Me.txtDREF_PO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtD_PLAT_C)
        Me.Controls.Add(Me.txtD_PLAT_PO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtD_LOAD_C)
        Me.Controls.Add(Me.txtD_LOAD_PO)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSUMP_C)
        Me.Controls.Add(Me.txtSUMP_PO)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSUMK_C)
        Me.Controls.Add(Me.txtSUMK_PO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbPRIZ_OUT)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbTypeSchet)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtInPart)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMDI_OPLATA_FILTER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Расширенный фильтр"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKVALP As System.Windows.Forms.Label
    Friend WithEvents ChkLstBoxKVALP As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblKVALK As System.Windows.Forms.Label
    Friend WithEvents ChkLstBoxKVALK As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblKODOP As System.Windows.Forms.Label
    Friend WithEvents ChkLstBoxKODOP As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblVidUslug As System.Windows.Forms.Label
    Friend WithEvents ChkLstBoxVidUslug As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblUK As System.Windows.Forms.Label
    Friend WithEvents ChkLstBoxUK As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDirection As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDREF_C As System.Windows.Forms.TextBox
    Friend WithEvents txtDREF_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtD_PLAT_C As System.Windows.Forms.TextBox
    Friend WithEvents txtD_PLAT_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtD_LOAD_C As System.Windows.Forms.TextBox
    Friend WithEvents txtD_LOAD_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSUMP_C As System.Windows.Forms.TextBox
    Friend WithEvents txtSUMP_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSUMK_C As System.Windows.Forms.TextBox
    Friend WithEvents txtSUMK_PO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_OUT As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTypeSchet As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInPart As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
