<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintSPR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintSPR))
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TabList = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabSPD = New System.Windows.Forms.TabPage()
        Me.chkSPD_D_ACCEPT = New System.Windows.Forms.CheckBox()
        Me.TabSVO = New System.Windows.Forms.TabPage()
        Me.chkSVO_D_ACCEPT = New System.Windows.Forms.CheckBox()
        Me.TabList.SuspendLayout()
        Me.TabSPD.SuspendLayout()
        Me.TabSVO.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(480, 163)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "Выход"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Location = New System.Drawing.Point(8, 163)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Сохранить"
        '
        'TabList
        '
        Me.TabList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabList.Controls.Add(Me.TabNotVisible)
        Me.TabList.Controls.Add(Me.TabSPD)
        Me.TabList.Controls.Add(Me.TabSVO)
        Me.TabList.HotTrack = True
        Me.TabList.Location = New System.Drawing.Point(9, 12)
        Me.TabList.Name = "TabList"
        Me.TabList.SelectedIndex = 0
        Me.TabList.Size = New System.Drawing.Size(565, 145)
        Me.TabList.TabIndex = 21
        Me.TabList.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(549, 119)
        Me.TabNotVisible.TabIndex = 0
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabSPD
        '
        Me.TabSPD.BackColor = System.Drawing.SystemColors.Control
        Me.TabSPD.Controls.Add(Me.chkSPD_D_ACCEPT)
        Me.TabSPD.Location = New System.Drawing.Point(4, 22)
        Me.TabSPD.Name = "TabSPD"
        Me.TabSPD.Size = New System.Drawing.Size(557, 119)
        Me.TabSPD.TabIndex = 3
        Me.TabSPD.Text = "Справка о подтверджающих документах"
        '
        'chkSPD_D_ACCEPT
        '
        Me.chkSPD_D_ACCEPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSPD_D_ACCEPT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSPD_D_ACCEPT.Location = New System.Drawing.Point(12, 3)
        Me.chkSPD_D_ACCEPT.Name = "chkSPD_D_ACCEPT"
        Me.chkSPD_D_ACCEPT.Size = New System.Drawing.Size(525, 113)
        Me.chkSPD_D_ACCEPT.TabIndex = 10
        Me.chkSPD_D_ACCEPT.Text = resources.GetString("chkSPD_D_ACCEPT.Text")
        '
        'TabSVO
        '
        Me.TabSVO.BackColor = System.Drawing.SystemColors.Control
        Me.TabSVO.Controls.Add(Me.chkSVO_D_ACCEPT)
        Me.TabSVO.Location = New System.Drawing.Point(4, 22)
        Me.TabSVO.Name = "TabSVO"
        Me.TabSVO.Size = New System.Drawing.Size(549, 119)
        Me.TabSVO.TabIndex = 4
        Me.TabSVO.Text = "Справка о валютных операциях"
        '
        'chkSVO_D_ACCEPT
        '
        Me.chkSVO_D_ACCEPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkSVO_D_ACCEPT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSVO_D_ACCEPT.Location = New System.Drawing.Point(12, 3)
        Me.chkSVO_D_ACCEPT.Name = "chkSVO_D_ACCEPT"
        Me.chkSVO_D_ACCEPT.Size = New System.Drawing.Size(525, 113)
        Me.chkSVO_D_ACCEPT.TabIndex = 11
        Me.chkSVO_D_ACCEPT.Text = resources.GetString("chkSVO_D_ACCEPT.Text")
        '
        'FrmPrintSPR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(576, 191)
        Me.Controls.Add(Me.TabList)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrintSPR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmPrintSPR"
        Me.Text = "Печать даты принятия уполномоченным банком"
        Me.TabList.ResumeLayout(False)
        Me.TabSPD.ResumeLayout(False)
        Me.TabSVO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TabList As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabSPD As System.Windows.Forms.TabPage
    Friend WithEvents chkSPD_D_ACCEPT As System.Windows.Forms.CheckBox
    Friend WithEvents TabSVO As System.Windows.Forms.TabPage
    Friend WithEvents chkSVO_D_ACCEPT As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
