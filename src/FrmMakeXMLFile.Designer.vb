Partial Class FrmMakeXMLFile
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbNameXMLFile As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathXMLFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFindPath As System.Windows.Forms.Button
    Friend WithEvents btnMakeXMLFile As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMakeXMLFile))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbNameXMLFile = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbPathXMLFile = New System.Windows.Forms.TextBox()
        Me.btnFindPath = New System.Windows.Forms.Button()
        Me.btnMakeXMLFile = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbNameXMLFile)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Наименование электронного документа"
        '
        'tbNameXMLFile
        '
        Me.tbNameXMLFile.Location = New System.Drawing.Point(8, 18)
        Me.tbNameXMLFile.Name = "tbNameXMLFile"
        Me.tbNameXMLFile.ReadOnly = True
        Me.tbNameXMLFile.Size = New System.Drawing.Size(419, 20)
        Me.tbNameXMLFile.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbPathXMLFile)
        Me.GroupBox2.Controls.Add(Me.btnFindPath)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(433, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Каталог для электронных документов"
        '
        'tbPathXMLFile
        '
        Me.tbPathXMLFile.Location = New System.Drawing.Point(8, 18)
        Me.tbPathXMLFile.Name = "tbPathXMLFile"
        Me.tbPathXMLFile.Size = New System.Drawing.Size(387, 20)
        Me.tbPathXMLFile.TabIndex = 4
        '
        'btnFindPath
        '
        Me.btnFindPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPath.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnFindPath.Location = New System.Drawing.Point(401, 17)
        Me.btnFindPath.Name = "btnFindPath"
        Me.btnFindPath.Size = New System.Drawing.Size(26, 22)
        Me.btnFindPath.TabIndex = 5
        '
        'btnMakeXMLFile
        '
        Me.btnMakeXMLFile.Location = New System.Drawing.Point(8, 120)
        Me.btnMakeXMLFile.Name = "btnMakeXMLFile"
        Me.btnMakeXMLFile.Size = New System.Drawing.Size(187, 23)
        Me.btnMakeXMLFile.TabIndex = 6
        Me.btnMakeXMLFile.Text = "Сформировать"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(348, 120)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "Закрыть"
        '
        'FrmMakeXMLFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(447, 155)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnMakeXMLFile)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmMakeXMLFile"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmMakeXMLFile"
        Me.Text = "Сформировать XML-файл"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
