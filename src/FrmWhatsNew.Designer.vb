<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWhatsNew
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
	Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWhatsNew))
	Me.Panel1 = New System.Windows.Forms.Panel()
	Me.tbWhatsNew = New System.Windows.Forms.TextBox()
	Me.btnOK = New System.Windows.Forms.Button()
	Me.btnAboutNews = New System.Windows.Forms.Button()
	Me.Panel1.SuspendLayout
	Me.SuspendLayout
	'
	'Panel1
	'
	Me.Panel1.BackColor = System.Drawing.Color.White
	Me.Panel1.Controls.Add(Me.tbWhatsNew)
	Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
	Me.Panel1.Location = New System.Drawing.Point(0, 0)
	Me.Panel1.Name = "Panel1"
	Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
	Me.Panel1.Size = New System.Drawing.Size(647, 322)
	Me.Panel1.TabIndex = 0
	'
	'tbWhatsNew
	'
	Me.tbWhatsNew.Dock = System.Windows.Forms.DockStyle.Fill
	Me.tbWhatsNew.Location = New System.Drawing.Point(5, 5)
	Me.tbWhatsNew.Multiline = true
	Me.tbWhatsNew.Name = "tbWhatsNew"
	Me.tbWhatsNew.ReadOnly = true
	Me.tbWhatsNew.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
	Me.tbWhatsNew.Size = New System.Drawing.Size(637, 312)
	Me.tbWhatsNew.TabIndex = 0
	Me.tbWhatsNew.TabStop = false
	'
	'btnOK
	'
	Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Yes
	Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.BottomRight
	Me.btnOK.Location = New System.Drawing.Point(550, 331)
	Me.btnOK.Name = "btnOK"
	Me.btnOK.Size = New System.Drawing.Size(93, 29)
	Me.btnOK.TabIndex = 505
	Me.btnOK.Text = "OK"
	Me.btnOK.UseVisualStyleBackColor = true
	'
	'btnAboutNews
	'
	Me.btnAboutNews.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
	Me.btnAboutNews.ImageAlign = System.Drawing.ContentAlignment.BottomRight
	Me.btnAboutNews.Location = New System.Drawing.Point(5, 331)
	Me.btnAboutNews.Name = "btnAboutNews"
	Me.btnAboutNews.Size = New System.Drawing.Size(93, 29)
	Me.btnAboutNews.TabIndex = 506
	Me.btnAboutNews.Text = "Подробно"
	Me.btnAboutNews.UseVisualStyleBackColor = true
	'
	'FrmWhatsNew
	'
	Me.AcceptButton = Me.btnOK
	Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	Me.BackColor = System.Drawing.Color.White
	Me.CancelButton = Me.btnOK
	Me.ClientSize = New System.Drawing.Size(647, 369)
	Me.Controls.Add(Me.btnAboutNews)
	Me.Controls.Add(Me.btnOK)
	Me.Controls.Add(Me.Panel1)
	Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
	Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
	Me.Name = "FrmWhatsNew"
	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
	Me.Text = "Что нового в АСВКБ"
	Me.Panel1.ResumeLayout(false)
	Me.Panel1.PerformLayout
	Me.ResumeLayout(false)

End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents tbWhatsNew As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAboutNews As System.Windows.Forms.Button
End Class
