Partial Class FrmMoveViolations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbPeriod As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbPeriod = New System.Windows.Forms.GroupBox
        Me.cmbDecade = New System.Windows.Forms.ComboBox
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.BtnRun = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.lbMessage = New System.Windows.Forms.Label
        Me.gbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPeriod
        '
        Me.gbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPeriod.Controls.Add(Me.cmbDecade)
        Me.gbPeriod.Controls.Add(Me.cmbYear)
        Me.gbPeriod.Controls.Add(Me.cmbMonth)
        Me.gbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPeriod.Location = New System.Drawing.Point(5, 50)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(538, 46)
        Me.gbPeriod.TabIndex = 1
        Me.gbPeriod.TabStop = False
        '
        'cmbDecade
        '
        Me.cmbDecade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecade.Location = New System.Drawing.Point(254, 16)
        Me.cmbDecade.Name = "cmbDecade"
        Me.cmbDecade.Size = New System.Drawing.Size(278, 21)
        Me.cmbDecade.TabIndex = 4
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(6, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(98, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(110, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(138, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'BtnRun
        '
        Me.BtnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRun.Location = New System.Drawing.Point(351, 102)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(93, 23)
        Me.BtnRun.TabIndex = 22
        Me.BtnRun.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(450, 102)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 23
        Me.BtnExit.Text = "Закрыть"
        '
        'lbMessage
        '
        Me.lbMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbMessage.Location = New System.Drawing.Point(12, 9)
        Me.lbMessage.Name = "lbMessage"
        Me.lbMessage.Size = New System.Drawing.Size(522, 34)
        Me.lbMessage.TabIndex = 26
        Me.lbMessage.Text = "Внимание!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Нарушения 173-ФЗ не могут быть перенесены или копирова" & _
            "ны в другой отчётный период"
        '
        'FrmMoveViolations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(546, 135)
        Me.Controls.Add(Me.lbMessage)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.gbPeriod)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMoveViolations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.gbPeriod.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbMessage As System.Windows.Forms.Label
    Friend WithEvents cmbDecade As System.Windows.Forms.ComboBox
End Class
