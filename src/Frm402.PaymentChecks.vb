' Checks the payment data of each bank selected in a grid before a report is built. For every
' selected bank it calls a fixed series of SQL Server stored procedures and writes each payment
' they return into a plain-text protocol. All procedures take the same bank id, user UID, year and
' month, and each returns the payments that break one rule; any nonempty result marks the run as
' failed. The method relies on state declared outside it: the bank grid and its column layout, the
' period strings, the shared connection object, the command timeout and the protocol folder. Order
' matters: the file is opened before the loop, the one DataSet is cleared before every fill, the
' connection is closed in Finally, the file is closed after the Try, and only then is Notepad
' started on it.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports BCCAS
Imports BCCAS.Utils
Imports Ini
Imports ClosedXML.Excel

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the F402 check procedures for each bank marked in grdBANKS for the period sYear/sMonth
    ''' and writes every returned payment to F402WARN.TXT in gPathProtokol. Returns True if at least
    ''' one check returned a row for any marked bank, or if a check failed. Which checks run depends on the period.
    ''' </summary>
    Private Function ErrorForEdit() As Boolean
        ' One DataSet serves every check and every bank. Each procedure refills its first table,
        ' and the Clear before every Fill means that table holds only the rows of the check that
        ' ran last.
        Dim ds As New DataSet

        ' Starts False and is only ever set to True below. Once any check for any bank returns a
        ' row, the result stays True for the rest of the run. With no marked bank, or no rows from
        ' any check, it stays False.
        ErrorForEdit = False

        ' iBANK_ID is the grid row index during the loop and later receives Shell's return value.
        ' i indexes result rows and is reused by every record loop.
        Dim iBANK_ID As Integer, i As Integer
        ' FreeFile returns the next unused file number for the Visual Basic file functions. f then
        ' identifies the protocol in every Print call and in FileClose.
        Dim f As Integer = FreeFile()
        Dim sPath As String

        ' Ensures sPath ends in a backslash before the file name is appended. With gPathProtokol
        ' "C:\Prot" the test sees "t", so sPath becomes "C:\Prot\". With "C:\Prot\" it sees "\"
        ' and the value is kept. An empty or all-blank gPathProtokol gives Mid a start position of
        ' 0, which raises an exception before the file is opened and outside the Try block.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sPath = gPathProtokol & "\"
        Else
            sPath = gPathProtokol
        End If

        ' OpenMode.Output creates the file or truncates an existing one. Each run therefore
        ' replaces the previous run's protocol instead of appending to it.
        FileOpen(f, sPath & "F402WARN.TXT", OpenMode.Output)
        ' Print adds no line break of its own, so each line break is written at the start of the
        ' following text. That is why this header ends with vbCrLf and every later record line
        ' begins with one. The title printed next therefore starts on its own line directly after
        ' the path.
        Print(f, sPath & "F402WARN.TXT" & vbCrLf)
        Print(f, "Протокол формирования отчёта 0409402")
        ' Only the bank loop is guarded. An exception in any check stops all remaining checks and
        ' banks. The file is still closed, the result is set to True and Notepad opens, so the
        ' protocol then covers only the checks
        ' completed before the failure. A failure to open the file is not caught here and reaches
        ' the caller.
        Try
            ' Grid rows 0 through lngBANKSCount - 1 are visited. With a count of 0 the body never
            ' runs, and the protocol holds only its two header lines.
            For iBANK_ID = 0 To lngBANKSCount - 1
                ' Column positions are looked up by name through TSGrids.GetColNumberByName on
                ' every access, so the code does not depend on the grid's column order. The MARK
                ' cell is converted with CBool; a value that cannot convert raises an exception,
                ' which the Catch reports as a failed run. Unmarked rows run no checks and write
                ' nothing.
                If CBool(grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                    Print(f, vbCrLf & _
                     "======================================================================================")
                    ' Banner for this bank: its NAMEB grid value in quotes, then its REGNB value
                    ' on the next line. Every marked bank gets this banner even when none of its
                    ' checks return rows, so the protocol shows each bank that was checked.
                    Print(f, "" & vbCrLf & "    ПРОТОКОЛ ДЛЯ БАНКА / ФИЛИАЛА БАНКА """ & grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMEB")) & """")
                    Print(f, "" & vbCrLf & "                        " & "Рег.ном./пор.ном.: " & grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REGNB")))
                    Print(f, vbCrLf & _
                     "======================================================================================")

                    ' Each check builds its own adapter around an EXECUTE of one stored procedure
                    ' with four named arguments. BANK_ID, YEAR and MONTH are bound as parameters
                    ' below, and the UID is formatted into the command text. Because gConString is
                    ' closed in Finally, it is a connection object shared by all adapters, not a
                    ' connection string. Fill opens it if it is closed and closes it again after
                    ' reading.
                    Dim Adapter As New SqlDataAdapter( _
                      "EXECUTE F402_CHECK_IN_PART" & " @BANK_ID = @BANK_ID" & _
                                                    ", @UID     = " & Current.User.UID.ToString & _
                                                    ", @YEAR    = @YEAR" & _
                                                    ", @MONTH   = @MONTH", gConString)
                    ' The bank id is passed through ToString, so AddWithValue infers a text
                    ' parameter type from it. The same three parameter lines are repeated for
                    ' every check below, so a change to how the bank, year or month is passed must
                    ' be made in each of them.
                    Adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    ' sYear and sMonth are the form's report period. The same two values also
                    ' drive the date tests that decide which of the later checks run.
                    Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                    ' Fill appends rows to an existing table instead of replacing them. Without
                    ' this Clear, the previous check's rows would stay in Tables(0), be counted
                    ' again and be printed under the wrong heading. Clear removes the rows but
                    ' keeps the table, so columns from earlier result sets stay in its schema
                    ' alongside the new ones.
                    ds.Clear()
                    ' The timeout applies to each procedure call on its own, not to the whole run.
                    ' A run over several marked banks can therefore take many times this limit in
                    ' total.
                    Adapter.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Only Tables(0) is read afterwards. Any further result sets a procedure
                    ' returns land in other tables and are ignored.
                    Adapter.Fill(ds)

                    ' The row count alone decides the result; the printed fields are only for the
                    ' user. An empty result writes nothing, not even the heading, so the protocol
                    ' lists only the checks that found something.
                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        Print(f, vbCrLf & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНОСТРАННЫЙ КОНТРАГЕНТ ")
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        ' The record loop reads each row by column name. The procedure must return
                        ' every column named here, or Item raises an ArgumentException, the run
                        ' stops and the Catch reports it. The blocks below follow this same layout
                        ' and differ only in heading, printed columns and closing line.
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                            Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                            Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                            Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                            Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                            Print(f, vbCrLf & "Код вида операции          : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                            Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                            ' D_VAL is formatted as day, month and four-digit year separated by
                            ' dots, with day and month padded to two digits. The other fields are
                            ' concatenated in their default text form.
                            Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                            Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                            Print(f, vbCrLf & _
                             "======================================================================================")
                        Next i
                        ' The closing count line also states that these clients' payments will be
                        ' left out of the report. It ends without vbCrLf, so the next section's
                        ' leading vbCrLf starts a new line.
                        Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count) & _
                          ", платежи данных Клиентов Банка не будут включены в отчёт.")
                    End If

                    ' Builds the period's first day as day.month.year text; for example, sMonth
                    ' "03" and sYear "2011" give "01.03.2011". This value and a fixed boundary are
                    ' both passed through FormatDateForEqual, and the check runs only when the
                    ' period's value compares below that of "01.07.2011". Every period-dependent
                    ' check in this loop uses the same pattern, each with its own boundary and its
                    ' own direction, either < or >=.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2011") Then

                        ' Inside this gate, any rows returned count as failures in the same way as
                        ' the unconditional checks. Its closing line warns that these payments
                        ' will lack the non-resident bank note.
                        Dim AdapterF402_CHECK_IN_PART_BANKS As New SqlDataAdapter( _
                          "EXECUTE F402_CHECK_IN_PART_BANKS" & " @BANK_ID = @BANK_ID" & _
                                                        ", @UID     = " & Current.User.UID.ToString & _
                                                        ", @YEAR    = @YEAR" & _
                                                        ", @MONTH   = @MONTH", gConString)
                        AdapterF402_CHECK_IN_PART_BANKS.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_CHECK_IN_PART_BANKS.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_CHECK_IN_PART_BANKS.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_CHECK_IN_PART_BANKS.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_CHECK_IN_PART_BANKS.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            Print(f, vbCrLf & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНФОРМАЦИЯ О БАНКЕ ИНОСТРАННОГО КОНТРАГЕНТА ")
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                                Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                 "======================================================================================")
                            Next i
                            ' Like the first check, this one adds a sentence to its count line
                            ' about what the report will lack for these payments.
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count) & _
                              ", у данных платежей будет отсутствовать ""Примечание - банк-нерезидент""." & "")
                        End If
                    End If

                    ' Runs for every period. The heading names payment directions 3 or 4 with a
                    ' currency code other than 643, but the matching is done inside the procedure;
                    ' nothing here filters rows.
                    Dim AdapterF402_CHECK_KOD_VAL_AND_DIRECTION As New SqlDataAdapter( _
                                          "EXECUTE F402_CHECK_KOD_VAL_AND_DIRECTION" & " @BANK_ID = @BANK_ID" & _
                                                        ", @UID     = " & Current.User.UID.ToString & _
                                                        ", @YEAR    = @YEAR" & _
                                                        ", @MONTH   = @MONTH", gConString)
                    AdapterF402_CHECK_KOD_VAL_AND_DIRECTION.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    AdapterF402_CHECK_KOD_VAL_AND_DIRECTION.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    AdapterF402_CHECK_KOD_VAL_AND_DIRECTION.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                    ' Cleared again before this fill. Depending on the period, the rows being
                    ' removed come either from F402_CHECK_IN_PART or from
                    ' F402_CHECK_IN_PART_BANKS.
                    ds.Clear()
                    AdapterF402_CHECK_KOD_VAL_AND_DIRECTION.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterF402_CHECK_KOD_VAL_AND_DIRECTION.Fill(ds)

                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        Print(f, vbCrLf & _
                            "    СПИСОК ПЛАТЕЖЕЙ С НАПРАВЛЕНИЕМ ПЛАТЕЖА 3 ИЛИ 4 И КОДОМ ВАЛЮТЫ <> 643")
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                            Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                            Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                            Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                            Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                            Print(f, vbCrLf & "Код вида операции          : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                            Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                            Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                            Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                            Print(f, vbCrLf & _
                             "======================================================================================")
                        Next i
                        ' A plain count line. Only the IN_PART, IN_PART_BANKS,
                        ' PRIM_IN_PART_BANK_USLUG and PRIM_KODS blocks add a sentence about what
                        ' the report will omit or lack.
                        Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                    End If

                    ' Runs for every period. Its rows also carry NAMEP and KODS, the counterparty
                    ' name and country code, so its record lines use a wider label column than the
                    ' blocks before it.
                    Dim AdapterF402_KODS As New SqlDataAdapter( _
                                         "EXECUTE F402_CHECK_KODS_IN_PART" & " @BANK_ID = @BANK_ID" & _
                                                       ", @UID     = " & Current.User.UID.ToString & _
                                                       ", @YEAR    = @YEAR" & _
                                                       ", @MONTH   = @MONTH", gConString)
                    AdapterF402_KODS.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    AdapterF402_KODS.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    AdapterF402_KODS.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                    ds.Clear()
                    AdapterF402_KODS.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterF402_KODS.Fill(ds)

                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        Print(f, vbCrLf & _
                            "    СПИСОК ПЛАТЕЖЕЙ С КОДОМ СТРАНЫ НЕРЕЗИДЕНТА = 643")
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Print(f, vbCrLf & "Клиент банка                        : " & ds.Tables(0).Rows(i).Item("NAMER"))
                            Print(f, vbCrLf & "№ ПС                                : " & ds.Tables(0).Rows(i).Item("N_PS"))
                            Print(f, vbCrLf & "№ п/п платежа                       : " & ds.Tables(0).Rows(i).Item("NPP"))
                            Print(f, vbCrLf & "Код вида валютной операции          : " & ds.Tables(0).Rows(i).Item("KODOP"))
                            Print(f, vbCrLf & "Иностранный Контрагент              : " & ds.Tables(0).Rows(i).Item("NAMEP"))
                            Print(f, vbCrLf & "Код страны Иностранного Контрагента : " & ds.Tables(0).Rows(i).Item("KODS"))
                            Print(f, vbCrLf & "Код вида работ, услуг...            : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                            Print(f, vbCrLf & "Код вида операции                   : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                            Print(f, vbCrLf & "Направление платежа                 : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                            Print(f, vbCrLf & "Дата валютирования                  : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(f, vbCrLf & "Код валюты платежа                  : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                            Print(f, vbCrLf & "Сумма платежа                       : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                            Print(f, vbCrLf & _
                             "======================================================================================")
                        Next i
                        Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                    End If

                    ' F402_CHECK_PRIM_USLUG and the F402_CHECK_PRIM_USLUG_NOT_FILL check that
                    ' follows are a pair. According to their headings, the first lists payments at
                    ' or above the value threshold whose purpose/goods field is empty, and the
                    ' second lists payments below it whose field is filled. Both run for every
                    ' period, and both count toward the result.
                    Dim AdapterF402_CHECK_PRIM_USLUG As New SqlDataAdapter( _
                                          "EXECUTE F402_CHECK_PRIM_USLUG" & " @BANK_ID = @BANK_ID" & _
                                                        ", @UID     = " & Current.User.UID.ToString & _
                                                        ", @YEAR    = @YEAR" & _
                                                        ", @MONTH   = @MONTH", gConString)
                    AdapterF402_CHECK_PRIM_USLUG.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    AdapterF402_CHECK_PRIM_USLUG.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    AdapterF402_CHECK_PRIM_USLUG.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                    ds.Clear()
                    AdapterF402_CHECK_PRIM_USLUG.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterF402_CHECK_PRIM_USLUG.Fill(ds)

                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        Print(f, vbCrLf & _
                                  "    СПИСОК ПЛАТЕЖЕЙ С НЕЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА")
                        Print(f, vbCrLf & _
                                  "    ПРИ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(f, vbCrLf & _
                                    "(сумма платежа в валюте корреспондентского счета превышает (равна) установленный")
                        Print(f, vbCrLf & _
                                    "стоимостный порог значения)")
                        Print(f, vbCrLf & _
                         "======================================================================================")

                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                            Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                            Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                            Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                            Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                            ' The F402_KODOP line is added only for periods from "01.01.2013" on,
                            ' using the same FormatDateForEqual comparison. The test reads only
                            ' form state, so it gives the same answer for every row and is simply
                            ' repeated per row. For earlier periods the result need not contain
                            ' that column, because Item never asks for it.
                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                Print(f, vbCrLf & "Код вида операции   : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                            End If
                            Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                            Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                            Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                            Print(f, vbCrLf & _
                             "======================================================================================")
                        Next i
                        Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                    End If

                    ' Runs for every period, right after its paired threshold check. It uses the
                    ' same record layout, including the conditional F402_KODOP line.
                    Dim AdapterF402_CHECK_PRIM_USLUG_NOT_FILL As New SqlDataAdapter( _
                                          "EXECUTE F402_CHECK_PRIM_USLUG_NOT_FILL" & " @BANK_ID = @BANK_ID" & _
                                                        ", @UID     = " & Current.User.UID.ToString & _
                                                        ", @YEAR    = @YEAR" & _
                                                        ", @MONTH   = @MONTH", gConString)
                    AdapterF402_CHECK_PRIM_USLUG_NOT_FILL.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    AdapterF402_CHECK_PRIM_USLUG_NOT_FILL.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    AdapterF402_CHECK_PRIM_USLUG_NOT_FILL.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                    ds.Clear()
                    AdapterF402_CHECK_PRIM_USLUG_NOT_FILL.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterF402_CHECK_PRIM_USLUG_NOT_FILL.Fill(ds)

                    If ds.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        Print(f, vbCrLf & _
                            "    СПИСОК ПЛАТЕЖЕЙ С ЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА ")
                        Print(f, vbCrLf & _
                            "    ПРИ НЕ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(f, vbCrLf & _
                            "(сумма платежа в валюте корреспондентского счета не превышает (не равна) установленный")
                        Print(f, vbCrLf & _
                            "стоимостный порог значения)")
                        Print(f, vbCrLf & _
                         "======================================================================================")
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                            Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                            Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                            Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                            Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                            ' Same period rule as in the previous block: the operation code line
                            ' appears only from "01.01.2013" on.
                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                Print(f, vbCrLf & "Код вида операции   : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                            End If
                            Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                            Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                            Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                            Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                            Print(f, vbCrLf & _
                             "======================================================================================")
                        Next i
                        Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                    End If


                    ' Exactly one of the two client-identifier checks runs per bank.
                    ' F402_CHECK_OKPO runs for periods below the "01.01.2010" boundary, and
                    ' F402_CHECK_INN runs in the Else branch for all others. Their records print
                    ' OKPOR or INN right after the client name, so the offending value is visible.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        Dim AdapterF402_OKPO As New SqlDataAdapter( _
                                            "EXECUTE F402_CHECK_OKPO" & " @BANK_ID = @BANK_ID" & _
                                                          ", @UID     = " & Current.User.UID.ToString & _
                                                          ", @YEAR    = @YEAR" & _
                                                          ", @MONTH   = @MONTH", gConString)
                        AdapterF402_OKPO.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_OKPO.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_OKPO.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_OKPO.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_OKPO.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            ' The heading describes an OKPO length other than 8 or 0 characters.
                            ' The length test itself happens inside the procedure.
                            Print(f, vbCrLf & _
                                "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У КЛИЕНТА БАНКА ОКПО <> 8 И ОКПО <> 0 СИМВОЛОВ ")
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                Print(f, vbCrLf & "ОКПО Клиента банка         : " & ds.Tables(0).Rows(i).Item("OKPOR"))
                                Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                                Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                 "======================================================================================")
                            Next i
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                        End If
                    Else


                        Dim AdapterF402_INN As New SqlDataAdapter( _
                                              "EXECUTE F402_CHECK_INN" & " @BANK_ID = @BANK_ID" & _
                                                            ", @UID     = " & Current.User.UID.ToString & _
                                                            ", @YEAR    = @YEAR" & _
                                                            ", @MONTH   = @MONTH", gConString)
                        AdapterF402_INN.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_INN.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_INN.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_INN.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_INN.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            ' The heading describes a client INN that is missing or not 10
                            ' characters long. As with OKPO, the test happens inside the
                            ' procedure.
                            Print(f, vbCrLf & _
                                "    СПИСОК ПЛАТЕЖЕЙ КЛИЕНТА БАНКА, У КОТОРОГО ИНН ОТСУТСТВУЕТ ИЛИ НЕ РАВЕН 10 СИМВОЛАМ ")
                            Print(f, vbCrLf & _
                             "======================================================================================")
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка               : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                Print(f, vbCrLf & "ИНН Клиента банка          : " & ds.Tables(0).Rows(i).Item("INN"))
                                Print(f, vbCrLf & "№ ПС                       : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа              : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида работ, услуг...   : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                                Print(f, vbCrLf & "Код вида операции          : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                                Print(f, vbCrLf & "Направление платежа        : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования         : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа         : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа              : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                 "======================================================================================")
                            Next i
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                        End If
                    End If

                    ' Uses the same "01.01.2010" boundary as the OKPO/INN split but is a separate
                    ' If. Periods below it run both F402_CHECK_OKPO and F402_CHECK_BIK; all other
                    ' periods run neither.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        Dim AdapterF402_BIK As New SqlDataAdapter( _
                                             "EXECUTE F402_CHECK_BIK" & " @BANK_ID = @BANK_ID" & _
                                                           ", @UID     = " & Current.User.UID.ToString & _
                                                           ", @YEAR    = @YEAR" & _
                                                           ", @MONTH   = @MONTH", gConString)
                        AdapterF402_BIK.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_BIK.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_BIK.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_BIK.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_BIK.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "=============================================================================================="
                             )
                            Print(f, vbCrLf & _
                                "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У ИНОСТРАННОГО КОНТРАГЕНТА НЕ ЗАПОЛНЕН БИК УПОЛНОМОЧЕННОГО БАНКА"
                                )
                            Print(f, vbCrLf & _
                             "=============================================================================================="
                             )
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка                                 : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                ' NAMEB here is a column of this procedure's result, separate from
                                ' the grid column of the same name used in the bank banner.
                                Print(f, vbCrLf & "Наименование Банка  иностранного контрагента : " & ds.Tables(0).Rows(i).Item("NAMEB"))
                                Print(f, vbCrLf & "№ ПС                                         : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа                                : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции                   : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида работ, услуг...                     : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                                Print(f, vbCrLf & "Код вида операции                            : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                                Print(f, vbCrLf & "Направление платежа                          : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа                           : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа                                : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                 "======================================================================================")
                            Next i
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count))
                        End If
                    End If

                    ' Runs from the "01.01.2011" boundary on. If FormatDateForEqual orders periods
                    ' chronologically, a period such as month 03 of 2011 runs both this check and
                    ' F402_CHECK_IN_PART_BANKS, since it lies between the two boundaries.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2011") Then
                        Dim AdapterF402_PRIM_BANKS As New SqlDataAdapter( _
                                         "EXECUTE F402_CHECK_PRIM_IN_PART_BANK_USLUG" & " @BANK_ID = @BANK_ID" & _
                                                       ", @UID     = " & Current.User.UID.ToString & _
                                                       ", @YEAR    = @YEAR" & _
                                                       ", @MONTH   = @MONTH", gConString)
                        AdapterF402_PRIM_BANKS.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_PRIM_BANKS.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_PRIM_BANKS.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_PRIM_BANKS.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_PRIM_BANKS.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "=================================================================================================================="
                             )
                            Print(f, vbCrLf & _
                                "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕНО НАИМЕНОВАНИЕ ИНОСТРАННОГО БАНКА, ОБСЛУЖИВАЮЩЕГО КОНТРАГЕНТА-НЕРЕЗИДЕНТА"
                                )
                            Print(f, vbCrLf & _
                             "=================================================================================================================="
                             )
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка                                 : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                Print(f, vbCrLf & "Наименование иностранного банка, обслуживающего контрагента-нерезидента : " & ds.Tables(0).Rows(i).Item("PRIM_IN_PART_BANK_USLUG"))
                                Print(f, vbCrLf & "№ ПС                                         : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа                                : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции                   : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида работ, услуг...                     : " & ds.Tables(0).Rows(i).Item("VID_USLUG"))
                                Print(f, vbCrLf & "Направление платежа                          : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа                           : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа                                : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                      "==================================================================================================================")
                            Next i
                            ' The closing line warns that these payments will lack the note naming
                            ' the foreign bank that serves the non-resident counterparty.
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count) & _
                             ", у данных платежей будет отсутствовать ""Примечание - наименование иностранного банка, обслуживающего контрагента-нерезидента""." & "" _
                                )
                        End If
                    End If

                    ' Runs from the "01.01.2012" boundary on. Counting the gates with
                    ' chronological ordering, a period from then on runs eight checks: the five
                    ' unconditional ones, F402_CHECK_INN, F402_CHECK_PRIM_IN_PART_BANK_USLUG and
                    ' this one. A period before "01.01.2010" also runs eight, with IN_PART_BANKS,
                    ' OKPO and BIK in place of the last three.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2012") Then
                        Dim AdapterF402_PRIM_KODS As New SqlDataAdapter( _
                                         "EXECUTE F402_CHECK_PRIM_KODS" & " @BANK_ID = @BANK_ID" & _
                                                       ", @UID     = " & Current.User.UID.ToString & _
                                                       ", @YEAR    = @YEAR" & _
                                                       ", @MONTH   = @MONTH", gConString)
                        AdapterF402_PRIM_KODS.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(iBANK_ID, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        AdapterF402_PRIM_KODS.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                        AdapterF402_PRIM_KODS.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))

                        ds.Clear()
                        AdapterF402_PRIM_KODS.SelectCommand.CommandTimeout = gCommandTimeout
                        AdapterF402_PRIM_KODS.Fill(ds)

                        If ds.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(f, vbCrLf & _
                             "=================================================================================================================="
                             )
                            Print(f, vbCrLf & _
                                "  СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕН КОД СТРАНЫ, НА ТЕРРИТОРИИ КОТОРОЙ ОСУЩЕСТВЛЯЛАСЬ ПОКУПКА (ПРОДАЖА) ТОВАРА"
                                )
                            Print(f, vbCrLf & _
                             "=================================================================================================================="
                             )
                            For i = 0 To ds.Tables(0).Rows.Count - 1
                                Print(f, vbCrLf & "Клиент банка                                 : " & ds.Tables(0).Rows(i).Item("NAMER"))
                                ' PRIM_KODS is printed right after the client name, so the missing
                                ' country code is shown first.
                                Print(f, vbCrLf & "Код страны, на территории которой осуществлялась покупка (продажа) товара : " & ds.Tables(0).Rows(i).Item("PRIM_KODS"))
                                Print(f, vbCrLf & "№ ПС                                         : " & ds.Tables(0).Rows(i).Item("N_PS"))
                                Print(f, vbCrLf & "№ п/п платежа                                : " & ds.Tables(0).Rows(i).Item("NPP"))
                                Print(f, vbCrLf & "Код вида валютной операции                   : " & ds.Tables(0).Rows(i).Item("KODOP"))
                                Print(f, vbCrLf & "Код вида операции                            : " & ds.Tables(0).Rows(i).Item("F402_KODOP"))
                                Print(f, vbCrLf & "Направление платежа                          : " & ds.Tables(0).Rows(i).Item("VID_DIRECTION"))
                                Print(f, vbCrLf & "Дата валютирования                           : " & Format(ds.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy"))
                                Print(f, vbCrLf & "Код валюты платежа                           : " & ds.Tables(0).Rows(i).Item("KOD_VAL"))
                                Print(f, vbCrLf & "Сумма платежа                                : " & ds.Tables(0).Rows(i).Item("SUM_VAL"))
                                Print(f, vbCrLf & _
                                 "==================================================================================================================")
                            Next i
                            ' The closing line warns that these payments will lack the note giving
                            ' the country where the goods were bought or sold.
                            Print(f, vbCrLf & "Количество платежей - " & CStr(ds.Tables(0).Rows.Count) & _
                             ", у данных платежей будет отсутствовать ""Примечание - код страны, на территории которой осуществлялась покупка (продажа) товара"".")
                        End If
                    End If
                End If
            Next iBANK_ID
        Catch ex As Exception
            ' ex.ToString shows the exception type, message and stack trace. The function then
            ' returns True, since not every check was completed.
            MsgBox("Ошибка при контроле информации." & vbNewLine & ex.ToString())
            ' The message box is shown before Notepad opens. From the return value alone, the
            ' caller cannot tell whether rows were found or a check failed.
            ErrorForEdit = True
        Finally
            ' Fill opens and closes the connection itself when it starts closed. This Close
            ' matters when the connection was already open on entry, because Fill then leaves it
            ' open.
            gConString.Close()
        End Try

        ' Called after the Try, so the file is closed whether or not a check failed, and before
        ' Notepad opens it, so Notepad sees the complete text.
        FileClose(f)
        ' Notepad starts only when something needs attention. A run with no rows and no error
        ' closes the file silently and returns False.
        If ErrorForEdit Then
            ' Shell returns the process id of the started program, which is stored in the
            ' now-unused loop variable and not read again. NormalNoFocus shows Notepad without
            ' taking focus from the form. The path is appended to the command line as it stands.
            iBANK_ID = Shell("notepad.exe " & sPath & "F402WARN.TXT", AppWinStyle.NormalNoFocus)
        End If
    End Function


End Class
