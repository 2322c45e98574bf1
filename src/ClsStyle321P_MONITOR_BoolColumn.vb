''' <summary>
''' Paints a check-box grid column whose foreground colour depends on other fields of the same row.
''' Style321P_MONITOR supplies the column names, and Paint reads those columns from the DataRowView
''' at rowNum when Frm321P.Priz_Color_Мonitor is set. The first matching rule picks red, blue or
''' green, with a lighter shade for the current row of Frm321P.FGridMonitor, and the base class then
''' draws the cell with that brush.
''' </summary>
Public Class ClsStyle321P_MONITOR_BoolColumn : Inherits DataGridBoolColumn

    ''' <summary>
    ''' Each field holds a column name that Paint looks up in the row, not a cell value.
    ''' </summary>
    Private _valueTERROR As String = ""
    Private _valueSUME As String = ""
    Private _valueCHECK321P As String = ""
    Private _valueCHECK321P_IN_PART As String = ""
    Private _valuePARTNER_ID As String = ""

    ''' <summary>
    ''' Call this before the grid paints, so Paint reads the intended columns.
    ''' </summary>
    Public Sub Style321P_MONITOR(ByVal ValueTERROR As String, ByVal ValueSUME As String, ByVal ValueCHECK321P As String, ByVal ValueCHECK321P_IN_PART As String, ByVal ValuePARTNER_ID As String)
        Me._valueTERROR = ValueTERROR
        Me._valueSUME = ValueSUME
        Me._valueCHECK321P = ValueCHECK321P
        Me._valueCHECK321P_IN_PART = ValueCHECK321P_IN_PART
        Me._valuePARTNER_ID = ValuePARTNER_ID
    End Sub
    Protected Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim _RowView As DataRowView
        _RowView = CType(source.List(rowNum), DataRowView)

        If Frm321P.Priz_Color_Мonitor Then
            Dim row As Integer
            ' Comparing this index with rowNum gives the selected row a paler shade of the same
            ' colour.
            row = Frm321P.FGridMonitor.CurrentRowIndex

            ' Rules are tested in order and the first match wins: a row with a value in the TERROR
            ' column and a sum of 700000 is coloured by this branch. The sum test is inclusive, so
            ' 600000 turns red but 599999.99 does not.
            If Not IsDBNull(_RowView.Item(_valueTERROR)) Then
                If row <> rowNum Then
                    foreBrush = New SolidBrush(System.Drawing.Color.Red)
                Else
                    foreBrush = New SolidBrush(System.Drawing.Color.Tomato)
                End If

            ElseIf Not IsDBNull(_RowView.Item(_valueSUME)) AndAlso Convert.ToDecimal(_RowView.Item(_valueSUME)) >= 600000 Then
                If row <> rowNum Then
                    foreBrush = New SolidBrush(System.Drawing.Color.Red)
                Else
                    foreBrush = New SolidBrush(System.Drawing.Color.Tomato)
                End If

            ElseIf IsDBNull(_RowView.Item(_valueCHECK321P)) Then
                If row <> rowNum Then
                    foreBrush = New SolidBrush(System.Drawing.Color.Blue)
                Else
                    foreBrush = New SolidBrush(System.Drawing.Color.SkyBlue)
                End If

            ElseIf IsDBNull(_RowView.Item(_valueCHECK321P_IN_PART)) And Not IsDBNull(_RowView.Item(_valuePARTNER_ID)) Then
                ' Green applies only when CHECK321P_IN_PART is null and PARTNER_ID is not. The
                ' non-short-circuit And reads both columns.
                If row <> rowNum Then
                    foreBrush = New SolidBrush(System.Drawing.Color.Green)
                Else
                    foreBrush = New SolidBrush(System.Drawing.Color.LightGreen)
                End If

            End If
        End If

        ' If no rule matched or the flag is off, the brush passed in is used unchanged.
        MyBase.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight)
    End Sub
End Class
