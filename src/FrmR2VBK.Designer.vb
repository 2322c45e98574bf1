<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmR2VBK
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rb21030 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GridR2VBK As System.Windows.Forms.DataGrid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmR2VBK))
        Me.GridR2VBK = New System.Windows.Forms.DataGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb21030 = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.BtnSelect = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.GridR2VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridR2VBK
        '
        Me.GridR2VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridR2VBK.CaptionVisible = False
        Me.GridR2VBK.DataMember = ""
        Me.GridR2VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridR2VBK.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridR2VBK.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.GridR2VBK.Location = New System.Drawing.Point(8, 8)
        Me.GridR2VBK.Name = "GridR2VBK"
        Me.GridR2VBK.PreferredRowHeight = 19
        Me.GridR2VBK.ReadOnly = True
        Me.GridR2VBK.Size = New System.Drawing.Size(560, 256)
        Me.GridR2VBK.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rb21030)
        Me.GroupBox1.Controls.Add(Me.rbAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Критерии отбора информации"
        '
        'rb21030
        '
        Me.rb21030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb21030.Location = New System.Drawing.Point(8, 48)
        Me.rb21030.Name = "rb21030"
        Me.rb21030.Size = New System.Drawing.Size(344, 16)
        Me.rb21030.TabIndex = 2
        Me.rb21030.Text = "Платежи с кодом вида валютной операции  21030"
        '
        'rbAll
        '
        Me.rbAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAll.Location = New System.Drawing.Point(8, 24)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(272, 16)
        Me.rbAll.TabIndex = 1
        Me.rbAll.Text = "Все платежи"
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSelect.Location = New System.Drawing.Point(472, 277)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(93, 23)
        Me.BtnSelect.TabIndex = 3
        Me.BtnSelect.Text = "Выбрать"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(472, 322)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "Отмена"
        '
        'FrmR2VBK
        '
        Me.AcceptButton = Me.BtnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(576, 350)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GridR2VBK)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmR2VBK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmR2VBK"
        Me.Text = "Заполнение информацией из раздела II Ведомости банковского контроля"
        CType(Me.GridR2VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
