' Builds an Excel report for this form, listing clients with currency-law violations. The filter
' controls become arguments of one stored procedure, and its three result sets are merged into one
' two-dimensional array. That array is written to a new workbook in a single assignment. The first
' result set gives one line per client and contract (BANK_ID, RESIDENT_ID, PS_ID), the second
' gives violation lines and the third gives payment lines, matched to the first by those three
' keys. Excel is driven through late binding with CreateObject, and the thread culture is swapped
' while the sheet is filled and restored in the Finally block on every exit.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices

Partial Public Class FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
    Inherits System.Windows.Forms.Form

#Region " Высланные УК. (Вкладка - Высланные УК) "

    ''' <summary>
    ''' Returns False only when the first result set has no rows. It stays True when Excel cannot be
    ''' started, when the row limit stops the export, and when an exception is caught, so callers
    ''' cannot tell those cases from a successful export.
    ''' </summary>
    Private Function VIOLATIONS_173_19_1_2() As Boolean

        Dim dtData As New DataSet
        Dim sSql As String
        ' Each filter starts as the SQL literal NULL and is replaced by a quoted or numeric
        ' literal only when its control has a value, so every variable can be pasted directly into
        ' the EXECUTE text below.
        Dim sGROUP_ID As String = "NULL"
        Dim sRESIDENT_ID As String = "NULL"
        Dim sPS_ID As String = "NULL"
        Dim sMONTH_C As String = "NULL"
        Dim sDATE_C As String = "NULL"
        Dim sYEAR_C As String = "NULL"
        Dim sMONTH_PO As String = "NULL"
        Dim sDATE_PO As String = "NULL"
        Dim sYEAR_PO As String = "NULL"
        ' Total row count of the three result sets, used for the old-format row limit check.
        Dim iCntRecordList As Integer
        Dim sIsBank_RUB As String = "NULL"
        Dim sVNotSend As String = "NULL"
        Dim sVSend As String = "NULL"
        Dim sVNotDef As String = "NULL"
        ' Kept outside the inner Try blocks so the Catch below can still quit Excel if anything
        ' fails after it was started.
        Dim xlsapp As Object = Nothing
        ' Original culture, captured before any change so that the Finally block can restore it on
        ' every path out of the function.
        Dim CurentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        VIOLATIONS_173_19_1_2 = True

        ' The month is taken from the list position, not the text, and padded to two digits:
        ' SelectedIndex 3 gives '03' and 11 gives '11'.
        If cmbMonth_С.Text.Trim.Length > 0 Then
            sMONTH_C = "'" & IIf(Len(CStr(cmbMonth_С.SelectedIndex)) < 2, "0" & CStr(cmbMonth_С.SelectedIndex), CStr(cmbMonth_С.SelectedIndex)) & "'"
        End If
        If cmbYear_С.Text.Trim.Length > 0 Then
            ' Single quotes are doubled so the typed year stays one SQL string literal.
            sYEAR_C = "'" & cmbYear_С.Text.Trim.Replace("'", "''") & "'"
        End If
        If cmbMonth_PO.Text.Trim.Length > 0 Then
            sMONTH_PO = "'" & IIf(Len(CStr(cmbMonth_PO.SelectedIndex)) < 2, "0" & CStr(cmbMonth_PO.SelectedIndex), CStr(cmbMonth_PO.SelectedIndex)) & "'"
        End If
        If cmbYear_PO.Text.Trim.Length > 0 Then
            sYEAR_PO = "'" & cmbYear_PO.Text.Trim.Replace("'", "''") & "'"
        End If

        ' Length is used as a Boolean here, so any non-empty text passes. A specific resident
        ' takes priority and the group is sent only when all residents are chosen. The dataset row
        ' is SelectedIndex minus one, so list item 1 maps to row 0.
        If cmbResidents.Text.Trim.Length Then
            If cmbResidents.Text <> "< все >" Then
                sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                ' Group filter applies only with "all residents"; when a resident is picked,
                ' GROUP_ID stays NULL.
                If cmbGroups.Text <> "< все >" Then
                    sGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        ' Same offset-by-one mapping as the resident list: list item n reads DS_PS row n-1.
        If cmbPS.Text.Trim.Length > 0 Then
            If cmbPS.Text <> "< все >" Then
                sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString.Trim
            End If
        End If

        ' Each check box sends either the string '*' or NULL. The procedure receives a marker
        ' rather than a bit value.
        If chkMinusSaldo.Checked Then
            sIsBank_RUB = "'" & "*" & "'"
        End If

        If chkVSend.Checked Then
            sVSend = "'" & "*" & "'"
        End If

        If chkVNotSend.Checked Then
            sVNotSend = "'" & "*" & "'"
        End If

        If chkVNotDef.Checked Then
            sVNotDef = "'" & "*" & "'"
        End If

        ' Produces a single EXECUTE text with all twelve named arguments. BANK_ID and the ID
        ' filters are inserted unquoted. A call with only a start month of index 1 yields @MONTH_C
        ' = '01' and NULL for every other optional argument.
        sSql = "EXECUTE VIOLATIONS_173_19_1_2_EXCEL" & " " & _
                                                     "@BANK_ID            = " & gBANK_ID.ToString & ", " & _
                                                     " @GROUP_ID           = " & sGROUP_ID & ", " & _
                                                     " @RESIDENT_ID        = " & sRESIDENT_ID & ", " & _
                                                     " @PS_ID              = " & sPS_ID & ", " & _
                                                     " @YEAR_C             = " & sYEAR_C & ", " & _
                                                     " @MONTH_C            = " & sMONTH_C & ", " & _
                                                     " @YEAR_PO            = " & sYEAR_PO & ", " & _
                                                     " @MONTH_PO           = " & sMONTH_PO & ", " & _
                                                     " @PR_MINUS_SALDO     = " & sIsBank_RUB & ", " & _
                                                     " @PR_SEND            = " & sVSend & ", " & _
                                                     " @PR_NOT_SEND        = " & sVNotSend & ", " & _
                                                     " @PR_NOT_DEF         = " & sVNotDef
        Try
            ' Reset drops any earlier table schema as well as rows, so the three tables below
            ' always come from this call.
            dtData.Reset()
            dtData.Clear()
            Dim sdaData As SqlDataAdapter = New SqlDataAdapter(sSql, gConString)
            ' Uses the shared timeout because the procedure can take longer than the adapter
            ' default.
            sdaData.SelectCommand.CommandTimeout = gCommandTimeout
            sdaData.Fill(dtData)
            ' No client lines means nothing to export; Excel is never started in that case and the
            ' function returns False.
            If dtData.Tables(0).Rows.Count > 0 Then

                Dim xlsWB As Object
                Dim xlsSheet As Object
                Dim i As Integer, j As Integer

                Try
                    ' Late-bound creation fails when Excel is not registered; the user is told and
                    ' the function leaves through Finally with the result still True.
                    xlsapp = CreateObject("Excel.Application")
                Catch ex As Exception
                    xlsapp = Nothing
                    Beep()
                    MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                End Try

                ' Every row of every table becomes exactly one line of the array, so this sum is
                ' the number of data lines written to the sheet.
                iCntRecordList = dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count

                Try
                    ' Versions 12 and above get xlsx. If reading or parsing the version throws,
                    ' xls is forced. A version below 12 that parses leaves VK.ExcelExt at whatever
                    ' value it already held.
                    If StrToDouble(xlsapp.Version.Trim) >= 12.0 Then
                        VK.ExcelExt = "xlsx"
                    End If
                Catch ex As Exception
                    VK.ExcelExt = "xls"
                End Try

                ' The old format holds 65,536 rows per sheet, so the export is refused before any
                ' workbook is created. The three sheet rows above the data are not included in
                ' this count.
                If VK.ExcelExt = "xls" Then
                    If iCntRecordList > 65536 Then
                        dtData.Reset()
                        dtData.Clear()
                        BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)

                        ' Excel was already started, so it is shut down before returning to avoid
                        ' leaving a hidden instance running.
                        VK.QuitExcel(xlsapp)
                        xlsapp = Nothing
                        Exit Function
                    End If
                End If

                ' Установка формата даты для Excel-отчета, т.к. стандартные объекты дают формат даты для России - ДД.ММ.ГГГГ
                Dim CurentDateTimeFormatInfo As System.Globalization.DateTimeFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
                Dim CurentNumberFormatInfo As System.Globalization.NumberFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
                ' The culture name becomes en-US while the original date and number formats are
                ' copied back onto it, so only the culture identity changes during the late-bound
                ' Excel calls. The Finally block puts the captured culture back.
                System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = CurentDateTimeFormatInfo
                System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = CurentNumberFormatInfo

                ' A new workbook is added to the running instance; nothing is opened from or saved
                ' to disk.
                xlsWB = xlsapp.Workbooks.Add            ' Добавляем рабочую книгу.
                xlsSheet = xlsWB.Worksheets(1)          ' Делаем активной первую страницу.

                ' VB bounds are inclusive, so this allocates N+1 rows and 17 columns for N total
                ' rows. Only columns 0 to 15 and the first N rows reach the sheet, because of the
                ' Resize below.
                Dim RowsArray(dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count, 16)
                ' Starts at -1 and is incremented before each write, so the first line lands at
                ' index 0 and the final value is the last line used.
                Dim iR As Integer = -1
                For i = 0 To dtData.Tables(0).Rows.Count - 1

                    ' The Tables(1) default view is reused for every client line; setting
                    ' RowFilter replaces the previous client's filter, so the view holds only the
                    ' current client's violations.
                    Dim drClientVio As DataView = New DataView
                    drClientVio = dtData.Tables(1).DefaultView
                    ' Matches on all three key columns together. A violation whose keys match no
                    ' client line is never written, leaving trailing empty lines in the array.
                    drClientVio.RowFilter = "BANK_ID     = " & dtData.Tables(0).Rows(i)("BANK_ID").ToString.Trim & _
                                     " and RESIDENT_ID = " & dtData.Tables(0).Rows(i)("RESIDENT_ID").ToString.Trim & _
                                     " and PS_ID       = " & dtData.Tables(0).Rows(i)("PS_ID").ToString.Trim

                    ' Same pattern for the payment lines of Tables(2), filtered by the same three
                    ' keys.
                    Dim drDClientRef As DataView = New DataView
                    drDClientRef = dtData.Tables(2).DefaultView
                    drDClientRef.RowFilter = "BANK_ID     = " & dtData.Tables(0).Rows(i)("BANK_ID").ToString.Trim & _
                                     " and RESIDENT_ID = " & dtData.Tables(0).Rows(i)("RESIDENT_ID").ToString.Trim & _
                                     " and PS_ID       = " & dtData.Tables(0).Rows(i)("PS_ID").ToString.Trim

                    ' Client line: only columns 0 to 3, 9 and 10 are filled here. The violation
                    ' and payment columns on this line stay empty, giving a grouped look where
                    ' details appear on the lines beneath.
                    iR += 1
                    RowsArray(iR, 0) = dtData.Tables(0).Rows(i)("N_PS").ToString.Trim
                    RowsArray(iR, 1) = dtData.Tables(0).Rows(i)("NAMER").ToString.Trim
                    ' DBNull is written as an empty string so the cell is blank instead of showing
                    ' a null marker.
                    If IsDBNull(dtData.Tables(0).Rows(i)("N_SCHET")) Then
                        RowsArray(iR, 2) = ""
                    Else
                        RowsArray(iR, 2) = dtData.Tables(0).Rows(i)("N_SCHET").ToString.Trim
                    End If
                    If IsDBNull(dtData.Tables(0).Rows(i)("INN")) Then
                        RowsArray(iR, 3) = ""
                    Else
                        RowsArray(iR, 3) = dtData.Tables(0).Rows(i)("INN").ToString.Trim
                    End If

                    ' Contract currency and settlement balance belong to the client line, although
                    ' they sit to the right of the violation columns.
                    If IsDBNull(dtData.Tables(0).Rows(i)("KVALK")) Then
                        RowsArray(iR, 9) = ""
                    Else
                        RowsArray(iR, 9) = dtData.Tables(0).Rows(i)("KVALK").ToString.Trim
                    End If
                    If IsDBNull(dtData.Tables(0).Rows(i)("SALDO")) Then
                        RowsArray(iR, 10) = ""
                    Else
                        RowsArray(iR, 10) = dtData.Tables(0).Rows(i)("SALDO").ToString.Trim
                    End If

                    ' 1-я таблица
                    For ri As Integer = 0 To drClientVio.Count - 1
                        ' Each violation gets its own line under the client, using columns 4 to 8.
                        ' A client with 2 violations and 1 payment occupies 4 consecutive lines.
                        iR += 1
                        If IsDBNull(drClientVio(ri)("DATE_VIOLATION")) Then
                            RowsArray(iR, 4) = ""
                        Else
                            ' Converted with CDate so Excel receives a date value; the column is
                            ' left without text format for this reason.
                            RowsArray(iR, 4) = CDate(drClientVio(ri)("DATE_VIOLATION"))
                        End If

                        If IsDBNull(drClientVio(ri)("PERIOD")) Then
                            RowsArray(iR, 5) = ""
                        Else
                            ' Period, amount, currency code and clause number are written as
                            ' trimmed text.
                            RowsArray(iR, 5) = drClientVio(ri)("PERIOD").ToString.Trim
                        End If
                        If IsDBNull(drClientVio(ri)("SUM_VIOLATION")) Then
                            RowsArray(iR, 6) = ""
                        Else
                            RowsArray(iR, 6) = drClientVio(ri)("SUM_VIOLATION").ToString.Trim
                        End If

                        If IsDBNull(drClientVio(ri)("KOD_VAL")) Then
                            RowsArray(iR, 7) = ""
                        Else
                            RowsArray(iR, 7) = drClientVio(ri)("KOD_VAL").ToString.Trim
                        End If

                        If IsDBNull(drClientVio(ri)("N_PUNKT")) Then
                            RowsArray(iR, 8) = ""
                        Else
                            RowsArray(iR, 8) = drClientVio(ri)("N_PUNKT").ToString.Trim
                        End If
                    Next

                    ' 2-я таблица
                    For rj As Integer = 0 To drDClientRef.Count - 1
                        ' Payment lines follow all violation lines of the same client and use
                        ' columns 11 to 15, so violations and payments never share a sheet row.
                        iR += 1
                        If IsDBNull(drDClientRef(rj)("D_REFER")) Then
                            RowsArray(iR, 11) = ""
                        Else
                            ' Dates in columns 11, 14 and 15 stay Date values for the same reason
                            ' as the violation date.
                            RowsArray(iR, 11) = CDate(drDClientRef(rj)("D_REFER"))
                        End If
                        If IsDBNull(drDClientRef(rj)("SUMP")) Then
                            RowsArray(iR, 12) = ""
                        Else
                            RowsArray(iR, 12) = drDClientRef(rj)("SUMP").ToString.Trim
                        End If
                        If IsDBNull(drDClientRef(rj)("VALP")) Then
                            RowsArray(iR, 13) = ""
                        Else
                            RowsArray(iR, 13) = drDClientRef(rj)("VALP").ToString.Trim
                        End If

                        If IsDBNull(drDClientRef(rj)("D_OZHID")) Then
                            RowsArray(iR, 14) = ""
                        Else
                            RowsArray(iR, 14) = CDate(drDClientRef(rj)("D_OZHID"))
                        End If
                        If IsDBNull(drDClientRef(rj)("D_AVANS")) Then
                            RowsArray(iR, 15) = ""
                        Else
                            RowsArray(iR, 15) = CDate(drDClientRef(rj)("D_AVANS"))
                        End If
                    Next
                Next

                'Добавляем заголовки.
                Dim SRow As Int32

                ' Data starts at sheet row 4: row 1 holds the title, row 3 the column headers and
                ' row 2 stays empty.
                SRow = 4
                ' Formatting covers rows 4 to 4+N, one row beyond the data. With N = 5 data lines
                ' land in rows 4 to 8 and the formatting reaches row 9.
                With xlsSheet.Range("A" & SRow.ToString, "A" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    ' Excel constants: -4108 centres horizontally, -4160 aligns to the top.
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    ' Text format keeps account numbers, INN and similar codes exactly as sent,
                    ' without numeric conversion or lost leading zeros.
                    .NumberFormat = "@"
                    .ColumnWidth = 25
                End With

                With xlsSheet.Range("B" & SRow.ToString, "B" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    ' -4131 left-aligns the client name and the column wraps long names inside the
                    ' 25-character width.
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Range("C" & SRow.ToString, "C" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 25
                End With

                With xlsSheet.Range("D" & SRow.ToString, "D" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 22
                End With

                ' No text format here because column E receives Date values from the violation
                ' lines.
                With xlsSheet.Range("E" & SRow.ToString, "E" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("F" & SRow.ToString, "F" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("G" & SRow.ToString, "G" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    ' -4152 right-aligns amounts and the two-decimal pattern is applied; the same
                    ' pattern is used for the balance in K and the payment amount in M.
                    .HorizontalAlignment = -4152
                    .VerticalAlignment = -4160
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                With xlsSheet.Range("H" & SRow.ToString, "H" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("I" & SRow.ToString, "I" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 35
                End With

                With xlsSheet.Range("J" & SRow.ToString, "J" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("K" & SRow.ToString, "K" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4152
                    .VerticalAlignment = -4160
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                ' Columns L, O and P also hold dates, so they get alignment and width but no text
                ' format.
                With xlsSheet.Range("L" & SRow.ToString, "L" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("M" & SRow.ToString, "M" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4152
                    .VerticalAlignment = -4160
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                With xlsSheet.Range("N" & SRow.ToString, "N" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@"
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("O" & SRow.ToString, "O" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With

                With xlsSheet.Range("P" & SRow.ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count)).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With

                ' One bulk assignment writes every cell at once. The target is exactly N rows by
                ' 16 columns, so the spare last row and column of the array are not written.
                xlsSheet.Range("A" & SRow.ToString).Resize((dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count), 16).Value = RowsArray


                ' Report title placed in B1, bold and left as text.
                With xlsSheet.Rows(1).Cells(2)
                    .Value = "Информация по УК с выявленными нарушениями валютного законодательства по 173-ФЗ статья 19 часть 1 пункт 2"
                    .NumberFormat = "@"
                    .Font.Bold = True
                End With

                ' Header row 3. Setting ColumnWidth on a single cell changes the whole column, so
                ' these widths replace the earlier ones: column F, for example, goes from 12 to
                ' 25.
                With xlsSheet.Rows(3).Cells(1)
                    .Value = "№ УК"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(2)
                    ' vbLf line breaks split the header text inside the cell; most headers also
                    ' enable wrapping so the breaks are shown.
                    .Value = "Наименование" & vbLf & "клиента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(3)
                    .Value = "Расчетный счет" & vbLf & "клиента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(4)
                    .Value = "ИНН"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With

                With xlsSheet.Rows(3).Cells(5)
                    .Value = "Дата" & vbLf & "нарушения"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With xlsSheet.Rows(3).Cells(6)
                    .Value = "Месяц/год отчетного" & vbLf & "периода, в котором" & vbLf & "выявлено нарушение"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(7)
                    .Value = "Сумма" & vbLf & "нарушения"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(8)
                    .Value = "Код" & vbLf & "валюты" & vbLf & "нарушения"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With xlsSheet.Rows(3).Cells(9)
                    .Value = "№" & vbLf & "нормативного" & vbLf & "акта"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 35
                End With

                With xlsSheet.Rows(3).Cells(10)
                    .Value = "Код валюты" & vbLf & "контракта"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With xlsSheet.Rows(3).Cells(11)
                    .Value = "Сальдо" & vbLf & "расчетов"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(12)
                    .Value = "Дата" & vbLf & "авансового" & vbLf & "платежа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(13)
                    .Value = "Сумма" & vbLf & "авансового" & vbLf & "платежа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(14)
                    .Value = "Код валюты" & vbLf & "авансового" & vbLf & "платежа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With xlsSheet.Rows(3).Cells(15)
                    .Value = "Дата ожидаемого срока"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With xlsSheet.Rows(3).Cells(16)
                    .Value = "Срок возврата аванса"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                ' Borders cover the header row through the last data row: with N = 5 that is
                ' A3:P8. Indexes 7 to 12 are the left, top, bottom and right edges and the inner
                ' vertical and horizontal lines, each drawn as a thin continuous line in the
                ' automatic colour.
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(7)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(8)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(9)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(10)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(11)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With xlsSheet.Range("A" & (SRow - 1).ToString, "P" & (SRow + (dtData.Tables(0).Rows.Count + dtData.Tables(1).Rows.Count + dtData.Tables(2).Rows.Count) - 1).ToString).Borders(12)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

                ' The filled workbook is simply shown and left open for the user; the code does
                ' not save it or release the Excel objects.
                xlsapp.Visible = True

            Else
                ' Empty first result set: the function returns False and no Excel instance exists.
                VIOLATIONS_173_19_1_2 = False
            End If

        Catch ex As Exception
            ' Any failure in the query, the array building or the Excel calls ends here with the
            ' full exception text. The return value keeps its initial True.
            Common.MsgError("Ошибка при выполнении хранимой процедуры VIOLATIONS_173_19_1_EXCEL." & vbCrLf & ex.ToString, Me.Text)
            ' Excel is quit only if it had been created, so a failure before CreateObject does not
            ' touch a Nothing reference.
            If xlsapp IsNot Nothing Then VK.QuitExcel(xlsapp)
        Finally
            ' Runs on every exit, including the Exit Function paths inside the Try, so the user's
            ' culture is always restored.
            System.Threading.Thread.CurrentThread.CurrentCulture = CurentCulture
            ' Closed on every path as well, after the adapter has finished with it.
            gConString.Close()
        End Try


    End Function

#End Region

End Class
