' Runs a stored procedure with the form's current filter values and writes the result to a new
' Excel workbook through late-bound COM automation, then saves it to the path in the form's text
' box. The first result set holds one row per operation. The second holds repayment and interest
' schedule rows, which are matched to their operation by a row filter and written on the rows
' directly below it. The method checks that Excel can be started and that the combined row count
' fits the sheet, formats each column range, writes the data in one bulk assignment and can add a
' bold header row. The thread culture is switched for the Excel calls and restored in the Finally
' block on every exit path.
Imports System.Globalization


Partial Public Class FrmDBValOper
    Inherits System.Windows.Forms.Form

#Region " Export Data to Excel "
    ''' <summary>
    ''' Reads its inputs from form state: the mem* filter strings, gBANK_ID, the check boxes
    ''' ChkIncludeHader and ChkOpenInExcel, and the text box tbPathToDOC, so these must be set
    ''' before the call. On success Excel is either shown to the user or quit. Every failure ends in
    ''' a message box rather than an exception passed to the caller.
    ''' </summary>
    Private Sub ExportDataToExcel()

        ' Holds both result sets of the procedure. Tables(0) is the operation list and Tables(1)
        ' holds the schedule rows read by the nested loop below.
        Dim DsExportToExcel As New DataSet

        ' The status text is set before the slow query runs and is cleared in the Finally block,
        ' so every exit path leaves the panel empty.
        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт данных в EXCEL..."


        ' Each filter is passed as SQL NULL when its trimmed field is empty, so the procedure sees
        ' it as absent. Text filters are wrapped in single quotes with embedded quotes doubled,
        ' e.g. O'Neil becomes 'O''Neil'. RESIDENT_ID, D_BEG and D_END are inserted as they stand,
        ' without quotes, so those fields must already hold a literal the server accepts for that
        ' parameter.
        Dim CommandToSelect As String = "EXECUTE DB_VAL_OPER_181I  @BANK_ID     = " & gBANK_ID.ToString & _
                                        ", @RESIDENT_ID = " & _
                                        IIf(memRESIDENT_ID.Trim.Length > 0, memRESIDENT_ID.Trim, "NULL").ToString & _
                                        " , @N_PS        = " & _
                                        IIf(memN_PS.Trim.Length > 0, ("'" & memN_PS.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @N_SCHET     = " & _
                                        IIf(memN_SCHET.Trim.Length > 0, ("'" & memN_SCHET.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @NSET        = " & _
                                        IIf(memNSET.Trim.Length > 0, ("'" & memNSET.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @D_BEG       = " & _
                                        IIf(memD_BEG.Trim.Length > 0, (memD_BEG.Trim), "NULL").ToString & _
                                        " , @D_END       = " & _
                                        IIf(memD_END.Trim.Length > 0, (memD_END.Trim), "NULL").ToString & _
                                        " , @DIRECTION   = " & _
                                        IIf(memDIRECTION.Trim.Length > 0, ("'" & memDIRECTION.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @KODOP_LIST  = " & _
                                        IIf(memKODOP.Trim.Length > 0, ("'" & memKODOP.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @KVALP       = " & _
                                        IIf(memKVALP.Trim.Length > 0, ("'" & memKVALP.Trim.Replace("'", "''") & "'"), "NULL").ToString & _
                                        " , @KVALK       = " & _
                                        IIf(memKVALK.Trim.Length > 0, ("'" & memKVALK.Trim.Replace("'", "''") & "'"), "NULL").ToString

        ' Declared outside the Try so the outer Catch can quit a started Excel instance. It stays
        ' Nothing until CreateObject succeeds.
        Dim oXL As Object = Nothing
        ' Captured before anything changes, so the Finally block can restore the user's culture
        ' whichever path the method leaves by.
        Dim OldCultureInfo As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        Try
            With DsExportToExcel
                .Reset()
                .Clear()
            End With
            ' The adapter opens and closes its own connection for the Fill, built from the
            ' connection string. The command timeout comes from the shared global, so a
            ' long-running selection is bounded by that setting.
            Dim Da As New SqlClient.SqlDataAdapter(CommandToSelect, gConString)
            Da.SelectCommand.CommandTimeout = gCommandTimeout
            ' One Fill call loads every result set the procedure returns, as Table, Table1 and so
            ' on. The code below needs at least two: a missing Tables(1) throws into the outer
            ' Catch.
            Da.Fill(DsExportToExcel)

            ' An empty operation list stops the export before Excel is started. Exit Sub still
            ' runs the Finally block, which restores the culture and clears the status panel
            ' again.
            If DsExportToExcel.Tables(0).Rows.Count <= 0 Then
                StatusBarPanel1.Text = ""
                MsgBox("По указанным условиям отбора данных нет.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim RowCount As Integer
            Dim oBook As Object

            ' CreateObject throws when no Excel COM server is registered, and this is reported as
            ' Excel not being installed. Nothing else has been started at this point, so the
            ' method just returns.
            Try
                'Start a new workbook in Excel.
                oXL = CreateObject("Excel.Application")
            Catch ex As Exception
                ' The status panel is cleared here as well as in Finally, so it is empty before
                ' the message box appears.
                oXL = Nothing
                StatusBarPanel1.Text = ""
                Beep()
                MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End Try


            ' The sheet needs one row per operation plus one per schedule row, e.g. 1,000
            ' operations and 2,500 schedule rows need 3,500 rows. Schedule rows that match no
            ' operation are still counted, so they remain as blank rows at the end of the array.
            RowCount = DsExportToExcel.Tables(0).Rows.Count + DsExportToExcel.Tables(1).Rows.Count

            ' Version is a string such as "16.0", and 16 ≥ 12 selects xlsx. Only a failure to read
            ' or parse the version forces xls. A version below 12 that parses leaves VK.ExcelExt
            ' at whatever value it already held.
            Try
                If StrToDouble(oXL.Version.Trim) >= 12 Then
                    VK.ExcelExt = "xlsx"
                End If
            Catch ex As Exception
                VK.ExcelExt = "xls"
            End Try

            ' The row limit depends on the format: 65,536 rows for xls and 1,048,576 for xlsx.
            ' RowCount is compared against the limit that matches VK.ExcelExt.
            If VK.ExcelExt = "xls" Then
                If RowCount <= 65536 Then
                    'OK
                Else
                    ' When the result is too large, the data set is emptied and the Excel
                    ' instance, already started, is quit before the message. This keeps a hidden
                    ' Excel process from staying behind.
                    DsExportToExcel.Reset()
                    DsExportToExcel.Clear()

                    oXL.Quit()
                    BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & _
                                              "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                    Exit Sub
                End If
            Else
                ' Same check for xlsx. The message prints the count with ru-RU digit grouping, so
                ' 1200000 appears with a space-like group separator between each three digits.
                If RowCount <= 1048576 Then
                    'OK
                Else
                    DsExportToExcel.Reset()
                    DsExportToExcel.Clear()

                    oXL.Quit()
                    BCCAS.Message.Information("Количество строк, возвращенных запросом (" & RowCount.ToString("#,#", New System.Globalization.CultureInfo("ru-RU")) & "), превышает 1 048 576. MS Excel имеет ограничение - не более 1 048 576 строк.", "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                    Exit Sub
                End If
            End If
            ' The current formats are kept in locals because the culture object is replaced on the
            ' next line.
            Dim oldDateTimeFormat As DateTimeFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
            Dim oldNumberFormat As NumberFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat

            ' All Excel calls from here on run under an en-US culture, a known workaround for
            ' Excel automation failing on some non-English locales. The user's own date and number
            ' formats are copied back in. This matters because ShortDatePattern is read from this
            ' culture to format the date columns. Finally restores the original culture.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = oldDateTimeFormat
            System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = oldNumberFormat

            ' Workbooks.Add creates a workbook with its default sheets, and only the first
            ' worksheet is filled.
            oBook = oXL.Workbooks.Add

            Dim shTMP As Object

            Dim IndexOfColumn As Integer

            ' Excel collections are one-based, so index 1 is the first sheet.
            shTMP = oBook.Worksheets(1)

            ' VB array bounds are upper bounds, so this allocates (total rows + 1) by 32 cells.
            ' The Resize call below takes only the first total rows and 31 columns. Array columns
            ' 0 to 30 map to sheet columns A to AE.
            Dim vExportToExcel(DsExportToExcel.Tables(0).Rows.Count + DsExportToExcel.Tables(1).Rows.Count, 31) As Object

            ' iRow is the next array row to fill, and starting at -1 makes the first increment
            ' land on row 0. It advances once per operation and once per schedule row,
            ' independently of the loop index.
            Dim iRow As Integer = -1
            ' IndexOfColumn walks the rows of Tables(0), one operation per pass.
            For IndexOfColumn = 0 To DsExportToExcel.Tables(0).Rows.Count - 1

                Dim DvSumOper As DataView = New DataView

                ' DefaultView is the same view object on every pass, so setting RowFilter replaces
                ' the previous operation's filter rather than adding to it. DvSumOper.Count then
                ' counts only the current operation's schedule rows.
                DvSumOper = DsExportToExcel.Tables(1).DefaultView
                ' The three key values are inserted without quotes, so they are compared as
                ' numbers. For example, BANK_ID 5, RESIDENT_ID 120 and OPL_ID 3 give "BANK_ID = 5
                ' and RESIDENT_ID = 120 and OPL_ID = 3". A DBNull key leaves nothing after "=",
                ' which makes the expression invalid and throws into the outer Catch.
                DvSumOper.RowFilter = "BANK_ID     = " & DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("BANK_ID").ToString.Trim & _
                                      " and RESIDENT_ID = " & DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("RESIDENT_ID").ToString.Trim & _
                                      " and OPL_ID      = " & DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("OPL_ID").ToString.Trim


                ' The operation gets its own sheet row. Columns 9 to 13 (J to N) stay empty on it
                ' and are filled only on the schedule rows that follow.
                iRow = iRow + 1

                ' Each field follows the same pattern. DBNull becomes an empty string so the cell
                ' stays blank, text is trimmed, and date fields go through CDate so Excel receives
                ' a date value rather than text.
                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_SCHET")) Then
                    vExportToExcel(iRow, 0) = ""
                Else
                    vExportToExcel(iRow, 0) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_SCHET").ToString.Trim)
                End If

                ' Array column 1 is sheet column B, which gets the user's short date format below,
                ' so D_REFER shows as a date rather than as a serial number.
                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_REFER")) Then
                    vExportToExcel(iRow, 1) = ""
                Else
                    vExportToExcel(iRow, 1) = CDate(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_REFER"))
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("DIRECTION")) Then
                    vExportToExcel(iRow, 2) = ""
                Else
                    vExportToExcel(iRow, 2) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("DIRECTION").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODOP")) Then
                    vExportToExcel(iRow, 3) = ""
                Else
                    vExportToExcel(iRow, 3) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODOP").ToString.Trim)
                End If

                ' SUMP goes to column 4 (E) as trimmed text. That column gets the two-decimal
                ' amount format below.
                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SUMP")) Then
                    vExportToExcel(iRow, 4) = ""
                Else
                    vExportToExcel(iRow, 4) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SUMP").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_KONTR")) Then
                    vExportToExcel(iRow, 5) = ""
                Else
                    vExportToExcel(iRow, 5) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_KONTR").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_KONTR")) Then
                    vExportToExcel(iRow, 6) = ""
                Else
                    vExportToExcel(iRow, 6) = CDate(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_KONTR"))
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("VALK")) Then
                    vExportToExcel(iRow, 7) = ""
                Else
                    vExportToExcel(iRow, 7) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("VALK").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SUMK")) Then
                    vExportToExcel(iRow, 8) = ""
                Else
                    vExportToExcel(iRow, 8) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SUMK").ToString.Trim)
                End If

                ' Columns 9 to 13 are skipped on the operation row. The fields resume at 14 (sheet
                ' column O) with NAMEP.
                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEP")) Then
                    vExportToExcel(iRow, 14) = ""
                Else
                    vExportToExcel(iRow, 14) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEP").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODS")) Then
                    vExportToExcel(iRow, 15) = ""
                Else
                    vExportToExcel(iRow, 15) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_PS")) Then
                    vExportToExcel(iRow, 16) = ""
                Else
                    vExportToExcel(iRow, 16) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("N_PS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("PR_PRED_DOC")) Then
                    vExportToExcel(iRow, 17) = ""
                Else
                    vExportToExcel(iRow, 17) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("PR_PRED_DOC").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMER")) Then
                    vExportToExcel(iRow, 18) = ""
                Else
                    vExportToExcel(iRow, 18) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMER").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("INN")) Then
                    vExportToExcel(iRow, 19) = ""
                Else
                    vExportToExcel(iRow, 19) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("INN").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KPP")) Then
                    vExportToExcel(iRow, 20) = ""
                Else
                    vExportToExcel(iRow, 20) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KPP").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KSTR_R")) Then
                    vExportToExcel(iRow, 21) = ""
                Else
                    vExportToExcel(iRow, 21) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KSTR_R").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEP_IN_PART")) Then
                    vExportToExcel(iRow, 22) = ""
                Else
                    vExportToExcel(iRow, 22) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEP_IN_PART").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("INN_IN_PART")) Then
                    vExportToExcel(iRow, 23) = ""
                Else
                    vExportToExcel(iRow, 23) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("INN_IN_PART").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEB_IN_PART_BANKS")) Then
                    vExportToExcel(iRow, 24) = ""
                Else
                    vExportToExcel(iRow, 24) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("NAMEB_IN_PART_BANKS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("BIK_IN_PART_BANKS")) Then
                    vExportToExcel(iRow, 25) = ""
                Else
                    vExportToExcel(iRow, 25) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("BIK_IN_PART_BANKS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SWIFT_IN_PART_BANKS")) Then
                    vExportToExcel(iRow, 26) = ""
                Else
                    vExportToExcel(iRow, 26) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("SWIFT_IN_PART_BANKS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("HP_IN_PART_BANKS")) Then
                    vExportToExcel(iRow, 27) = ""
                Else
                    vExportToExcel(iRow, 27) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("HP_IN_PART_BANKS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODS_IN_PART_BANKS")) Then
                    vExportToExcel(iRow, 28) = ""
                Else
                    vExportToExcel(iRow, 28) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("KODS_IN_PART_BANKS").ToString.Trim)
                End If

                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("PR_CASH")) Then
                    vExportToExcel(iRow, 29) = ""
                Else
                    vExportToExcel(iRow, 29) = (DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("PR_CASH").ToString.Trim)
                End If

                ' D_CASH lands in the last column, 30 (sheet column AE), which is formatted as a
                ' date below.
                If IsDBNull(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_CASH")) Then
                    vExportToExcel(iRow, 30) = ""
                Else
                    vExportToExcel(iRow, 30) = CDate(DsExportToExcel.Tables(0).Rows(IndexOfColumn).Item("D_CASH"))
                End If

                ' Each schedule row of the current operation gets its own sheet row below the
                ' operation. For example, an operation with two schedule entries fills array rows
                ' r, r+1 and r+2, and the last two hold only columns 9 to 13. With no matching
                ' rows the loop body does not run and the next operation follows directly.
                Dim jj As Integer = 0
                For jj = 0 To DvSumOper.Count - 1

                    iRow = iRow + 1
                    ' The VALK of the schedule row goes to column 9 (J), while the operation's own
                    ' VALK went to column 7 (H).
                    If IsDBNull(DvSumOper.Item(jj).Item("VALK")) Then
                        vExportToExcel(iRow, 9) = ""
                    Else
                        vExportToExcel(iRow, 9) = (DvSumOper.Item(jj).Item("VALK").ToString.Trim)
                    End If

                    If IsDBNull(DvSumOper.Item(jj).Item("D_VOZV")) Then
                        vExportToExcel(iRow, 10) = ""
                    Else
                        ' D_VOZV and D_PROC are converted with CDate, so columns K and M receive
                        ' date values for the date format set below.
                        vExportToExcel(iRow, 10) = CDate(DvSumOper.Item(jj).Item("D_VOZV"))
                    End If

                    If IsDBNull(DvSumOper.Item(jj).Item("SUM_VOZV")) Then
                        vExportToExcel(iRow, 11) = ""
                    Else
                        vExportToExcel(iRow, 11) = (DvSumOper.Item(jj).Item("SUM_VOZV").ToString.Trim)
                    End If

                    If IsDBNull(DvSumOper.Item(jj).Item("D_PROC")) Then
                        vExportToExcel(iRow, 12) = ""
                    Else
                        vExportToExcel(iRow, 12) = CDate(DvSumOper.Item(jj).Item("D_PROC"))
                    End If

                    If IsDBNull(DvSumOper.Item(jj).Item("SUM_PROC")) Then
                        vExportToExcel(iRow, 13) = ""
                    Else
                        vExportToExcel(iRow, 13) = (DvSumOper.Item(jj).Item("SUM_PROC").ToString.Trim)
                    End If

                Next

            Next

            ' With the header option, data starts at sheet row 2 and row 1 is left for the titles
            ' written after the bulk assignment. Otherwise data starts at row 1.
            Dim i_beg As Integer
            If ChkIncludeHader.Checked Then
                i_beg = 2
            Else
                i_beg = 1
            End If

            ' Same total as RowCount. It sets the last row of each formatted range.
            Dim RowCount8 As Object
            RowCount8 = DsExportToExcel.Tables(0).Rows.Count + DsExportToExcel.Tables(1).Rows.Count

            ' Each column range runs from i_beg to RowCount8 + i_beg, e.g. 100 data rows with a
            ' header give A2:A102. Formats are applied before the values are written, so
            ' text-formatted columns keep codes such as account numbers, INN or BIK as given, with
            ' leading zeros and no scientific notation.
            With shTMP.Range("A" & i_beg.ToString, "A" & (RowCount8 + i_beg).ToString)
                ' -4131, -4108 and -4152 are the Excel left, center and right alignment constants,
                ' and -4160 aligns to the top. They are written as plain numbers because the sheet
                ' object is late-bound.
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                ' "@" is Excel's text number format.
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With

            ' The date columns (B, G, K, M and AE) use the thread's ShortDatePattern. After the
            ' culture swap above this is still the user's own pattern, e.g. dd.MM.yyyy for a
            ' Russian locale.
            With shTMP.Range("B" & i_beg.ToString, "B" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 12
            End With

            With shTMP.Range("C" & i_beg.ToString, "C" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            With shTMP.Range("D" & i_beg.ToString, "D" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            ' The amount columns E, I, L and N get a two-decimal format with thousands grouping
            ' and right alignment. They receive SUMP, SUMK, SUM_VOZV and SUM_PROC.
            With shTMP.Range("E" & i_beg.ToString, "E" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4160
                .NumberFormat = "#,##0.00"
                .ColumnWidth = 25
            End With

            ' The long text columns F, O, S, W and Y are left-aligned with wrapping, so long names
            ' and contract numbers stay within the 25-unit width and the row grows taller instead.
            With shTMP.Range("F" & i_beg.ToString, "F" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 25
            End With

            With shTMP.Range("G" & i_beg.ToString, "G" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 15
            End With

            With shTMP.Range("H" & i_beg.ToString, "H" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            With shTMP.Range("I" & i_beg.ToString, "I" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4160
                .NumberFormat = "#,##0.00"
                .ColumnWidth = 25
            End With

            ' Columns J to N are filled only on schedule rows. They carry the loan currency, the
            ' principal repayment date and sum, and the interest payment date and sum.
            With shTMP.Range("J" & i_beg.ToString, "J" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            With shTMP.Range("K" & i_beg.ToString, "K" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 12
            End With

            With shTMP.Range("L" & i_beg.ToString, "L" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4160
                .NumberFormat = "#,##0.00"
                .ColumnWidth = 25
            End With

            With shTMP.Range("M" & i_beg.ToString, "M" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 12
            End With

            With shTMP.Range("N" & i_beg.ToString, "N" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4152
                .VerticalAlignment = -4160
                .NumberFormat = "#,##0.00"
                .ColumnWidth = 25
            End With

            With shTMP.Range("O" & i_beg.ToString, "O" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 25
            End With

            With shTMP.Range("P" & i_beg.ToString, "P" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            With shTMP.Range("Q" & i_beg.ToString, "Q" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 25
            End With

            With shTMP.Range("R" & i_beg.ToString, "R" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 17
            End With

            With shTMP.Range("S" & i_beg.ToString, "S" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 25
            End With

            With shTMP.Range("T" & i_beg.ToString, "T" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("U" & i_beg.ToString, "U" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("V" & i_beg.ToString, "V" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            With shTMP.Range("W" & i_beg.ToString, "W" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 25
            End With

            With shTMP.Range("X" & i_beg.ToString, "X" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("Y" & i_beg.ToString, "Y" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4131
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .WrapText = True
                .ColumnWidth = 25
            End With

            With shTMP.Range("Z" & i_beg.ToString, "Z" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("AA" & i_beg.ToString, "AA" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("AB" & i_beg.ToString, "AB" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 22
            End With

            With shTMP.Range("AC" & i_beg.ToString, "AC" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 17
            End With

            With shTMP.Range("AD" & i_beg.ToString, "AD" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = "@"
                .ColumnWidth = 12
            End With

            ' AE is the last of the 31 columns, matching the column count used in the Resize call
            ' below.
            With shTMP.Range("AE" & i_beg.ToString, "AE" & (RowCount8 + i_beg).ToString)
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4160
                .NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                .ColumnWidth = 17
            End With


            ' One bulk assignment writes the whole block starting at cell A{i_beg}, sized to the
            ' total row count by 31 columns. Writing cell by cell through COM would make one
            ' cross-process call per cell.
            shTMP.Range("A" & i_beg.ToString).Resize((DsExportToExcel.Tables(0).Rows.Count + DsExportToExcel.Tables(1).Rows.Count), 31).Value = vExportToExcel

            ' The header titles go into row 1 after the data. Each title repeats the width of its
            ' data column set above and is forced to text, bold and wrapped.
            If ChkIncludeHader.Checked Then
                Dim IndexOfRow As Integer = 1

                With shTMP.Rows(IndexOfRow).Cells(1)
                    .Value = "Номер счета резидента или нерезидента, на который зачислены (с которого списаны) денежные средства"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With shTMP.Rows(IndexOfRow).Cells(2)
                    .Value = "Дата зачисления денежных средств на счет (списания денежных средств со счета)"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With


                With shTMP.Rows(IndexOfRow).Cells(3)
                    .Value = "Код направления платежа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With


                With shTMP.Rows(IndexOfRow).Cells(4)
                    .Value = "Код вида операции"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With


                With shTMP.Rows(IndexOfRow).Cells(5)
                    .Value = "Сумма денежных средств, зачисленных на счет (списанных со счета), в единицах валюты счета"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(6)
                    .Value = "Номер договора, на основании которого осуществлена операция по счету резидента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With shTMP.Rows(IndexOfRow).Cells(7)
                    .Value = "Дата договора, на основании которого осуществлена операция по счету резидента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 15
                End With

                With shTMP.Rows(IndexOfRow).Cells(8)
                    .Value = "Код валюты договора"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(9)
                    .Value = "Сумма обязательств, предусмотренная договором, в единицах валюты договора"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With shTMP.Rows(IndexOfRow).Cells(10)
                    .Value = "Код валюты договора займа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With


                With shTMP.Rows(IndexOfRow).Cells(11)
                    .Value = "Даты платежей по погашению основного долга"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(12)
                    .Value = "Суммы платежей по погашению основного долга в единицах валюты договора займа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With shTMP.Rows(IndexOfRow).Cells(13)
                    .Value = "Даты платежей в счет уплаты процентов за пользование займом "
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(14)
                    .Value = "Суммы платежей в счет уплаты процентов за пользование займом в единицах валюты договора займа"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(15)
                    .Value = "Наименование контрагента, указанное в договоре"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(16)
                    .Value = "Цифровой код страны контрагента, указанный в договоре"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(17)
                    .Value = "Уникальный номер контракта (кредитного договора)"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(18)
                    .Value = "Признак представления резидентом документов, связанных с проведением операций"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 17
                End With


                With shTMP.Rows(IndexOfRow).Cells(19)
                    .Value = "Наименование владельца счета"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(20)
                    .Value = "ИНН/КИО владельца счета"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With


                With shTMP.Rows(IndexOfRow).Cells(21)
                    .Value = "КПП владельца счета"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With

                With shTMP.Rows(IndexOfRow).Cells(22)
                    .Value = "Цифровой код страны владельца счета"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(23)
                    .Value = "Наименование получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With


                With shTMP.Rows(IndexOfRow).Cells(24)
                    .Value = "ИНН получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With


                With shTMP.Rows(IndexOfRow).Cells(25)
                    .Value = "Наименование кредитной организации получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With

                With shTMP.Rows(IndexOfRow).Cells(26)
                    .Value = "БИК кредитной организации получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With

                With shTMP.Rows(IndexOfRow).Cells(27)
                    .Value = "СВИФТ кредитной организации получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With

                With shTMP.Rows(IndexOfRow).Cells(28)
                    .Value = "НР кредитной организации получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With

                With shTMP.Rows(IndexOfRow).Cells(29)
                    .Value = "Цифровой код страны кредитной организации получателя перевода или плательщика"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 17
                End With

                With shTMP.Rows(IndexOfRow).Cells(30)
                    .Value = "Признак расчётов в наличной форме"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With

                With shTMP.Rows(IndexOfRow).Cells(31)
                    .Value = "Дата осуществления расчётов в наличной форме"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 17
                End With

            End If

            ' With alerts off, SaveAs overwrites an existing file at the path without Excel asking
            ' the user.
            oXL.DisplayAlerts = False

            'Save and Exit Excel.
            Try
                ' The file is written to the path typed in tbPathToDOC. A failure here, such as
                ' the file being open elsewhere or a read-only folder, is caught locally, so Excel
                ' is quit and the outer Catch is not reached.
                oBook.SaveAs(tbPathToDOC.Text.Trim)
                ' With the open option, Excel is made visible and left running for the user, so on
                ' this path oXL is neither quit nor set to Nothing.
                If ChkOpenInExcel.Checked Then
                    oXL.Visible = True
                Else
                    MsgBox("Экспорт данных успешно произведен.", MsgBoxStyle.Information, "Сообщение")
                    oXL.Quit()
                    oXL = Nothing
                End If

            Catch ex As Exception
                ' After the message the Excel instance is quit, so no hidden process stays behind
                ' after a failed save.
                MsgBox("Ошибка записи в файл: " & tbPathToDOC.Text.Trim.Trim() & vbCrLf & "Возможно файл открыт или используется другим пользователем или каталог, в котором формируется файл имеет разрешение только на чтение.", MsgBoxStyle.Exclamation, "Сообщение")
                oXL.Quit()
                oXL = Nothing


            End Try

        Catch ex As Exception
            ' Any other failure, whether in the query, a missing second result set, a bad filter
            ' or a COM error, shows the full exception text. Excel is quit only if it was started
            ' and not yet released.
            MsgBox("Ошибка чтения информации." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            If oXL IsNot Nothing Then oXL.Quit()
        Finally
            ' Runs on every exit, including the early Exit Sub returns, so the thread is never
            ' left on the en-US culture set for Excel.
            System.Threading.Thread.CurrentThread.CurrentCulture = OldCultureInfo
            StatusBarPanel1.Text = ""
            gConString.Close()
        End Try

    End Sub

#End Region

End Class
