''' <summary>
''' Paints a DataGrid text column red, or Tomato on the grid's current row, when a status column
''' holds one of two texts built from the _ES prefix. The column name, the prefix, the grid and the
''' coloring flag are all supplied through Style4512U_KVIT.
''' </summary>
Public Class ClsStyle4512U_KVIT
    Inherits DataGridTextBoxColumn

    Private _valueSTATUS_CHECK As String = ""
    Private _DG As DataGrid
    Private _Priz_Color As Boolean
    Private _ES As String
    Public Sub Style4512U_KVIT(ByVal ValueSTATUS_CHECK As String, ByRef DG As DataGrid, ByVal Priz_Color As Boolean, ByVal ES As String)
        _valueSTATUS_CHECK = ValueSTATUS_CHECK
        _DG = DG
        _Priz_Color = Priz_Color
        _ES = ES
    End Sub
    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)

        If _Priz_Color Then
            Dim posCurrent As Integer = _DG.CurrentRowIndex
            ' Convert.ToString turns DBNull into an empty string, so null cells are compared
            ' without error. The prefix joins " не принято" with a space but "Уведомление" without
            ' one: with _ES set to "A", the matches are "A не принято" and "AУведомление".
            If Convert.ToString(dataRowView.Item(_valueSTATUS_CHECK)) = _ES & " не принято" Or Convert.ToString(dataRowView.Item(_valueSTATUS_CHECK)) = _ES & "Уведомление" Then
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
