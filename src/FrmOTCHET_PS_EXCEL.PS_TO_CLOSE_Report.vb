' Runs the stored procedure PS_RPT_PS_TO_CLOSE with filters read from the form's controls and
' turns the rows it returns into a new Excel worksheet, which is then shown to the user.
' PS_TO_CLOSE does all the work in one pass: validate, build the EXECUTE text, fill a DataSet,
' start Excel through late-bound COM, copy the rows into an array, write the array in one call,
' then add the title, headers, borders and a footnote. It reads and writes the shared VK.ExcelExt
' and uses the globals gConString, gCommandTimeout, gUserNSet and gBANK_ID. It also changes the
' thread culture while it works and puts it back in its Finally block.
Imports VB = Microsoft.VisualBasic
Imports System.io
Imports System
Imports BCCAS.Data
Imports BCCAS


Partial Public Class FrmOTCHET_PS_EXCEL


#Region " ОТЧЕТ ПС  - УК, ПОДЛЕЖАЩИХ СНЯТИЮ С УЧЕТА "

    ''' <summary>
    ''' Each early exit stops the export without opening a workbook: a failed Check, an empty
    ''' result, no Excel, or too many rows for an .xls target. Every exit taken inside the Try still
    ''' passes through Finally, so the culture is restored and gConString is closed on all of those
    ''' paths.
    ''' </summary>
    Private Sub PS_TO_CLOSE()

        Dim adoDataBase As New DataSet()
        Dim sSQL As String
        ' Becomes the literal text NULL, a resident ID pasted into the SQL text, or stays empty
        ' when the combo box is blank.
        Dim KOD_RESIDENT As String = ""
        ' Becomes the literal text NULL or the placeholder @P_VID_KONTR. The actual filter value
        ' travels separately in KONTR_VALUE.
        Dim KOD_contract As String = ""
        Dim KONTR_VALUE As String = ""

        ' Check runs before any work, so a False result means no query is run and Excel is never
        ' touched.
        If Check() = False Then Exit Sub

        If cmbResidents.Text.Trim.Length <> 0 Then
            ' The "< все >" entry maps to SQL NULL, which the procedure receives in place of a
            ' resident filter.
            If cmbResidents.Text.Trim = "< все >" Then
                KOD_RESIDENT = "NULL"
            Else
                ' The combo item at index n is read from table row n-1. For example, SelectedIndex
                ' 3 reads Rows(2). The index and the DS_Residents rows must stay aligned with that
                ' offset of one.
                KOD_RESIDENT = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If
        End If

        If cmbKodContract.Text.Trim.Length <> 0 Then
            If cmbKodContract.Text.Trim = "< все >" Then
                KOD_contract = "NULL"
            Else
                ' Only the first character of the combo text is sent. For example, text "1 - ..."
                ' yields "1".
                KONTR_VALUE = cmbKodContract.Text.Trim.Substring(0, 1)
                KOD_contract = "@P_VID_KONTR"
            End If
        End If

        
        ' Date filters become either the word NULL or the output of FormatDateForSQL. @NSET,
        ' @VID_KONTR and @KVALK are given as placeholders and bound as parameters below. IIf
        ' evaluates both of its branches, so FormatDateForSQL is called even when a box is blank,
        ' and only the chosen result is used. @BANK_ID is NULL when ChkAllBanks is ticked and
        ' gBANK_ID otherwise.
        sSQL = "EXECUTE PS_RPT_PS_TO_CLOSE @UID                = " & BCCAS.Current.User.UID.ToString & _
                                         ", @BANK_ID            = " & IIf(ChkAllBanks.Checked = True, "NULL", gBANK_ID.ToString()).ToString & _
                                         ",  @NSET               = @P_NSET" & _
                                         ",  @RESIDENT_ID        = " & KOD_RESIDENT & _
                                         ",  @VID_KONTR          = " & KOD_contract & _
                                         ",  @D_PS_BEG           = " & IIf(txtD_PS_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtD_PS_C.Text.Trim)).ToString & _
                                           ",  @D_PS_END           = " & IIf(txtD_PS_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtD_PS_PO.Text.Trim)).ToString & _
                                            ",  @D_PRED_BEG         = " & IIf(txtD_PRED_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtD_PRED_C.Text.Trim)).ToString & _
                                               ",  @D_PRED_END         = " & IIf(txtD_PRED_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtD_PRED_PO.Text.Trim)).ToString & _
                                               ",  @D_KONTR_BEG        = " & IIf(txtDKONTR_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtDKONTR_C.Text.Trim)).ToString & _
                                               ",  @D_KONTR_END        = " & IIf(txtDKONTR_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtDKONTR_PO.Text.Trim)).ToString & _
                                               ",  @D_END_BEG          = " & IIf(txtDEND_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtDEND_C.Text.Trim)).ToString & _
                                               ",  @D_END_END          = " & IIf(txtDEND_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtDEND_PO.Text.Trim)).ToString & _
                                                ",  @D_PS_MOD_BEG       = " & IIf(TxtDPereof_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(TxtDPereof_C.Text.Trim)).ToString & _
                                               ",  @D_PS_MOD_END       = " & IIf(TxtDPereof_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(TxtDPereof_PO.Text.Trim)).ToString & _
                                                ",  @D_PRED_PEREOF_BEG  = " & IIf(TxtD_DPRED_PEREOF_C.Text.Trim.Length = 0, "NULL", FormatDateForSQL(TxtD_DPRED_PEREOF_C.Text.Trim)).ToString & _
                                               ",  @D_PRED_PEREOF_END  = " & IIf(TxtD_PRED_PEREOF_PO.Text.Trim.Length = 0, "NULL", FormatDateForSQL(TxtD_PRED_PEREOF_PO.Text.Trim)).ToString & _
                                               ",  @KVALK              = " & IIf(cmbKVALK.Text.Trim().Length = 0, "NULL", "@P_KVALK").ToString & _
                                                ",  @D_CALC             = " & IIf(txtD_CALC.Text.Trim.Length = 0, "NULL", FormatDateForSQL(txtD_CALC.Text.Trim)).ToString

        ' Declared outside the Try so the Catch can quit Excel and the Finally can restore the
        ' culture.
        Dim Excel As Object = Nothing
        Dim prevCulture As Globalization.CultureInfo = Nothing
        Try
            adoDataBase.Reset()
            adoDataBase.Clear()

            ' The adapter runs the built EXECUTE text against gConString. Fill places the first
            ' result set in Tables(0).
            Dim adoCommand As New SqlClient.SqlDataAdapter(sSQL, gConString)
            adoCommand.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' A Nothing gUserNSet is replaced with an empty string before binding.
            adoCommand.SelectCommand.Parameters.AddWithValue("@P_NSET", If(gUserNSet, ""))
            ' Both @P_VID_KONTR and @P_KVALK are bound on every run. When the text holds NULL
            ' instead of a placeholder, the bound value is simply not referenced by the batch.
            adoCommand.SelectCommand.Parameters.AddWithValue("@P_VID_KONTR", KONTR_VALUE)
            adoCommand.SelectCommand.Parameters.AddWithValue("@P_KVALK", cmbKVALK.Text.Trim)
            adoCommand.Fill(adoDataBase)

            ' An empty result shows a message and returns before Excel is created, so no workbook
            ' is left open.
            If adoDataBase.Tables(0).Rows.Count <= 0 Then
                adoDataBase.Reset()
                adoDataBase.Clear()
                Message.Information("Информация не найдена по указанным условиям отбора информации." & vbCrLf & _
                                                        "Измените условия отбора информации.", Me.Text)
                Exit Sub
            End If

            Try
                ' CreateObject throws when Excel cannot be started, which ends the export with a
                ' warning.
                Excel = CreateObject("Excel.Application")
            Catch e As System.Exception
                Excel = Nothing
                Beep()
                MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End Try

            Dim rowCount As Integer = adoDataBase.Tables(0).Rows.Count
            Try
                ' A version of 12.0 or higher selects xlsx. A lower version leaves VK.ExcelExt at
                ' whatever value it already held. Only a failure to read or parse the version sets
                ' xls.
                If StrToDouble(Excel.Version.Trim) >= 12.0 Then
                    VK.ExcelExt = "xlsx"
                End If
            Catch exp As System.Exception
                VK.ExcelExt = "xls"
            End Try

            If VK.ExcelExt = "xls" Then
                ' The .xls limit applies only when the extension is xls. Excel is quit here
                ' because it was already started and would otherwise stay hidden.
                If rowCount > 65536 Then
                    adoDataBase.Reset()
                    adoDataBase.Clear()
                    Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & _
                                        "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & _
                                        "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                    Excel.Quit()
                    Exit Sub
                End If
            End If

            ' Only the culture identity becomes en-US while Excel is driven. The previous date and
            ' number formats are copied onto it, so conversions of values to text in this method
            ' behave as before.
            prevCulture = System.Threading.Thread.CurrentThread.CurrentCulture
            Dim prevDFormat As Globalization.DateTimeFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
            Dim prevNFormat As Globalization.NumberFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = prevDFormat
            System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = prevNFormat


            ' Adds a fresh workbook and takes its first worksheet as the target for all writes
            ' below.
            Dim sheet As Object = Excel.Workbooks.Add.Worksheets(1)
            ' VB array bounds are inclusive, so for 10 rows this allocates 11 x 7 cells. Resize
            ' below writes only the top-left 10 x 6 block, leaving the extra row and column
            ' unused.
            Dim cellData(adoDataBase.Tables(0).Rows.Count, 6) As Object
            Dim ercount As Integer
            Dim i As Integer = 0
            While i < adoDataBase.Tables(0).Rows.Count
                ' Sequence numbers start at 1 regardless of the order of the result set.
                cellData(i, 0) = i + 1
                cellData(i, 1) = adoDataBase.Tables(0).Rows(i).Item("N_PS").ToString.Trim
                cellData(i, 2) = adoDataBase.Tables(0).Rows(i).Item("NAMER").ToString.Trim
                ' DBNull account numbers and day counts become empty strings, so those cells stay
                ' blank.
                If IsDBNull(adoDataBase.Tables(0).Rows(i).Item("N_SCHET")) Then
                    cellData(i, 3) = ""
                Else
                    cellData(i, 3) = adoDataBase.Tables(0).Rows(i).Item("N_SCHET").ToString.Trim
                End If
                ' D_END is passed as the raw column value rather than text. Column E gets no text
                ' format, so Excel keeps its own formatting for it.
                cellData(i, 4) = adoDataBase.Tables(0).Rows(i).Item("D_END")
                If IsDBNull(adoDataBase.Tables(0).Rows(i).Item("DAYS_COUNT")) Then
                    cellData(i, 5) = ""
                Else
                    cellData(i, 5) = adoDataBase.Tables(0).Rows(i).Item("DAYS_COUNT").ToString.Trim
                End If
                i = i + 1
            End While

            ' Data starts on row 4. Row 1 holds the title and row 3 the headers.
            ercount = 4
            ' Each column range runs from row 4 to Rows.Count + 4, one row past the data. For
            ' example, 10 rows format A4:A14 while the data fills A4:A13.
            sheet.Range("A" & ercount.ToString, "A" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4108
            sheet.Range("A" & ercount.ToString, "A" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            sheet.Range("A" & ercount.ToString, "A" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).NumberFormat = "0"
            sheet.Range("A" & ercount.ToString, "A" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 5

            sheet.Range("B" & ercount.ToString, "B" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4108
            sheet.Range("B" & ercount.ToString, "B" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            ' Columns B, C, D and F use the "@" text format, so values such as account numbers are
            ' stored as text rather than converted to numbers.
            sheet.Range("B" & ercount.ToString, "B" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).NumberFormat = "@"
            sheet.Range("B" & ercount.ToString, "B" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 25

            sheet.Range("C" & ercount.ToString, "C" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4131
            sheet.Range("C" & ercount.ToString, "C" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            sheet.Range("C" & ercount.ToString, "C" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).NumberFormat = "@"
            sheet.Range("C" & ercount.ToString, "C" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).WrapText = True
            sheet.Range("C" & ercount.ToString, "C" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 25

            sheet.Range("D" & ercount.ToString, "D" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4108
            sheet.Range("D" & ercount.ToString, "D" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            sheet.Range("D" & ercount.ToString, "D" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).NumberFormat = "@"
            sheet.Range("D" & ercount.ToString, "D" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 22

            sheet.Range("E" & ercount.ToString, "E" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4108
            sheet.Range("E" & ercount.ToString, "E" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            sheet.Range("E" & ercount.ToString, "E" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 12

            sheet.Range("F" & ercount.ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).HorizontalAlignment = -4108
            sheet.Range("F" & ercount.ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).VerticalAlignment = -4160
            sheet.Range("F" & ercount.ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).NumberFormat = "@"
            sheet.Range("F" & ercount.ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount).ToString).ColumnWidth = 25

            ' Writing the whole array through one Resize call makes a single COM round trip
            ' instead of one per cell.
            sheet.Range("A" & ercount.ToString).Resize(adoDataBase.Tables(0).Rows.Count, 6).Value = cellData
            ' The title places the calculation date exactly as typed in txtD_CALC, even when that
            ' box is empty.
            sheet.Rows(1).Cells(2).Value = "Cписок УК, подлежащих снятию с учёта по состоянию на " + txtD_CALC.Text.Trim()
            sheet.Rows(1).Cells(2).NumberFormat = "@"
            sheet.Rows(1).Cells(2).Font.Bold = True

            ' Header widths repeat the data-column widths set above. Whichever is applied last
            ' decides the final width, so both must be changed together.
            sheet.Rows(3).Cells(1).Value = "№ п/п"
            sheet.Rows(3).Cells(1).NumberFormat = "@"
            sheet.Rows(3).Cells(1).HorizontalAlignment = 3
            sheet.Rows(3).Cells(1).Font.Bold = True
            sheet.Rows(3).Cells(1).WrapText = True
            sheet.Rows(3).Cells(1).ColumnWidth = 5

            sheet.Rows(3).Cells(2).Value = "№ УК"
            sheet.Rows(3).Cells(2).NumberFormat = "@"
            sheet.Rows(3).Cells(2).HorizontalAlignment = 3
            sheet.Rows(3).Cells(2).Font.Bold = True
            sheet.Rows(3).Cells(2).ColumnWidth = 25


            sheet.Rows(3).Cells(3).Value = "Наименование" + vbLf + "клиента"
            sheet.Rows(3).Cells(3).NumberFormat = "@"
            sheet.Rows(3).Cells(3).HorizontalAlignment = 3
            sheet.Rows(3).Cells(3).Font.Bold = True
            sheet.Rows(3).Cells(3).WrapText = True
            sheet.Rows(3).Cells(3).ColumnWidth = 25

            sheet.Rows(3).Cells(4).Value = "Расчетный счет" + vbLf + "клиента"
            sheet.Rows(3).Cells(4).NumberFormat = "@"
            sheet.Rows(3).Cells(4).HorizontalAlignment = 3
            sheet.Rows(3).Cells(4).Font.Bold = True
            sheet.Rows(3).Cells(4).WrapText = True
            sheet.Rows(3).Cells(4).ColumnWidth = 22

            sheet.Rows(3).Cells(5).Value = "Дата" & vbLf & "окончания" & vbLf & "исполнения обязательств по УК"
            sheet.Rows(3).Cells(5).NumberFormat = "@"
            sheet.Rows(3).Cells(5).HorizontalAlignment = 3
            sheet.Rows(3).Cells(5).Font.Bold = True
            sheet.Rows(3).Cells(5).WrapText = True
            sheet.Rows(3).Cells(5).ColumnWidth = 12


            ' The asterisk in this header refers to the footnote written below the table.
            sheet.Rows(3).Cells(6).Value = "УК с истекшей датой" & vbLf & "(кол-во дней от даты" + vbLf + "завершения исполнения обязательств" + vbLf + "до отчётной даты)*"
            sheet.Rows(3).Cells(6).NumberFormat = "@"
            sheet.Rows(3).Cells(6).HorizontalAlignment = 3
            sheet.Rows(3).Cells(6).Font.Bold = True
            sheet.Rows(3).Cells(6).WrapText = True
            sheet.Rows(3).Cells(6).ColumnWidth = 25

            ' The border range starts at row ercount - 1, the header row, and ends at the last
            ' data row. For 10 rows that is A3:F13. The same four properties are then applied to
            ' border indices 7 through 12.
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(7).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(7).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(7).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(7).Weight = 2

            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(8).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(8).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(8).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(8).Weight = 2

            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(9).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(9).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(9).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(9).Weight = 2

            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(10).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(10).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(10).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(10).Weight = 2

            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(11).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(11).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(11).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(11).Weight = 2

            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(12).LineStyle = 1
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(12).ColorIndex = -4105
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(12).TintAndShade = 0
            sheet.Range("A" & (ercount - 1).ToString, "F" & (adoDataBase.Tables(0).Rows.Count + ercount - 1).ToString).Borders(12).Weight = 2

            ' The footnote goes to row Rows.Count + 5, leaving one blank row after the data. For
            ' example, 10 rows end at row 13 and the note lands on row 15.
            sheet.Rows(adoDataBase.Tables(0).Rows.Count + ercount + 1).Cells(1).Value = "*Заполняется в случае, если дата завершения исполнения обязательств меньше отчетной даты"
            sheet.Rows(adoDataBase.Tables(0).Rows.Count + ercount + 1).Cells(1).NumberFormat = "@"

            ' Excel is made visible only after all writes succeed and is left running for the
            ' user, so it is not quit on this path.
            Excel.Visible = True

        Catch ex As System.Exception
            ' On any failure, a started Excel instance is shut down through VK.QuitExcel so it
            ' does not stay open in the background. The full exception text is then shown to the
            ' user.
            If Excel IsNot Nothing Then VK.QuitExcel(Excel)
            Common.MsgError("Ошибка при выполнении хранимой процедуры PS_RPT_PS_TO_CLOSE." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' prevCulture is set only once the culture has been switched, so exits that happen
            ' earlier skip the restore.
            If prevCulture IsNot Nothing Then
                System.Threading.Thread.CurrentThread.CurrentCulture = prevCulture
            End If
            ' This runs on every path, including the Exit Sub branches inside the Try.
            gConString.Close()
        End Try

    End Sub

#End Region


End Class
