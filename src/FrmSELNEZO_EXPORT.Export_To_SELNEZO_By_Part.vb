' Builds the export for the resident chosen in cmbResidents as a numbered series of XML data and
' schema files, with a text protocol. Two stored-procedure checks gate the run: any row either
' returns is written to its own protocol file, shown to the user, and ends the method. If both
' pass and the INN is present, one unload timestamp and one file-name stem are fixed. Each loop
' pass then fetches one portion, logs it, writes it, and adds its row counts to running totals.
' State kept outside the method (the FSW/SW stream pair, strProtokolFileName, strFIX_DATETIME,
' dtFIX_DATETIME and strXmlFileName) links it with the protocol helpers. Option Strict Off allows
' the late-bound DataRow concatenations and IIf conversions used throughout.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Message

Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Export entry point. Two database checks run first, and each one can stop the export. If
    ''' neither stops it and the client has an INN, the method calls EXPORT_TO_SELNEZO_BY_PART
    ''' repeatedly. Each call that returns data produces one .obu file and one .obu.s file. The loop
    ''' stops at the first call that returns no exportable rows.
    ''' </summary>
    Private Sub Export_To_SELNEZO_By_Part()

        '------------------------------------------------------------------------------------------------
        '---------Проверим, вдруг существуют договора у УК, которые ссылаются более чем на один Контракт (Договор)

        '-- Надёжнее обычным DataSet
        Dim dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO As New DataSet
        ' Separate DataSet for the second check, so its Tables(0) holds only that procedure's
        ' first result set and never the rows from the first check.
        Dim dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO As New DataSet

        ' Row index shared by the listing loops of both checks. Only one check lists rows in a
        ' run, because whichever finds rows ends the method.
        Dim cn As Integer

        Dim daRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO As SqlClient.SqlDataAdapter
        Dim daRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO As SqlClient.SqlDataAdapter

        '---------Проверим, вдруг существуют договора у УК, которые ссылаются более чем на один Контракт (Договор)
        '---------Проверим, вдруг существуют УК с одинаковым номером УК ( ПС ) (есть в статистике)
        '------------------------------------------------------------------------------------------------

        Dim daEXPORT_TO_SELNEZO_BY_PART As SqlClient.SqlDataAdapter

        ' Full EXECUTE text for one portion. It is rebuilt on every pass because @FLAG_STAT and
        ' @FLAG_GTD_ERRORS depend on iCount.
        Dim strSQL As String

        ' Reset on each pass and set True when any table in the long test has rows. VER_DB,
        ' STAT_ASVKB_ALL, STAT_ASVKB_PS and GTD_ERRORS are not in that test, so a portion with
        ' rows only in those tables counts as empty and produces no file.
        Dim is_has_data As Boolean

        ' Row index for the per-table protocol listings inside the loop.
        Dim i As Integer

        ' Number of files written so far. It also acts as the first-pass flag: it stays 0 until
        ' the first portion with data starts the protocol.
        Dim iCount As Integer

        ' Running totals across all parts of one export, printed in the closing summary. On every
        ' file written, each adds the row count of its table.
        Dim iCountPS As Integer
        Dim iCountKredit As Integer
        Dim iCountObesp As Integer
        Dim iCountIsp As Integer
        Dim iCountConfirm As Integer
        Dim iCountVO As Integer
        Dim iCountRub As Integer
        Dim iCountOplata As Integer
        ' Sums the row counts of fifteen deleted-record tables, PS_DELETED through
        ' PS_IZMEN_ZADOL_DELETED. PS_MOD_DELETED, PS_PEREVOD_DELETED, OPLATA_VBK_DELETED and
        ' SPR_CONFIRM_VBK_DELETED are not added to it.
        Dim iCountDeleted As Integer

        ' Trimmed INN of the selected resident. It goes into every output file name and into the
        ' DataSet namespace.
        Dim strResidentINN As String

        ' Despite the names, these hold the full paths of the current part's data file and its
        ' schema file.
        Dim dsCommand As String
        Dim dsSchemaCommand As String

        ' Grouping state for the certificate listings. tmpCurrtID is the SPR_ID of the certificate
        ' being counted, and id is the number of its consecutive rows seen so far.
        Dim id As Integer
        Dim tmpCurrtID As Integer


        Try
            '------- Проверяем, вдруг договора у УК ( ПС ), которых перенесли из другого Банка (Филиала Банка), ссылаются на разные Контракт (Договор)
            daRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO  @BANK_ID      = " + Common.gBANK_ID.ToString + ",  @RESIDENT_ID  = " + cmbResidents.SelectedValue.ToString, Common.gConString)
            ' Lets the check run for up to Common.gCommandTimeout seconds instead of the command's
            ' default timeout.
            daRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.SelectCommand.CommandTimeout = Common.gCommandTimeout
            daRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Fill(dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO)

            ' Tables(0) is read with no table-count check. If the procedure returns no result set,
            ' this throws, and the outer Catch reports the error and ends the method.
            If dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count > 0 Then
                Try

                    ' A backslash is added only when the trimmed folder text lacks one. An empty
                    ' folder field gives Substring a start index of -1, which throws; the inner
                    ' Catch reports it and exits.
                    If tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\" Then
                        strProtokolFileName = tbPathProtocol.Text + "\" + "Подготовка информации для передачи Клиенту Банка (ИНН-" + tbINN.Text.Trim + ")_" + Format(Now, "yyyyMMddHHmmss") + ".TXT"
                    Else
                        strProtokolFileName = tbPathProtocol.Text + "Подготовка информации для передачи Клиенту Банка(ИНН-" + tbINN.Text.Trim + ")_" + Format(Now, "yyyyMMddHHmmss") + ".TXT"
                    End If

                    ' FileMode.Create truncates any protocol with the same name. The name ends
                    ' with a yyyyMMddHHmmss stamp, so a clash can only happen within one second.
                    ' The stream pair is assigned before any Write call below and is closed in the
                    ' Finally block.
                    FSW = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
                    ' On .NET Framework, Encoding.Default writes the protocol in the system ANSI
                    ' code page rather than UTF-8.
                    SW = New StreamWriter(FSW, System.Text.Encoding.Default)

                    ' Header of file path, product line, client name and generation time. The
                    ' second check repeats the same layout.
                    WriteRow(strProtokolFileName)
                    WriteLine()

                    WriteRow("Валютный контроль (АСВКБ)")
                    WriteEnter()
                    WriteRow("Протокол подготовки информации для передачи Клиенту Банка: " + cmbResidents.Text.Trim)
                    WriteRow("Дата : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                    WriteLine()
                    WriteEnter()

                    WriteRow("Внимание! По данному Клиенту Банка есть Контракты (Договоры), на которые ссылаются более одного действующего УК ( ПС ).")
                    WriteRow("          Исправьте некорректные ссылки УК ( ПС ) на Контракты (Договоры) и повторите передачу данных Клиенту Банка.")
                    WriteEnter()

                    WriteRow("Список действующих УК ( ПС ) с некорректной ссылкой на Контракт (Договор):")

                    ' One line per conflicting registration, giving its number, the contract
                    ' number and date, and the NAMEP column.
                    For cn = 0 To dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count - 1
                        WriteRow("УК ( ПС ) № " & dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("N_PS") & " ссылается на Контракт (Договор) № " _
                               & dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("N_KONTR") & " от " & dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_KONTR") _
                               & " с " & dsRESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("NAMEP"))
                    Next cn
                    WriteEnter()

                Catch ex As Exception
                    ' Exit Sub here still runs the Finally block first, so the footer is attempted
                    ' and the streams are closed before leaving.
                    Common.MsgError("Ошибка при подготовке протокола: " + ex.Message.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    ' Errors while writing the footer or closing the streams are swallowed, so a
                    ' partly written protocol still leads to the warning and OpenProtokol.
                    Try
                        WriteRow("Конец протокола : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                        WriteLine()

                        SW.Close()
                        FSW.Close()
                    Catch ex As Exception
                    End Try
                End Try

                '-- Сообщение на нарушение 13.08.2013
                MsgBox("По данному Клиенту Банка информация не может быть передана (см. Протокол подготовки информации для передачи Клиенту Банка).", MsgBoxStyle.Exclamation, "Сообщение")

                ' OpenProtokol runs only after the footer is written and both streams are closed.
                OpenProtokol()

                ' The export stops here. The second check, the INN check and the data loop do not
                ' run.
                Exit Sub
            End If
        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, unlike the ex.Message used
            ' for protocol errors above.
            Common.MsgError("Ошибка при выполнении процедуры RESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO: " & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        End Try
        '------- Проверяем, вдруг договора у УК ( ПС ), которых перенесли из другого Банка (Филиала Банка), ссылаются на разные Контракт (Договор)


        Try
            '------- Проверяем, вдруг в базе текущего банка существуют УК ( ПС ) с одинаковыми номерами
            daRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO  @BANK_ID      = " + Common.gBANK_ID.ToString + ",  @RESIDENT_ID  = " + cmbResidents.SelectedValue.ToString, Common.gConString)
            daRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.SelectCommand.CommandTimeout = Common.gCommandTimeout
            daRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Fill(dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO)

            If dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count > 0 Then
                Try

                    ' Same folder handling and naming rule as the first check. Both protocols can
                    ' never be produced in one run, because the first check exits before this one
                    ' starts whenever it finds rows.
                    If tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\" Then
                        strProtokolFileName = tbPathProtocol.Text + "\" + "Подготовка информации для передачи Клиенту Банка (ИНН-" + tbINN.Text.Trim + ")_" + Format(Now, "yyyyMMddHHmmss") + ".TXT"
                    Else
                        strProtokolFileName = tbPathProtocol.Text + "Подготовка информации для передачи Клиенту Банка(ИНН-" + tbINN.Text.Trim + ")_" + Format(Now, "yyyyMMddHHmmss") + ".TXT"
                    End If

                    FSW = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
                    SW = New StreamWriter(FSW, System.Text.Encoding.Default)

                    WriteRow(strProtokolFileName)
                    WriteLine()

                    WriteRow("Валютный контроль (АСВКБ)")
                    WriteEnter()
                    WriteRow("Протокол подготовки информации для передачи Клиенту Банка: " + cmbResidents.Text.Trim)
                    WriteRow("Дата : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                    WriteLine()
                    WriteEnter()

                    WriteRow("Внимание! По данному Клиенту Банка существуют УК ( ПС ) с одинаковым номером.")
                    WriteRow("          Проставьте неиспользуемым более УК ( ПС ) признак «УК ( ПС ) не используется. Есть другой (более новый) экземпляр УК ( ПС ), принятый на обслуживание» (через форму коррекции УК ( ПС )).")
                    WriteEnter()


                    WriteRow("Список конфликтных УК ( ПС ):")

                    For cn = 0 To dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count - 1
                        ' Builds one line per registration. Example: with D_OFORM_PEREVOD null,
                        ' D_PS set and D_CLOSE null, the line is the number, the "registered in
                        ' the current bank" phrase with D_PS as dd.MM.yyyy, then ", состоит на
                        ' учёте (открыт)".
                        Dim tmpStr As String = "УК ( ПС ) № " + dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("N_PS").ToString

                        ' When D_OFORM_PEREVOD has a value, D_PS is not printed. The line shows
                        ' that acceptance-for-servicing date instead.
                        If dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_OFORM_PEREVOD") Is DBNull.Value Then
                            If dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_PS") Is DBNull.Value Then
                                tmpStr = tmpStr + " поставлен на учёт (оформлен) в текущем Банке (филиале Банка)"
                            Else
                                ' The quoted dots in dd'.'MM'.'yyyy make the separator a literal
                                ' dot, whatever the current culture's date separator is.
                                tmpStr = tmpStr + " поставлен на учёт (оформлен) в текущем Банке (филиале Банка) " + CDate(dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_PS")).ToString("dd'.'MM'.'yyyy")
                            End If
                        Else
                            tmpStr = tmpStr + " , дата принятия на обслуживание - " + CDate(dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_OFORM_PEREVOD")).ToString("dd'.'MM'.'yyyy")
                        End If

                        If dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_CLOSE") Is DBNull.Value Then
                            tmpStr = tmpStr + " , состоит на учёте (открыт)"
                        Else
                            ' A closed registration gets its close date and the O_CLOSE reason in
                            ' quotes. DBNull.ToString gives an empty string, so a null reason
                            ' prints as "".
                            tmpStr = tmpStr + String.Format(" , дата снятия с учёта (закрытия) - {0:dd'.'MM'.'yyyy} , основание для снятия с учёта (закрытия) - ""{1}""", CDate(dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("D_CLOSE")), dsRESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(cn)("O_CLOSE").ToString)
                        End If

                        WriteRow(tmpStr)

                    Next cn
                    WriteEnter()
                Catch ex As Exception
                    Common.MsgError("Ошибка при подготовке протокола: " + ex.Message.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    Try
                        ' Same footer and silent close as for the first check. This Finally also
                        ' runs on the Exit Sub in the Catch above.
                        WriteRow("Конец протокола : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                        WriteLine()

                        SW.Close()
                        FSW.Close()
                    Catch ex As Exception
                    End Try
                End Try

                '-- Сообщение на нарушение 13.08.2013
                MsgBox("По данному Клиенту Банка информация не может быть передана (см. Протокол подготовки информации для передачи Клиенту Банка).", MsgBoxStyle.Exclamation, "Сообщение")

                OpenProtokol()

                ' Second gate stops here, so neither the INN check nor the data loop runs.
                Exit Sub
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка при выполнении процедуры RESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO: " & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        End Try
        '------- Проверяем, вдруг в базе текущего банка существуют УК ( ПС ) с одинаковыми номерами


        strResidentINN = CStr(Read_RESIDENTS_REKV_by_ID(CType(cmbResidents.SelectedValue, Int32), "INN"))
        strResidentINN = strResidentINN.Trim

        If strResidentINN = "" Then
            BCCAS.Message.Information("По данному Клиенту Банка информация не может быть передана - у Клиента Банка не указан ИНН.", "Сообщение")
            Exit Sub
        End If

        ' Spins with an empty body while the formatted current time still equals the value saved
        ' by the previous export. This way a new export does not send the same @D_UNLOAD_FIX as
        ' the one before it.
        While strFIX_DATETIME = Common.FormatDateForSQL2(Common.FormatDateForDDdotMMdotYYYY_HHMM(Now))
            'Стоим в задержке до изменения состояния часов, чтобы следующая выгрузка с параметрами выгрузки, была со следующими датой и временем.
        End While

        ' dtFIX_DATETIME is captured once and feeds both the SQL fix value and the file-name
        ' stamp, so every part of this export shares one moment. The SQL value passes through
        ' FormatDateForDDdotMMdotYYYY_HHMM first, while the file name uses the yyyyMMddHHmmss
        ' format.
        dtFIX_DATETIME = Now
        strFIX_DATETIME = Common.FormatDateForSQL2(Common.FormatDateForDDdotMMdotYYYY_HHMM(dtFIX_DATETIME))
        ' The stem joins characters 0-3 and 5-8 of gBankRegNumber (index 4 is skipped), the INN
        ' and the 14-digit stamp with underscores, plus a trailing underscore for the part number.
        ' Example: a register number 1234/5678 and INN <INN> give 12345678_<INN>_<stamp>_1.obu for
        ' the first file. gBankRegNumber needs at least nine characters, or Substring throws.
        strXmlFileName = Common.gBankRegNumber.Substring(0, 4) & Common.gBankRegNumber.Substring(5, 4) & "_" & strResidentINN.Trim & "_" & Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & "_"

        'Номер B000 + INN + дата_время_запуска_выгрузки (c точностью до секунд) + _ + n-й номер файла в случае выгрузки нескольких файлов.

        iCount = 0

        ' The totals are local, so each export starts counting from zero and nothing carries over
        ' from an earlier run.
        iCountPS = 0
        iCountKredit = 0
        iCountObesp = 0
        iCountIsp = 0
        iCountConfirm = 0
        iCountVO = 0
        iCountRub = 0
        iCountOplata = 0
        iCountDeleted = 0

        ' Each pass requests one portion. The loop ends only when a call returns no rows in any
        ' checked table. So, for a fixed @D_UNLOAD_FIX, EXPORT_TO_SELNEZO_BY_PART must return new
        ' rows on each call and eventually none; if it kept returning the same rows, files would
        ' keep being written.
        While True
            ' A new DataSet each pass, so renames and row counts never mix portions. It is
            ' disposed at the end of the pass or in the Catch.
            Dim dsEXPORT_TO_SELNEZO_BY_PART As New DataSet
            '-- Do Until -> While True (18.12.2013)
            Try

                ' @FLAG_STAT and @FLAG_GTD_ERRORS are 1 only on the first call, because a first
                ' call without data ends the method and a first call with data sets iCount to 1.
                ' Example first call with both boxes unchecked: @FLAG_ONLY_CHANGE = 0, @FLAG_STAT
                ' = 1, @FLAG_GTD_ERRORS = 1, @FLAG_STAT_PS = 0. @REC_COUNT_LIMIT is the spin-box
                ' text as typed.
                strSQL = "EXECUTE EXPORT_TO_SELNEZO_BY_PART  @BANK_ID          = " + Common.gBANK_ID.ToString _
                             + ",  @RESIDENT_ID      = " + cmbResidents.SelectedValue.ToString _
                             + ",  @FLAG_ONLY_CHANGE = " + CType(IIf(chkOnlyChangeInf.Checked, "1", "0"), String) _
                             + ", " _
                             + " @FLAG_STAT        = " + CType(IIf(iCount = 0, "1", "0"), String) _
                             + ", " _
                             + " @FLAG_GTD_ERRORS  = " + CType(IIf(iCount = 0, "1", "0"), String) _
                             + ", " _
                             + " @REC_COUNT_LIMIT  = " + UpDownMaxCount.Text.Trim + "," _
                             + " @D_UNLOAD_FIX     = " + strFIX_DATETIME + "," _
                             + " @FLAG_STAT_PS     = " + CType(IIf(chkStatPS.Checked, "1", "0"), String)

                daEXPORT_TO_SELNEZO_BY_PART = New SqlClient.SqlDataAdapter(strSQL, Common.gConString)
                daEXPORT_TO_SELNEZO_BY_PART.SelectCommand.CommandTimeout = Common.gCommandTimeout
                daEXPORT_TO_SELNEZO_BY_PART.Fill(dsEXPORT_TO_SELNEZO_BY_PART)

                ' The namespace (register number followed by INN) is written into both the XML and
                ' the schema file of every part.
                dsEXPORT_TO_SELNEZO_BY_PART.Namespace = Common.gBankRegNumber & strResidentINN

                ' Result sets are renamed by position, so the procedure must return at least 47 of
                ' them in exactly this order. These names become the XML element names. If fewer
                ' come back, Tables(n) throws and the Catch below ends the whole export.
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(0).TableName = "VER_DB"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(1).TableName = "PS"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(2).TableName = "SPR_CONFIRM"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(3).TableName = "SPR_VAL_OPR"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(4).TableName = "SPR_RUB"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(5).TableName = "OPLATA"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(6).TableName = "RAZRESH"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(7).TableName = "DOGOVOR"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(8).TableName = "ZAIM"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(9).TableName = "KREDIT"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(10).TableName = "OBESPECH"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(11).TableName = "ISPOLNEN"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(12).TableName = "TRANSH"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(13).TableName = "GRAF_PLAT"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(14).TableName = "GRAF_VOZVR"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(15).TableName = "PS_IZMEN_ZADOL"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(16).TableName = "PS_MOD"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(17).TableName = "PS_PEREVOD"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(18).TableName = "OPLATA_VBK"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(19).TableName = "SPR_CONFIRM_VBK"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(20).TableName = "STAT_ASVKB_ALL"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(21).TableName = "STAT_ASVKB_PS"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(22).TableName = "PS_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(23).TableName = "SPR_CONFIRM_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(24).TableName = "SPR_VAL_OPR_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(25).TableName = "SPR_RUB_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(26).TableName = "OPLATA_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(27).TableName = "RAZRESH_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(28).TableName = "DOGOVOR_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(29).TableName = "ZAIM_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(30).TableName = "KREDIT_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(31).TableName = "OBESPECH_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(32).TableName = "ISPOLNEN_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(33).TableName = "TRANSH_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(34).TableName = "GRAF_PLAT_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(35).TableName = "GRAF_VOZVR_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(36).TableName = "PS_IZMEN_ZADOL_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(37).TableName = "PS_MOD_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(38).TableName = "PS_PEREVOD_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(39).TableName = "OPLATA_VBK_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(40).TableName = "SPR_CONFIRM_VBK_DELETED"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(41).TableName = "DOGOVOR_IN_PART"

                dsEXPORT_TO_SELNEZO_BY_PART.Tables(42).TableName = "PS_IV_I"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(43).TableName = "PS_IV_II"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(44).TableName = "PS_IV_I_VBK"
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(45).TableName = "PS_IV_II_VBK"

                ' Index 46 is the last one renamed. Any extra result sets keep their default names
                ' and are still written to the files.
                dsEXPORT_TO_SELNEZO_BY_PART.Tables(46).TableName = "GTD_ERRORS"

                is_has_data = False

                ' OrElse short-circuits at the first table with rows, so the order of the terms
                ' affects only how many tables are checked, not the result.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_VAL_OPR") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_RUB") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_VAL_OPR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_RUB_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("RAZRESH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("RAZRESH_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("DOGOVOR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ZAIM_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ZAIM_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("KREDIT_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OBESPECH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ISPOLNEN_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("TRANSH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("TRANSH_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_PLAT_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_PLAT_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_VOZVR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_VOZVR_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IZMEN_ZADOL_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("RAZRESH") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("RAZRESH").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("DOGOVOR") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ZAIM") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ZAIM").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("KREDIT") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OBESPECH") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ISPOLNEN") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("TRANSH") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("TRANSH").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_PLAT") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_PLAT").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_VOZVR") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_VOZVR").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IZMEN_ZADOL") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IZMEN_ZADOL").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_MOD") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_MOD").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_PEREVOD") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_PEREVOD").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA_VBK") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_VBK").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM_VBK") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_VBK").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_MOD_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_MOD_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_PEREVOD_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_PEREVOD_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA_VBK_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_VBK_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM_VBK_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_VBK_DELETED").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("DOGOVOR_IN_PART") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR_IN_PART").Rows.Count > 0) _
               OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IV_I") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IV_I").Rows.Count > 0) _
                   OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IV_II") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IV_II").Rows.Count > 0) _
                   OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IV_I_VBK") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IV_I_VBK").Rows.Count > 0) _
                   OrElse (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IV_II_VBK") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IV_II_VBK").Rows.Count > 0) Then
                    is_has_data = True
                End If

                ' On the first pass, no data means there is nothing to send: the user is told, and
                ' the method ends before any protocol or file exists. On a later pass it means
                ' every portion has been written, and control moves on to the summary.
                If Not is_has_data Then
                    If iCount = 0 Then
                        MsgBox("Информация для передачи Клиенту по указанным критериям не найдена." & vbNewLine & _
                               "Файлы для передачи не сформированы.", MsgBoxStyle.Exclamation, "Сообщение")
                        Exit Sub
                    End If
                    Exit While
                End If

                ' The protocol is started only when the first portion with data arrives. From then
                ' on iCount is above 0, which is how the Catch knows the protocol is open.
                If iCount = 0 Then
                    StartWriteProtokol_By_Part()
                End If
                ' Incremented before use, so part numbers start at 1 and the last one equals the
                ' file count in the summary.
                iCount = iCount + 1

                WriteLine()
                ' No separator is inserted between tbPath and the stem, so the folder text must
                ' already end with one. The logged name is the same path passed to WriteXml below.
                WriteRow("==>XML-файл   : " + tbPath.Text.Trim + strXmlFileName + iCount.ToString + ".obu")

                ' Each section lists a key per row, prints the count for this file and adds it to
                ' the running total. Only the tables handled below appear in the protocol; others
                ' such as DOGOVOR, ZAIM, TRANSH or PS_MOD go into the XML with no protocol lines.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows.Count > 0) Then
                    WriteRow("Передача Учтённых контрактов/договоров ( Паспортов сделок ):")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows.Count - 1
                        WriteRow("УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows(i)("N_PS")))
                    Next i
                    WriteRow("Всего в XML-файле Учтённых контрактов/договоров ( Паспортов сделок ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows.Count.ToString)
                    WriteLine()
                    iCountPS = iCountPS + dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS").Rows.Count
                End If

                ' Dependent rows are identified only by the owning registration number in
                ' PS__N_PS, so several rows under one registration print identical lines.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("KREDIT") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows.Count > 0) Then
                    WriteRow("Передача Кредитов по УК ( ПС ):")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows.Count - 1
                        WriteRow("Кредит по УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows(i)("PS__N_PS")))
                    Next i
                    WriteRow("Всего передано Кредитов по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows.Count.ToString)
                    WriteLine()
                    iCountKredit = iCountKredit + dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OBESPECH") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows.Count > 0) Then
                    WriteRow("Передача Обеспечений обязательств по УК ( ПС ):")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows.Count - 1
                        WriteRow("Обеспечение обязательств по УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows(i)("PS__N_PS")))
                    Next i
                    WriteRow("Всего передано Обеспечений обязательств по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows.Count.ToString)
                    WriteLine()
                    iCountObesp = iCountObesp + dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ISPOLNEN") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows.Count > 0) Then
                    WriteRow("Передача Исполнений обязательств по УК ( ПС ):")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows.Count - 1
                        WriteRow("Исполнение обязательств по УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows(i)("PS__N_PS")))
                    Next i
                    WriteRow("Всего передано Исполнений обязательств по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows.Count.ToString)
                    WriteLine()
                    iCountIsp = iCountIsp + dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows.Count > 0) Then
                    WriteRow("Передача Подтверждающих документов по УК ( ПС ):")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows.Count - 1

                        ' When N_GTD is null, a run of spaces takes the number's place so the date
                        ' stays near where it appears in numbered lines.
                        If IsDBNull(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("N_GTD")) Then
                            WriteRow("ПД №:                         от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("D_DOC")) + " по УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("PS__N_PS")))
                        Else
                            WriteRow("ПД №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("N_GTD")) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("D_DOC")) + " по УК ( ПС ) №: " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows(i)("PS__N_PS")))
                        End If
                    Next i
                    WriteRow("Всего передано Подтверждающих документов - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows.Count.ToString)
                    WriteLine()
                    iCountConfirm = iCountConfirm + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM").Rows.Count
                End If

                ' Rows are grouped by consecutive SPR_ID values, so they must arrive sorted by
                ' SPR_ID; a certificate whose rows are split gets two headers. Trace for SPR_ID 5,
                ' 5, 7: header 5, id goes 0→1→2, row 7 differs so "(ВО в справке - 2 )" is
                ' written, header 7 follows with id = 1, and the line after the loop prints 1.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_VAL_OPR") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows.Count > 0) Then
                    tmpCurrtID = CType(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(0)("SPR_ID")), Integer)
                    id = 0
                    WriteRow("Передача Справок о ВО:")
                    ' PadRight(4) pads the certificate id to four characters, which keeps the date
                    ' aligned for ids up to four characters long.
                    WriteString("Справка № " & GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(0)("SPR_ID")).PadRight(4) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(0)("D_PRED")))

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows.Count - 1
                        If CDbl(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(i)("SPR_ID"))) <> tmpCurrtID Then

                            WriteRow("  (ВО в справке - " + id.ToString + " )")
                            tmpCurrtID = CType(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(i)("SPR_ID")), Integer)
                            id = 1

                            WriteString("Справка № " & GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(i)("SPR_ID")).PadRight(4) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows(i)("D_PRED")))
                        Else
                            id = id + 1
                        End If
                    Next i
                    ' Prints the count for the last certificate. Inside the loop a count is
                    ' written only when the id changes, so the last group is never reached there.
                    WriteRow("  (ВО в справке - " + id.ToString + " )")
                    ' This total counts rows (operations), not certificates.
                    WriteRow("Всего в XML-файле Справок о ВО (строк) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows.Count.ToString)

                    WriteLine()
                    iCountVO = iCountVO + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR").Rows.Count
                End If

                ' Same grouping as the ВО certificates, with the account number from
                ' SCHET__N_SCHET added to each header.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_RUB") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows.Count > 0) Then
                    tmpCurrtID = CType(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(0)("SPR_ID")), Integer)
                    id = 0
                    WriteRow("Передача Справок о ПВРФ:")
                    WriteString("Справка № " & GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(0)("SPR_ID")).PadRight(4) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(0)("D_PRED")) + " счёт № " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(0)("SCHET__N_SCHET")))
                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows.Count - 1
                        If CDbl(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(i)("SPR_ID"))) <> tmpCurrtID Then

                            WriteRow("  (ПВРФ в справке - " + id.ToString + " )")
                            tmpCurrtID = CType(GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(i)("SPR_ID")), Integer)
                            id = 1

                            WriteString("Справка № " & GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(i)("SPR_ID")).PadRight(4) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(i)("D_PRED")) + " счёт № " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows(i)("SCHET__N_SCHET")))
                        Else
                            id = id + 1
                        End If
                    Next i
                    WriteRow("  (ПВРФ в справке - " + id.ToString + " )")
                    WriteRow("Всего в XML-файле Справок о ПВРФ (строк) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows.Count.ToString)
                    WriteLine()
                    iCountRub = iCountRub + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows.Count > 0) Then
                    WriteRow("Передача Платежей:")

                    For i = 0 To dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows.Count - 1
                        ' Payment number padded to four characters, followed by the registration
                        ' number when PS__N_PS has a value; otherwise an empty WriteRow follows.
                        WriteString("Платеж №: " & GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows(i)("NPP")).PadRight(4) + " от " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows(i)("D_REFER")))

                        If Not IsDBNull(dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows(i)("PS__N_PS")) Then

                            WriteRow(" № УК ( ПС ) " + GetValueDSItem(dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows(i)("PS__N_PS")))
                        Else
                            WriteRow("")
                        End If

                    Next i
                    WriteRow("Всего в XML-файле Платежей - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows.Count.ToString)
                    WriteLine()
                    iCountOplata = iCountOplata + dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA").Rows.Count
                End If


                ' Deleted-record sections print counts only, no keys, and each adds into the
                ' single iCountDeleted total.
                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых УК ( ПС ):")
                    WriteRow("Всего передано удалённых УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_CONFIRM_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых строк из Справок о ПД:")
                    WriteRow("Всего передано удалённых строк из Справок о ПД - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_CONFIRM_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_VAL_OPR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых строк из Справок о ВО:")
                    WriteRow("Всего передано удалённых строк из Справок о ВО - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_VAL_OPR_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("SPR_RUB_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых строк из Справок о ПВРФ:")
                    WriteRow("Всего передано удалённых строк из Справок о ПВРФ - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("SPR_RUB_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OPLATA_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Платежей:")
                    WriteRow("Всего передано удалённых Платежей - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("OPLATA_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("RAZRESH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("RAZRESH_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Разрешений по ПС:")
                    WriteRow("Всего передано удалённых Разрешений по ПС - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("RAZRESH_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("RAZRESH_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("DOGOVOR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Контрактов (Договоров):")
                    WriteRow("Всего передано удалённых Контрактов (Договоров) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("DOGOVOR_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ZAIM_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ZAIM_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Займов по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Займов по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("ZAIM_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("ZAIM_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("KREDIT_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Кредитов по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Кредитов по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("KREDIT_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("OBESPECH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Обеспечений обязательств по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Обеспечений обязательств по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("OBESPECH_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("ISPOLNEN_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Исполнений обязательств по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Исполнений обязательств по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("ISPOLNEN_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("TRANSH_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("TRANSH_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Траншей по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Траншей по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("TRANSH_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("TRANSH_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_PLAT_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_PLAT_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Графиков платежей по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Графиков платежей по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_PLAT_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_PLAT_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("GRAF_VOZVR_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_VOZVR_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Графиков возвратов по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Графиков возвратов по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_VOZVR_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("GRAF_VOZVR_DELETED").Rows.Count
                End If

                If (dsEXPORT_TO_SELNEZO_BY_PART.Tables.IndexOf("PS_IZMEN_ZADOL_DELETED") >= 0 AndAlso dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count > 0) Then
                    WriteRow("Передача удалённых Изменений задолженностей по основному долгу по УК ( ПС ):")
                    WriteRow("Всего передано удалённых Изменений задолженностей по основному долгу по УК ( ПС ) - " & vbTab & dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count.ToString)
                    WriteLine()
                    iCountDeleted = iCountDeleted + dsEXPORT_TO_SELNEZO_BY_PART.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count
                End If

                ' Data and schema file share the stem and part number and differ only in the
                ' trailing .s. The protocol lines for this part are already written by the time
                ' these files are created.
                dsCommand = tbPath.Text.Trim + strXmlFileName + iCount.ToString + ".obu"
                dsSchemaCommand = tbPath.Text.Trim + strXmlFileName + iCount.ToString + ".obu.s"

                ' WriteXml in its default mode writes data without inline schema. The column types
                ' go to the separate .obu.s file, so both files are needed to read a part back
                ' with its types.
                dsEXPORT_TO_SELNEZO_BY_PART.WriteXml(dsCommand)
                dsEXPORT_TO_SELNEZO_BY_PART.WriteXmlSchema(dsSchemaCommand)

                ' Released at the end of each pass; the next pass builds a new DataSet.
                dsEXPORT_TO_SELNEZO_BY_PART.Dispose()

            Catch ex As Exception
                ' Any failure in a pass ends the whole export. Files from earlier parts stay on
                ' disk, and the closing summary is not written.
                Common.MsgError("Ошибка при передаче информации (формирование нескольких файлов)." & vbNewLine & ex.ToString, "Сообщение об ошибке")
                ' Disposed here as well, because the Dispose at the end of the Try is skipped when
                ' an exception is thrown.
                dsEXPORT_TO_SELNEZO_BY_PART.Dispose()
                ' CloseProtokol is called only when StartWriteProtokol_By_Part has already run,
                ' which is exactly when iCount is above 0.
                If iCount > 0 Then
                    CloseProtokol()
                End If
                Exit Sub
            End Try

        End While

        ' Reached only through Exit While after at least one file has been written, so the
        ' protocol is open here. The totals below cover every part of this export.
        WriteLine()
        WriteRow("Всего передано:")
        WriteRow("УК ( ПС )                  - " & vbTab & iCountPS.ToString)
        WriteRow("Кредитов по УК ( ПС )                    - " & vbTab & iCountKredit.ToString)
        WriteRow("Обеспечений обязательств по УК ( ПС )    - " & vbTab & iCountObesp.ToString)
        WriteRow("Исполнений обязательств по УК ( ПС )     - " & vbTab & iCountIsp.ToString)
        WriteRow("Справок о ПД (строк)              - " & vbTab & iCountConfirm.ToString)
        WriteRow("Справок о ВО (строк)              - " & vbTab & iCountVO.ToString)
        WriteRow("Справок о ПВРФ (строк)            - " & vbTab & iCountRub.ToString)
        WriteRow("Платежей                          - " & vbTab & iCountOplata.ToString)
        WriteRow("Удалённых записей                 - " & vbTab & iCountDeleted.ToString)

        WriteLine()
        ' Equals the highest part number written, because iCount rises by one for each pair of
        ' files.
        WriteRow("Всего сформировано XML-файлов: " + vbTab + iCount.ToString)
        WriteLine()

        ' The protocol is closed before the final message, so the file is complete by the time the
        ' message appears.
        CloseProtokol()

        ' "№" stands in the shown names for the part number; the real files are numbered 1 to
        ' iCount.
        MsgBox("Файлы для передачи сформированы:" + vbNewLine + _
               "- " + tbPath.Text.Trim + strXmlFileName + "№.obu" + vbNewLine + _
               "- " + tbPath.Text.Trim + strXmlFileName + "№.obu.s" + vbNewLine + vbNewLine + _
               "Всего сформировано файлов: " + iCount.ToString + vbNewLine + vbNewLine + _
               "Перечень переданной информации можно посмотреть, нажав кнопку ""Протокол""." _
         , MsgBoxStyle.Information, "Сообщение")

        Exit Sub

    End Sub


End Class
