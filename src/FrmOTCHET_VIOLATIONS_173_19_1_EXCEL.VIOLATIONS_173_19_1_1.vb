' Builds an Excel worksheet of contracts with their currency-law violations and payment documents,
' filtered by the period, client, group and flag choices on this form. The filters become
' parameters to the VIOLATIONS_173_19_1_1_EXCEL stored procedure, whose first three result sets
' (contracts, violations, documents) are flattened into one object array. In that array each
' contract row is followed by its matching violation rows and then its document rows, and the
' array is written to the sheet in a single assignment. Column formats, a title, a header row and
' borders are then applied, and Excel is shown to the user. The thread culture is switched for the
' export and restored in the Finally block; the global connection string, timeout, bank id and
' VK.ExcelExt are shared with the rest of the program.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS
#End Region


Partial Public Class FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
    Inherits System.Windows.Forms.Form

#Region "Выборка данных"
    ''' <summary>
    ''' Returns False only when the procedure yields no contract rows. The paths that exit early
    ''' because Excel cannot be started or the .xls row limit is exceeded, and the error path, leave
    ''' the initial True in place.
    ''' </summary>
    Private Function VIOLATIONS_173_19_1_1() As Boolean
        Dim DS As New DataSet
        Dim sPROC As String

        ' Each filter starts as Nothing, and a Nothing value is sent to the procedure as DBNull.
        ' MASV holds the group id, and the four flag strings hold "*" when their check box is
        ' ticked.
        Dim MASV As String = Nothing
        Dim sCODE_RESIDENT As String = Nothing
        Dim sCODE_PS As String = Nothing
        Dim sMONTH_C As String = Nothing
        Dim sMONTH_PO As String = Nothing
        Dim sYEAR_C As String = Nothing
        Dim sYEAR_PO As String = Nothing
        Dim MinusSaldo As String = Nothing
        Dim MSEND As String = Nothing
        Dim MNOTSEND As String = Nothing
        Dim MNOTDEF As String = Nothing


        ' Loop index over the contract rows of the first result set.
        Dim APOKAZ As Integer
        ' Captured here so that the Finally block has a culture to restore even if an exception
        ' occurs before the culture is switched.
        Dim CP1 As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim oExcel As Object = Nothing


        ' Set first so that every exit path except the empty-result check returns True.
        VIOLATIONS_173_19_1_1 = True

        If cmbMonth_С.Text.Trim.Length > 0 Then
            ' The combo's SelectedIndex is used as the month number, zero-padded to two digits.
            ' For example, index 3 gives "03", and index 11 stays "11".
            sMONTH_C = CStr(IIf(Len(CStr(cmbMonth_С.SelectedIndex)) < 2, "0" & CStr(cmbMonth_С.SelectedIndex), CStr(cmbMonth_С.SelectedIndex)))
        End If

        If cmbYear_С.Text.Trim.Length > 0 Then
            sYEAR_C = cmbYear_С.Text.Trim
        End If

        If cmbMonth_PO.Text.Trim.Length > 0 Then
            sMONTH_PO = CStr(IIf(Len(CStr(cmbMonth_PO.SelectedIndex)) < 2, "0" & CStr(cmbMonth_PO.SelectedIndex), CStr(cmbMonth_PO.SelectedIndex)))
        End If

        If cmbYear_PO.Text.Trim.Length > 0 Then
            sYEAR_PO = cmbYear_PO.Text.Trim
        End If
        ' A specific client takes priority over a group: the group id is read only when the client
        ' combo shows "< все >". An empty client combo sends neither filter.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                ' The index is offset by one because the combo lists one extra entry ahead of the
                ' table rows. For example, SelectedIndex 1 maps to row 0 of DS_Residents.
                sCODE_RESIDENT = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    MASV = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        ' Same offset-by-one lookup as for clients. "< все >" leaves the filter as Nothing, so the
        ' procedure receives NULL.
        If cmbPS.Text.Trim.Length > 0 Then
            If cmbPS.Text <> "< все >" Then
                sCODE_PS = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString.Trim
            End If
        End If

        ' The four flags are sent as "*" when checked and as NULL otherwise.
        If chkMinusSaldo.Checked Then
            MinusSaldo = "*"
        End If

        If chkVSend.Checked Then
            MSEND = "*"
        End If

        If chkVNotSend.Checked Then
            MNOTSEND = "*"
        End If

        If chkVNotDef.Checked Then
            MNOTDEF = "*"
        End If

        'ОБЩИЕ ПЕРЕМЕННЫЕ КЛИЕНТА
        sPROC = "EXECUTE VIOLATIONS_173_19_1_1_EXCEL "
        ' The EXECUTE batch passes every procedure argument by name from an identically named SQL
        ' parameter. The values therefore travel as parameters, and the parameter names must match
        ' the AddWithValue calls below.
        sPROC = sPROC & "@BANK_ID            = @BANK_ID, " '1
        sPROC = sPROC & " @GROUP_ID           = @GROUP_ID, "   '2
        sPROC = sPROC & " @RESIDENT_ID        = @RESIDENT_ID, "  '3
        sPROC = sPROC & " @PS_ID              = @PS_ID, " '5
        sPROC = sPROC & " @YEAR_C             = @YEAR_C, "
        sPROC = sPROC & " @MONTH_C            = @MONTH_C, "
        sPROC = sPROC & " @YEAR_PO            = @YEAR_PO, "
        sPROC = sPROC & " @MONTH_PO           = @MONTH_PO, "
        sPROC = sPROC & " @PR_MINUS_SALDO     = @PR_MINUS_SALDO, "
        sPROC = sPROC & " @PR_SEND            = @PR_SEND, "
        sPROC = sPROC & " @PR_NOT_SEND        = @PR_NOT_SEND, "
        sPROC = sPROC & " @PR_NOT_DEF         = @PR_NOT_DEF"  '6
        Try
            DS.Reset()
            DS.Clear()
            With New SqlDataAdapter(sPROC, gConString)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                ' The If operator needs CObj so that both branches are Object. Without it a String
                ' and a DBNull would have no common type.
                .SelectCommand.Parameters.AddWithValue("@GROUP_ID", If(MASV Is Nothing, DBNull.Value, CObj(MASV)))
                .SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(sCODE_RESIDENT Is Nothing, DBNull.Value, CObj(sCODE_RESIDENT)))
                .SelectCommand.Parameters.AddWithValue("@PS_ID", If(sCODE_PS Is Nothing, DBNull.Value, CObj(sCODE_PS)))
                .SelectCommand.Parameters.AddWithValue("@YEAR_C", If(sYEAR_C Is Nothing, DBNull.Value, CObj(sYEAR_C)))
                .SelectCommand.Parameters.AddWithValue("@MONTH_C", If(sMONTH_C Is Nothing, DBNull.Value, CObj(sMONTH_C)))
                .SelectCommand.Parameters.AddWithValue("@YEAR_PO", If(sYEAR_PO Is Nothing, DBNull.Value, CObj(sYEAR_PO)))
                .SelectCommand.Parameters.AddWithValue("@MONTH_PO", If(sMONTH_PO Is Nothing, DBNull.Value, CObj(sMONTH_PO)))
                .SelectCommand.Parameters.AddWithValue("@PR_MINUS_SALDO", If(MinusSaldo Is Nothing, DBNull.Value, CObj(MinusSaldo)))
                .SelectCommand.Parameters.AddWithValue("@PR_SEND", If(MSEND Is Nothing, DBNull.Value, CObj(MSEND)))
                .SelectCommand.Parameters.AddWithValue("@PR_NOT_SEND", If(MNOTSEND Is Nothing, DBNull.Value, CObj(MNOTSEND)))
                .SelectCommand.Parameters.AddWithValue("@PR_NOT_DEF", If(MNOTDEF Is Nothing, DBNull.Value, CObj(MNOTDEF)))
                ' Fill loads each result set returned by the procedure as its own table, in order.
                ' The code below expects at least three tables: Tables(0) for contracts, Tables(1)
                ' for violations and Tables(2) for documents.
                .Fill(DS)
            End With

            ' No contract rows means nothing to export. The function returns before Excel is
            ' started.
            If DS.Tables(0).Rows.Count <= 0 Then
                Return False
            End If

            Try
                ' Late-bound COM creation. If Excel is not registered on the machine, this throws
                ' and the user is told that Excel is missing.
                oExcel = CreateObject("Excel.Application")
            Catch ex As System.Exception
                oExcel = Nothing
                Beep()
                MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Text)
                Exit Function
            End Try

            ' Each row of every table takes exactly one sheet row, so the sum is the total row
            ' count used for the size check.
            Dim Rec_Count As Integer = DS.Tables(0).Rows.Count + DS.Tables(1).Rows.Count + DS.Tables(2).Rows.Count

            Try
                ' Excel 12 and later get "xlsx". A version below 12 leaves VK.ExcelExt at whatever
                ' value it held before; a version string that cannot be parsed sets it to "xls".
                If StrToDouble(oExcel.Version.Trim) >= 12 Then
                    VK.ExcelExt = "xlsx"
                End If
            Catch exs As Exception
                VK.ExcelExt = "xls"
            End Try

            If VK.ExcelExt = "xls" Then
                ' An .xls sheet holds at most 65,536 rows. The count covers contracts, violations
                ' and documents together, since each takes one sheet row. Data starts at row 4,
                ' and the formatted ranges reach row Rec_Count + 4.
                If Rec_Count > 65536 - 4 Then
                    DS.Reset()
                    DS.Clear()
                    BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & _
                                        "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & _
                                        "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Text)
                    VK.QuitExcel(oExcel)
                    Exit Function
                End If
            End If

            Dim iRow As Integer

            'Запоминаем текушие разделители
            CP1 = Thread.CurrentThread.CurrentCulture
            ' The current date and number formats are kept so they can be copied onto the
            ' replacement culture below.
            Dim DTF1 As DateTimeFormatInfo = Thread.CurrentThread.CurrentCulture.DateTimeFormat
            Dim NNF1 As NumberFormatInfo = Thread.CurrentThread.CurrentCulture.NumberFormat

            'Устанавливаем разделители необходимые для ФЭО
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture.DateTimeFormat = DTF1
            Thread.CurrentThread.CurrentCulture.NumberFormat = NNF1

            ' Adds a new workbook and takes its first worksheet. The result is late-bound, like
            ' every Excel call below.
            Dim xlSht = oExcel.Workbooks.Add.Worksheets(1)

            ' The array is sized to the total row count plus one spare row and to 16 columns
            ' (0–15). Only 15 columns and the exact row total are written to the sheet later, so
            ' the spare row and column 15 are never shown.
            Dim RecMass(0 To DS.Tables(0).Rows.Count + DS.Tables(1).Rows.Count + DS.Tables(2).Rows.Count, 0 To 15) As Object
            ' Starts at -1 because each pass increments iRow before writing, so the first contract
            ' lands in array row 0.
            iRow = -1
            For APOKAZ = 0 To DS.Tables(0).Rows.Count - 1

                Dim dv As New DataView
                ' The view is the table's shared DefaultView, and its RowFilter is replaced on
                ' every contract pass. The New DataView created on the line above is discarded.
                dv = DS.Tables(1).DefaultView
                ' Selects the violations whose BANK_ID, RESIDENT_ID and PS_ID match the current
                ' contract. The values are spliced into the filter expression without quotes.
                dv.RowFilter = "BANK_ID     = " & DS.Tables(0).Rows(APOKAZ)("BANK_ID").ToString.Trim & _
                " and RESIDENT_ID = " & DS.Tables(0).Rows(APOKAZ)("RESIDENT_ID").ToString.Trim & _
                " and PS_ID       = " & DS.Tables(0).Rows(APOKAZ)("PS_ID").ToString.Trim

                Dim dv1 As New DataView
                dv1 = DS.Tables(2).DefaultView
                dv1.RowFilter = "BANK_ID     = " & DS.Tables(0).Rows(APOKAZ)("BANK_ID").ToString.Trim & _
                " and RESIDENT_ID = " & DS.Tables(0).Rows(APOKAZ)("RESIDENT_ID").ToString.Trim & _
                " and PS_ID       = " & DS.Tables(0).Rows(APOKAZ)("PS_ID").ToString.Trim


                ' The contract row fills columns 0–3, 9 and 10 (sheet columns A–D, J and K). Its
                ' violation and document rows leave those columns empty, so the contract data
                ' appears only once per block.
                iRow = iRow + 1
                RecMass(iRow, 0) = DS.Tables(0).Rows(APOKAZ)("N_PS").ToString.Trim
                RecMass(iRow, 1) = DS.Tables(0).Rows(APOKAZ)("NAMER").ToString.Trim

                ' NULL columns are written as empty strings rather than DBNull, so the cell stays
                ' blank.
                If IsDBNull(DS.Tables(0).Rows(APOKAZ)("N_SCHET")) Then
                    RecMass(iRow, 2) = ""
                Else
                    RecMass(iRow, 2) = DS.Tables(0).Rows(APOKAZ)("N_SCHET").ToString.Trim
                End If

                If IsDBNull(DS.Tables(0).Rows(APOKAZ)("INN")) Then
                    RecMass(iRow, 3) = ""
                Else
                    RecMass(iRow, 3) = DS.Tables(0).Rows(APOKAZ)("INN").ToString.Trim
                End If

                If IsDBNull(DS.Tables(0).Rows(APOKAZ)("KVALK")) Then
                    RecMass(iRow, 9) = ""
                Else
                    RecMass(iRow, 9) = DS.Tables(0).Rows(APOKAZ)("KVALK").ToString.Trim
                End If

                If IsDBNull(DS.Tables(0).Rows(APOKAZ)("SALDO")) Then
                    RecMass(iRow, 10) = ""
                Else
                    RecMass(iRow, 10) = DS.Tables(0).Rows(APOKAZ)("SALDO").ToString.Trim
                End If

                ' Example of the layout: a contract with two violations and one document uses
                ' array rows n, n+1, n+2 and n+3. Violation data goes in columns 4–8 (E–I), and
                ' document data in columns 11–14 (L–O).
                Dim i As Integer = 0

                For i = 0 To dv.Count - 1

                    iRow = iRow + 1

                    If IsDBNull(dv(i)("DATE_VIOLATION")) Then
                        RecMass(iRow, 4) = ""
                    Else
                        ' Kept as a Date rather than text, so Excel stores a real date. For the
                        ' same reason column E receives no text number format below.
                        RecMass(iRow, 4) = CDate(dv(i)("DATE_VIOLATION"))
                    End If

                    If IsDBNull(dv(i)("PERIOD")) Then
                        RecMass(iRow, 5) = ""
                    Else
                        RecMass(iRow, 5) = dv(i)("PERIOD").ToString.Trim
                    End If

                    If IsDBNull(dv(i)("SUM_VIOLATION")) Then
                        RecMass(iRow, 6) = ""
                    Else
                        RecMass(iRow, 6) = dv(i)("SUM_VIOLATION").ToString.Trim
                    End If

                    If IsDBNull(dv(i)("KOD_VAL")) Then
                        RecMass(iRow, 7) = ""
                    Else
                        RecMass(iRow, 7) = dv(i)("KOD_VAL").ToString.Trim
                    End If

                    If IsDBNull(dv(i)("N_PUNKT")) Then
                        RecMass(iRow, 8) = ""
                    Else
                        RecMass(iRow, 8) = dv(i)("N_PUNKT").ToString.Trim
                    End If

                Next

                ' Document rows come after all of the contract's violation rows. A contract
                ' therefore never shares a sheet row with its violations or its documents.
                For i = 0 To dv1.Count - 1

                    iRow = iRow + 1

                    If IsDBNull(dv1(i)("D_DOC")) Then
                        RecMass(iRow, 11) = ""
                    Else
                        ' Like the violation date, D_DOC and D_OZHID stay Date values for the
                        ' unformatted columns L and O.
                        RecMass(iRow, 11) = CDate(dv1(i)("D_DOC"))
                    End If

                    If IsDBNull(dv1(i)("SUMP")) Then
                        RecMass(iRow, 12) = ""
                    Else
                        RecMass(iRow, 12) = dv1(i)("SUMP").ToString.Trim
                    End If

                    If IsDBNull(dv1(i)("VALP")) Then
                        RecMass(iRow, 13) = ""
                    Else
                        RecMass(iRow, 13) = dv1(i)("VALP").ToString.Trim
                    End If
                    If IsDBNull(dv1(i)("D_OZHID")) Then
                        RecMass(iRow, 14) = ""
                    Else
                        RecMass(iRow, 14) = CDate(dv1(i)("D_OZHID"))
                    End If

                Next

            Next

            ' Data begins on sheet row 4: row 1 holds the title, row 2 is empty and row 3 holds
            ' the column headers.
            iRow = 4
            Dim Rec_Count1
            Rec_Count1 = DS.Tables(0).Rows.Count + DS.Tables(1).Rows.Count + DS.Tables(2).Rows.Count
            With xlSht
                ' Each column range runs from row 4 to row total + 4, one row past the last data
                ' row. For example, 10 rows in total gives A4:A14.
                With .Range("A" & iRow.ToString, "A" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    ' Setting the text format before the array is written stops Excel from turning
                    ' codes such as INN or account numbers into numbers and dropping leading
                    ' zeros.
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 25
                End With

                With .Range("B" & iRow.ToString, "B" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4131 'xlLeft
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With .Range("C" & iRow.ToString, "C" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 25
                End With

                With .Range("D" & iRow.ToString, "D" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 22
                End With

                ' Columns E, L and O get no NumberFormat, so the Date values written into them
                ' keep a date display.
                With .Range("E" & iRow.ToString, "E" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .ColumnWidth = 12
                End With

                With .Range("F" & iRow.ToString, "F" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 12
                End With

                ' Columns G, K and M hold amounts and get a two-decimal thousands-separated format
                ' with right alignment.
                With .Range("G" & iRow.ToString, "G" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4152 'xlRight
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                With .Range("H" & iRow.ToString, "H" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 12
                End With

                With .Range("I" & iRow.ToString, "I" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 35
                End With

                With .Range("J" & iRow.ToString, "J" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 12
                End With

                With .Range("K" & iRow.ToString, "K" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4152 'xlRight
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                With .Range("L" & iRow.ToString, "L" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .ColumnWidth = 12
                End With

                With .Range("M" & iRow.ToString, "M" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4152 'xlRight
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "#,##0.00"
                    .ColumnWidth = 25
                End With

                With .Range("N" & iRow.ToString, "N" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .NumberFormat = "@"          'Формат - Текстовый
                    .ColumnWidth = 12
                End With

                With .Range("O" & iRow.ToString, "O" & (Rec_Count1 + iRow).ToString)
                    .HorizontalAlignment = -4108 'xlCenter
                    .VerticalAlignment = -4160   'xlTop
                    .ColumnWidth = 12
                End With

                ' A single Value assignment writes the whole block in one COM call. The Resize
                ' covers exactly the row total and 15 columns (A–O) of RecMass, which leaves out
                ' the array's spare last row and its column 15. Rows in Tables(1) or Tables(2)
                ' that match no contract are never placed in the array, so the same number of
                ' trailing rows stays empty.
                .Range("A" & iRow.ToString).Resize(DS.Tables(0).Rows.Count + DS.Tables(1).Rows.Count + DS.Tables(2).Rows.Count(), 15).Value = RecMass

                With .Rows(1).Cells(2)
                    ' The report title goes in cell B1, above the client-name column.
                    .Value = "Информация по УК с выявленными нарушениями валютного законодательства по 173-ФЗ статья 19 часть 1 пункт 1 и статья 24 часть 4"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .Font.Bold = True
                End With

                'ПОЛЕ 1
                With .Rows(3).Cells(1)
                    ' ColumnWidth set through a single cell applies to the whole column. The
                    ' header widths therefore override the earlier per-column widths; for example,
                    ' column F goes from 12 to 25.
                    .Value = "№ УК"                      'Заменяем значение ячейки
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With
                'ПОЛЕ 2
                With .Rows(3).Cells(2)
                    ' vbLf inside the header text creates line breaks within the cell. Those
                    ' breaks show only where WrapText is on.
                    .Value = "Наименование" & vbLf & _
                             "клиента"                      'Заменяем значение ячейки
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .ColumnWidth = 25

                End With
                'ПОЛЕ 3
                With .Rows(3).Cells(3)
                    .Value = "Расчетный счет" & vbLf & _
                             "клиента"                       'Заменяем значение ячейки
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With
                'ПОЛЕ 4
                With .Rows(3).Cells(4)
                    .Value = "ИНН"                       'Заменяем значение ячейки
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With
                'ПОЛЕ 5
                With .Rows(3).Cells(5)
                    .Value = "Дата" & vbLf & _
                            "нарушения"                    'Заменяем значение ячейки
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                'ПОЛЕ 6
                With .Rows(3).Cells(6)
                    .Value = "Месяц/год отчетного" & vbLf & _
                             "периода, в котором" & vbLf & _
                             "выявлено нарушение"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'ПОЛЕ 7
                With .Rows(3).Cells(7)
                    .Value = "Сумма" & vbLf & _
                             "нарушения"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'ПОЛЕ 8
                With .Rows(3).Cells(8)
                    .Value = "Код" & vbLf & _
                             "валюты" & vbLf & _
                             "нарушения"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                'ПОЛЕ 9
                With .Rows(3).Cells(9)
                    .Value = "№" & vbLf & _
                             "нормативного" & vbLf & _
                             "акта"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 35
                End With

                'ПОЛЕ 10
                With .Rows(3).Cells(10)
                    .Value = "Код валюты" & vbLf & _
                             "контракта"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                'ПОЛЕ 11
                With .Rows(3).Cells(11)
                    .Value = "Сальдо" & vbLf & _
                             "расчетов"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'ПОЛЕ 12
                With .Rows(3).Cells(12)
                    .Value = "Дата ПД, в котором" & vbLf & _
                             "указан ожидаемый срок" & vbLf & _
                             "получения денежных" & vbLf & _
                             "средств"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'ПОЛЕ 13
                With .Rows(3).Cells(13)
                    .Value = "Сумма ПД, в котором" & vbLf & _
                             "указан ожидаемый срок"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'ПОЛЕ 14
                With .Rows(3).Cells(14)
                    .Value = "Код валюты ПД, в" & vbLf & _
                             "котором указан" & vbLf & _
                             "ожидаемый срок"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                'ПОЛЕ 15
                With .Rows(3).Cells(15)
                    .Value = "Дата ожидаемого срока"
                    .NumberFormat = "@"          'Формат - Текстовый
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                'BORDER
                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(7)
                    ' Borders(7) through Borders(12) are Excel's left, top, bottom and right edges
                    ' and its inside vertical and horizontal lines. Each uses a continuous line,
                    ' automatic color and thin weight. The range A3:O(total + 3) spans the header
                    ' row and all data rows.
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(8)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(9)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(10)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With


                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(11)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

                With .Range("A" & (iRow - 1).ToString, "O" & (Rec_Count1 + iRow - 1).ToString).Borders(12)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With

            End With        'xlSht

            ' Excel is left running and visible with the unsaved workbook. On this path the user
            ' takes ownership of the instance, so it is not quit.
            oExcel.Visible = True

        Catch Ex As Exception
            ' Any failure in the query, in filling the array or in Excel automation lands here. A
            ' started Excel instance is quit so it does not stay hidden in the background.
            MsgError("Ошибка при выполнении хранимой процедуры VIOLATIONS_173_19_1_EXCEL." & vbCrLf & Ex.ToString, Text)
            If oExcel IsNot Nothing Then VK.QuitExcel(oExcel)
        Finally
            ' Restores the culture saved earlier. It runs on every path, including the early exits
            ' inside the Try block.
            Thread.CurrentThread.CurrentCulture = CP1
            Call gConString.Close()
        End Try
    End Function
#End Region    'Выборка данных

End Class
