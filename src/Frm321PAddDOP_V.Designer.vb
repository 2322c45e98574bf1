Partial Class Frm321PAddDOP_V
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents chklbDOP_V As System.Windows.Forms.CheckedListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chklbDOP_V = New System.Windows.Forms.CheckedListBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chklbDOP_V
        '
        Me.chklbDOP_V.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chklbDOP_V.CheckOnClick = True
        Me.chklbDOP_V.HorizontalScrollbar = True
        Me.chklbDOP_V.Location = New System.Drawing.Point(0, 0)
        Me.chklbDOP_V.Name = "chklbDOP_V"
        Me.chklbDOP_V.Size = New System.Drawing.Size(504, 184)
        Me.chklbDOP_V.TabIndex = 17
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(398, 192)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Закрыть"
        '
        'Frm321PAddDOP_V
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(504, 224)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.chklbDOP_V)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Frm321PAddDOP_V"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Виды операций"
        Me.ResumeLayout(False)

    End Sub

End Class
