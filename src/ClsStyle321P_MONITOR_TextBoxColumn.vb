''' <summary>
''' Sets the fore color of a DataGrid text column from other columns of the same row, but only while
''' Frm321P.Priz_Color_Мonitor is set. Style321P_MONITOR must first store the five column names that
''' Paint looks up. Paint then picks a brush from the first rule that matches and passes it to the
''' base Paint, which draws the cell. The row that Frm321P.FGridMonitor reports as current gets a
''' lighter shade of the same hue, so the selection stays visible.
''' </summary>
Public Class ClsStyle321P_MONITOR_TextBoxColumn
    Inherits DataGridTextBoxColumn

    Private _valueTERROR As String = ""
    Private _valueSUME As String = ""
    Private _valueCHECK321P As String = ""
    Private _valueCHECK321P_IN_PART As String = ""
    Private _valuePARTNER_ID As String = ""
    ''' <summary>
    ''' Only the column names are stored here, and the cell values are read again on every Paint, so
    ''' the colors follow edits without another call.
    ''' </summary>
    Public Sub Style321P_MONITOR(ByVal ValueTERROR As String, ByVal ValueSUME As String, ByVal ValueCHECK321P As String, ByVal ValueCHECK321P_IN_PART As String, ByVal ValuePARTNER_ID As String)
        _valueTERROR = ValueTERROR
        _valueSUME = ValueSUME
        _valueCHECK321P = ValueCHECK321P
        _valueCHECK321P_IN_PART = ValueCHECK321P_IN_PART
        _valuePARTNER_ID = ValuePARTNER_ID
    End Sub

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Dim dataRowView As DataRowView = source.List(rowNum)
        ' When the flag is off, foreBrush passes through unchanged and the cell keeps the grid's
        ' own color.
        If Frm321P.Priz_Color_Мonitor Then
            Dim posCurrent As Integer = Frm321P.FGridMonitor.CurrentRowIndex
            If Not IsDBNull(dataRowView.Item(_valueTERROR)) Then
                If posCurrent <> rowNum Then
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Red)
                    foreBrush = myBrush
                Else
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Tomato)
                    foreBrush = myBrush
                End If
            ElseIf Not IsDBNull(dataRowView.Item(_valueSUME)) AndAlso Convert.ToDecimal(dataRowView.Item(_valueSUME)) >= CType(600000, Decimal) Then
                If posCurrent <> rowNum Then
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Red)
                    foreBrush = myBrush
                Else
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Tomato)
                    foreBrush = myBrush
                End If
            ElseIf IsDBNull(dataRowView.Item(_valueCHECK321P)) Then
                If posCurrent <> rowNum Then
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Blue)
                    foreBrush = myBrush
                Else
                    Dim myBrush As New SolidBrush(System.Drawing.Color.SkyBlue)
                    foreBrush = myBrush
                End If
            ElseIf IsDBNull(dataRowView.Item(_valueCHECK321P_IN_PART)) And Not IsDBNull(dataRowView.Item(_valuePARTNER_ID)) Then
                If posCurrent <> rowNum Then
                    Dim myBrush As New SolidBrush(System.Drawing.Color.Green)
                    foreBrush = myBrush
                Else
                    Dim myBrush As New SolidBrush(System.Drawing.Color.LightGreen)
                    foreBrush = myBrush
                End If
            End If
        End If
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub
End Class
