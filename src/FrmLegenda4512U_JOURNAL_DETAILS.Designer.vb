<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLegenda4512U_JOURNAL_DETAILS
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
    Friend WithEvents lblGreen As System.Windows.Forms.Label
    Friend WithEvents lblBlack As System.Windows.Forms.Label
    Friend WithEvents lblRed As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblGreen = New System.Windows.Forms.Label
        Me.lblBlack = New System.Windows.Forms.Label
        Me.lblRed = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblGreen
        '
        Me.lblGreen.ForeColor = System.Drawing.Color.Green
        Me.lblGreen.Location = New System.Drawing.Point(12, 12)
        Me.lblGreen.Name = "lblGreen"
        Me.lblGreen.Size = New System.Drawing.Size(400, 20)
        Me.lblGreen.TabIndex = 0
        Me.lblGreen.Text = "отправлено, квитанция не получена"
        '
        'lblBlack
        '
        Me.lblBlack.ForeColor = System.Drawing.Color.Black
        Me.lblBlack.Location = New System.Drawing.Point(12, 36)
        Me.lblBlack.Name = "lblBlack"
        Me.lblBlack.Size = New System.Drawing.Size(400, 20)
        Me.lblBlack.TabIndex = 1
        Me.lblBlack.Text = "принято"
        '
        'lblRed
        '
        Me.lblRed.ForeColor = System.Drawing.Color.Red
        Me.lblRed.Location = New System.Drawing.Point(12, 60)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(400, 20)
        Me.lblRed.TabIndex = 2
        Me.lblRed.Text = "не принято"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(332, 88)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Закрыть"
        '
        'FrmLegenda4512U_JOURNAL_DETAILS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(424, 124)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblGreen)
        Me.Controls.Add(Me.lblBlack)
        Me.Controls.Add(Me.lblRed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLegenda4512U_JOURNAL_DETAILS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Условные обозначения"
        Me.ResumeLayout(False)

    End Sub
End Class
