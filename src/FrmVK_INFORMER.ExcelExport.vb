' Exports the rows of gridVK_INFORM into a new Excel workbook, started through COM late binding,
' and then shows it to the user. The procedure first picks xls or xlsx from the Excel version and
' stops early when an xls sheet cannot hold the row count. It then copies the formatted values of
' the visible columns into a two-dimensional array, in one fixed column order. That same column
' order is repeated three more times: for column formatting, for the header row and for the border
' range, so all four passes must agree on which columns are visible and in what sequence. The
' thread culture is switched for the COM work and put back at the end.
Imports BCCAS

Partial Public Class FrmVK_INFORMER
    Inherits Form

    ''' <summary>
    ''' Builds the whole data block in memory and writes it to the sheet in one range assignment. It
    ''' then adds the title, headers, borders and column widths, and leaves the workbook open and
    ''' unsaved in a visible Excel window.
    ''' </summary>
    Private Sub VK_INFORMER_TO_EXCEL()
        ' The array size and every formatting and border range are derived from this count, so
        ' they all cover the same grid rows.
        Dim RecordCount As Integer = gridVK_INFORM.RowCount
        Dim XLS As Object
        Try
            ' Any failure to create the COM object is reported as Excel not being installed, and
            ' the export ends before anything else is touched.
            XLS = CreateObject("Excel.Application")
        Catch ex As Exception
            XLS = Nothing
            Message.Information("На Вашем компьютере не установлен Microsoft Excel.", Me.Text)
            Exit Sub
        End Try
        ' l is the running slot index within one row of Mas_Str and is reset to 0 at the start of
        ' each row.
        Dim l As Integer
        Dim irow As Integer, icol As Integer
        ' irow stays fixed from here on and sizes the array, the formatting ranges and the border
        ' range.
        irow = RecordCount
        Try
            ' The version string is converted with StrToDouble, and 12 or more selects xlsx; an
            ' exception while reading it falls back to xls in the Catch. VK.ExcelExt lives outside
            ' this procedure, so the choice is visible to other code.
            If StrToDouble(XLS.Version.Trim) >= 12 Then VK.ExcelExt = "xlsx"
        Catch ex As Exception
            VK.ExcelExt = "xls"
        End Try
        ' The row limit check applies only to the xls format; xlsx output is not limited here.
        If VK.ExcelExt = "xls" Then
            'MS Excel имеет ограничения
            ' Data starts at row 5 and the formatting ranges reach one row past the data, so at
            ' most 65 531 rows fit on an xls sheet.
            If irow > 65531 Then
                ' The message asks the user to add query conditions to reduce the row count;
                ' nothing has been written to Excel at this point.
                Message.Information("Количество строк, возвращенных запросом, превышает 65 536." + vbCrLf _
                        & "MS Excel имеет ограничение - не более 65 536 строк.", _
                        "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                ' The Excel instance started above is closed so that no hidden process is left
                ' behind after the early exit.
                XLS.Quit()
                Exit Sub
            End If
        End If
        ' The original culture object is kept so that it can be restored once the sheet is
        ' finished.
        Dim cultInfo As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim DateTimeForm As Globalization.DateTimeFormatInfo = _
                    Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
        Dim NumbFormat As Globalization.NumberFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
        ' Excel COM calls from here on run under an en-US culture object.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        ' The user's own date and number formats are copied onto the new en-US instance, so
        ' ShortDatePattern read further down still gives the user's date pattern.
        Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = DateTimeForm
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = NumbFormat
        ' A new workbook is added to the Excel instance started above, and only its first
        ' worksheet is filled.
        Dim WB As Object = XLS.Workbooks.Add
        Dim currentSheet As Object = WB.Worksheets(1)     ' “екущий лист Excel-файла
        ' The column count is the number of visible grid columns plus one for the leading
        ' row-number column, and one more when PRIM is hidden, since PRIM is always written.
        ' Example: five visible columns with PRIM among them give icol = 6, so the data fills A to
        ' F.
        icol = gridVK_INFORM.VisibleColumnCount + 1 ' плюс один добавл€ем дл€ отсчета с единицы
        If gridVK_INFORM.Columns("PRIM").Visible = False Then icol += 1
        ' VB array bounds are upper indices, so this array has irow + 1 rows and icol + 1 columns;
        ' only the first irow by icol block reaches the sheet through the Resize call further
        ' down.
        Dim Mas_Str(irow, icol) As Object
        ' Slot 0 of each row holds the 1-based row number as a string, so grid row 0 becomes "1".
        ' After that, l advances by one for each visible column in a fixed order, which the
        ' formatting and header passes below repeat.
        For i As Integer = 0 To irow - 1
            l = 0
            Mas_Str(i, l) = (i + 1).ToString
            l += 1
            ' Each visible column takes the next slot and hidden ones take none. For example, with
            ' NAMER hidden and INN visible, INN lands in slot 1, right after the row number.
            If gridVK_INFORM.Columns("NAMER").Visible = True Then
                ' FormattedValue is used, so the sheet receives the text as displayed in the grid
                ' rather than the underlying cell value.
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("NAMER").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("INN").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("INN").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("OGRN").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("OGRN").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("N_PS").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("N_PS").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("D_PS").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("D_PS").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("N_KONTR").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("N_KONTR").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("D_KONTR").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("D_KONTR").FormattedValue
                l = l + 1
            End If
            If gridVK_INFORM.Columns("D_END").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("D_END").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("KVALK").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("KVALK").FormattedValue
                l = l + 1
            End If
            If gridVK_INFORM.Columns("KODD").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("KODD").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("N_GTD").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("N_GTD").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("D_DOC").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("D_DOC").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("PD_VALP").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("PD_VALP").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("PD_SUMP").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("PD_SUMP").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("KODOP").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("KODOP").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("D_REFER").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("D_REFER").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("OPL_VALP").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("OPL_VALP").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("OPL_SUMP").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("OPL_SUMP").FormattedValue
                l += 1
            End If
            If gridVK_INFORM.Columns("KONTR_SROK").Visible = True Then
                Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("KONTR_SROK").FormattedValue
                l += 1
            End If
            ' PRIM is written whether its grid column is visible or not, at the current slot, and
            ' l is not advanced afterwards.
            Mas_Str(i, l) = gridVK_INFORM.Rows(i).Cells("PRIM").FormattedValue
            ' STATUS, when visible, goes one slot after PRIM.
            If gridVK_INFORM.Columns("STATUS").Visible = True Then
                l += 1
                ' The late-bound comparison turns a checked status into "*" and any other value
                ' into an empty string.
                If gridVK_INFORM.Rows(i).Cells("STATUS").FormattedValue = True Then
                    Mas_Str(i, l) = "*"
                Else
                    Mas_Str(i, l) = ""
                End If
            End If
            'Тут заполнил все ячейки кроме первой строки заголовков именами полей из SQL
        Next

        ' Row 1 holds the report title, row 2 the optional analysis date and row 4 the column
        ' headers, so data begins at row 5.
        Dim numbRow As Integer = 5 'явноефиксированное значение начальной строки
        Dim sCol As String = "A"  'явноефиксированное значение первой колонки
        ' Each block below moves sCol on by one column and sets alignment and number format for
        ' that whole column, from row 5 to row irow + 5, in the same order as the fill loop. In
        ' the Excel constants used, -4108 centers, -4131 left-aligns, -4152 right-aligns and -4160
        ' aligns to the top. The "@" format makes Excel store the values as text.
        With currentSheet
            'для текстового поля определяющего листа
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
            ' Top vertical alignment is applied to every column, so cells in one row line up at
            ' their top edge.
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"

            If gridVK_INFORM.Columns("NAMER").Visible = True Then
                ' sCol is passed through GetNextColumnChar only for visible columns, so its letter
                ' tracks the slot index l used in the fill loop.
                sCol = GetNextColumnChar(sCol)
                ' Name, INN and OGRN columns are left-aligned text.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("INN").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("OGRN").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("N_PS").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                ' Number and code columns like this one are centered text.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("D_PS").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                ' Date columns take the short date pattern of the current culture, which after the
                ' swap above is the user's own pattern, not the en-US one.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            If gridVK_INFORM.Columns("N_KONTR").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("D_KONTR").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            If gridVK_INFORM.Columns("D_END").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            If gridVK_INFORM.Columns("KVALK").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("KODD").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("N_GTD").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("D_DOC").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            If gridVK_INFORM.Columns("PD_VALP").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("PD_SUMP").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                ' Sum columns are right-aligned while the currency codes around them are centered.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4152
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("KODOP").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("D_REFER").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            If gridVK_INFORM.Columns("OPL_VALP").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("OPL_SUMP").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                ' Like PD_SUMP, the payment sum is right-aligned but still formatted as text, so
                ' Excel keeps the grid's formatted string instead of converting it to a number.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4152
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If
            If gridVK_INFORM.Columns("KONTR_SROK").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                ' KONTR_SROK gets the same date formatting as the other date fields.
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            ' The PRIM column is formatted unconditionally, matching its unconditional write in
            ' the fill loop.
            sCol = GetNextColumnChar(sCol)
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4131
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
            .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            ' After this block sCol holds the letter of the last written column, which the border
            ' and AutoFit ranges below use as their right edge.
            If gridVK_INFORM.Columns("STATUS").Visible = True Then
                sCol = GetNextColumnChar(sCol)
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).HorizontalAlignment = -4108
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).VerticalAlignment = -4160
                .Range(sCol & numbRow.ToString, sCol & (irow + numbRow).ToString).NumberFormat = "@"
            End If

            ' All data goes to the sheet in a single COM call instead of one call per cell.
            ' Example: irow = 3 and icol = 6 fill A5:F7 from the top-left 3 by 6 block of Mas_Str.
            .Range("A" & numbRow.ToString).Resize(irow, icol).Value = Mas_Str

            ' The title is the label text without its last character, written to A1.
            .Rows(1).Cells(1).Value = lbErr_Name.Text.Substring(0, lbErr_Name.Text.Length - 1) 'выводим заголовок отчета в 
            .Rows(1).Cells(1).NumberFormat = "@"  'форматируем ячейку как текстовую
            ' Bold styling sets the title apart, and the "@" format set just above keeps the label
            ' text from being parsed.
            .Rows(1).Cells(1).Font.Bold = True
            ' The analysis date line in A2 is added only when MAX_D_DETECTION is non-empty;
            ' otherwise row 2 stays blank.
            If MAX_D_DETECTION.Length > 0 Then
                .Rows(2).Cells(1).Value = "*Дата и время выполнения анализа документов ВК: " & MAX_D_DETECTION
                .Rows(2).Cells(1).NumberFormat = "@"  'форматируем ячейку как текстовую
                .Rows(2).Cells(1).Font.Italic = True
            End If
            'добавление заголовков столбцов
            Dim cellColumnIndex As Integer = 1

            .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "№"
            .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
            ' Every header cell gets the same alignment value and a bold font, whatever alignment
            ' its data column received in the pass above.
            .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
            .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True

            ' A header is written only for a visible column, so each header sits above the data
            ' written into that column's slot.
            If gridVK_INFORM.Columns("NAMER").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Наименование клиента"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("INN").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "ИНН клиента"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("OGRN").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "ОГРН клиента"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("N_PS").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Номер ПС"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("D_PS").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Дата ПС"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("N_KONTR").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Номер контракта"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("D_KONTR").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Дата контракта"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("D_END").Visible = True Then
                cellColumnIndex += 1
                ' Long header texts such as this one set the column width once the AutoFit at the
                ' end runs.
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Дата завершения исполнения обязательств по контракту"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("KVALK").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Код валюты контракта"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If

            If gridVK_INFORM.Columns("KODD").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Код ПД"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("N_GTD").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Номер ПД"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("D_DOC").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Дата ПД"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("PD_VALP").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Код валюты ПД"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("PD_SUMP").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Сумма ПД"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("KODOP").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Код вида валютной операции"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("D_REFER").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Дата платежа"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("OPL_VALP").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Код валюты платежа"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("OPL_SUMP").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Сумма платежа"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            If gridVK_INFORM.Columns("KONTR_SROK").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Контрольный срок"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If
            ' The PRIM header is always written, matching the data and formatting passes.
            cellColumnIndex += 1
            .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Примечание"
            .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
            .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
            .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True

            ' STATUS gets its header only when visible, in the column after PRIM.
            If gridVK_INFORM.Columns("STATUS").Visible = True Then
                cellColumnIndex += 1
                .Rows(numbRow - 1).Cells(cellColumnIndex).Value = "Скрытое информационное сообщение"
                .Rows(numbRow - 1).Cells(cellColumnIndex).NumberFormat = "@"
                .Rows(numbRow - 1).Cells(cellColumnIndex).HorizontalAlignment = 3
                .Rows(numbRow - 1).Cells(cellColumnIndex).Font.Bold = True
            End If

            ' Borders cover the header row and the data, from A4 to sCol in row 4 + irow; with
            ' irow = 3 and sCol = "F" that is A4:F7. Indices 7 to 12 are Excel's left, top, bottom
            ' and right edges plus the inside vertical and horizontal lines. Each is set to a
            ' continuous thin line in automatic color.
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(7)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            ' All six border blocks repeat the same range expression, so a change to the bordered
            ' area must be made in each of them.
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(8)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(9)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(10)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(11)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With
            With .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Borders(12)
                .LineStyle = 1
                .ColorIndex = -4105
                .Weight = 2
            End With

            ' Column widths are fitted to the headers and data in the bordered range.
            .Range("A" & (numbRow - 1).ToString, sCol & ((numbRow - 1) + irow).ToString).Columns.AutoFit()

        End With
        ' Excel is shown only after the sheet is complete; the workbook is not saved, and what
        ' happens to it is left to the user.
        XLS.Visible = True
        ' The culture saved before the COM work is restored for the rest of the application.
        Threading.Thread.CurrentThread.CurrentCulture = cultInfo
    End Sub

End Class
