' Builds a formatted Excel report from the DataTable returned by PS_LIST_SALDO, driving Excel
' through late-bound COM automation. The flow runs in a fixed order: fetch the rows, reject an
' empty result, start Excel, pick the file extension and check the row limit, switch the thread
' culture, copy the rows into a two-dimensional array, format the target columns, write the array
' in one call, and then add titles, headers, borders and a footnote. It writes VK.ExcelExt and the
' current thread's culture, and reads tbDSOST for the optional date line. Nothing is saved; the
' finished workbook is shown to the user in Excel.
Imports System.Data.OleDb
Imports System.Threading

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.Office.Interop
Imports System.Globalization
Partial Public Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns silently when PS_LIST_SALDO gives Nothing. When it gives zero rows, shows a message
    ''' and returns before Excel is started. The xls row-limit exit happens after Excel has already
    ''' been started, but before any workbook is added.
    ''' </summary>
    Private Sub SALDO_TO_EXCEL()
        Dim S_TAB As DataTable
        S_TAB = PS_LIST_SALDO()
        If S_TAB Is Nothing = False Then
            Dim CountRez As Integer = S_TAB.Rows.Count
            If CountRez = 0 Then
                BCCAS.Message.Information("Информация не найдена по указанным условиям отбора информации.", "Измените условия отбора информации.", Me.Text)
                Exit Sub
            End If


            ' m_excel is declared As Object, so Version, Workbooks and every later Excel member is
            ' resolved at run time. CreateObject throws when Excel cannot be started, and that
            ' case is reported as Excel not being installed.
            Dim m_excel As Object
            Try
                m_excel = CreateObject("Excel.Application")
            Catch ex As Exception
                m_excel = Nothing
                BCCAS.Message.Information("На Вашем компьютере не установлен Microsoft Excel.", Me.Text)
                Exit Sub
            End Try
            Dim i_err As Integer

            Dim Row_max As Integer = CountRez

            Try
                ' A parsed version of 12 or more sets the extension to xlsx. Any exception while
                ' reading or converting the version sets xls. A version below 12 that raises no
                ' exception leaves VK.ExcelExt with whatever value it already had.
                If StrToDouble(m_excel.Version.Trim) >= 12 Then VK.ExcelExt = "xlsx"
            Catch ex As Exception
                VK.ExcelExt = "xls"
            End Try
            ' The 65536-row check applies only when the extension is xls, and Row_max counts data
            ' rows only. For example, 70000 rows with xls stops here, while the same count with
            ' xlsx continues.
            If VK.ExcelExt = "xls" AndAlso Row_max > 65536 Then
                BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & "MS Excel имеет ограничение - не более 65 536 строк.", "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                Exit Sub
            End If

            ' oCultureInfo holds the culture that was in effect before the switch below.
            Dim oCultureInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
            Dim oNeoCultureInfo As System.Globalization.CultureInfo
            Dim tmp_DateTimeFormatInfo As System.Globalization.DateTimeFormatInfo
            Dim tmp_NumberFormatInfo As System.Globalization.NumberFormatInfo
            tmp_DateTimeFormatInfo = Thread.CurrentThread.CurrentCulture.DateTimeFormat
            tmp_NumberFormatInfo = Thread.CurrentThread.CurrentCulture.NumberFormat
            ' The thread culture becomes en-US, but the user's own date and number formats are
            ' copied onto it. Calls into Excel therefore run under en-US, while the
            ' ShortDatePattern read for column D still yields the user's date pattern.
            oNeoCultureInfo = New System.Globalization.CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture = oNeoCultureInfo
            Thread.CurrentThread.CurrentCulture.DateTimeFormat = tmp_DateTimeFormatInfo
            Thread.CurrentThread.CurrentCulture.NumberFormat = tmp_NumberFormatInfo


            ' Everything is written to the first worksheet of a newly added workbook.
            Dim m_book As Object = m_excel.Workbooks.Add
            Dim m_sheet1 As Object = m_book.Worksheets(1)

            Dim Col_max As Integer = 11
            ' VB array bounds are upper bounds, so this array is (Row_max + 1) by 12. With 3 rows
            ' it is 4 × 12, and only indexes 0–2 by 0–10 are filled.
            Dim m_data(Row_max, Col_max) As Object
            ' i_err is the column index inside the array and restarts at 0 for every row. A DBNull
            ' value in any column becomes an empty string, so the matching cell stays blank.
            For i As Integer = 0 To Row_max - 1
                i_err = 0
                ' NAMER, N_PS and KVALK are converted with ToString, so they always reach Excel as
                ' text.
                If IsDBNull(S_TAB.Rows(i).Item("NAMER")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("NAMER").ToString
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("N_PS")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("N_PS").ToString
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("KVALK")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("KVALK").ToString
                End If
                i_err = i_err + 1

                ' D_CLOSE and every SUM_ column are stored as their original objects rather than
                ' strings, so Excel receives dates and numbers that the column formats below can
                ' display.
                If IsDBNull(S_TAB.Rows(i).Item("D_CLOSE")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("D_CLOSE")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_OPL_G3")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_OPL_G3")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_OPL_G4")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_OPL_G4")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_PD_G5")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_PD_G5")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_PD_G6")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_PD_G6")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_PD_G7")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_PD_G7")
                End If
                i_err = i_err + 1

                If IsDBNull(S_TAB.Rows(i).Item("SUM_PD_G8")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_PD_G8")
                End If
                i_err = i_err + 1

                ' SUM_SALDO fills index 10, the eleventh and last column (K). i_err is not
                ' advanced after it.
                If IsDBNull(S_TAB.Rows(i).Item("SUM_SALDO")) = True Then
                    m_data(i, i_err) = ""
                Else
                    m_data(i, i_err) = S_TAB.Rows(i).Item("SUM_SALDO")
                End If

            Next


            ' Data starts at sheet row 6. Row 1 holds the title, row 2 the optional date, row 4
            ' the column headers and row 5 the column numbers; row 3 stays empty.
            Dim Write_Stolb As Integer = 6


            ' Each column range runs from row Write_Stolb to Row_max + Write_Stolb. With 3 rows
            ' that is A6:A9, while the data occupies rows 6–8. These formats are applied before
            ' the array is written at the Value assignment, so the text format "@" is already in
            ' place when the strings arrive.
            With m_sheet1.Range("A" & Write_Stolb.ToString, "A" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlLeft
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "@"
                .ColumnWidth = 45
            End With

            With m_sheet1.Range("B" & Write_Stolb.ToString, "B" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("C" & Write_Stolb.ToString, "C" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "@"
                .ColumnWidth = 10
            End With

            ' Column D uses the thread culture's ShortDatePattern. Because the user's
            ' DateTimeFormat was copied onto the en-US culture, this is the user's short date
            ' pattern, not the en-US one.
            With m_sheet1.Range("D" & Write_Stolb.ToString, "D" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlTop
                .ColumnWidth = 12
                .NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End With

            ' Columns E to K hold the seven SUM_ columns in query order, each shown with two
            ' decimals.
            With m_sheet1.Range("E" & Write_Stolb.ToString, "E" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("F" & Write_Stolb.ToString, "F" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("G" & Write_Stolb.ToString, "G" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("H" & Write_Stolb.ToString, "H" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("I" & Write_Stolb.ToString, "I" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("J" & Write_Stolb.ToString, "J" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            With m_sheet1.Range("K" & Write_Stolb.ToString, "K" & (Row_max + Write_Stolb).ToString)
                .HorizontalAlignment = Excel.Constants.xlRight
                .VerticalAlignment = Excel.Constants.xlTop
                .NumberFormat = "0.00"
                .ColumnWidth = 25
            End With

            ' The whole block goes to Excel in a single Value assignment instead of cell by cell.
            ' Resize(Row_max, Col_max) takes only the first Row_max rows and 11 columns of the
            ' array, so its spare row and column are never written. With 3 rows the target is
            ' A6:K8.
            m_sheet1.Range("A" & Write_Stolb.ToString).Resize(Row_max, Col_max).Value = m_data

            ' Rows(1).Cells(2) is cell B1; the report title goes there.
            With m_sheet1.Rows(1).Cells(2)
                .Value = "Сальдо расчётов по учтённым контрактам"
                .NumberFormat = "@"
                .Font.Bold = True
            End With
            ' The "as of" line in B2 appears only when tbDSOST has text, and that text is trimmed
            ' before use.
            If tbDSOST.Text.Length > 0 Then
                With m_sheet1.Rows(2).Cells(2)
                    .Value = "Расчёты выполнены по состоянию на " & tbDSOST.Text.Trim
                    .NumberFormat = "@"
                    .Font.Italic = True
                End With
            End If

            ' i_err is reused here as a 1-based sheet column index, stepping from 1 (A) to 11 (K)
            ' across header row 4 (Write_Stolb - 2).
            i_err = 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                ' Header labels embed vbCrLf breaks, so each header cell holds several lines. The
                ' widths set here repeat those given to the data columns above.
                .Value = "Наименование резидента" & vbCrLf & vbCrLf & vbCrLf & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 45
            End With

            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Номер" & vbCrLf & "УК" & vbCrLf & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Код" & vbCrLf & "валюты" & vbCrLf & "контракта" & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 10
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Дата" & vbCrLf & "снятия" & vbCrLf & "с учёта" & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 12
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма платежей" & vbCrLf & "всего зачислено" & vbCrLf & vbCrLf & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма платежей" & vbCrLf & "всего списано" & vbCrLf & vbCrLf & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма по ПД" & vbCrLf & "увеличивающим" & vbCrLf & "обязательства" & vbCrLf & "нерезидента" & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма по ПД" & vbCrLf & "увеличивающим" & vbCrLf & "обязательства" & vbCrLf & "резидента" & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма по ПД" & vbCrLf & "уменьшающим" & vbCrLf & "обязательства" & vbCrLf & "нерезидента перед" & vbCrLf & "резидентом"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сумма по ПД" & vbCrLf & "уменьшающим" & vbCrLf & "обязательства" & vbCrLf & "резидента перед" & vbCrLf & "нерезидентом"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 2).Cells(i_err)
                .Value = "Сальдо" & vbCrLf & "расчётов (*)" & vbCrLf & vbCrLf & vbCrLf
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With

            ' Row 5 (Write_Stolb - 1) numbers the columns "Графа 1" to "Графа 11", and the
            ' footnote formula at the bottom refers to these numbers.
            i_err = 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 1"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 45
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 2"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 3"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 10
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 4"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 12
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 5"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 6"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 7"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 8"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 9"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 10"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With
            i_err = i_err + 1
            With m_sheet1.Rows(Write_Stolb - 1).Cells(i_err)
                .Value = "Графа 11"
                .NumberFormat = "@"
                .HorizontalAlignment = 3
                .Font.Bold = True
                .ColumnWidth = 25
            End With

            ' Chr1 and Chr2 bound the eleven report columns, A through K.
            Dim Chr1 As String = "A"
            Dim Chr2 As String = "K"
            ' Each border block covers the table from the header row to the last data row, A4 to
            ' K(Row_max + 5). With 3 rows that is A4:K8. Border indexes 7 through 12 all receive
            ' the same LineStyle, ColorIndex and Weight.
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(7)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(8)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(9)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(10)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(11)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Borders(12)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            ' AutoFit runs after every ColumnWidth assignment. It therefore sets the final widths
            ' of A–K from the contents of rows 4 to Row_max + 5.
            m_sheet1.Range(Chr1 & (Write_Stolb - 2).ToString, Chr2 & (Row_max + Write_Stolb - 1).ToString).Columns.AutoFit()


            ' The footnote goes in column A at row Rows.Count + 7, which leaves one blank row
            ' after the table. With 3 rows, data ends at row 8 and the footnote lands in row 10.
            With m_sheet1.Rows(S_TAB.Rows.Count + Write_Stolb + 1).Cells(1)
                ' The formula is descriptive text only. Column K shows SUM_SALDO exactly as the
                ' query returned it, and nothing here computes or checks it.
                .Value = "(*) Сальдо расчётов = (Графа 5 + Графа 8 + Графа 9) - (Графа 6 + Графа 7 + Графа 10)"
                .NumberFormat = "@"
                .Font.Italic = True
            End With


            ' Making Excel visible is the last step. It hands the unsaved workbook to the user;
            ' nothing is written to disk here.
            m_excel.Visible = True

        End If
    End Sub
End Class
