Public Class FrmLegenda321P

    ''' <summary>
    ''' "Monitor" shows the colours of the monitoring grid, "NotSend" those of the grid of
    ''' operations not sent.
    ''' </summary>
    Public NameGrid As String = "Monitor"

    Private Sub FrmLegenda321P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NameGrid = "NotSend" Then
            lblRed.Text = "Операция рекомендована системой"
            lblBlue.Visible = False
            lblGreen.Visible = False
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
