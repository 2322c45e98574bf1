''' <summary>
''' Signatory printed in the bank's part of the VBK: position and name are kept in the settings
''' file (DOLVBK, FIOVBK, read at start by Common), the date only for this session (sDATEVBK).
''' Opened from the menu when signatures are switched on, and before each print when the choice
''' is to be confirmed.
''' </summary>
Public Class FrmPodpisVBK

    Private Sub FrmPodpisVBK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbDOL.Text = sDOLVBK
        tbFIO.Text = sFIOVBK
        ' An empty date prints the base date (see the VBK reports).
        tbDATE.Text = sDATEVBK
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        sDOLVBK = tbDOL.Text.Trim
        sFIOVBK = tbFIO.Text.Trim
        sDATEVBK = tbDATE.Text.Trim
        On Error GoTo FileErr
        SetPrivateIni(gAppName, "DOLVBK", sDOLVBK, gBCCASSETFileName)
        SetPrivateIni(gAppName, "FIOVBK", sFIOVBK, gBCCASSETFileName)
        On Error GoTo 0
        Me.Close()
        Exit Sub
FileErr:
        MsgError("Ошибка записи в файл настроек " & gBCCASSETFileName & "." & Chr(13) & Chr(10) & Err.Description, Me.Text)
    End Sub

    Private Sub tbDATE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE.TextChanged
        FiltrInputDate(tbDATE)
    End Sub

    Private Sub tbDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE.LostFocus
        FormatInputDate(tbDATE, True)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
