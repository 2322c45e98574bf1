''' <summary>
''' A legend window whose only code closes it from the exit button.
''' </summary>
Public Class FrmLegenda4512U_JOURNAL

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
