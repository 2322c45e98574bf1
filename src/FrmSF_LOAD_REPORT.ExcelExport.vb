' Copies the grid's currently visible report rows into a new Excel workbook, which it starts
' through late-bound COM and then hands to the user. The single method runs in a fixed order. It
' checks that Excel can be started and that the row count fits the older file format. It then
' switches the thread culture to en-US while keeping the user's date and number formats, and fills
' a 2-D array with the twenty report fields. Next it formats columns A through T and writes the
' array in one call starting at row 4, then adds a title in B1, a header row in row 3 and a border
' grid. Finally it shows Excel and restores the original culture. Column formats have to be set
' before the array is written, because the text format decides how Excel stores the strings.
Imports System.Threading
Imports System.Globalization
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FrmSF_LOAD_REPORT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Перенос таблицы в Excel
    ''' </summary>
    Private Sub SFToExcel()
        ' Takes the DataTable behind the grid's BindingSource and copies its DefaultView into a
        ' new table, so the export holds only the rows that view lets through, in its order,
        ' indexed 0 to Count-1. The cast chain needs the grid to be bound through a BindingSource
        ' whose source is a DataTable; any other binding throws an InvalidCastException here.
        Dim dt As DataTable = CType(CType(gridSF.DataSource, BindingSource).DataSource, DataTable).DefaultView.ToTable()
        ' First worksheet row of data; the header row sits one row above it and the title in row
        ' 1.
        Dim iRowInd As Integer
        'проверки
        Dim oXL As Object
        ' Used only for the row-limit check; the rest of the method reads dt.Rows.Count directly.
        Dim nRows As Integer
        Try
            ' CreateObject starts Excel through late binding, so oXL and every object taken from
            ' it are typed Object and each member call is resolved at run time. Any failure to
            ' create it is reported as Excel not being installed, and the method ends before
            ' anything is written.
            oXL = CreateObject("Excel.Application")
        Catch ex As System.Exception
            oXL = Nothing
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End Try
        nRows = dt.Rows.Count
        Try
            ' Excel's version is read as text and parsed; a value of 12 or higher selects the xlsx
            ' extension in the shared VK.ExcelExt. If reading or parsing throws, xls is chosen
            ' instead.
            If StrToDouble(oXL.Version.Trim) >= 12 Then
                VK.ExcelExt = "xlsx"
            End If
        Catch ex As System.Exception
            VK.ExcelExt = "xls"
        End Try
        ' The 65,536-row limit is checked only when xls was chosen; with xlsx any row count
        ' passes. For example, 70,000 rows with xls shows the message and leaves the method before
        ' a workbook is added.
        If VK.ExcelExt = "xls" AndAlso nRows > 65536 Then
            BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & _
                                      "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & _
                                      "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Text)
            Exit Sub
        End If
        '==========================
        Dim cultureInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' The current culture's date and number format objects are captured so they can be
        ' attached to the en-US culture below. The culture object saved just above is the one that
        ' gets put back at the end.
        Dim dateTpInfo As DateTimeFormatInfo = Thread.CurrentThread.CurrentCulture.DateTimeFormat
        Dim numTpInfo As NumberFormatInfo = Thread.CurrentThread.CurrentCulture.NumberFormat
        ' From here the thread runs as en-US for the Excel calls, but with the user's
        ' DateTimeFormat and NumberFormat attached. As a result, the ShortDatePattern and
        ' FullDateTimePattern read when formatting columns C, Q and T are still the user's. For
        ' example, a ru-RU user gets en-US as the culture with "dd.MM.yyyy" as the short date
        ' pattern.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.DateTimeFormat = dateTpInfo
        Thread.CurrentThread.CurrentCulture.NumberFormat = numTpInfo
        ' A new workbook is added, and its first worksheet receives the whole report.
        Dim oWB As Object = CType(oXL.Workbooks.Add, Object)
        Dim oSheet As Object = CType(oWB.Worksheets(1), Object)
        ' VB array bounds are inclusive, so r has Count+1 rows and 26 columns, of which only
        ' columns 0 to 19 are filled. Column index k maps to sheet column k+1, so 0 goes to A and
        ' 19 to T, matching the formats and headers set later. For example, 3 rows give a 4 x 26
        ' array, of which the 3 x 20 block lands in A4:T6.
        Dim r(dt.Rows.Count, 25) As Object
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Every field follows the same rule: a database null becomes an empty string, and
            ' anything else becomes its trimmed text or, for the three date fields, a Date. This
            ' way no DBNull reaches Excel.
            If IsDBNull(dt.Rows(i).Item("STAT_ID")) Then
                r(i, 0) = ""
            Else
                r(i, 0) = dt.Rows(i).Item("STAT_ID").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("VBK_STATUS_TEXT")) Then
                r(i, 1) = ""
            Else
                r(i, 1) = dt.Rows(i).Item("VBK_STATUS_TEXT").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("D_LOAD")) Then
                r(i, 2) = ""
            Else
                ' D_LOAD goes in as a Date rather than text, so Excel stores a real date value
                ' that column C's date format displays.
                r(i, 2) = CType(dt.Rows(i).Item("D_LOAD"), Date)
            End If


            If IsDBNull(dt.Rows(i).Item("REGNUM")) Then
                r(i, 3) = ""
            Else
                r(i, 3) = dt.Rows(i).Item("REGNUM").ToString.Trim()
            End If


            If IsDBNull(dt.Rows(i).Item("N_PS")) Then
                r(i, 4) = ""
            Else
                r(i, 4) = dt.Rows(i).Item("N_PS").ToString.Trim()
            End If
            If IsDBNull(dt.Rows(i).Item("NAMER")) Then
                r(i, 5) = ""
            Else
                r(i, 5) = dt.Rows(i).Item("NAMER").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("PR_N_RAZDEL_VBK")) Then
                r(i, 6) = ""
            Else
                r(i, 6) = dt.Rows(i).Item("PR_N_RAZDEL_VBK").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G04")) Then
                r(i, 7) = ""
            Else
                r(i, 7) = dt.Rows(i).Item("G04").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G03_OGRN")) Then
                r(i, 8) = ""
            Else
                r(i, 8) = dt.Rows(i).Item("G03_OGRN").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G03_INN")) Then
                r(i, 9) = ""
            Else
                r(i, 9) = dt.Rows(i).Item("G03_INN").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G03_KPP")) Then
                r(i, 10) = ""
            Else
                r(i, 10) = dt.Rows(i).Item("G03_KPP").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G07_KOD")) Then
                r(i, 11) = ""
            Else
                r(i, 11) = dt.Rows(i).Item("G07_KOD").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G07_STOIM")) Then
                r(i, 12) = ""
            Else
                r(i, 12) = dt.Rows(i).Item("G07_STOIM").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G06_KOD")) Then
                r(i, 13) = ""
            Else
                r(i, 13) = dt.Rows(i).Item("G06_KOD").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("G08_KOD")) Then
                r(i, 14) = ""
            Else
                r(i, 14) = dt.Rows(i).Item("G08_KOD").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("DATE_O")) Then
                r(i, 15) = ""
            Else
                ' DATE_O stays trimmed text, and column P is text-formatted, so the value is shown
                ' in whatever form the source provides.
                r(i, 15) = dt.Rows(i).Item("DATE_O").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("UPD_SF")) Then
                r(i, 16) = ""
            Else
                ' UPD_SF goes in as a Date for column Q, which is formatted with the full
                ' date-and-time pattern.
                r(i, 16) = CType(dt.Rows(i).Item("UPD_SF"), Date)
            End If

            If IsDBNull(dt.Rows(i).Item("DEL_SF")) Then
                r(i, 17) = ""
            Else
                r(i, 17) = dt.Rows(i).Item("DEL_SF").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("REGNUM_CANCEL")) Then
                r(i, 18) = ""
            Else
                r(i, 18) = dt.Rows(i).Item("REGNUM_CANCEL").ToString.Trim()
            End If

            If IsDBNull(dt.Rows(i).Item("DATE_CANCEL")) Then
                r(i, 19) = ""
            Else
                ' DATE_CANCEL goes in as a Date for column T, which is shown with the short date
                ' pattern.
                r(i, 19) = CType(dt.Rows(i).Item("DATE_CANCEL"), Date)
            End If

        Next

        ' Data starts at row 4; row 3 holds the column headers, row 1 the title, and row 2 stays
        ' empty.
        iRowInd = 4

        'создаем шапку
        Dim oRange As Object
        With oSheet

            ' Each column block below spans from row iRowInd to row Count+iRowInd; with 3 rows,
            ' for example, this is A4:A7. These formats are applied before the array is written,
            ' so columns set to NumberFormat "@" store the strings as text, and codes such as INN,
            ' KPP or OGRN are not turned into numbers or stripped of leading zeros. Setting
            ' ColumnWidth on a range sets the width of the whole column.
            oRange = .Range("A" + iRowInd.ToString(), "A" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                .NumberFormat = "@"
                .ColumnWidth = 20
            End With
            ' oRange is cleared after each block and reassigned for the next. The twenty blocks
            ' differ only in horizontal alignment, wrapping and width, plus a date format for C, Q
            ' and T instead of text.
            oRange = Nothing

            oRange = .Range("B" + iRowInd.ToString(), "B" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                ' Wrapping in columns B and F makes long status texts and client names grow the
                ' row height instead of running into the neighbouring cells.
                .WrapText = True
                .ColumnWidth = 77
            End With
            oRange = Nothing

            oRange = .Range("C" + iRowInd.ToString(), "C" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .ColumnWidth = 12
                ' Column C takes its short date pattern from the thread's date format, which is
                ' still the user's even though the culture is now en-US.
                .NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End With
            oRange = Nothing

            oRange = .Range("D" + iRowInd.ToString(), "D" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("E" + iRowInd.ToString(), "E" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("F" + iRowInd.ToString(), "F" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 45
            End With
            oRange = Nothing

            oRange = .Range("G" + iRowInd.ToString(), "G" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 15
            End With
            oRange = Nothing

            oRange = .Range("H" + iRowInd.ToString(), "H" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 17
            End With
            oRange = Nothing

            oRange = .Range("I" + iRowInd.ToString(), "I" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("J" + iRowInd.ToString(), "J" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("K" + iRowInd.ToString(), "K" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("L" + iRowInd.ToString(), "L" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 13
            End With
            oRange = Nothing

            oRange = .Range("M" + iRowInd.ToString(), "M" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                ' Column M is right-aligned but keeps the text format, so the total values stay
                ' strings in Excel rather than numbers.
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("N" + iRowInd.ToString(), "N" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 13
            End With
            oRange = Nothing

            oRange = .Range("O" + iRowInd.ToString(), "O" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 13
            End With
            oRange = Nothing

            oRange = .Range("P" + iRowInd.ToString(), "P" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 20
            End With
            oRange = Nothing

            oRange = .Range("Q" + iRowInd.ToString(), "Q" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                ' Column Q uses the user's full date-and-time pattern, matching the Date values
                ' taken from UPD_SF.
                .NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.FullDateTimePattern
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("R" + iRowInd.ToString(), "R" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 15
            End With
            oRange = Nothing

            oRange = .Range("S" + iRowInd.ToString(), "S" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With
            oRange = Nothing

            oRange = .Range("T" + iRowInd.ToString(), "T" + (dt.Rows.Count + iRowInd).ToString())
            With oRange
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                ' Column T repeats column C's short date format for the DATE_CANCEL values.
                .NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 20
            End With
            oRange = Nothing

            ' Resize(row count, 20) takes exactly A through T and the first row-count rows of the
            ' array. The whole block is written in one call; an empty view writes nothing, as Excel
            ' refuses a Resize to zero rows.
            If dt.Rows.Count > 0 Then
                oRange = .Range("A" + iRowInd.ToString()).Resize(dt.Rows.Count, 20)
                oRange.Value = r
            End If
        End With

        ' Rows(1).Cells(2) is cell B1; the title is placed there as bold text, above the wide
        ' status column.
        With oSheet.Rows(1).Cells(2)
            .Value = "Cписок принятых из ФТС России электронных сообщений с информацией о статистических формах"
            .NumberFormat = "@"
            .Font.Bold = True
        End With

        ' The header cells run from Rows(3).Cells(1) to Cells(20), that is A3 to T3, one per array
        ' column, with vbLf breaking each heading into lines. Each ColumnWidth here repeats the
        ' width set on that column's data range above. Because this one is set later it is the
        ' value that stays, so a width change has to be made in both places.
        With oSheet.Rows(3).Cells(1)
            .Value = "Порядковый" & vbLf & "номер" & vbLf & "электронного" & vbLf & "сообщения"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 20
        End With

        With oSheet.Rows(3).Cells(2)
            .Value = "Результат переноса информации в ВБК" & vbLf & vbLf & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 77
        End With

        With oSheet.Rows(3).Cells(3)
            .Value = "Дата" & vbLf & "загрузки" & vbLf & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 12
        End With

        With oSheet.Rows(3).Cells(4)
            .Value = "Номер" & vbLf & "статистической" & vbLf & "формы учёта" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(5)
            .Value = "Номер" & vbLf & "УК" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(6)
            .Value = "Наименование" & vbLf & "клиента" & vbLf & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 45
        End With

        With oSheet.Rows(3).Cells(7)
            .Value = "Номер" & vbLf & "подраздела" & vbLf & "раздела III" & vbLf & "ВБК"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 15
        End With

        With oSheet.Rows(3).Cells(8)
            .Value = "Направление" & vbLf & "перемещения" & vbLf & "товаров" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 17
        End With

        With oSheet.Rows(3).Cells(9)
            .Value = "ОГРН" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(10)
            .Value = "ИНН" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(11)
            .Value = "КПП" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(12)
            .Value = "Код" & vbLf & "валюты" & vbLf & "контракта"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 13
        End With

        With oSheet.Rows(3).Cells(13)
            .Value = "Общая" & vbLf & "стоимость" & vbLf & "товара" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(14)
            .Value = "Буквенный" & vbLf & "код страны" & vbLf & "назначения товаров" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 13
        End With

        With oSheet.Rows(3).Cells(15)
            .Value = "Буквенный" & vbLf & "код страны" & vbLf & "отправления товаров" & vbLf
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 13
        End With

        With oSheet.Rows(3).Cells(16)
            .Value = "Месяц и год" & vbLf & "отгрузки" & vbLf & "(получения)" & vbLf & "товара"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 20
        End With

        With oSheet.Rows(3).Cells(17)
            .Value = "Дата и время" & vbLf & "корректировки" & vbLf & "статистической" & vbLf & "формы"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(18)
            .Value = "Признак" & vbLf & "удаления" & vbLf & "статистической" & vbLf & "формы"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 15
        End With

        With oSheet.Rows(3).Cells(19)
            .Value = "Номер" & vbLf & "аннулируемой" & vbLf & "статистической" & vbLf & "формы"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With oSheet.Rows(3).Cells(20)
            .Value = "Дата" & vbLf & "аннулирования" & vbLf & "статистической" & vbLf & "формы"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
            .ColumnWidth = 20
        End With

        ' The border range runs from the header row (iRowInd-1, which is 3) to the last data row
        ' (Count+iRowInd-1); with 3 rows, for example, this is A3:T6. Setting the four outer edges
        ' and the inside vertical and horizontal lines to thin continuous lines draws a full grid
        ' around every header and data cell.
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        ' The inside vertical lines separate the columns, and the inside horizontal lines below
        ' separate the rows, completing the grid started by the outer edges.
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With oSheet.Range("A" & (iRowInd - 1).ToString, "T" & (dt.Rows.Count + iRowInd - 1).ToString).Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .Weight = Excel.XlBorderWeight.xlThin
        End With

        ' Excel is made visible only after every write, so the user sees the finished sheet. The
        ' workbook is not saved here and stays open under the user's control.
        oXL.Visible = True
        ' Puts back the culture object saved at the start, returning the thread to the user's
        ' original culture name and formats.
        Thread.CurrentThread.CurrentCulture = cultureInfo
    End Sub

End Class
