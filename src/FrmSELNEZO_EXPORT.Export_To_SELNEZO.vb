' Builds the export package for one bank client: two blocking checks run first, then the export
' data set is fetched, written as an XML file plus a separate schema, and summarized in a text
' protocol. Each check calls a stored procedure. Any returned row means the export is refused: a
' protocol listing the conflicting records is written to the protocol folder and opened, and the
' method returns. After the checks the client's INN must be non-empty, because it goes into the
' output file name and the data-set namespace. When the fix-date box is checked, a further
' procedure records the export time, and its return code decides the final message.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports System.IO


Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the client from cmbResidents, the output folder from tbPath and the protocol folder
    ''' from tbPathProtocol. When rbAll is not checked, it also takes one PS through aListPS. It
    ''' returns no value. Every failure path shows a message box and exits, so success shows only as
    ''' the written files and the protocol.
    ''' </summary>
    Private Sub Export_To_SELNEZO()
        Dim ds As New DataSet
        Dim ds_CHECK_BEFORE_EXPORT_TO_SELNEZO As New DataSet
        Dim ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO As New DataSet
        ' A single loop counter shared by every loop in the method; each loop resets it in its For
        ' header.
        Dim iRow As Integer
        Dim strRESIDENTS_INN As String = ""
        Dim strSQL As String = ""
        Dim strXmlFile As String = ""
        Dim strXmlFileSchema As String = ""
        ' Set to True when any of the tested export tables has at least one row; it decides
        ' whether files are produced at all.
        Dim blnIsData As Boolean = False
        ' True only between StartWriteProtokol and CloseProtokol, so the outer exception handler
        ' closes the protocol only when it was actually opened.
        Dim blnProtokolOpen As Boolean = False

        Try
            ' The procedure is called as EXECUTE text with named arguments; the right-hand
            ' @BANK_ID and @RESIDENT_ID are ADO.NET parameters bound below, not text spliced into
            ' the command.
            strSQL = "EXECUTE RESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO " & _
                     " @BANK_ID      = @BANK_ID" & _
                     ",  @RESIDENT_ID  = @RESIDENT_ID"

            ' The adapter is given only a connection string, so Fill opens and closes its own
            ' connection for this one call.
            Dim cmdCheck As New SqlClient.SqlDataAdapter(strSQL, BCCAS.Common.gConString)
            cmdCheck.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' When no client is selected, SelectedValue is Nothing and ToString throws; the
            ' handler at the end of this Try reports it and the method exits before any file is
            ' created.
            cmdCheck.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", cmbResidents.SelectedValue.ToString)
            cmdCheck.SelectCommand.CommandTimeout = BCCAS.Common.gCommandTimeout
            ' Fill puts the first result set into table 0. The rows read below use the columns
            ' N_PS, N_KONTR, D_KONTR and NAMEP, so the procedure must return those names.
            cmdCheck.Fill(ds_CHECK_BEFORE_EXPORT_TO_SELNEZO)
            '214-ФЗ.1
            ' - если по ИНН и НомероСчета передаваемой Клиентом Банка Справки о ПВРФ несколько действующих УК(ПС),
            '   или для 'ПВР' - задолженность имеется и по группе Пост.- и Возвр.платежей идентична Задолженности по УК(ПС) вновь назначаемой
            ' - если по ИНН передаваемой Клиентом Банка Выписки несколько действующих УК(ПС),
            ' - если по ИНН передаваемой графика платежей несколько действующих УК(ПС)
            '   , то в этом случае формируется протокол содержащий ссылки на все действующие УК(ПС),и 
            '   экспорт Клиента заблокирован до исправления действующей УК(ПС) у Банка.
            If ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count > 0 Then
                Try
                    ' A backslash is added only when the trimmed folder text does not already end
                    ' with one, so "C:\Prot" becomes "C:\Prot\Подготовка…" and "C:\Prot\" is used
                    ' unchanged. An empty folder makes Substring get a start of -1 and throw,
                    ' which the Catch below reports.
                    If tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\" Then
                        ' The timestamp has one-second resolution, so two refusals within the same
                        ' second get the same name, and FileMode.Create below overwrites the
                        ' earlier protocol.
                        strProtokolFileName = tbPathProtocol.Text & "\" & _
                                              "Подготовка информации для передачи Клиенту Банка (ИНН-" & tbINN.Text.Trim & ")_" & _
                                              Format(Now, "yyyyMMddHHmmss") & ".TXT"
                    Else
                        strProtokolFileName = tbPathProtocol.Text & _
                                              "Подготовка информации для передачи Клиенту Банка(ИНН-" & tbINN.Text.Trim & ")_" & _
                                              Format(Now, "yyyyMMddHHmmss") & ".TXT"
                    End If

                    ' FSW and SW are not declared in this method, so they are members of the form.
                    ' They are assigned here before any Write call and closed in the Finally
                    ' below, and they stay assigned after the method returns.
                    FSW = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
                    ' Encoding.Default is the machine's ANSI code page, so how the Cyrillic
                    ' protocol text is stored depends on the system's regional settings.
                    SW = New StreamWriter(FSW, System.Text.Encoding.Default)
                    WriteRow(strProtokolFileName)
                    WriteLine()

                    WriteRow("Валютный контроль (АСВКБ)")
                    WriteEnter()
                    WriteRow("Протокол подготовки информации для передачи Клиенту Банка: " & cmbResidents.Text.Trim)
                    WriteRow("Дата : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                    WriteLine()

                    WriteEnter()
                    WriteRow("Внимание! По данному Клиенту Банка есть Контракты (Договоры), на которые ссылаются более одного действующего УК ( ПС ).")
                    WriteRow("          Исправьте некорректные ссылки УК ( ПС ) на Контракты (Договоры) и повторите передачу данных Клиенту Банка.")
                    WriteEnter()
                    WriteRow("Список действующих УК ( ПС ) с некорректной ссылкой на Контракт (Договор):")
                    ' Writes one protocol line per conflicting PS/contract pair, in the order the
                    ' procedure returned them.
                    For iRow = 0 To ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count - 1
                        WriteRow("УК ( ПС ) № " & ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("N_PS") & _
                                 " ссылается на Контракт (Договор) № " & ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("N_KONTR") & _
                                 " от " & ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_KONTR") & _
                                 " с " & ds_CHECK_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("NAMEP"))
                    Next
                    WriteEnter()
                Catch ex As Exception
                    ' Exit Sub inside a Catch still runs the Finally, so the footer is attempted
                    ' and the streams are closed. The refusal message and OpenProtokol are skipped
                    ' on this path.
                    Common.MsgError("Ошибка при подготовке протокола: " & ex.Message.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    ' The inner Try discards any error from writing the footer or closing, for
                    ' example when the writer was never opened because the folder text failed.
                    ' Cleanup therefore cannot replace the message already shown.
                    Try
                        WriteRow("Конец протокола : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                        WriteLine()
                        SW.Close()
                        FSW.Close()
                    Catch ex As Exception
                    End Try
                End Try
                ' Reached only when the protocol was built without error. The client is refused,
                ' the protocol is shown, and the second check never runs.
                MsgBox("По данному Клиенту Банка информация не может быть передана " & _
                       "(см. Протокол подготовки информации для передачи Клиенту Банка).", MsgBoxStyle.Exclamation, "Сообщение")

                OpenProtokol()
                Exit Sub
            End If
        Catch ex As Exception
            ' Reports any failure of the check itself: a failing procedure, a missing client
            ' selection, or a result with no table, which makes Tables(0) throw. ex.ToString puts
            ' the full exception text into the message.
            Common.MsgError("Ошибка при выполнении процедуры RESIDENTS_CHECK_BEFORE_EXPORT_TO_SELNEZO: " & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        End Try

        '1.
        'Если для разных УК при передаче Клиенту Банка получается передаваемый параметр УК1ЭкземплярПересоздан=true
        '  слитных УК должен быть только один
        '  для каждого Клиента Банка получается Список передаваемых УК с доминирующей УК,
        '  такого списка должно тоже быть только один
        '2.
        'Если для разных УК при передаче Клиенту Банка получается передаваемый параметр УК1ЭкземплярПересоздан=True
        '  то в этом случае не должно быть двух и более УК с одинаковыми номерами,
        '  не снятых с учёта (не закрытых), т.к. эти УК могут иметь одни и те же и разные данные по задолженностям и процентам,
        '  и выбрав из них одну, объединённая задолженность и проценты по ней будут не верны.
        Try
            ' The second check runs only when the first one returned no rows. It uses the same two
            ' parameters and returns PS records that share a number.
            strSQL = "EXECUTE RESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO " & _
                     " @BANK_ID      = @BANK_ID" & _
                     ",  @RESIDENT_ID  = @RESIDENT_ID"

            Dim cmdPS_Check As New SqlClient.SqlDataAdapter(strSQL, BCCAS.Common.gConString)
            cmdPS_Check.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cmdPS_Check.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", cmbResidents.SelectedValue.ToString)
            cmdPS_Check.SelectCommand.CommandTimeout = BCCAS.Common.gCommandTimeout
            cmdPS_Check.Fill(ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO)

            ' Any row blocks the export again. The protocol is assembled as in the first check,
            ' but each line here describes one conflicting PS by its dates.
            If ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count > 0 Then
                Try
                    ' Same folder and name rule as in the first check. The two protocols differ
                    ' only by their heading text and timestamp, not by file name pattern.
                    If tbPathProtocol.Text.Trim.Substring(tbPathProtocol.Text.Trim.Length - 1, 1) <> "\" Then
                        strProtokolFileName = tbPathProtocol.Text & "\" & _
                                              "Подготовка информации для передачи Клиенту Банка (ИНН-" & tbINN.Text.Trim & ")_" & _
                                              Format(Now, "yyyyMMddHHmmss") & ".TXT"
                    Else
                        strProtokolFileName = tbPathProtocol.Text & _
                                              "Подготовка информации для передачи Клиенту Банка(ИНН-" & tbINN.Text.Trim & ")_" & _
                                              Format(Now, "yyyyMMddHHmmss") & ".TXT"
                    End If

                    FSW = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
                    SW = New StreamWriter(FSW, System.Text.Encoding.Default)
                    WriteRow(strProtokolFileName)
                    WriteLine()

                    WriteRow("Валютный контроль (АСВКБ)")
                    WriteEnter()
                    WriteRow("Протокол подготовки информации для передачи Клиенту Банка: " & cmbResidents.Text.Trim)
                    WriteRow("Дата : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                    WriteLine()

                    WriteEnter()
                    WriteRow("Внимание! По данному Клиенту Банка существуют УК ( ПС ) с одинаковым номером.")
                    WriteRow("          Проставьте неиспользуемым более УК ( ПС ) признак «УК ( ПС ) не используется. Есть другой (более новый) экземпляр УК ( ПС ), принятый на обслуживание» (через форму коррекции УК ( ПС )).")
                    WriteEnter()
                    WriteRow("Список конфликтных УК ( ПС ):")
                    For iRow = 0 To ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows.Count - 1
                        ' Assembled in two parts. The first part is either the registration or the
                        ' transfer date; the second is either "open" or the close date with its
                        ' reason. A row with no transfer date, a D_PS and no D_CLOSE reads "УК (
                        ' ПС ) № <N_PS> поставлен на учёт … <D_PS> , состоит на учёте (открыт)".
                        Dim strPS_str As String
                        strPS_str = "УК ( ПС ) № " & _
                                    ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("N_PS").ToString

                        ' A transfer date takes precedence: when D_OFORM_PEREVOD is set, D_PS is
                        ' not printed at all, even if it has a value.
                        If ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_OFORM_PEREVOD") Is DBNull.Value Then
                            If ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_PS") Is DBNull.Value Then
                                strPS_str = strPS_str & " поставлен на учёт (оформлен) в текущем Банке (филиале Банка)"
                            Else
                                strPS_str = strPS_str & " поставлен на учёт (оформлен) в текущем Банке (филиале Банка) " & _
                                         CDate(ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_PS")).ToString("dd'.'MM'.'yyyy")
                            End If
                        Else
                            ' The dots in the format string are quoted, so they stay literal
                            ' whatever date separator the current culture uses.
                            strPS_str = strPS_str & " , " & "дата принятия на обслуживание - " & CDate(ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_OFORM_PEREVOD")).ToString("dd'.'MM'.'yyyy")
                        End If

                        ' A DBNull close date marks the PS as still registered. Only a non-null
                        ' D_CLOSE leads to the close date and reason being printed.
                        If ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_CLOSE") Is DBNull.Value Then
                            strPS_str = strPS_str & " , состоит на учёте (открыт)"
                        Else
                            ' Placeholder {0} formats the close date with the same quoted-dot
                            ' pattern, and {1} is the close reason inside literal quotes.
                            ' DBNull.ToString gives empty text, so a missing reason prints as "".
                            strPS_str = strPS_str & String.Format(" , дата снятия с учёта (дата закрытия) - {0:dd'.'MM'.'yyyy} , основание снятия с учёта (закрытия) - ""{1}""", _
                                          CDate(ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("D_CLOSE")), _
                                          ds_CHECK_PS_BEFORE_EXPORT_TO_SELNEZO.Tables(0).Rows(iRow)("O_CLOSE").ToString)
                        End If

                        ' Each conflicting PS gets exactly one protocol line built from the parts
                        ' above.
                        WriteRow(strPS_str)
                    Next
                    WriteEnter()
                Catch ex As Exception
                    Common.MsgError("Ошибка при подготовке протокола: " & ex.Message.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    Try
                        WriteRow("Конец протокола : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                        WriteLine()
                        SW.Close()
                        FSW.Close()
                    Catch ex As Exception
                    End Try
                End Try
                ' Same refusal path as for the first check. The export stops here, and nothing is
                ' written to the output folder.
                MsgBox("По данному Клиенту Банка информация не может быть передана " & _
                       "(см. Протокол подготовки информации для передачи Клиенту Банка).", MsgBoxStyle.Exclamation, "Сообщение")

                OpenProtokol()
                Exit Sub
            End If
        Catch ex As Exception
            ' Reports failures of the duplicate-number check the same way as the first check,
            ' including a result with no table.
            Common.MsgError("Ошибка при выполнении процедуры RESIDENTS_PS_CHECK_BEFORE_EXPORT_TO_SELNEZO: " & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The INN is read from the client record only after both checks pass. This call and the
        ' Trim sit outside any Try, so an exception raised here leaves the method without a
        ' message box from this code.
        strRESIDENTS_INN = Read_RESIDENTS_REKV_by_ID(cmbResidents.SelectedValue, "INN")
        strRESIDENTS_INN = strRESIDENTS_INN.Trim
        ' An empty INN stops the export because the INN is part of both the output file name and
        ' the data-set namespace.
        If strRESIDENTS_INN = "" Then
            BCCAS.Message.Information("По данному Клиенту Банка информация не может быть передана - у Клиента Банка не указан ИНН.", "Сообщение")
            Exit Sub
        End If

        ' dtFIX_DATETIME is a form member. Here it supplies the file-name timestamp, and it is
        ' reassigned later if the date is fixed.
        dtFIX_DATETIME = Now  ''''''СЕЙЧАС
        ' Mid is 1-based, so this takes characters 1–4 and 6–9 of gBankRegNumber and drops the
        ' fifth: "ABCD-EFGH" becomes "ABCDEFGH". The INN and a seconds-resolution timestamp
        ' follow, each after an underscore, and then ".obu". A shorter reg number does not throw;
        ' Mid returns whatever characters exist.
        strXmlFileName = Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & "_" & strRESIDENTS_INN.Trim & "_" & _
                         Format(dtFIX_DATETIME, "yyyyMMddHHmmss") & ".obu"

        Try
            '1. У Клиента Банка есть выписки по его счетам в привязке к конкретным УК(ПС).
            '         И у Клиента есть графики платежей по обязательствам перед КБ по УК(ПС)
            '2. У Клиента Банка есть только выписки по его счетам в привязке к КОНТРАКТАМ (договорам) КБ-Клиента. И по контракту (договору) мы видим уже действующую УК(ПС),
            '        а в случае непривязанной к УК(ПС) проставленной ПО КОНТРАКТУ (договору) задолженности -
            '    подразумеваем под УК(ПС) - вновь назначаемую через форму коррекции УК(ПС).
            If rbAll.Checked Then
                strSQL = "EXECUTE EXPORT_TO_SELNEZO " & _
                         " @BANK_ID          = @BANK_ID" & _
                         ",  @RESIDENT_ID      = @RESIDENT_ID" & _
                         ",  @PS_ID            = NULL" & _
                         ",  @FLAG_ONLY_CHANGE = " & IIf(chkOnlyChangeInf.Checked, "1", "0") & ", " & _
                         " @FLAG_STAT_PS     = " & IIf(chkStatPS.Checked, "1", "0")
            Else
                strSQL = "EXECUTE EXPORT_TO_SELNEZO " & _
                         " @BANK_ID          = @BANK_ID" & _
                         ",  @RESIDENT_ID      = @RESIDENT_ID" & _
                         ",  @PS_ID            = @PS_ID" & _
                         ",  @FLAG_ONLY_CHANGE = " & IIf(chkOnlyChangeInf.Checked, "1", "0") & ", " & _
                         " @FLAG_STAT_PS     = " & IIf(chkStatPS.Checked, "1", "0")
            End If

            Dim cmd As New SqlClient.SqlDataAdapter(strSQL, BCCAS.Common.gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", cmbResidents.SelectedValue.ToString)
            ' @PS_ID is added only in the branch whose text refers to it. aListPS is indexed by
            ' cmbPS.SelectedIndex, so it must hold PS ids in the same order as the combo items. An
            ' index of -1 throws, and the outer handler reports it.
            If Not rbAll.Checked Then
                cmd.SelectCommand.Parameters.AddWithValue("@PS_ID", aListPS(cmbPS.SelectedIndex).ToString)
            End If
            ' The same configured timeout applies here as to both checks, and this call usually
            ' returns the largest result.
            cmd.SelectCommand.CommandTimeout = BCCAS.Common.gCommandTimeout

            ' Fill creates one table per result set, with default names Table, Table1, …. That is
            ' why the tables are renamed by position below.
            cmd.Fill(ds)

            ' The reg number and INN are joined without a separator to form the XML namespace,
            ' which appears in both the data file and the schema file.
            ds.Namespace = gBankRegNumber & strRESIDENTS_INN
            ' Tables are named only by position, so EXPORT_TO_SELNEZO must return at least 49 result
            ' sets in exactly this order. Fewer sets throw here and end in the outer handler; a
            ' reordered set is written under the wrong element name. These names become the XML
            ' element names in the file and schema, so renaming one changes what the receiving
            ' side reads.
            ds.Tables(0).TableName = "VER_DB"
            ds.Tables(1).TableName = "PS"
            ds.Tables(2).TableName = "SPR_CONFIRM"
            ds.Tables(3).TableName = "SPR_VAL_OPR"
            ds.Tables(4).TableName = "SPR_RUB"
            ds.Tables(5).TableName = "OPLATA"
            ds.Tables(6).TableName = "RAZRESH"
            ds.Tables(7).TableName = "DOGOVOR"
            ds.Tables(8).TableName = "ZAIM"
            ds.Tables(9).TableName = "KREDIT"
            ds.Tables(10).TableName = "OBESPECH"
            ds.Tables(11).TableName = "ISPOLNEN"
            ds.Tables(12).TableName = "TRANSH"
            ds.Tables(13).TableName = "GRAF_PLAT"
            ds.Tables(14).TableName = "GRAF_VOZVR"
            ds.Tables(15).TableName = "PS_IZMEN_ZADOL"
            ds.Tables(16).TableName = "PS_MOD"
            ds.Tables(17).TableName = "PS_PEREVOD"
            ds.Tables(18).TableName = "OPLATA_VBK"
            ds.Tables(19).TableName = "SPR_CONFIRM_VBK"
            ds.Tables(20).TableName = "PS_THIRD_PARTY"
            ' STAT_ASVKB_ALL is read again in the date-fixing step, where the CHECK_TIME of its
            ' first row overrides the current time.
            ds.Tables(21).TableName = "STAT_ASVKB_ALL"
            ds.Tables(22).TableName = "STAT_ASVKB_PS"


            ds.Tables(23).TableName = "PS_DELETED"
            ds.Tables(24).TableName = "SPR_CONFIRM_DELETED"
            ds.Tables(25).TableName = "SPR_VAL_OPR_DELETED"
            ds.Tables(26).TableName = "SPR_RUB_DELETED"
            ds.Tables(27).TableName = "OPLATA_DELETED"
            ds.Tables(28).TableName = "RAZRESH_DELETED"
            ds.Tables(29).TableName = "DOGOVOR_DELETED"
            ds.Tables(30).TableName = "ZAIM_DELETED"
            ds.Tables(31).TableName = "KREDIT_DELETED"
            ds.Tables(32).TableName = "OBESPECH_DELETED"
            ds.Tables(33).TableName = "ISPOLNEN_DELETED"
            ds.Tables(34).TableName = "TRANSH_DELETED"
            ds.Tables(35).TableName = "GRAF_PLAT_DELETED"
            ds.Tables(36).TableName = "GRAF_VOZVR_DELETED"
            ds.Tables(37).TableName = "PS_IZMEN_ZADOL_DELETED"
            ds.Tables(38).TableName = "PS_MOD_DELETED"
            ds.Tables(39).TableName = "PS_PEREVOD_DELETED"
            ds.Tables(40).TableName = "OPLATA_VBK_DELETED"
            ds.Tables(41).TableName = "SPR_CONFIRM_VBK_DELETED"
            ds.Tables(42).TableName = "PS_THIRD_PARTY_DELETED"

            ds.Tables(43).TableName = "DOGOVOR_IN_PART"

            ds.Tables(44).TableName = "PS_IV_I"
            ds.Tables(45).TableName = "PS_IV_II"
            ds.Tables(46).TableName = "PS_IV_I_VBK"
            ds.Tables(47).TableName = "PS_IV_II_VBK"


            ds.Tables(48).TableName = "GTD_ERRORS"


            ' Only 43 of the 49 tables are tested. VER_DB, PS_THIRD_PARTY, STAT_ASVKB_ALL,
            ' STAT_ASVKB_PS, PS_THIRD_PARTY_DELETED and GTD_ERRORS are not, so rows found only in
            ' those six still count as "nothing found". Every tested name was assigned above, so
            ' after a successful renaming IndexOf always finds it, and the row count alone
            ' decides.
            blnIsData = False

            If ds.Tables.IndexOf("PS") >= 0 AndAlso _
               ds.Tables("PS").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_CONFIRM") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_VAL_OPR") >= 0 AndAlso _
               ds.Tables("SPR_VAL_OPR").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_RUB") >= 0 AndAlso _
               ds.Tables("SPR_RUB").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OPLATA") >= 0 AndAlso _
               ds.Tables("OPLATA").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_DELETED") >= 0 AndAlso _
               ds.Tables("PS_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_CONFIRM_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_VAL_OPR_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_VAL_OPR_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_RUB_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_RUB_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OPLATA_DELETED") >= 0 AndAlso _
               ds.Tables("OPLATA_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("RAZRESH_DELETED") >= 0 AndAlso _
               ds.Tables("RAZRESH_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("DOGOVOR_DELETED") >= 0 AndAlso _
               ds.Tables("DOGOVOR_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("ZAIM_DELETED") >= 0 AndAlso _
               ds.Tables("ZAIM_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("KREDIT_DELETED") >= 0 AndAlso _
               ds.Tables("KREDIT_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OBESPECH_DELETED") >= 0 AndAlso _
               ds.Tables("OBESPECH_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("ISPOLNEN_DELETED") >= 0 AndAlso _
               ds.Tables("ISPOLNEN_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("TRANSH_DELETED") >= 0 AndAlso _
               ds.Tables("TRANSH_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("GRAF_PLAT_DELETED") >= 0 AndAlso _
               ds.Tables("GRAF_PLAT_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("GRAF_VOZVR_DELETED") >= 0 AndAlso _
               ds.Tables("GRAF_VOZVR_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_IZMEN_ZADOL_DELETED") >= 0 AndAlso _
               ds.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("RAZRESH") >= 0 AndAlso _
               ds.Tables("RAZRESH").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("DOGOVOR") >= 0 AndAlso _
               ds.Tables("DOGOVOR").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("ZAIM") >= 0 AndAlso _
               ds.Tables("ZAIM").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("KREDIT") >= 0 AndAlso _
               ds.Tables("KREDIT").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OBESPECH") >= 0 AndAlso _
               ds.Tables("OBESPECH").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("ISPOLNEN") >= 0 AndAlso _
               ds.Tables("ISPOLNEN").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("TRANSH") >= 0 AndAlso _
               ds.Tables("TRANSH").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("GRAF_PLAT") >= 0 AndAlso _
               ds.Tables("GRAF_PLAT").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("GRAF_VOZVR") >= 0 AndAlso _
               ds.Tables("GRAF_VOZVR").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_IZMEN_ZADOL") >= 0 AndAlso _
               ds.Tables("PS_IZMEN_ZADOL").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_MOD") >= 0 AndAlso _
               ds.Tables("PS_MOD").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_PEREVOD") >= 0 AndAlso _
               ds.Tables("PS_PEREVOD").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OPLATA_VBK") >= 0 AndAlso _
               ds.Tables("OPLATA_VBK").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_CONFIRM_VBK") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM_VBK").Rows.Count > 0 Then
                blnIsData = True
            End If


            If ds.Tables.IndexOf("PS_MOD_DELETED") >= 0 AndAlso _
               ds.Tables("PS_MOD_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_PEREVOD_DELETED") >= 0 AndAlso _
               ds.Tables("PS_PEREVOD_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("OPLATA_VBK_DELETED") >= 0 AndAlso _
               ds.Tables("OPLATA_VBK_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("SPR_CONFIRM_VBK_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM_VBK_DELETED").Rows.Count > 0 Then
                blnIsData = True
            End If

            If ds.Tables.IndexOf("DOGOVOR_IN_PART") >= 0 AndAlso _
               ds.Tables("DOGOVOR_IN_PART").Rows.Count > 0 Then
                blnIsData = True
            End If

            If ds.Tables.IndexOf("PS_IV_I") >= 0 AndAlso _
               ds.Tables("PS_IV_I").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_IV_II") >= 0 AndAlso _
               ds.Tables("PS_IV_II").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_IV_I_VBK") >= 0 AndAlso _
               ds.Tables("PS_IV_I_VBK").Rows.Count > 0 Then
                blnIsData = True
            End If
            If ds.Tables.IndexOf("PS_IV_II_VBK") >= 0 AndAlso _
               ds.Tables("PS_IV_II_VBK").Rows.Count > 0 Then
                blnIsData = True
            End If

            ' This exit comes before the protocol is started and before any file is written. The
            ' Finally below still disposes the data set.
            If Not blnIsData Then
                MsgBox("Информация для передачи Клиенту по указанным критериям не найдена." & vbNewLine & _
                       "Файлы для передачи не сформированы.", MsgBoxStyle.Exclamation, "Сообщение")
                Exit Sub
            End If


            ' The protocol is started only after data is confirmed, so a run with nothing to
            ' export leaves the previous protocol state untouched.
            StartWriteProtokol()
            blnProtokolOpen = True

            ' Protocol sections exist only for PS, KREDIT, OBESPECH, ISPOLNEN, SPR_CONFIRM,
            ' SPR_VAL_OPR, SPR_RUB, OPLATA and the fifteen deleted tables from PS_DELETED to
            ' PS_IZMEN_ZADOL_DELETED. All other tables are still written to the XML but are not
            ' listed here.
            If ds.Tables.IndexOf("PS") >= 0 AndAlso _
               ds.Tables("PS").Rows.Count > 0 Then
                WriteRow("Передача Учтённых контрактов/договоров ( Паспортов сделок ):")
                For iRow = 0 To ds.Tables("PS").Rows.Count - 1
                    WriteRow("УК ( ПС ) №: " & GetValueDSItem(ds.Tables("PS").Rows(iRow)("N_PS")))
                Next
                WriteRow("Всего передано Учтённых контрактов/договоров ( Паспортов сделок ) - " & vbTab & ds.Tables("PS").Rows.Count.ToString)
                WriteLine()
            End If

            ' Child tables name their PS through the column PS__N_PS, not N_PS, so the procedure
            ' must return that column in each of them.
            If ds.Tables.IndexOf("KREDIT") >= 0 AndAlso _
               ds.Tables("KREDIT").Rows.Count > 0 Then
                WriteRow("Передача Кредитов по УК ( ПС ):")
                For iRow = 0 To ds.Tables("KREDIT").Rows.Count - 1
                    WriteRow("Кредит по УК ( ПС ) №: " & GetValueDSItem(ds.Tables("KREDIT").Rows(iRow)("PS__N_PS")))
                Next
                WriteRow("Всего передано Кредитов по УК ( ПС ) - " & vbTab & ds.Tables("KREDIT").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("OBESPECH") >= 0 AndAlso _
               ds.Tables("OBESPECH").Rows.Count > 0 Then
                WriteRow("Передача Обеспечений обязательств по УК ( ПС ):")
                For iRow = 0 To ds.Tables("OBESPECH").Rows.Count - 1
                    WriteRow("Обеспечение обязательств по УК ( ПС ) №: " & GetValueDSItem(ds.Tables("OBESPECH").Rows(iRow)("PS__N_PS")))
                Next
                WriteRow("Всего передано Обеспечений обязательств по УК ( ПС ) - " & vbTab & ds.Tables("OBESPECH").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("ISPOLNEN") >= 0 AndAlso _
               ds.Tables("ISPOLNEN").Rows.Count > 0 Then
                WriteRow("Передача Исполнений обязательств по УК ( ПС ):")
                For iRow = 0 To ds.Tables("ISPOLNEN").Rows.Count - 1
                    WriteRow("Исполнение обязательств по УК ( ПС ) №: " & GetValueDSItem(ds.Tables("ISPOLNEN").Rows(iRow)("PS__N_PS")))
                Next
                WriteRow("Всего передано Исполнений обязательств по УК ( ПС ) - " & vbTab & ds.Tables("ISPOLNEN").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("SPR_CONFIRM") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM").Rows.Count > 0 Then
                WriteRow("Передача Подтверждающих документов по УК ( ПС ):")
                For iRow = 0 To ds.Tables("SPR_CONFIRM").Rows.Count - 1
                    ' A missing document number is replaced by a run of spaces, so the "от" date
                    ' and PS number keep their position in the protocol.
                    If IsDBNull(ds.Tables("SPR_CONFIRM").Rows(iRow)("N_GTD")) Then
                        WriteRow("ПД №:                         от " & GetValueDSItem(ds.Tables("SPR_CONFIRM").Rows(iRow)("D_DOC")) & " по УК ( ПС ) №: " & GetValueDSItem(ds.Tables("SPR_CONFIRM").Rows(iRow)("PS__N_PS")))
                    Else
                        WriteRow("ПД №: " & GetValueDSItem(ds.Tables("SPR_CONFIRM").Rows(iRow)("N_GTD")) & " от " & GetValueDSItem(ds.Tables("SPR_CONFIRM").Rows(iRow)("D_DOC")) & " по УК ( ПС ) №: " & GetValueDSItem(ds.Tables("SPR_CONFIRM").Rows(iRow)("PS__N_PS")))
                    End If
                Next
                WriteRow("Всего передано Подтверждающих документов - " & vbTab & ds.Tables("SPR_CONFIRM").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("SPR_VAL_OPR") >= 0 AndAlso _
               ds.Tables("SPR_VAL_OPR").Rows.Count > 0 Then
                ' Counts rows per certificate, assuming rows with the same SPR_ID arrive next to
                ' each other. For SPR_IDs 5, 5, 7: K_curr starts at 5 and VO at 0. Rows 0 and 1
                ' raise VO to 2. Row 2 differs, so "(ВО в справке - 2 )" is written, K_curr
                ' becomes 7 and VO becomes 1. The line after the loop writes 1.
                Dim K_curr As Integer = GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(0)("SPR_ID"))
                Dim VO As Integer = 0
                WriteRow("Передача Справок о ВО:")
                ' The first certificate's header is written with WriteString. Its count is
                ' appended by WriteRow when the SPR_ID changes, or after the loop ends.
                WriteString("Справка № " & GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(0)("SPR_ID")).PadRight(4) & " от " & GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(0)("D_PRED")))
                For iRow = 0 To ds.Tables("SPR_VAL_OPR").Rows.Count - 1
                    ' The text from GetValueDSItem is compared with the Integer K_curr through
                    ' implicit conversion. If an SPR_ID reappears later, out of sequence, it gets
                    ' a second header with its own count.
                    If GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(iRow)("SPR_ID")) <> K_curr Then
                        WriteRow("  (ВО в справке - " & VO.ToString & " )")
                        K_curr = GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(iRow)("SPR_ID"))
                        VO = 1
                        WriteString("Справка № " & GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(iRow)("SPR_ID")).PadRight(4) & " от " & GetValueDSItem(ds.Tables("SPR_VAL_OPR").Rows(iRow)("D_PRED")))
                    Else
                        VO = VO + 1
                    End If
                Next
                ' Closes the last certificate's line, which the loop itself never does because it
                ' writes a count only on a change of SPR_ID.
                WriteRow("  (ВО в справке - " & VO.ToString & " )")
                WriteRow("Всего передано записей - " & vbTab & ds.Tables("SPR_VAL_OPR").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("SPR_RUB") >= 0 AndAlso _
               ds.Tables("SPR_RUB").Rows.Count > 0 Then
                ' Same grouping scheme as the certificates above, with the account number
                ' SCHET__N_SCHET added to each header. The same adjacency assumption applies.
                Dim K_curr As Integer = GetValueDSItem(ds.Tables("SPR_RUB").Rows(0)("SPR_ID"))
                Dim Rub As Integer = 0
                WriteRow("Передача Справок о ПВРФ:")
                WriteString("Справка № " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(0)("SPR_ID")).PadRight(4) & " от " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(0)("D_PRED")) & " счёт № " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(0)("SCHET__N_SCHET")))
                For iRow = 0 To ds.Tables("SPR_RUB").Rows.Count - 1
                    If GetValueDSItem(ds.Tables("SPR_RUB").Rows(iRow)("SPR_ID")) <> K_curr Then
                        WriteRow("  (ПВРФ в справке - " & Rub.ToString & " )")
                        K_curr = GetValueDSItem(ds.Tables("SPR_RUB").Rows(iRow)("SPR_ID"))
                        Rub = 1
                        WriteString("Справка № " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(iRow)("SPR_ID")).PadRight(4) & " от " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(iRow)("D_PRED")) & " счёт № " & GetValueDSItem(ds.Tables("SPR_RUB").Rows(iRow)("SCHET__N_SCHET")))
                    Else
                        Rub = Rub + 1
                    End If
                Next
                WriteRow("  (ПВРФ в справке - " & Rub.ToString & " )")
                WriteRow("Всего передано записей - " & vbTab & ds.Tables("SPR_RUB").Rows.Count.ToString)
                WriteLine()
            End If

            If ds.Tables.IndexOf("OPLATA") >= 0 AndAlso _
               ds.Tables("OPLATA").Rows.Count > 0 Then
                WriteRow("Передача Платежей:")
                For iRow = 0 To ds.Tables("OPLATA").Rows.Count - 1
                    WriteString("Платеж №: " & GetValueDSItem(ds.Tables("OPLATA").Rows(iRow)("NPP")).PadRight(4) & " от " & GetValueDSItem(ds.Tables("OPLATA").Rows(iRow)("D_REFER")))
                    ' Payments are listed one per line. A payment with no PS still ends its line
                    ' through WriteRow(""), so the next payment does not run onto it.
                    If Not IsDBNull(ds.Tables("OPLATA").Rows(iRow)("PS__N_PS")) Then
                        WriteRow(" № УК ( ПС ) " & GetValueDSItem(ds.Tables("OPLATA").Rows(iRow)("PS__N_PS")))
                    Else
                        WriteRow("")
                    End If
                Next
                WriteRow("Всего передано Платежей - " & vbTab & ds.Tables("OPLATA").Rows.Count.ToString)
                WriteLine()
            End If


            ' Deleted records are reported only as a count per table, with no per-row lines.
            If ds.Tables.IndexOf("PS_DELETED") >= 0 AndAlso _
               ds.Tables("PS_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых УК ( ПС ):")
                WriteRow("Всего передано удалённых УК ( ПС ) - " & vbTab & ds.Tables("PS_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("SPR_CONFIRM_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_CONFIRM_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых строк из Справок о ПД:")
                WriteRow("Всего передано удалённых строк из Справок о ПД - " & vbTab & ds.Tables("SPR_CONFIRM_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("SPR_VAL_OPR_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_VAL_OPR_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых строк из Справок о ВО:")
                WriteRow("Всего передано удалённых строк из Справок о ВО - " & vbTab & ds.Tables("SPR_VAL_OPR_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("SPR_RUB_DELETED") >= 0 AndAlso _
               ds.Tables("SPR_RUB_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых строк из Справок о ПВРФ:")
                WriteRow("Всего передано удалённых строк из Справок о ПВРФ - " & vbTab & ds.Tables("SPR_RUB_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("OPLATA_DELETED") >= 0 AndAlso _
               ds.Tables("OPLATA_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Платежей:")
                WriteRow("Всего передано удалённых Платежей - " & vbTab & ds.Tables("OPLATA_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("RAZRESH_DELETED") >= 0 AndAlso _
               ds.Tables("RAZRESH_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Разрешений по УК ( ПС ):")
                WriteRow("Всего передано удалённых Разрешений по УК ( ПС ) - " & vbTab & ds.Tables("RAZRESH_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("DOGOVOR_DELETED") >= 0 AndAlso _
               ds.Tables("DOGOVOR_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Контрактов (Договоров):")
                WriteRow("Всего передано удалённых Контрактов (Договоров) - " & vbTab & ds.Tables("DOGOVOR_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("ZAIM_DELETED") >= 0 AndAlso _
               ds.Tables("ZAIM_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Займов по УК ( ПС ):")
                WriteRow("Всего передано удалённых Займов по УК ( ПС ) - " & vbTab & ds.Tables("ZAIM_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("KREDIT_DELETED") >= 0 AndAlso _
               ds.Tables("KREDIT_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Кредитов по УК ( ПС ):")
                WriteRow("Всего передано удалённых Кредитов по УК ( ПС ) - " & vbTab & ds.Tables("KREDIT_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("OBESPECH_DELETED") >= 0 AndAlso _
               ds.Tables("OBESPECH_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Обеспечений обязательств по УК ( ПС ):")
                WriteRow("Всего передано удалённых Обеспечений обязательств по УК ( ПС ) - " & vbTab & ds.Tables("OBESPECH_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("ISPOLNEN_DELETED") >= 0 AndAlso _
               ds.Tables("ISPOLNEN_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Исполнений обязательств по УК ( ПС ):")
                WriteRow("Всего передано удалённых Исполнений обязательств по УК ( ПС ) - " & vbTab & ds.Tables("ISPOLNEN_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("TRANSH_DELETED") >= 0 AndAlso _
               ds.Tables("TRANSH_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Траншей по УК ( ПС ):")
                WriteRow("Всего передано удалённых Траншей по УК ( ПС ) - " & vbTab & ds.Tables("TRANSH_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("GRAF_PLAT_DELETED") >= 0 AndAlso _
               ds.Tables("GRAF_PLAT_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Графиков платежей по УК ( ПС ):")
                WriteRow("Всего передано удалённых Графиков платежей по УК ( ПС ) - " & vbTab & ds.Tables("GRAF_PLAT_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("GRAF_VOZVR_DELETED") >= 0 AndAlso _
               ds.Tables("GRAF_VOZVR_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Графиков возвратов по УК ( ПС ):")
                WriteRow("Всего передано удалённых Графиков возвратов по УК ( ПС ) - " & vbTab & ds.Tables("GRAF_VOZVR_DELETED").Rows.Count.ToString)
                WriteLine()
            End If
            If ds.Tables.IndexOf("PS_IZMEN_ZADOL_DELETED") >= 0 AndAlso _
               ds.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count > 0 Then
                WriteRow("Передача удалённых Изменений задолженностей по основному долгу по УК ( ПС ):")
                WriteRow("Всего передано удалённых Изменений задолженностей по основному долгу по УК ( ПС ) - " & vbTab & ds.Tables("PS_IZMEN_ZADOL_DELETED").Rows.Count.ToString)
                WriteLine()
            End If

            ' Unlike the protocol folder, tbPath gets no separator added. The folder text must
            ' already end with a backslash; otherwise "C:\Out" produces a file named "C:\OutABCD…"
            ' beside the folder.
            strXmlFile = tbPath.Text.Trim & strXmlFileName
            strXmlFileSchema = tbPath.Text.Trim & strXmlFileName & ".s"

            ' WriteXml with a path writes data only, without an inline schema. The schema goes to
            ' its own file, named by appending ".s" after ".obu". Both calls replace existing
            ' files with the same names.
            ds.WriteXml(strXmlFile)
            ds.WriteXmlSchema(strXmlFileSchema)

            ' The protocol is closed before the success message, so it is complete when the user
            ' opens it with the Протокол button.
            CloseProtokol()
            blnProtokolOpen = False

            MsgBox("Файлы для передачи сформированы:" & _
                              vbNewLine & "- " & strXmlFile & _
                              vbNewLine & "- " & strXmlFileSchema & _
                              vbNewLine & vbNewLine & "Перечень переданной информации можно посмотреть, нажав кнопку ""Протокол"".", MsgBoxStyle.Information, "Сообщение")

            ' Date fixing runs only after the files are written and reported. A failure from here
            ' on does not remove or change those files.
            If chkFixDate.Checked Then
                Dim ds_FIX_ACTUAL_DATETIME As New DataSet
                Dim rc As Integer
                Try
                    ' The fix time restarts from the current time, so it generally differs from
                    ' the timestamp in the file name. When the first row of STAT_ASVKB_ALL has a
                    ' CHECK_TIME, that value replaces it below.
                    dtFIX_DATETIME = Now  ''''''СЕЙЧАС
                    strFIX_DATETIME = BCCAS.Common.FormatDateForSQL2(BCCAS.Common.FormatDateForDDdotMMdotYYYY_HHMM(dtFIX_DATETIME))
                    If ds.Tables.IndexOf("STAT_ASVKB_ALL") >= 0 AndAlso _
                       ds.Tables("STAT_ASVKB_ALL").Rows.Count > 0 AndAlso _
                       Not IsDBNull(ds.Tables("STAT_ASVKB_ALL").Rows(0)("CHECK_TIME")) Then
                        strFIX_DATETIME = BCCAS.Common.FormatDateForSQL2(BCCAS.Common.FormatDateForDDdotMMdotYYYY_HHMM(CDate(ds.Tables("STAT_ASVKB_ALL").Rows(0)("CHECK_TIME"))))
                        dtFIX_DATETIME = CDate(ds.Tables("STAT_ASVKB_ALL").Rows(0)("CHECK_TIME"))
                    End If

                    If rbAll.Checked Then
                        ' strFIX_DATETIME is concatenated into the command text, while bank,
                        ' client and PS are bound as parameters. @RC is passed as the literal 0,
                        ' and the outcome is read from a result column below.
                        strSQL = "EXECUTE EXPORT_TO_SELNEZO_FIX " & _
                                 " @BANK_ID          = @BANK_ID" & _
                                 ",  @RESIDENT_ID      = @RESIDENT_ID" & _
                                 ",  @PS_ID            = NULL" & _
                                 ",  @FLAG_ONLY_CHANGE = " & IIf(chkOnlyChangeInf.Checked, "1", "0") & ", " & _
                                 " @FIX_DATETIME     = " & strFIX_DATETIME & "," & _
                                 " @RC               = 0"
                    Else
                        strSQL = "EXECUTE EXPORT_TO_SELNEZO_FIX " & _
                                 " @BANK_ID          = @BANK_ID" & _
                                 ",  @RESIDENT_ID      = @RESIDENT_ID" & _
                                 ",  @PS_ID            = @PS_ID" & _
                                 ",  @FLAG_ONLY_CHANGE = " & IIf(chkOnlyChangeInf.Checked, "1", "0") & ", " & _
                                 " @FIX_DATETIME     = " & strFIX_DATETIME & "," & _
                                 " @RC               = 0"
                    End If

                    Dim cmdFIX_ACTUAL_DATETIME As New SqlClient.SqlDataAdapter(strSQL, BCCAS.Common.gConString)
                    cmdFIX_ACTUAL_DATETIME.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                    cmdFIX_ACTUAL_DATETIME.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", cmbResidents.SelectedValue.ToString)
                    If Not rbAll.Checked Then
                        ' Bound under the same rule as the export call, so the fixation covers the
                        ' same client or PS that was just exported.
                        cmdFIX_ACTUAL_DATETIME.SelectCommand.Parameters.AddWithValue("@PS_ID", aListPS(cmbPS.SelectedIndex).ToString)
                    End If
                    cmdFIX_ACTUAL_DATETIME.SelectCommand.CommandTimeout = BCCAS.Common.gCommandTimeout

                    cmdFIX_ACTUAL_DATETIME.Fill(ds_FIX_ACTUAL_DATETIME)

                    ' Reads RC from the first row of the first result set. A result with no table
                    ' or no row throws, and the Catch below reports it as a fixation error.
                    rc = CType(ds_FIX_ACTUAL_DATETIME.Tables(0).Rows(0)("RC"), Integer)
                    ' A code of 0 confirms the fixation and 10 reports an error. Any other code
                    ' leaves the method without a message.
                    Select Case rc
                        Case 0
                            MsgBox("Дата формирования файлов зафиксирована.", MsgBoxStyle.Information, Me.Text)
                        Case 10
                            BCCAS.Common.MsgError("Ошибка при фиксации даты формирования файлов.", "Сообщение об ошибке")
                        Case Else
                            Exit Sub
                    End Select

                Catch ex As Exception
                    BCCAS.Common.MsgError("Ошибка при фиксации даты формирования файлов." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    ' The Finally runs on every exit from the fixation block, including the Exit
                    ' Sub calls above.
                    gConString.Close()
                End Try
            End If

        Catch ex As Exception
            ' The protocol is closed only if it was opened, for example when WriteXml fails after
            ' StartWriteProtokol. Then the full exception text is shown.
            If blnProtokolOpen Then CloseProtokol()
            Common.MsgError("Ошибка при передаче информации." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            ' Disposal runs on every path out of this Try, including the early Exit Sub when no
            ' data was found.
            ds.Dispose()
        End Try

    End Sub

End Class
