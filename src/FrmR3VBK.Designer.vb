<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmR3VBK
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

    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GridR3VBK As System.Windows.Forms.DataGrid

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmR3VBK))
        Me.GridR3VBK = New System.Windows.Forms.DataGrid()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.GridR3VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridR3VBK
        '
        Me.GridR3VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridR3VBK.CaptionVisible = False
        Me.GridR3VBK.DataMember = ""
        Me.GridR3VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridR3VBK.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridR3VBK.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.GridR3VBK.Location = New System.Drawing.Point(8, 8)
        Me.GridR3VBK.Name = "GridR3VBK"
        Me.GridR3VBK.PreferredRowHeight = 19
        Me.GridR3VBK.ReadOnly = True
        Me.GridR3VBK.Size = New System.Drawing.Size(560, 224)
        Me.GridR3VBK.TabIndex = 2
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.Location = New System.Drawing.Point(8, 240)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(93, 23)
        Me.BtnSelect.TabIndex = 0
        Me.BtnSelect.Text = "Выбрать"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(474, 240)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "Отмена"
        '
        'FrmR3VBK
        '
        Me.AcceptButton = Me.BtnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(576, 270)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.GridR3VBK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmR3VBK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmR3VBK"
        Me.Text = "Заполнение информацией из раздела III Ведомости банковского контроля"
        CType(Me.GridR3VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
