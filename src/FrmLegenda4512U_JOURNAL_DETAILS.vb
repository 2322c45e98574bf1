Public Class FrmLegenda4512U_JOURNAL_DETAILS

    ''' <summary>
    ''' ES names the kind of electronic message ("ЭС", "ЭККР", ...) the legend speaks of.
    ''' </summary>
    Public Sub New(ByVal ES As String)
        InitializeComponent()
        lblGreen.Text = (ES & " " & lblGreen.Text).Trim
        lblBlack.Text = (ES & " " & lblBlack.Text).Trim
        lblRed.Text = (ES & " " & lblRed.Text).Trim
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
