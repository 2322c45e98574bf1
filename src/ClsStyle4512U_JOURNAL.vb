''' <summary>
''' Colors a DataGrid text column by the value of a column named through Style4512U_JOURNAL: "0"
''' gives green and "2" gives red, with LightGreen or Tomato on the grid's current row. Unlike the
''' 321P styles, the grid and the on/off flag are passed in and stored rather than read from a form,
''' so the class can serve any grid.
''' </summary>
Public Class ClsStyle4512U_JOURNAL
    Inherits DataGridTextBoxColumn

    Private _ValuePR_KVITOK As String = ""
    Private _DG As DataGrid
    Private _Priz_Color As Boolean
    ''' <summary>
    ''' Priz_Color is copied at call time, so switching coloring on or off later needs another call.
    ''' DG is kept as the grid whose CurrentRowIndex marks the highlighted row.
    ''' </summary>
    Public Sub Style4512U_JOURNAL(ByVal ValuePR_KVITOK As String, ByRef DG As DataGrid, ByVal Priz_Color As Boolean)
        _ValuePR_KVITOK = ValuePR_KVITOK
        _DG = DG
        _Priz_Color = Priz_Color

    End Sub
    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)

        If _Priz_Color Then
            Dim posCurrent As Integer = _DG.CurrentRowIndex
            ' The null check comes first so that DBNull never reaches the comparisons with "0" and
            ' "2". Any other value keeps the incoming brush.
            If Not IsDBNull(dataRowView.Item(_ValuePR_KVITOK)) Then
                If dataRowView.Item(_ValuePR_KVITOK) = "0" Then
                    If posCurrent <> rowNum Then
                        Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.Green
                        foreBrush = myBrush
                    Else
                        Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.LightGreen
                        foreBrush = myBrush
                    End If
                ElseIf dataRowView.Item(_ValuePR_KVITOK) = "2" Then
                    If posCurrent <> rowNum Then
                        Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.Red
                        foreBrush = myBrush
                    Else
                        Dim myBrush As System.Drawing.Brush = System.Drawing.Brushes.Tomato
                        foreBrush = myBrush
                    End If
                End If

            End If
        End If
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub

End Class
