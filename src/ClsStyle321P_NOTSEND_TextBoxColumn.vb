''' <summary>
''' Applies the same rule as the check-box variant, but to a text column of the Frm321P.FGridNotSend
''' grid. A row whose named column reads "Рекомендовано системой" is drawn in red, or in Tomato when
''' it is the current row, while Frm321P.Priz_Color_NotSend is on.
''' </summary>
Public Class ClsStyle321P_NOTSEND_TextBoxColumn
    Inherits DataGridTextBoxColumn

    Private _valuePR_USER_ADD As String = ""
    Public Sub Style321P_NOTSEND(ByVal ValuePR_USER_ADD As String)
        _valuePR_USER_ADD = ValuePR_USER_ADD
    End Sub

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)
        If Frm321P.Priz_Color_NotSend Then
            Dim posCurrent As Integer = Frm321P.FGridNotSend.CurrentRowIndex
            ' The value is trimmed before the exact comparison, so surrounding spaces don't block
            ' a match, and a null cell compares as empty text and stays uncolored.
            If dataRowView.Item(_valuePR_USER_ADD).ToString.Trim = "Рекомендовано системой" Then
                If posCurrent <> rowNum Then
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Red)
                    foreBrush = myBrush
                Else
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Tomato)
                    foreBrush = myBrush
                End If
            End If
        End If
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub
End Class
