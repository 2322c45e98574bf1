<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRESIDENTS_12MR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbtnPrintPrinter = New System.Windows.Forms.RadioButton
        Me.rbtnPrintWindow = New System.Windows.Forms.RadioButton
        Me.btnUnSelectAllR = New System.Windows.Forms.Button
        Me.btnSelectAllR = New System.Windows.Forms.Button
        Me.chkListResidents = New System.Windows.Forms.CheckedListBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnFindG = New System.Windows.Forms.Button
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnFindR = New System.Windows.Forms.Button
        Me.rbtnFullN = New System.Windows.Forms.RadioButton
        Me.rbtnShortN = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(500, 458)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 47
        Me.btnExit.Text = "Закрыть"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(9, 458)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(93, 23)
        Me.btnPrint.TabIndex = 44
        Me.btnPrint.Text = "Выполнить"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.Location = New System.Drawing.Point(108, 458)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 23)
        Me.btnClear.TabIndex = 45
        Me.btnClear.Text = "Очистить"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbtnPrintPrinter)
        Me.GroupBox1.Controls.Add(Me.rbtnPrintWindow)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 400)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(582, 48)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Способы печати"
        '
        'rbtnPrintPrinter
        '
        Me.rbtnPrintPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPrintPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPrintPrinter.Location = New System.Drawing.Point(136, 21)
        Me.rbtnPrintPrinter.Name = "rbtnPrintPrinter"
        Me.rbtnPrintPrinter.Size = New System.Drawing.Size(144, 20)
        Me.rbtnPrintPrinter.TabIndex = 12
        Me.rbtnPrintPrinter.Text = "Печать на принтер"
        '
        'rbtnPrintWindow
        '
        Me.rbtnPrintWindow.Checked = True
        Me.rbtnPrintWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPrintWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPrintWindow.Location = New System.Drawing.Point(8, 21)
        Me.rbtnPrintWindow.Name = "rbtnPrintWindow"
        Me.rbtnPrintWindow.Size = New System.Drawing.Size(120, 20)
        Me.rbtnPrintWindow.TabIndex = 11
        Me.rbtnPrintWindow.TabStop = True
        Me.rbtnPrintWindow.Text = "Печать в окно"
        '
        'btnUnSelectAllR
        '
        Me.btnUnSelectAllR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnSelectAllR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnSelectAllR.Location = New System.Drawing.Point(115, 277)
        Me.btnUnSelectAllR.Name = "btnUnSelectAllR"
        Me.btnUnSelectAllR.Size = New System.Drawing.Size(93, 23)
        Me.btnUnSelectAllR.TabIndex = 5
        Me.btnUnSelectAllR.TabStop = False
        Me.btnUnSelectAllR.Text = "Отменить все"
        '
        'btnSelectAllR
        '
        Me.btnSelectAllR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectAllR.Location = New System.Drawing.Point(16, 277)
        Me.btnSelectAllR.Name = "btnSelectAllR"
        Me.btnSelectAllR.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectAllR.TabIndex = 4
        Me.btnSelectAllR.TabStop = False
        Me.btnSelectAllR.Text = "Выбрать все"
        '
        'chkListResidents
        '
        Me.chkListResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkListResidents.CheckOnClick = True
        Me.chkListResidents.HorizontalScrollbar = True
        Me.chkListResidents.Location = New System.Drawing.Point(17, 42)
        Me.chkListResidents.Name = "chkListResidents"
        Me.chkListResidents.Size = New System.Drawing.Size(559, 229)
        Me.chkListResidents.Sorted = True
        Me.chkListResidents.TabIndex = 3
        Me.chkListResidents.TabStop = False
        Me.chkListResidents.ThreeDCheckBoxes = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnFindG)
        Me.GroupBox4.Controls.Add(Me.cmbGroups)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(582, 52)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Группы Клиентов Банка"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(550, 18)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 8
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Items.AddRange(New Object() {"", "Нерезидент", "Резидент"})
        Me.cmbGroups.Location = New System.Drawing.Point(17, 19)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(527, 21)
        Me.cmbGroups.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnUnSelectAllR)
        Me.GroupBox3.Controls.Add(Me.btnFindR)
        Me.GroupBox3.Controls.Add(Me.rbtnFullN)
        Me.GroupBox3.Controls.Add(Me.btnSelectAllR)
        Me.GroupBox3.Controls.Add(Me.chkListResidents)
        Me.GroupBox3.Controls.Add(Me.rbtnShortN)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(582, 307)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'btnFindR
        '
        Me.btnFindR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindR.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindR.Location = New System.Drawing.Point(551, 277)
        Me.btnFindR.Name = "btnFindR"
        Me.btnFindR.Size = New System.Drawing.Size(26, 23)
        Me.btnFindR.TabIndex = 6
        Me.btnFindR.TabStop = False
        '
        'rbtnFullN
        '
        Me.rbtnFullN.AutoSize = True
        Me.rbtnFullN.Location = New System.Drawing.Point(18, 17)
        Me.rbtnFullN.Name = "rbtnFullN"
        Me.rbtnFullN.Size = New System.Drawing.Size(140, 17)
        Me.rbtnFullN.TabIndex = 1
        Me.rbtnFullN.Text = "Полное наименование"
        Me.rbtnFullN.UseVisualStyleBackColor = True
        '
        'rbtnShortN
        '
        Me.rbtnShortN.AutoSize = True
        Me.rbtnShortN.Location = New System.Drawing.Point(204, 17)
        Me.rbtnShortN.Name = "rbtnShortN"
        Me.rbtnShortN.Size = New System.Drawing.Size(172, 17)
        Me.rbtnShortN.TabIndex = 2
        Me.rbtnShortN.Text = "Сокращенное наименование"
        Me.rbtnShortN.UseVisualStyleBackColor = True
        '
        'FrmRESIDENTS_12MR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(600, 488)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRESIDENTS_12MR"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Список Клиентов Банка под особым контролем по 12-МР"
        Me.Icon = My.Resources.Resources.ico_Resident
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents chkListResidents As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnFindR As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllR As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAllR As System.Windows.Forms.Button
    Friend WithEvents rbtnShortN As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFullN As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
End Class
