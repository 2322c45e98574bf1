<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTAT_OVK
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioBtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbBEG As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbEND As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnD_DOC As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnD_ENTER As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSTAT_OVK))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnMonth_END = New System.Windows.Forms.Button
        Me.btnMonth_BEG = New System.Windows.Forms.Button
        Me.tbEND = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbBEG = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioBtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.RadioBtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbtnD_DOC = New System.Windows.Forms.RadioButton
        Me.rbtnD_ENTER = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnMonth_END)
        Me.GroupBox1.Controls.Add(Me.btnMonth_BEG)
        Me.GroupBox1.Controls.Add(Me.tbEND)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tbBEG)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(353, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Диапазон дат для формирования отчёта"
        '
        'btnMonth_END
        '
        Me.btnMonth_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_END.Location = New System.Drawing.Point(314, 47)
        Me.btnMonth_END.Name = "btnMonth_END"
        Me.btnMonth_END.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_END.TabIndex = 48
        Me.btnMonth_END.TabStop = False
        '
        'btnMonth_BEG
        '
        Me.btnMonth_BEG.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_BEG.Location = New System.Drawing.Point(314, 20)
        Me.btnMonth_BEG.Name = "btnMonth_BEG"
        Me.btnMonth_BEG.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_BEG.TabIndex = 47
        Me.btnMonth_BEG.TabStop = False
        '
        'tbEND
        '
        Me.tbEND.Location = New System.Drawing.Point(208, 48)
        Me.tbEND.Name = "tbEND"
        Me.tbEND.Size = New System.Drawing.Size(100, 20)
        Me.tbEND.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Дата окончания периода"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBEG
        '
        Me.tbBEG.Location = New System.Drawing.Point(208, 21)
        Me.tbBEG.Name = "tbBEG"
        Me.tbBEG.Size = New System.Drawing.Size(100, 20)
        Me.tbBEG.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Дата начала периода"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RadioBtnPrintPrinter)
        Me.GroupBox3.Controls.Add(Me.RadioBtnPrintWindow)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(353, 48)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Способы печати"
        '
        'RadioBtnPrintPrinter
        '
        Me.RadioBtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintPrinter.Location = New System.Drawing.Point(138, 21)
        Me.RadioBtnPrintPrinter.Name = "RadioBtnPrintPrinter"
        Me.RadioBtnPrintPrinter.Size = New System.Drawing.Size(140, 17)
        Me.RadioBtnPrintPrinter.TabIndex = 8
        Me.RadioBtnPrintPrinter.Text = "Печать на принтер"
        '
        'RadioBtnPrintWindow
        '
        Me.RadioBtnPrintWindow.Checked = True
        Me.RadioBtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnPrintWindow.Location = New System.Drawing.Point(10, 21)
        Me.RadioBtnPrintWindow.Name = "RadioBtnPrintWindow"
        Me.RadioBtnPrintWindow.Size = New System.Drawing.Size(120, 17)
        Me.RadioBtnPrintWindow.TabIndex = 7
        Me.RadioBtnPrintWindow.TabStop = True
        Me.RadioBtnPrintWindow.Text = "Печать в окно"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 208)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(268, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.rbtnD_DOC)
        Me.GroupBox2.Controls.Add(Me.rbtnD_ENTER)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Определять список введеных документов:"
        '
        'rbtnD_DOC
        '
        Me.rbtnD_DOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnD_DOC.Location = New System.Drawing.Point(138, 21)
        Me.rbtnD_DOC.Name = "rbtnD_DOC"
        Me.rbtnD_DOC.Size = New System.Drawing.Size(140, 17)
        Me.rbtnD_DOC.TabIndex = 5
        Me.rbtnD_DOC.Text = "по дате документа"
        '
        'rbtnD_ENTER
        '
        Me.rbtnD_ENTER.Checked = True
        Me.rbtnD_ENTER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnD_ENTER.Location = New System.Drawing.Point(10, 21)
        Me.rbtnD_ENTER.Name = "rbtnD_ENTER"
        Me.rbtnD_ENTER.Size = New System.Drawing.Size(120, 17)
        Me.rbtnD_ENTER.TabIndex = 4
        Me.rbtnD_ENTER.TabStop = True
        Me.rbtnD_ENTER.Text = "по дате ввода"
        '
        'FrmSTAT_OVK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(367, 236)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSTAT_OVK"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Статистика работы ОВК"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMonth_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_BEG As System.Windows.Forms.Button
End Class
