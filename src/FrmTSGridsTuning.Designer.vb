<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTSGridsTuning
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

    Friend WithEvents LstBNotVisible As System.Windows.Forms.ListBox
    Friend WithEvents LstBVisible As System.Windows.Forms.ListBox
    Friend WithEvents CBNotVisible As System.Windows.Forms.ComboBox
    Friend WithEvents CBVisible As System.Windows.Forms.ComboBox
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnLeftAll As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnRightAll As System.Windows.Forms.Button
    Friend WithEvents BtnDownEnd As System.Windows.Forms.Button
    Friend WithEvents BtnUpBegin As System.Windows.Forms.Button
    Friend WithEvents TTBtn As System.Windows.Forms.ToolTip
    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTSGridsTuning))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LstBNotVisible = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LstBVisible = New System.Windows.Forms.ListBox()
        Me.CBNotVisible = New System.Windows.Forms.ComboBox()
        Me.CBVisible = New System.Windows.Forms.ComboBox()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.btnLeftAll = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.btnRightAll = New System.Windows.Forms.Button()
        Me.BtnDownEnd = New System.Windows.Forms.Button()
        Me.BtnUpBegin = New System.Windows.Forms.Button()
        Me.TTBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LstBNotVisible)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 288)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Не показывать колонки"
        '
        'LstBNotVisible
        '
        Me.LstBNotVisible.BackColor = System.Drawing.SystemColors.Window
        Me.LstBNotVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LstBNotVisible.HorizontalScrollbar = True
        Me.LstBNotVisible.Location = New System.Drawing.Point(8, 16)
        Me.LstBNotVisible.Name = "LstBNotVisible"
        Me.LstBNotVisible.Size = New System.Drawing.Size(280, 264)
        Me.LstBNotVisible.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LstBVisible)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(344, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 288)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Показывать колонки"
        Me.TTBtn.SetToolTip(Me.GroupBox2, "Эти колонки будут отображаться в списочной форме в указанном порядке ")
        '
        'LstBVisible
        '
        Me.LstBVisible.BackColor = System.Drawing.SystemColors.Window
        Me.LstBVisible.DisplayMember = "(none)"
        Me.LstBVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LstBVisible.HorizontalScrollbar = True
        Me.LstBVisible.Location = New System.Drawing.Point(8, 16)
        Me.LstBVisible.Name = "LstBVisible"
        Me.LstBVisible.Size = New System.Drawing.Size(280, 264)
        Me.LstBVisible.TabIndex = 7
        '
        'CBNotVisible
        '
        Me.CBNotVisible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBNotVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CBNotVisible.Location = New System.Drawing.Point(232, 304)
        Me.CBNotVisible.Name = "CBNotVisible"
        Me.CBNotVisible.Size = New System.Drawing.Size(96, 21)
        Me.CBNotVisible.TabIndex = 14
        Me.CBNotVisible.TabStop = False
        Me.CBNotVisible.Visible = False
        '
        'CBVisible
        '
        Me.CBVisible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CBVisible.Location = New System.Drawing.Point(336, 304)
        Me.CBVisible.Name = "CBVisible"
        Me.CBVisible.Size = New System.Drawing.Size(88, 21)
        Me.CBVisible.TabIndex = 15
        Me.CBVisible.TabStop = False
        Me.CBVisible.Visible = False
        '
        'btnRight
        '
        Me.btnRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRight.Location = New System.Drawing.Point(312, 64)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(26, 20)
        Me.btnRight.TabIndex = 3
        Me.btnRight.Text = ">"
        Me.TTBtn.SetToolTip(Me.btnRight, "Выбрать текущую")
        '
        'btnLeft
        '
        Me.btnLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnLeft.Location = New System.Drawing.Point(312, 96)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(26, 20)
        Me.btnLeft.TabIndex = 4
        Me.btnLeft.Text = "<"
        Me.TTBtn.SetToolTip(Me.btnLeft, "Убрать текущую")
        '
        'btnLeftAll
        '
        Me.btnLeftAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnLeftAll.Location = New System.Drawing.Point(312, 128)
        Me.btnLeftAll.Name = "btnLeftAll"
        Me.btnLeftAll.Size = New System.Drawing.Size(26, 20)
        Me.btnLeftAll.TabIndex = 5
        Me.btnLeftAll.Text = "<<"
        Me.TTBtn.SetToolTip(Me.btnLeftAll, "Убрать все")
        '
        'btnUp
        '
        Me.btnUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(648, 64)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(26, 20)
        Me.btnUp.TabIndex = 9
        Me.TTBtn.SetToolTip(Me.btnUp, "Вверх на одну позицию")
        '
        'btnDown
        '
        Me.btnDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(648, 96)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(26, 20)
        Me.btnDown.TabIndex = 10
        Me.TTBtn.SetToolTip(Me.btnDown, "Вниз на одну позицию")
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(568, 304)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 15
        Me.btnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Location = New System.Drawing.Point(456, 304)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Применить"
        '
        'btnDefault
        '
        Me.btnDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDefault.Location = New System.Drawing.Point(16, 304)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(93, 23)
        Me.btnDefault.TabIndex = 12
        Me.btnDefault.Text = "По умолчанию"
        Me.TTBtn.SetToolTip(Me.btnDefault, "Установить пользовательскую настройку как и настройка по умолчанию")
        '
        'btnRestore
        '
        Me.btnRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRestore.Location = New System.Drawing.Point(128, 304)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(93, 23)
        Me.btnRestore.TabIndex = 13
        Me.btnRestore.Text = "Восстановить"
        Me.TTBtn.SetToolTip(Me.btnRestore, "Восстановить последнюу сохранённую пользовательскую настройку")
        '
        'btnRightAll
        '
        Me.btnRightAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRightAll.Location = New System.Drawing.Point(312, 32)
        Me.btnRightAll.Name = "btnRightAll"
        Me.btnRightAll.Size = New System.Drawing.Size(26, 20)
        Me.btnRightAll.TabIndex = 2
        Me.btnRightAll.Text = ">>"
        Me.TTBtn.SetToolTip(Me.btnRightAll, "Выбрать все")
        '
        'BtnDownEnd
        '
        Me.BtnDownEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnDownEnd.Image = CType(resources.GetObject("BtnDownEnd.Image"), System.Drawing.Image)
        Me.BtnDownEnd.Location = New System.Drawing.Point(648, 128)
        Me.BtnDownEnd.Name = "BtnDownEnd"
        Me.BtnDownEnd.Size = New System.Drawing.Size(26, 20)
        Me.BtnDownEnd.TabIndex = 11
        Me.TTBtn.SetToolTip(Me.BtnDownEnd, "В конец списка")
        '
        'BtnUpBegin
        '
        Me.BtnUpBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnUpBegin.Image = CType(resources.GetObject("BtnUpBegin.Image"), System.Drawing.Image)
        Me.BtnUpBegin.Location = New System.Drawing.Point(648, 32)
        Me.BtnUpBegin.Name = "BtnUpBegin"
        Me.BtnUpBegin.Size = New System.Drawing.Size(26, 20)
        Me.BtnUpBegin.TabIndex = 8
        Me.TTBtn.SetToolTip(Me.BtnUpBegin, "В начало списка")
        '
        'FrmTSGridsTuning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(678, 331)
        Me.Controls.Add(Me.BtnUpBegin)
        Me.Controls.Add(Me.BtnDownEnd)
        Me.Controls.Add(Me.btnRightAll)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnLeftAll)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.CBVisible)
        Me.Controls.Add(Me.CBNotVisible)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTSGridsTuning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка списка"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
