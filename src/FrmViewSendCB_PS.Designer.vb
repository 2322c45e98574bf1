<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmViewSendCB_PS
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnFindArcFile As System.Windows.Forms.Button
    Friend WithEvents tbNameFileArc As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathUnPack As System.Windows.Forms.TextBox
    Friend WithEvents btnFindPathUnPack As System.Windows.Forms.Button
    Friend WithEvents btnUnPack As System.Windows.Forms.Button
    Friend WithEvents btnViewXML As System.Windows.Forms.Button
    Friend WithEvents btnViewReMark As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmViewSendCB_PS))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbNameFileArc = New System.Windows.Forms.TextBox()
        Me.btnFindArcFile = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbPathUnPack = New System.Windows.Forms.TextBox()
        Me.btnFindPathUnPack = New System.Windows.Forms.Button()
        Me.btnUnPack = New System.Windows.Forms.Button()
        Me.btnViewXML = New System.Windows.Forms.Button()
        Me.btnViewReMark = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbNameFileArc)
        Me.GroupBox1.Controls.Add(Me.btnFindArcFile)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Архивный файл информации, передаваемой в ЦБ России"
        '
        'tbNameFileArc
        '
        Me.tbNameFileArc.Location = New System.Drawing.Point(8, 18)
        Me.tbNameFileArc.Name = "tbNameFileArc"
        Me.tbNameFileArc.Size = New System.Drawing.Size(504, 20)
        Me.tbNameFileArc.TabIndex = 1
        '
        'btnFindArcFile
        '
        Me.btnFindArcFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindArcFile.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFindArcFile.Location = New System.Drawing.Point(518, 17)
        Me.btnFindArcFile.Name = "btnFindArcFile"
        Me.btnFindArcFile.Size = New System.Drawing.Size(26, 22)
        Me.btnFindArcFile.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbPathUnPack)
        Me.GroupBox2.Controls.Add(Me.btnFindPathUnPack)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Каталог для разархивации ( каталог для просмотра электронных документов )"
        '
        'tbPathUnPack
        '
        Me.tbPathUnPack.Location = New System.Drawing.Point(8, 18)
        Me.tbPathUnPack.Name = "tbPathUnPack"
        Me.tbPathUnPack.Size = New System.Drawing.Size(504, 20)
        Me.tbPathUnPack.TabIndex = 4
        '
        'btnFindPathUnPack
        '
        Me.btnFindPathUnPack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPathUnPack.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFindPathUnPack.Location = New System.Drawing.Point(518, 17)
        Me.btnFindPathUnPack.Name = "btnFindPathUnPack"
        Me.btnFindPathUnPack.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPathUnPack.TabIndex = 5
        '
        'btnUnPack
        '
        Me.btnUnPack.Location = New System.Drawing.Point(8, 120)
        Me.btnUnPack.Name = "btnUnPack"
        Me.btnUnPack.Size = New System.Drawing.Size(360, 23)
        Me.btnUnPack.TabIndex = 6
        Me.btnUnPack.Text = "Разархивировать архивный файл"
        '
        'btnViewXML
        '
        Me.btnViewXML.Location = New System.Drawing.Point(8, 151)
        Me.btnViewXML.Name = "btnViewXML"
        Me.btnViewXML.Size = New System.Drawing.Size(360, 23)
        Me.btnViewXML.TabIndex = 7
        Me.btnViewXML.Text = "Просмотреть электронный документ"
        '
        'btnViewReMark
        '
        Me.btnViewReMark.Location = New System.Drawing.Point(8, 182)
        Me.btnViewReMark.Name = "btnViewReMark"
        Me.btnViewReMark.Size = New System.Drawing.Size(360, 23)
        Me.btnViewReMark.TabIndex = 8
        Me.btnViewReMark.Text = "Просмотреть сопроводительное письмо к архиву"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(468, 182)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "Закрыть"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 215)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(569, 24)
        Me.StatusBar1.TabIndex = 8
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 579
        '
        'FrmViewSendCB_PS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(569, 239)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnViewReMark)
        Me.Controls.Add(Me.btnViewXML)
        Me.Controls.Add(Me.btnUnPack)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmViewSendCB_PS"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmViewSendCB_PS"
        Me.Text = "Просмотр подготовленной информации ПС (контракты) для передачи в ЦБ России"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
