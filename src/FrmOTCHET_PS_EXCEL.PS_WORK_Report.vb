' Builds a report of working contracts for a period and opens it in a new Excel workbook. The
' form's filters are written as literal values into the text of an EXECUTE of PS_RPT_PS_WORK. The
' result fills a DataSet, and Excel is then driven through late-bound COM calls. Processing stops
' with a message when Check fails, when no rows come back, when Excel cannot be created, or when
' the xls format cannot hold the row count. The thread culture is changed only while the sheet is
' built, and Finally restores it and closes gConString on every exit from the Try.
Imports System.Data.OleDb
Imports System.Data
Imports System.Threading
Imports BCCAS
Partial Public Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the shared form controls, DS_Residents, gBANK_ID and the VK Excel settings. It
    ''' produces a visible, unsaved workbook and returns no value.
    ''' </summary>
    Private Sub PS_WORK()
        Dim DS_local As New DataSet()
        Dim sSqlz As String
        Dim sKodResidents = ""
        Dim sVidKontr = ""


        ' Check validates the filter fields. If it fails, nothing is queried and no Excel instance
        ' is created.
        If Not Check() Then Exit Sub


        '******************* РЕЗИДЕНТЫ  *****************************
        If Len(Trim(cmbResidents.Text)) <> 0 Then
            ' The "all" entry turns into the literal NULL in the command text, so the procedure
            ' gets no resident filter.
            If Trim(cmbResidents.Text) = "< все >" Then
                sKodResidents = "NULL"
            Else
                ' Combo items are offset by one from the DS_Residents rows because item 0 is the
                ' "all" entry. For example, selected index 3 reads row 2.
                sKodResidents = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If
        End If

        '************************************************************
        '*********************  Вид контракта  **********************

        If Len(Trim(cmbKodContract.Text)) <> 0 Then
            ' As with residents, the "all" contract entry becomes the literal NULL.
            If Trim(cmbKodContract.Text) = "< все >" Then
                sVidKontr = "NULL"
            Else
                ' Only the first character is sent, with any single quote doubled and the result
                ' wrapped in quotes. For example, text starting with A becomes 'A', and a leading
                ' ' becomes ''''.
                sVidKontr = "'" & Trim(cmbKodContract.Text).Substring(0, 1).Replace("'", "''") & "'"
            End If
        End If
        '************************************************************
        '************ СБОРКА SQL ЗАПРОСА ****************************

        sSqlz = _
            "EXECUTE PS_RPT_PS_WORK " _
                & "@UID                = " & BCCAS.Current.User.UID.ToString() & ", " _
                & "@BANK_ID            = " & IIf(ChkAllBanks.Checked = True, "NULL", gBANK_ID.ToString()).ToString & ", " _
                & " @NSET               = '" & Common.gUserNSet & "', " _
                & " @RESIDENT_ID        = " & sKodResidents & ", " _
                & " @VID_KONTR          = " & sVidKontr & ", " _
                & " @D_PS_BEG           = " & IIf(txtD_PS_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_PS_C.Text))).ToString & ", " _
                & " @D_PS_END           = " & IIf(txtD_PS_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_PS_PO.Text))).ToString & ", " _
                & " @D_PRED_BEG         = " & IIf(txtD_PRED_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_PRED_C.Text))).ToString & ", " _
                & " @D_PRED_END         = " & IIf(txtD_PRED_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_PRED_PO.Text))).ToString & ", " _
                & " @D_KONTR_BEG        = " & IIf(txtDKONTR_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtDKONTR_C.Text))).ToString & ", " _
                & " @D_KONTR_END        = " & IIf(txtDKONTR_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtDKONTR_PO.Text))).ToString & ", " _
                & " @D_END_BEG          = " & IIf(txtDEND_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtDEND_C.Text))).ToString & ", " _
                & " @D_END_END          = " & IIf(txtDEND_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtDEND_PO.Text))).ToString & ", " _
                & " @D_PS_MOD_BEG       = " & IIf(TxtDPereof_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(TxtDPereof_C.Text))).ToString & ", " _
                & " @D_PS_MOD_END       = " & IIf(TxtDPereof_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(TxtDPereof_PO.Text))).ToString & ", " _
                & " @D_PRED_PEREOF_BEG  = " & IIf(TxtD_DPRED_PEREOF_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(TxtD_DPRED_PEREOF_C.Text))).ToString & ", " _
                & " @D_PRED_PEREOF_END  = " & IIf(TxtD_PRED_PEREOF_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(TxtD_PRED_PEREOF_PO.Text))).ToString & ", " _
                & " @KVALK              = " & IIf(cmbKVALK.Text.Trim.Length = 0, "NULL", "'" & Trim(cmbKVALK.Text).Replace("'", "''") & "'").ToString & ", " _
                & " @D_CALC_BEG         = " & IIf(txtD_CALC.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_CALC.Text))).ToString & ", " _
                & " @D_CALC_END         = " & IIf(txtD_CALC_END.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Trim(txtD_CALC_END.Text))).ToString
        ' Declared outside the Try so that the Catch can close Excel if a later step throws.
        Dim oExcel As Object = Nothing
        ' The culture is captured before the Try, so Finally always has a value to restore, even
        ' when the method exits before the culture is switched.
        Dim prevCulture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' Reset drops any earlier tables and schema, so Fill creates table 0 fresh.
            DS_local.Reset()
            DS_local.Clear()
            'Создание объекта DataAdapter, в основе которого —процедура в СУБД
            Dim DA_SELECT As New System.Data.SqlClient.SqlDataAdapter(sSqlz, Common.gConString)
            ' gCommandTimeout is converted implicitly to the Integer that CommandTimeout needs.
            DA_SELECT.SelectCommand.CommandTimeout = gCommandTimeout
            'Заполнение DataSet-а
            DA_SELECT.Fill(DS_local)

            ' When no rows come back, the user is asked to change the filters and Excel is never
            ' started. The Exit Sub still passes through Finally.
            If DS_local.Tables(0).Rows.Count <= 0 Then
                DS_local.Reset()
                DS_local.Clear()
                Message.Information("Информация не найдена по указанным условиям отбора информации." & vbNewLine _
                                             & "Измените условия отбора информации. ", Me.Text)
                Exit Sub
            End If
            ' Microsoft Excel
            Try
                ' CreateObject throws when Excel is not registered on the machine. The report
                ' stops there after a beep and a warning.
                oExcel = CreateObject("Excel.Application")
            Catch oError As Exception
                oExcel = Nothing
                Beep()
                MsgBox("На Вашем компьютере не установлен Microsoft Excel.", vbExclamation Or vbOKOnly, Me.Text)
                Exit Sub
            End Try
            ' Row count kept for the xls size check below.
            Dim xRowMAX = DS_local.Tables(0).Rows.Count
            ' Excel 12 (2007)
            Try
                ' Excel 12 and later get xlsx. If the version string cannot be read or parsed, xls
                ' is set. For a version below 12, VK.ExcelExt keeps whatever value it already
                ' holds.
                If StrToDouble(oExcel.Version.Trim()) >= 12 Then
                    VK.ExcelExt = "xlsx"
                End If
            Catch e2 As Exception
                VK.ExcelExt = "xls"
            End Try
            If VK.ExcelExt = "xls" Then
                ' An xls sheet holds at most 65,536 rows. Above that, the Excel instance just
                ' started is quit before returning, because no workbook has been built yet.
                If xRowMAX > 65536 Then
                    DS_local.Reset()
                    DS_local.Clear()
                    Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbNewLine _
                                         & "MS Excel имеет ограничение - не более 65 536 строк." & vbNewLine _
                                         & "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                    oExcel.Quit()
                    Exit Sub
                End If
            End If
            ' ====================================================================================================
            ' Устанавливаем правильный разделитель даты, чтобы не было недоразумений при открытии Excel, 
            ' независимо от настроек "Региональные стандарты" на компе
            Dim sDateFormat As System.Globalization.DateTimeFormatInfo
            ' The user's date and number formats are saved here so they can be copied onto the
            ' en-US culture below.
            Dim dNumberFormat As System.Globalization.NumberFormatInfo
            sDateFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat
            dNumberFormat = Thread.CurrentThread.CurrentCulture.NumberFormat

            ' Excel automation runs under en-US, but with the user's own date and number formats
            ' put back. Values converted during COM calls therefore follow the formats the user
            ' sees.
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture.DateTimeFormat = sDateFormat
            Thread.CurrentThread.CurrentCulture.NumberFormat = dNumberFormat
            ' ====================================================================================================
            ' Невидимый режим
            Dim oSheet = oExcel.Workbooks.Add.Worksheets(1)

            ' VB array bounds are upper indexes, so this holds Count+1 rows and 7 columns. At the
            ' write step, Resize(Count, 6) takes only the top-left Count by 6 block, so the spare
            ' row and column never reach the sheet. For example, 10 rows give an 11 by 7 array,
            ' written to A4:F13.
            Dim CMM(DS_local.Tables(0).Rows.Count(), 6) As Object
            ' Each data row fills one array row. Column 0 is a running number starting at 1,
            ' independent of any value in the data.
            For xRow As Integer = 0 To DS_local.Tables(0).Rows.Count - 1
                CMM(xRow, 0) = xRow + 1
                CMM(xRow, 1) = DS_local.Tables(0).Rows(xRow).Item("N_PS").ToString.Trim()
                CMM(xRow, 2) = DS_local.Tables(0).Rows(xRow).Item("NAMER").ToString.Trim
                ' A DBNull account becomes an empty string, so the cell stays blank instead of
                ' showing a null text.
                If (IsDBNull(DS_local.Tables(0).Rows(xRow).Item("N_SCHET"))) Then
                    CMM(xRow, 3) = ""
                Else
                    CMM(xRow, 3) = DS_local.Tables(0).Rows(xRow).Item("N_SCHET").ToString.Trim
                End If
                ' The end date is passed through as the raw value with no text format, so Excel
                ' receives a date rather than a string.
                CMM(xRow, 4) = DS_local.Tables(0).Rows(xRow).Item("D_END")

                ' A DBNull operation count is left blank, and any other count is sent as trimmed
                ' text.
                If (IsDBNull(DS_local.Tables(0).Rows(xRow).Item("OPER_COUNT"))) Then
                    CMM(xRow, 5) = ""
                Else
                    CMM(xRow, 5) = DS_local.Tables(0).Rows(xRow).Item("OPER_COUNT").ToString.Trim
                End If
            Next

            '==================================  Форматирование ячеек  ============================
            '
            '====== Начальная строка ============

            Dim IrowSTR = 4

            ' Each column range runs from row 4 to row Count+4, so 10 rows give A4:A14. -4108
            ' centres the text horizontally and -4160 aligns it to the top.
            oSheet.Range("A" & IrowSTR.ToString, "A" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4108
            oSheet.Range("A" & IrowSTR.ToString, "A" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            oSheet.Range("A" & IrowSTR.ToString, "A" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).NumberFormat = "0"
            oSheet.Range("A" & IrowSTR.ToString, "A" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 5

            oSheet.Range("B" & IrowSTR.ToString, "B" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4108
            oSheet.Range("B" & IrowSTR.ToString, "B" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            ' The text format "@" is set before the values are written, so contract numbers stay
            ' text and keep any leading zeros.
            oSheet.Range("B" & IrowSTR.ToString, "B" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).NumberFormat = "@"
            oSheet.Range("B" & IrowSTR.ToString, "B" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 25

            ' -4131 left-aligns the client names, which wrap within the fixed width of 25.
            oSheet.Range("C" & IrowSTR.ToString, "C" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4131
            oSheet.Range("C" & IrowSTR.ToString, "C" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            oSheet.Range("C" & IrowSTR.ToString, "C" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).NumberFormat = "@"
            oSheet.Range("C" & IrowSTR.ToString, "C" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).WrapText = True
            oSheet.Range("C" & IrowSTR.ToString, "C" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 25

            oSheet.Range("D" & IrowSTR.ToString, "D" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4108
            oSheet.Range("D" & IrowSTR.ToString, "D" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            oSheet.Range("D" & IrowSTR.ToString, "D" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).NumberFormat = "@"
            oSheet.Range("D" & IrowSTR.ToString, "D" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 22

            oSheet.Range("E" & IrowSTR.ToString, "E" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4108
            oSheet.Range("E" & IrowSTR.ToString, "E" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            ' Column E gets no number format, so the raw D_END values keep Excel's own date
            ' handling.
            oSheet.Range("E" & IrowSTR.ToString, "E" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 12


            oSheet.Range("F" & IrowSTR.ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).HorizontalAlignment = -4108
            oSheet.Range("F" & IrowSTR.ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).VerticalAlignment = -4160
            ' Column F uses the numeric format "0", while columns B to D use text "@".
            oSheet.Range("F" & IrowSTR.ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).NumberFormat = "0"
            oSheet.Range("F" & IrowSTR.ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR).ToString).ColumnWidth = 25

            '===================================

            oSheet.Range("A" & IrowSTR.ToString).Resize(DS_local.Tables(0).Rows.Count, 6).Value = CMM
            '============  ШАПКА =============================================================================================
            oSheet.Rows(1).Cells(2).Value = "Cписок работающих УК за период" & IIf(txtD_CALC.Text <> "", " с " & txtD_CALC.Text.Trim(), "") & IIf(txtD_CALC_END.Text <> "", " по " & txtD_CALC_END.Text, "")
            ' The title in B1 adds " с " and the start date only when txtD_CALC is not empty, and
            ' " по " and the end date only when txtD_CALC_END is not empty. For example, with only
            ' an end date the title reads "…за период по " followed by that date. The end date is
            ' not trimmed.
            oSheet.Rows(1).Cells(2).NumberFormat = "@"
            oSheet.Rows(1).Cells(2).Font.Bold = True
            '==================================================================================================================

            oSheet.Rows(3).Cells(1).Value = "№ п/п"
            ' Header row 3 sets each column's width again, with the same values as the data
            ' formatting above.
            oSheet.Rows(3).Cells(1).NumberFormat = "@"
            oSheet.Rows(3).Cells(1).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(1).Font.Bold = True
            oSheet.Rows(3).Cells(1).WrapText = True
            oSheet.Rows(3).Cells(1).ColumnWidth = 5


            oSheet.Rows(3).Cells(2).Value = "№ УК"
            oSheet.Rows(3).Cells(2).NumberFormat = "@"
            oSheet.Rows(3).Cells(2).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(2).Font.Bold = True
            oSheet.Rows(3).Cells(2).ColumnWidth = 25


            oSheet.Rows(3).Cells(3).Value = "Наименование" & vbLf & "клиента"
            oSheet.Rows(3).Cells(3).NumberFormat = "@"
            oSheet.Rows(3).Cells(3).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(3).Font.Bold = True
            oSheet.Rows(3).Cells(3).WrapText = True
            oSheet.Rows(3).Cells(3).ColumnWidth = 25

            oSheet.Rows(3).Cells(4).Value = "Расчетный счет" & vbLf & "клиента"
            oSheet.Rows(3).Cells(4).NumberFormat = "@"
            oSheet.Rows(3).Cells(4).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(4).Font.Bold = True
            oSheet.Rows(3).Cells(4).WrapText = True
            oSheet.Rows(3).Cells(4).ColumnWidth = 22

            oSheet.Rows(3).Cells(5).Value = "Дата" & vbLf & "завершения" & vbLf & "исполнения обязательств по УК"
            oSheet.Rows(3).Cells(5).NumberFormat = "@"
            oSheet.Rows(3).Cells(5).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(5).Font.Bold = True
            oSheet.Rows(3).Cells(5).WrapText = True
            oSheet.Rows(3).Cells(5).ColumnWidth = 12

            ' The column F header describes the OPER_COUNT values written into that column.
            oSheet.Rows(3).Cells(6).Value = "Количество" & vbLf & "операций по УК" & vbLf & "за период"
            oSheet.Rows(3).Cells(6).NumberFormat = "@"
            oSheet.Rows(3).Cells(6).HorizontalAlignment = 3
            oSheet.Rows(3).Cells(6).Font.Bold = True
            oSheet.Rows(3).Cells(6).WrapText = True
            oSheet.Rows(3).Cells(6).ColumnWidth = 25

            '========== Рамка =================
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(7).LineStyle = 1
            ' Borders 7 to 12 are the left, top, bottom, right, inside vertical and inside
            ' horizontal edges. LineStyle 1 is continuous, Weight 2 is thin, and -4105 is
            ' automatic colour. The box spans header row 3 through the last data row, so 10 rows
            ' give A3:F13.
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(7).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(7).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(7).Weight = 2

            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(8).LineStyle = 1
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(8).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(8).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(8).Weight = 2

            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(9).LineStyle = 1
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(9).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(9).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(9).Weight = 2

            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(10).LineStyle = 1
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(10).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(10).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(10).Weight = 2

            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(11).LineStyle = 1
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(11).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(11).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(11).Weight = 2

            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(12).LineStyle = 1
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(12).ColorIndex = -4105
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(12).TintAndShade = 0
            oSheet.Range("A" & (IrowSTR - 1).ToString, "F" & (DS_local.Tables(0).Rows.Count + IrowSTR - 1).ToString).Borders(12).Weight = 2
            '==================================================

            oExcel.Visible = True

        Catch ex As Exception
            ' Any failure while querying or building the sheet shows the full exception text, and
            ' then closes Excel through VK.QuitExcel if it was started.
            MsgError("Ошибка при выполнении хранимой процедуры PS_RPT_PS_WORK." & vbNewLine & ex.ToString, Me.Text)
            If oExcel IsNot Nothing Then VK.QuitExcel(oExcel)
            ' Finally still runs after this Exit Sub, so the culture and the connection are
            ' handled on the error path too.
            Exit Sub
        Finally
            ' Restored unconditionally because prevCulture was captured before the Try. This
            ' covers the early exits that happen before the en-US switch.
            Thread.CurrentThread.CurrentCulture = prevCulture
            ' Runs on every exit from the Try, including the paths for no rows, no Excel, too many
            ' rows and errors.
            gConString.Close()

        End Try

    End Sub
End Class
