''' <summary>
''' Maps the chosen radio option to a code from "1" to "4" in the shared Frm321P.sACTION; Cancel
''' closes the form.
''' </summary>
Public Class Frm321PRepDBFQuestion

    ''' <summary>
    ''' The first checked option wins, and if none is checked, sACTION keeps its earlier value.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        If rbtnAdd.Checked = True Then
            Frm321P.sACTION = "1"
        ElseIf rbtnEdit.Checked = True Then
            Frm321P.sACTION = "2"
        ElseIf rbtnChange.Checked = True Then
            Frm321P.sACTION = "3"
        ElseIf rbtnDel.Checked = True Then
            Frm321P.sACTION = "4"
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
