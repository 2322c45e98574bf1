''' <summary>
''' Colors a DataGrid text column by a status column named through Style4512U_JOURNALD: a null
''' status paints green and a status equal to 1 paints red, with LightGreen or Tomato on the grid's
''' current row. The grid and the coloring flag are stored at setup. The brushes are the shared
''' System.Drawing.Brushes instances, so none are created per paint.
''' </summary>
Public Class ClsStyle4512U_JOURNALD
    Inherits DataGridTextBoxColumn

    Private _valueSTATUS_CHECK As String = ""
    Private _DG As DataGrid
    Private _Priz_Color As Boolean
    Public Sub Style4512U_JOURNALD(ByVal ValueSTATUS_CHECK As String, ByRef DG As DataGrid, ByVal Priz_Color As Boolean)
        _valueSTATUS_CHECK = ValueSTATUS_CHECK
        _DG = DG
        _Priz_Color = Priz_Color
    End Sub
    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)

        If _Priz_Color Then
            Dim posCurrent As Integer = _DG.CurrentRowIndex
            ' DBNull is tested first, which keeps it out of the comparison with 1 below. Other
            ' values such as 0 or 2 leave the color unchanged.
            If IsDBNull(dataRowView.Item(_valueSTATUS_CHECK)) Then
                If posCurrent <> rowNum Then
                    Dim myBrush As Brush = System.Drawing.Brushes.Green
                    foreBrush = myBrush
                Else
                    Dim myBrush As Brush = System.Drawing.Brushes.LightGreen
                    foreBrush = myBrush
                End If
            ElseIf dataRowView.Item(_valueSTATUS_CHECK) = 1 Then
                If posCurrent <> rowNum Then
                    Dim myBrush As Brush = System.Drawing.Brushes.Red
                    foreBrush = myBrush
                Else
                    Dim myBrush As Brush = System.Drawing.Brushes.Tomato
                    foreBrush = myBrush
                End If
            End If
        End If
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub
End Class
