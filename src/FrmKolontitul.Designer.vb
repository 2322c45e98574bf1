<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKolontitul
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkN_Page As System.Windows.Forms.CheckBox
    Friend WithEvents chkN_PS As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkText As System.Windows.Forms.CheckBox
    Friend WithEvents tbText As System.Windows.Forms.TextBox
    Friend WithEvents chkTELEX As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKolontitul))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbText = New System.Windows.Forms.TextBox
        Me.chkText = New System.Windows.Forms.CheckBox
        Me.chkTELEX = New System.Windows.Forms.CheckBox
        Me.chkN_Page = New System.Windows.Forms.CheckBox
        Me.chkN_PS = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbText)
        Me.GroupBox1.Controls.Add(Me.chkText)
        Me.GroupBox1.Controls.Add(Me.chkTELEX)
        Me.GroupBox1.Controls.Add(Me.chkN_Page)
        Me.GroupBox1.Controls.Add(Me.chkN_PS)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 116)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация включаемая в нижний колонтитул"
        '
        'tbText
        '
        Me.tbText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbText.Enabled = False
        Me.tbText.Location = New System.Drawing.Point(169, 68)
        Me.tbText.MaxLength = 500
        Me.tbText.Name = "tbText"
        Me.tbText.Size = New System.Drawing.Size(321, 20)
        Me.tbText.TabIndex = 4
        '
        'chkText
        '
        Me.chkText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkText.Location = New System.Drawing.Point(8, 65)
        Me.chkText.Name = "chkText"
        Me.chkText.Size = New System.Drawing.Size(155, 24)
        Me.chkText.TabIndex = 3
        Me.chkText.Text = "Произвольный текст"
        '
        'chkTELEX
        '
        Me.chkTELEX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTELEX.Location = New System.Drawing.Point(8, 40)
        Me.chkTELEX.Name = "chkTELEX"
        Me.chkTELEX.Size = New System.Drawing.Size(272, 24)
        Me.chkTELEX.TabIndex = 2
        Me.chkTELEX.Text = "Базовый идентификатор Клиента Банка "
        '
        'chkN_Page
        '
        Me.chkN_Page.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkN_Page.Location = New System.Drawing.Point(8, 90)
        Me.chkN_Page.Name = "chkN_Page"
        Me.chkN_Page.Size = New System.Drawing.Size(272, 24)
        Me.chkN_Page.TabIndex = 5
        Me.chkN_Page.Text = "Номер страницы ВБК"
        '
        'chkN_PS
        '
        Me.chkN_PS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkN_PS.Location = New System.Drawing.Point(8, 15)
        Me.chkN_PS.Name = "chkN_PS"
        Me.chkN_PS.Size = New System.Drawing.Size(272, 24)
        Me.chkN_PS.TabIndex = 0
        Me.chkN_PS.Text = "Номер УК ( ПС )"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(482, 57)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right) _
                    , System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(412, 220)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 11
        Me.BtnExit.Text = "Выход"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(498, 84)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Пример строки нижнего  колонтитула"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Location = New System.Drawing.Point(8, 220)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Сохранить"
        '
        'FrmKolontitul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(512, 248)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmKolontitul"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmKolontitul"
        Me.Text = "Печать колонтитула в ВБК"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
