<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm664_PeriodTunerD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664_PeriodTunerD))
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tbREST_BEG = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DisplayMember = "NAMEV"
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.DropDownWidth = 500
        Me.cmbNameVALK.FormattingEnabled = True
        Me.cmbNameVALK.Location = New System.Drawing.Point(258, 10)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(229, 21)
        Me.cmbNameVALK.Sorted = True
        Me.cmbNameVALK.TabIndex = 2
        Me.cmbNameVALK.TabStop = False
        Me.cmbNameVALK.ValueMember = "KOD"
        '
        'cmbVALK
        '
        Me.cmbVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVALK.DisplayMember = "KOD"
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.FormattingEnabled = True
        Me.cmbVALK.Location = New System.Drawing.Point(182, 10)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALK.Sorted = True
        Me.cmbVALK.TabIndex = 1
        Me.cmbVALK.ValueMember = "KOD"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.Location = New System.Drawing.Point(8, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(168, 21)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "Код валюты"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 21)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Остатки на начало отчётного периода"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(331, 73)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Добавить"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(412, 73)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tbREST_BEG
        '
        Me.tbREST_BEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbREST_BEG.Location = New System.Drawing.Point(258, 44)
        Me.tbREST_BEG.MaxLength = 20
        Me.tbREST_BEG.Name = "tbREST_BEG"
        Me.tbREST_BEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbREST_BEG.Size = New System.Drawing.Size(229, 20)
        Me.tbREST_BEG.TabIndex = 3
        '
        'Frm664_PeriodTunerD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(499, 108)
        Me.Controls.Add(Me.tbREST_BEG)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNameVALK)
        Me.Controls.Add(Me.cmbVALK)
        Me.Controls.Add(Me.Label69)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm664_PeriodTunerD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm664_PeriodTunerD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbREST_BEG As System.Windows.Forms.TextBox
End Class
