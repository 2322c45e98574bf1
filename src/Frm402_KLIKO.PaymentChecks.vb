' Runs a series of server-side validation queries over the payments of every bank row the user has
' marked in the grid, for the chosen reporting year and month, and writes a plain-text warning
' protocol that lists each offending payment. CreateF402CheckAdapter builds each query from a
' procedure name, the bank id, the current user id and the shared sYear and sMonth fields, so
' those fields must be set before ErrorForEdit is called. ErrorForEdit walks the grid and runs the
' checks for each bank in a fixed order. Several checks are switched on or off by comparing the
' period with cutoff dates. It returns True when any check found rows, and only then opens the
' protocol in Notepad.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports BCCAS
Imports System.Web

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a data adapter whose select text executes the named stored procedure with four named
    ''' arguments. procName is joined into the command text directly, while the four values go
    ''' through command parameters. Every check in ErrorForEdit shares this parameter set, so a
    ''' procedure that expects other arguments cannot be called through this helper.
    ''' </summary>
    Private Function CreateF402CheckAdapter(ByVal procName As String, ByVal bankId As String) As SqlClient.SqlDataAdapter
        ' Each procedure parameter is bound to a command parameter of the same name. For procName
        ' "F402_CHECK_INN" the text reads EXECUTE F402_CHECK_INN @BANK_ID = @BANK_ID, @UID = @UID,
        ' @YEAR = @YEAR, @MONTH = @MONTH.
        Dim adapter As New SqlClient.SqlDataAdapter( _
                "EXECUTE " & procName & _
                " @BANK_ID = @BANK_ID, @UID = @UID, @YEAR = @YEAR, @MONTH = @MONTH", gConString)
        adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", bankId)
        ' The user id is read when the adapter is built, so each check carries the user who is
        ' current at the moment it runs.
        adapter.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' The shared period fields are trimmed before binding, so a padded value such as " 2011"
        ' reaches the server as "2011". AddWithValue with these string values sends them as text
        ' parameters, not numbers.
        adapter.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
        adapter.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))
        ' The adapter is returned unfilled; the caller sets the command timeout and calls Fill
        ' itself.
        Return adapter
    End Function

    ''' <summary>
    ''' Returns True when at least one check for at least one marked bank returned rows, and False
    ''' otherwise, including when no bank is marked. The function name serves as the result variable
    ''' and is only ever changed from False to True, so a later check that finds nothing cannot
    ''' clear a flag set earlier. The protocol file is recreated on every call, even when nothing is
    ''' found.
    ''' </summary>
    Private Function ErrorForEdit() As Boolean
        '279 zav 20512
        Dim FF, i, j As Integer
        ' One DataSet is reused for every check and every bank. It is cleared before each Fill so
        ' that the row count read afterwards belongs to the current check only.
        Dim ds As New DataSet()
        ' Reassigned for each check from CreateF402CheckAdapter, so every check gets a new adapter
        ' and command with its own parameters.
        Dim AdapterCheck As SqlClient.SqlDataAdapter
        ErrorForEdit = False

        ' FreeFile picks an unused file number for the VB file functions. The same number is used
        ' by every Print call and by FileClose at the end, so it must not be reassigned in
        ' between.
        FF = FreeFile()
        ' Declared before the Try so that the Shell call after the Try can still build the
        ' protocol path.
        Dim sTmp As String
        ' Takes the last character of the trimmed protocol folder and appends a backslash only
        ' when it is missing. For example, "C:\Proto" becomes "C:\Proto\" and "C:\Proto\" stays as
        ' it is, so the file name can be concatenated directly.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sTmp = gPathProtokol & "\"
        Else
            sTmp = gPathProtokol
        End If
        ' Output mode creates the file or truncates an existing one, so each run replaces the
        ' previous protocol instead of appending to it.
        FileOpen(FF, sTmp & "F402WARN.TXT", OpenMode.Output)
        ' Print writes no line terminator of its own. That is why nearly every later write starts
        ' with vbNewLine to begin a fresh line.
        Print(FF, sTmp & "F402WARN.TXT" & vbNewLine)
        Print(FF, "Протокол экспорта информации в программу подготовки отчётности KLIKO")
        ' The Try covers the whole bank loop. Any failure, such as a database error or a column
        ' missing from a result, stops all remaining checks and banks and shows a message.
        ' Execution then continues to the file close below, keeping whatever result had been set
        ' so far.
        Try
            ' Grid rows are addressed by index from 0 to lngBANKSCount - 1, and columns are
            ' located by name through GetColNumberByName. The grid's column order can therefore
            ' change without breaking these lookups, as long as the column names stay the same.
            For i = 0 To lngBANKSCount - 1
                ' Only rows whose MARK cell converts to True are checked. Unmarked banks produce
                ' neither a banner nor any query.
                If Convert.ToBoolean(grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "MARK"))) = True Then
                    ' Each marked bank gets a banner with its name and registration number before
                    ' its results. A banner with nothing under it means that bank passed every
                    ' check that ran for the period.
                    Print(FF, vbNewLine & "======================================================================================")
                    Print(FF, vbNewLine & "    ПРОТОКОЛ ДЛЯ БАНКА / ФИЛИАЛА БАНКА """ & grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "NAMEB")) & """")
                    Print(FF, vbNewLine & "                        Рег.ном./пор.ном.: " & grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "REGNB")))
                    Print(FF, vbNewLine & "======================================================================================")

                    ' First check, always run: payments that lack a foreign counterparty. The bank
                    ' id is read from the grid as text and passed as the @BANK_ID value.
                    AdapterCheck = CreateF402CheckAdapter("F402_CHECK_IN_PART", _
                            grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                    ' Clearing here also removes the rows left by the previous bank's last check,
                    ' because the same DataSet spans all banks.
                    ds.Clear()
                    ' The timeout is set on each new adapter's command before Fill, because
                    ' adapters from CreateF402CheckAdapter keep the default timeout.
                    AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Fill opens the connection if it is closed and closes it again afterward. It
                    ' places the procedure's first result set into Tables(0), which the code below
                    ' reads.
                    AdapterCheck.Fill(ds)
                    ' Any returned row counts as a finding. The block below prints a section
                    ' header, one entry per row, and then the row total.
                    If ds.Tables(0).Rows.Count > 0 Then
                        ' The flag is set before printing, so the result is True even if writing
                        ' the rows fails afterward.
                        ErrorForEdit = True
                        Print(FF, vbNewLine & "======================================================================================")
                        Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНОСТРАННЫЙ КОНТРАГЕНТ ")
                        Print(FF, vbNewLine & "======================================================================================")
                        ' Columns such as NAMER, N_PS, NPP, KODOP and SUM_VAL must be present in
                        ' the procedure's result. A missing column raises an exception, which ends
                        ' the whole run through the Catch.
                        For j = 0 To ds.Tables(0).Rows.Count - 1
                            Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                            Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                            Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                            Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                            Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                            Print(FF, vbNewLine & "Код вида операции          : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                            Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                            ' D_VAL is rendered as day.month.year with a four-digit year by the VB
                            ' Format function applied to the row value.
                            Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                            Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                            Print(FF, vbNewLine & "======================================================================================")
                        Next j
                        ' The closing line states that these clients' payments will be left out of
                        ' the report. This check only warns about the excluded data; nothing here
                        ' prevents the export.
                        Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count & _
                              ", платежи данных Клиентов Банка не будут включены в отчёт.")
                    End If

                    ' The period is written as the first day of the chosen month and compared
                    ' through FormatDateForEqual with a fixed cutoff. The bank-information check
                    ' runs only when the period compares strictly below that cutoff, so a period
                    ' equal to the cutoff skips it. Here sMonth and sYear are used untrimmed,
                    ' unlike in the query parameters.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2011") Then
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_IN_PART_BANKS", _
                                grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ' Clearing again is required because the rows of the first check would
                        ' otherwise still be counted.
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "======================================================================================")
                            Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНФОРМАЦИЯ О БАНКЕ ИНОСТРАННОГО КОНТРАГЕНТА ")
                            Print(FF, vbNewLine & "======================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                                Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "======================================================================================")
                            Next j
                            ' Unlike the first check, these payments stay in the report; as the
                            ' closing line says, they only lose the note about the non-resident
                            ' bank.
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count & _
                                  ", у данных платежей будет отсутствовать ""Примечание - банк-нерезидент"".")
                        End If
                    End If

                    ' Always run: payments whose direction is 3 or 4 while the currency code
                    ' differs from 643, as the section header states. The filtering itself is done
                    ' inside the procedure.
                    AdapterCheck = CreateF402CheckAdapter("F402_CHECK_KOD_VAL_AND_DIRECTION", _
                            grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                    ds.Clear()
                    AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterCheck.Fill(ds)
                    ' Same layout as the other checks, but the entries omit F402_KODOP, so the
                    ' result does not need that column.
                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(FF, vbNewLine & "======================================================================================")
                        Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С НАПРАВЛЕНИЕМ ПЛАТЕЖА 3 ИЛИ 4 И КОДОМ ВАЛЮТЫ <> 643")
                        Print(FF, vbNewLine & "======================================================================================")
                        For j = 0 To ds.Tables(0).Rows.Count - 1
                            Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                            Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                            Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                            Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                            Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                            Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                            Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                            Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                            Print(FF, vbNewLine & "======================================================================================")
                        Next j
                        ' This count line adds no text about consequences, so the protocol does
                        ' not say what happens to these payments.
                        Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                    End If

                    ' Always run: payments whose non-resident country code equals 643. The entries
                    ' also print the counterparty name NAMEP and the country code KODS, so the
                    ' result must carry those columns.
                    AdapterCheck = CreateF402CheckAdapter("F402_CHECK_KODS_IN_PART", _
                            grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                    ds.Clear()
                    AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterCheck.Fill(ds)
                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(FF, vbNewLine & "======================================================================================")
                        Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С КОДОМ СТРАНЫ НЕРЕЗИДЕНТА = 643")
                        Print(FF, vbNewLine & "======================================================================================")
                        For j = 0 To ds.Tables(0).Rows.Count - 1
                            Print(FF, vbNewLine & "Клиент банка                        : " & ds.Tables(0).Rows(j).Item("NAMER"))
                            Print(FF, vbNewLine & "№ ПС                                : " & ds.Tables(0).Rows(j).Item("N_PS"))
                            Print(FF, vbNewLine & "№ п/п платежа                       : " & ds.Tables(0).Rows(j).Item("NPP"))
                            Print(FF, vbNewLine & "Код вида валютной операции          : " & ds.Tables(0).Rows(j).Item("KODOP"))
                            Print(FF, vbNewLine & "Иностранный Контрагент              : " & ds.Tables(0).Rows(j).Item("NAMEP"))
                            Print(FF, vbNewLine & "Код страны Иностранного Контрагента : " & ds.Tables(0).Rows(j).Item("KODS"))
                            Print(FF, vbNewLine & "Код вида работ, услуг...            : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                            Print(FF, vbNewLine & "Код вида операции                   : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                            Print(FF, vbNewLine & "Направление платежа                 : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                            Print(FF, vbNewLine & "Дата валютирования                  : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(FF, vbNewLine & "Код валюты платежа                  : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                            Print(FF, vbNewLine & "Сумма платежа                       : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                            Print(FF, vbNewLine & "======================================================================================")
                        Next j
                        Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                    End If

                    '280 zav 23739
                    AdapterCheck = CreateF402CheckAdapter("F402_CHECK_PRIM_USLUG", _
                            grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                    ' Always run: payments whose purpose or short goods name is empty although the
                    ' amount reaches the value threshold, as the section header describes.
                    ds.Clear()
                    AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterCheck.Fill(ds)
                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(FF, vbNewLine & "======================================================================================")
                        Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С НЕЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА")
                        Print(FF, vbNewLine & "    ПРИ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(FF, vbNewLine & "(сумма платежа в валюте корреспондентского счета превышает (равна) установленный")
                        Print(FF, vbNewLine & "стоимостный порог значения)")
                        Print(FF, vbNewLine & "======================================================================================")
                        For j = 0 To ds.Tables(0).Rows.Count - 1
                            Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                            Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                            Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                            Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                            Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                            'zav 26408
                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                ' The operation-kind code is printed only for periods at or after
                                ' a later cutoff, so F402_KODOP is read only then. The test is
                                ' repeated for every row, although its outcome is the same for the
                                ' whole run.
                                Print(FF, vbNewLine & "Код вида операции   : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                            End If
                            Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                            Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                            Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                            Print(FF, vbNewLine & "======================================================================================")
                        Next j
                        ' A count line without consequence text, as in the other always-run checks
                        ' after the first.
                        Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                    End If

                    ' The mirror of the previous check: payments where the purpose field is filled
                    ' although the amount stays below the threshold.
                    AdapterCheck = CreateF402CheckAdapter("F402_CHECK_PRIM_USLUG_NOT_FILL", _
                           grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                    ds.Clear()
                    AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterCheck.Fill(ds)
                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(FF, vbNewLine & "======================================================================================")
                        Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С ЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА ")
                        Print(FF, vbNewLine & "    ПРИ НЕ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(FF, vbNewLine & "(сумма платежа в валюте корреспондентского счета не превышает (не равна) установленный")
                        Print(FF, vbNewLine & "стоимостный порог значения)")
                        Print(FF, vbNewLine & "======================================================================================")
                        For j = 0 To ds.Tables(0).Rows.Count - 1
                            Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                            Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                            Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                            Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                            Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                            'zav 26408
                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                ' Same period test as in the previous check, so both threshold
                                ' sections show the same fields for a given period.
                                Print(FF, vbNewLine & "Код вида операции   : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                            End If
                            Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                            Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                            Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                            Print(FF, vbNewLine & "======================================================================================")
                        Next j
                        Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                    End If

                    ' Exactly one of the two client-identifier checks runs for each bank. Periods
                    ' below this method's earliest cutoff get the OKPO length check, and all later
                    ' periods get the INN check. A period equal to the cutoff falls into the INN
                    ' branch, because the comparison is strict.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        ' Flags clients whose OKPO length is neither 8 nor 0, as the header
                        ' states. The entries include OKPOR, so that column must be in the result.
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_OKPO", _
                                grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "======================================================================================")
                            Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У КЛИЕНТА БАНКА ОКПО <> 8 И ОКПО <> 0 СИМВОЛОВ ")
                            Print(FF, vbNewLine & "======================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                ' The offending OKPO is printed next to the client so the reader
                                ' can see which value failed the length rule.
                                Print(FF, vbNewLine & "ОКПО Клиента банка         : " & ds.Tables(0).Rows(j).Item("OKPOR"))
                                Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                                Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "======================================================================================")
                            Next j
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                        End If
                    Else
                        ' Flags clients with no INN or with an INN whose length is not 10. The
                        ' entries print INN and F402_KODOP, so the result must carry both columns.
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_INN", _
                                      grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "======================================================================================")
                            Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ КЛИЕНТА БАНКА, У КОТОРОГО ИНН ОТСУТСТВУЕТ ИЛИ НЕ РАВЕН 10 СИМВОЛАМ ")
                            Print(FF, vbNewLine & "======================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка               : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                Print(FF, vbNewLine & "ИНН Клиента банка          : " & ds.Tables(0).Rows(j).Item("INN"))
                                Print(FF, vbNewLine & "№ ПС                       : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа              : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                                Print(FF, vbNewLine & "Код вида операции          : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                                Print(FF, vbNewLine & "Направление платежа        : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования         : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа         : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа              : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "======================================================================================")
                            Next j
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                        End If
                    End If

                    ' Uses the same cutoff as the identifier switch above, but has no alternative
                    ' branch. From that period on, no BIK check runs at all.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        ' Flags payments where the authorised bank's BIK is missing for the
                        ' foreign counterparty. The NAMEB printed below comes from the result row,
                        ' not from the grid column used in the bank banner.
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_BIK", _
                               grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "==============================================================================================")
                            Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У ИНОСТРАННОГО КОНТРАГЕНТА НЕ ЗАПОЛНЕН БИК УПОЛНОМОЧЕННОГО БАНКА")
                            Print(FF, vbNewLine & "==============================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка                                 : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                Print(FF, vbNewLine & "Наименование Банка  иностранного контрагента : " & ds.Tables(0).Rows(j).Item("NAMEB"))
                                Print(FF, vbNewLine & "№ ПС                                         : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа                                : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции                   : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида работ, услуг...                     : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                                Print(FF, vbNewLine & "Код вида операции                            : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                                Print(FF, vbNewLine & "Направление платежа                          : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа                           : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа                                : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "======================================================================================")
                            Next j
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count)
                        End If
                    End If

                    'zav 26409
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2011") Then
                        ' Runs only for periods at or after its own cutoff. That cutoff lies
                        ' before the one that ends the bank-information check, so periods between
                        ' the two run both checks.
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_PRIM_IN_PART_BANK_USLUG", _
                                grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "==================================================================================================================")
                            Print(FF, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕНО НАИМЕНОВАНИЕ ИНОСТРАННОГО БАНКА, ОБСЛУЖИВАЮЩЕГО КОНТРАГЕНТА-НЕРЕЗИДЕНТА")
                            Print(FF, vbNewLine & "==================================================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка                                 : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                Print(FF, vbNewLine & "Наименование иностранного банка, обслуживающего контрагента-нерезидента : " & ds.Tables(0).Rows(j).Item("PRIM_IN_PART_BANK_USLUG"))
                                Print(FF, vbNewLine & "№ ПС                                         : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа                                : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции                   : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида работ, услуг...                     : " & ds.Tables(0).Rows(j).Item("VID_USLUG"))
                                Print(FF, vbNewLine & "Направление платежа                          : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа                           : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа                                : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "==================================================================================================================")
                            Next j
                            ' As the closing line says, these payments remain in the report but
                            ' lack the note naming the non-resident's foreign bank.
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count & _
                                              ", у данных платежей будет отсутствовать ""Примечание - наименование иностранного банка, обслуживающего контрагента-нерезидента"".")
                        End If
                    End If
                    'zav 26408
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2012") Then
                        ' Runs only from its cutoff onward: payments that have no code for the
                        ' country where the goods were bought or sold. The entries print
                        ' PRIM_KODS, so the result must carry it.
                        AdapterCheck = CreateF402CheckAdapter("F402_CHECK_PRIM_KODS", _
                                grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString())
                        ds.Clear()
                        AdapterCheck.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterCheck.Fill(ds)
                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(FF, vbNewLine & "==================================================================================================================")
                            Print(FF, vbNewLine & "  СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕН КОД СТРАНЫ, НА ТЕРРИТОРИИ КОТОРОЙ ОСУЩЕСТВЛЯЛАСЬ ПОКУПКА (ПРОДАЖА) ТОВАРА")
                            Print(FF, vbNewLine & "==================================================================================================================")
                            For j = 0 To ds.Tables(0).Rows.Count - 1
                                Print(FF, vbNewLine & "Клиент банка                                 : " & ds.Tables(0).Rows(j).Item("NAMER"))
                                Print(FF, vbNewLine & "Код страны, на территории которой осуществлялась покупка (продажа) товара : " & ds.Tables(0).Rows(j).Item("PRIM_KODS"))
                                Print(FF, vbNewLine & "№ ПС                                         : " & ds.Tables(0).Rows(j).Item("N_PS"))
                                Print(FF, vbNewLine & "№ п/п платежа                                : " & ds.Tables(0).Rows(j).Item("NPP"))
                                Print(FF, vbNewLine & "Код вида валютной операции                   : " & ds.Tables(0).Rows(j).Item("KODOP"))
                                Print(FF, vbNewLine & "Код вида операции                            : " & ds.Tables(0).Rows(j).Item("F402_KODOP"))
                                Print(FF, vbNewLine & "Направление платежа                          : " & ds.Tables(0).Rows(j).Item("VID_DIRECTION"))
                                Print(FF, vbNewLine & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(j).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(FF, vbNewLine & "Код валюты платежа                           : " & ds.Tables(0).Rows(j).Item("KOD_VAL"))
                                Print(FF, vbNewLine & "Сумма платежа                                : " & ds.Tables(0).Rows(j).Item("SUM_VAL"))
                                Print(FF, vbNewLine & "==================================================================================================================")
                            Next j
                            ' As the closing line says, these payments stay in the report without
                            ' the country note.
                            Print(FF, vbNewLine & "Количество платежей - " & ds.Tables(0).Rows.Count & _
                                              ", у данных платежей будет отсутствовать ""Примечание - код страны, на территории которой осуществлялась покупка (продажа) товара"".")
                        End If
                    End If

                End If
            Next i
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, through ex.ToString().
            ' After the message the method still closes the file and may open Notepad if a finding
            ' was already recorded.
            MsgBox("Ошибка при контроле информации." & vbNewLine & ex.ToString())
            gConString.Close()
        End Try
        ' Runs after both normal completion and a caught exception. The file number is therefore
        ' released on both paths, and the protocol is written out before Notepad reads it.
        FileClose(FF)

        ' Notepad is opened only when some check found rows. A run with no findings leaves a
        ' protocol containing only headers and bank banners on disk without showing it.
        If ErrorForEdit = True Then
            ' Shell starts Notepad without taking focus and returns at once without waiting for
            ' the window to close. Its return value is stored in i, which the finished loop no
            ' longer uses.
            i = Shell("notepad.exe " & sTmp & "F402WARN.TXT", AppWinStyle.NormalNoFocus)
        End If
    End Function

End Class
