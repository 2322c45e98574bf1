''' <summary>
''' Paints a DataGrid text column red when a status column named through Style4512U_UV holds exactly
''' "не принят", and uses Tomato for the grid's current row. The grid and an on/off flag are stored
''' by the same call.
''' </summary>
Public Class ClsStyle4512U_UV
    Inherits DataGridTextBoxColumn

    Private _valueSTATUS_CHECK As String = ""
    Private _DG As DataGrid
    Private _Priz_Color As Boolean
    Public Sub Style4512U_UV(ByVal ValueSTATUS_CHECK As String, ByRef DG As DataGrid, ByVal Priz_Color As Boolean)
        _valueSTATUS_CHECK = ValueSTATUS_CHECK
        _DG = DG
        _Priz_Color = Priz_Color
    End Sub
    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)

        If _Priz_Color Then
            Dim posCurrent As Integer = _DG.CurrentRowIndex
            ' AndAlso skips the text comparison for DBNull cells. The match is exact with no
            ' trimming, so "не принят " with a trailing space stays uncolored.
            If Not IsDBNull(dataRowView.Item(_valueSTATUS_CHECK)) AndAlso dataRowView.Item(_valueSTATUS_CHECK) = "не принят" Then
                If posCurrent <> rowNum Then
                    Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.Red
                    foreBrush = myBrush
                Else
                    Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.Tomato
                    foreBrush = myBrush
                End If
            End If
        End If
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub
End Class
