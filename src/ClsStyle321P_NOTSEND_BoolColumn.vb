''' <summary>
''' Paints a DataGrid check-box column red when the row's column named through Style321P_NOTSEND
''' holds the text "Рекомендовано системой", but only while Frm321P.Priz_Color_NotSend is set. The
''' row that is current in Frm321P.FGridNotSend gets Tomato instead.
''' </summary>
Public Class ClsStyle321P_NOTSEND_BoolColumn
    Inherits DataGridBoolColumn

    Private _valuePR_USER_ADD As String = ""
    Public Sub Style321P_NOTSEND(ByVal ValuePR_USER_ADD As String)
        _valuePR_USER_ADD = ValuePR_USER_ADD
    End Sub

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)
        If Frm321P.Priz_Color_NotSend Then
            Dim posCurrent As Integer = Frm321P.FGridNotSend.CurrentRowIndex
            ' Trim lets padded values match, and a DBNull cell becomes an empty string here, so it
            ' just fails the test and keeps the default color.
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
