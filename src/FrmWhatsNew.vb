' Shows the what's-new text from resources, hides the caret in that text box on every mouse down,
' hides itself on OK, and opens a PDF stored under gAppBCCASPath, reporting any failure.
Imports System.Runtime.InteropServices
Public Class FrmWhatsNew

    Private Sub frmWhatsNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbWhatsNew.Text = My.Resources.WHATS_NEW

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Hiding rather than closing keeps this form instance alive, so it can be shown again.
        Me.Hide()
    End Sub

    Private Sub tbWhatsNew_MouseDown(sender As Object, e As MouseEventArgs) Handles tbWhatsNew.MouseDown
        HideCaret(tbWhatsNew.Handle)
    End Sub

    Private Sub btnAboutNews_Click(sender As Object, e As EventArgs) Handles btnAboutNews.Click
        Dim FileNameAboutNews As String = gAppBCCASPath & "\AboutNews.pdf"
        Try
            ' Any exception from the viewer call is reported with the full file path and the
            ' form's caption.
            ShowByViewerFromReestr(FileNameAboutNews, IntPtr.Zero, False)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при открытии файла: " & FileNameAboutNews & " .", ex, Me.Text)
        End Try
    End Sub

End Class
