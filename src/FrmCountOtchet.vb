Public Class FrmCountOtchet
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' AndAlso keeps this order, so the range test runs only after the text has proved
        ' non-empty and a whole number.
        Dim nCount As Short
        If Len(tbCount.Text.Trim()) > 0 AndAlso Short.TryParse(tbCount.Text.Trim(), nCount) AndAlso nCount >= 1 AndAlso nCount <= 12 Then 'Если не пустое
            gN_Otchet = nCount
            Me.Close()
        Else
            MsgBox("Некорректное значение для числа отчетных периодов", MsgBoxStyle.Exclamation, "Число отчетных периодов")
        End If
    End Sub
    Private Sub FrmCountOtchet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the value gN_Otchet currently holds.
        tbCount.Text = Convert.ToString(gN_Otchet)
    End Sub
End Class
