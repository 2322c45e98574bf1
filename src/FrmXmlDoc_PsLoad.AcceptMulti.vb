' Takes the rows the user ticked in the VBK grid and tries to put each document into service, one
' row at a time, writing a text protocol as it goes. For each row without stored errors the
' document is read, either by one SQL-based reader or by a format-specific reader picked from
' REP_TYPE. It is then checked with CheckVBK and passed to the contract or credit import stored
' procedure, whose return code is turned into an error message. Each outcome adds a fixed-width
' table row, plus wrapped error or warning lines, to one StringBuilder. At the end the header
' placeholders are filled, the grid is refilled, and the protocol file is written, opened and
' summarised in a message box.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath
Imports VK.XmlDoc
Imports VK.XmlDoc.RT
Imports VK.XmlDoc.RT181
Imports ELSANOR.FrmXmlDoc_1216_ARJ
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Windows.Forms

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

#Region "Принятие в АСВКБ выбранных пользователем ВБК"
    ''' <summary>
    ''' Принятие в АСВКБ выбранных пользователем ВБК
    ''' </summary>
    ''' <param name="loadBySQL">Перезагрузить ВБК из каталога или вставить уже существующие в базе?</param>
    ''' <returns>Результат</returns>
    Private Function AcceptMulti(loadBySQL As Boolean) As Boolean
        ' fn is declared outside the loop, so it keeps the previous row's value between
        ' iterations. This method never assigns it; it is handed to the read call and then to
        ' CheckVBK and @XML_VBK_ID. CheckVBK and the import run only after a successful read in
        ' the same iteration.
        Dim fn As Integer
        ' When Check fails the method returns before anything changes: the form is not disabled,
        ' no protocol is built and the grid is not refilled.
        If Not Check() Then
            Return False
        End If

        Dim now As Date = Date.Now

        ' Получаем выбранные пользователем файлы, будем использовать их при приеме на обслуживание
        Dim chosen As List(Of DataGridViewRow) = tableVBK.ChosenRows

        ' The form stays disabled with a wait cursor until SetFormEnabled near the end. The early
        ' return inside the loop when the form is closing skips that call, and it also skips
        ' writing the protocol.
        SetFormDisabled()
        Me.Cursor = Cursors.WaitCursor

        ' The status text shown before the run is kept in the control's Tag and the box is
        ' cleared. The loop then overwrites the text with progress for each document.
        txtStatus.Tag = txtStatus.Text
        txtStatus.Text = ""

        ' Pumps pending window messages so the disabled form, wait cursor and cleared status are
        ' painted before the loop starts.
        Application.DoEvents()

        ' Путь к файлу протокола
        Dim fileName As String = gPathProtokol & "\Протокол приема ВБК на обслуживание " & Format(Date.Now, "yyyy.MM.dd HH-mm-ss") & ".txt"

        ' Строитель строки для заполнения протокола
        Dim sb As New StringBuilder

        ' The header is written before any document is processed. Everything goes into one
        ' StringBuilder, which is written to disk only after the loop.
        With sb

            .AppendLine("----------------------------------------------------------------------------------------------------------------")
            .AppendLine("                           Протокол приема электронных документов ВБК на обслуживание                           ")
            .AppendLine("----------------------------------------------------------------------------------------------------------------")
            .AppendLine()
            .AppendLine("Файл протокола        : " & fileName)
            ' Date.Now is read again here, apart from the timestamp in the file name, so the two
            ' times can differ by the moments spent between the calls.
            .AppendLine("Дата и время          : " & Date.Now.ToString("dd.MM.yyyy HH:mm:ss"))
            .AppendLine("Пользователь          : " & Current.User.Name & " (" & Current.User.Login & ")")
            ' Only the first chosen row's FILE_PATH is used, so rows from other folders are not
            ' shown in the header. chosen(0) requires at least one chosen row; an empty selection
            ' raises an exception here, after the form has already been disabled.
            .AppendLine("Путь к каталогу с ВБК : " & Path.GetDirectoryName(chosen(0).Cells("FILE_PATH").Value))
            .AppendLine()
            .AppendLine("ВБК должны:")
            .AppendLine("- Загружаться незашифрованными и без КА;")
            .AppendLine("- Соответствовать требованиям форматов и структуры Банка России.")
            .AppendLine()
            ' {GOOD} and {TOTAL} are placeholders because the counts are unknown until the loop
            ' ends. They are replaced by StringBuilder.Replace after the loop.
            .AppendLine("Успешно принято на обслуживание {GOOD} из {TOTAL} ВБК:")
            .AppendLine("================================================================================================================")
            ' Column layout: number (7 characters), file name (39), loaded flag, accepted flag,
            ' the accepting clause number, and the 22-character number returned as @N_PS_NEW. The
            ' widths here must match the AppendFormat row inside the loop, or the table borders
            ' drift.
            .AppendLine("| Номер |             Имя XML-файла             |ВБК загружена|ВБК принята|Основание для|          УНК         |")
            .AppendLine("|       |                                       |             |           |    приема   |                      |")
            .AppendLine("================================================================================================================")

        End With

        ' ALL_COUNT numbers every processed row and drives the progress text. NO_LOAD_COUNT is
        ' raised on each successful read. GOOD_COUNT is raised only when the import procedure
        ' returns 0, and it alone decides "принято" in the summary.
        Dim ALL_COUNT, NO_LOAD_COUNT, GOOD_COUNT As Integer
        ALL_COUNT = 0 : NO_LOAD_COUNT = 0 : GOOD_COUNT = 0

        ' Перебираем все выбранные пользователем ВБК
        For Each row As DataGridViewRow In chosen

            ' Счетчик всех принимаемых ВБК
            ALL_COUNT += 1
            ' ALL_COUNT has already been incremented, so the text shows the 1-based position, e.g.
            ' the third of ten rows gives "Идет загрузка 3 из 10 файлов ...".
            txtStatus.Text = "Идет загрузка " & CStr(ALL_COUNT) & " из " & CStr(chosen.Count) & " файлов ..."
            ' IsClosing is checked once per row. Returning here abandons the remaining rows with
            ' no protocol, no re-enabling of the form and no refill of the grid. Rows already
            ' imported stay imported.
            If IsClosing Then Return False
            ' DoEvents lets the progress text repaint and lets window messages such as a close
            ' request run between documents; that is how IsClosing can change during the loop.
            Application.DoEvents()

            ' Параметры ВБК
            Dim repType As String = row.Cells("REP_TYPE").Value.ToString()
            ' A DBNull XDOC cell becomes Nothing. Any other value is converted late-bound to
            ' XDocument, so the cell must hold an XDocument or a compatible object.
            Dim xdoc As XDocument = If(IsDBNull(row.Cells("XDOC").Value), Nothing, row.Cells("XDOC").Value)
            Dim fileName_ As String = row.Cells("FILE_NAME").Value.ToString()
            ' A missing FILE_SIZE is passed on as -1 rather than 0, so the read functions get -1
            ' whenever the size is unknown.
            Dim fileSize As Integer = If(IsDBNull(row.Cells("FILE_SIZE").Value), -1, row.Cells("FILE_SIZE").Value)
            ' Примечание : вид операции 1 и 2 ВБК на передачу в лизинг, 3 и 4 ВБК на возвращение из лизинга
            Dim unk As String = row.Cells("UNK").Value.ToString()
            ' The 20th character of UNK (index 19) chooses the procedure: '5' or '6' route to the
            ' credit import, and any other character routes to the contract import. UNK must have
            ' at least 20 characters or the indexer throws, outside any handler, and ends the
            ' whole run.
            Dim isContract As Boolean = Not (unk(19) = "5"c Or unk(19) = "6"c)

            ' Список ошибок расширен потенциальными ошибками
            Dim allErrors As List(Of String) = row.Cells("ALL_ERRORS").Value.ToString().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries).ToList()

            ' Номер ВБК для протокола
            Dim numDoc As String = ALL_COUNT.ToString().PadLeft(6).PadRight(7)

            ' Stays False for rows with stored errors, which in turn blocks the check and the
            ' import below.
            Dim ReadDocSuccess As Boolean = False       ' Загрузка файла

            ' Причина ошибки (при наличии)
            Dim reason As String = ""

            ' Если ошибок нет, пытаемся загрузить, проверить и принять
            If allErrors.Count = 0 Then

                ' 1) Загрузка

                If loadBySQL Then
                    ' With loadBySQL the single SQL-based reader handles every report type and
                    ' receives repType itself. Otherwise one reader is chosen per type below.
                    ReadDocSuccess = Read_XmlDoc_By_SQL(xdoc, repType, fileName_, fileSize, fn, False, reason)
                Else
                    ' The kr4–kr6 and ei4–ei7 types use the _181 readers, and kr3 and ei3 use the
                    ' older ones. A repType not listed matches no case, so ReadDocSuccess stays
                    ' False and reason, still empty, is added to allErrors as an empty line.
                    Select Case repType
                        Case "vbk_kr4", "vbk_kr5", "vbk_kr6"
                            ReadDocSuccess = Read_XmlDoc_Credit_181(xdoc, fileName_, fileSize, fn, False, reason)
                        Case "vbk_kr3"
                            ReadDocSuccess = Read_XmlDoc_Credit(xdoc, fileName_, fileSize, fn, False, reason)
                        Case "vbk_ei3"
                            ReadDocSuccess = Read_XmlDoc_Contract(xdoc, fileName_, fileSize, fn, False, reason)
                        Case "vbk_ei4", "vbk_ei5", "vbk_ei6", "vbk_ei7"
                            ReadDocSuccess = Read_XmlDoc_Contract_181(xdoc, fileName_, fileSize, fn, False, reason)
                    End Select
                End If
                ' A failed read adds the reader's reason as one more error. No stored errors
                ' existed on this path, so that reason is the only error for the row.
                If ReadDocSuccess Then
                    NO_LOAD_COUNT += 1
                Else
                    allErrors.Add(reason)
                End If

            End If

            ' 2) Проверка

            Dim CheckVbkSuccess As Boolean = False      ' Проверка файла
            ' The check runs only after a successful read in this iteration, so CheckVBK and the
            ' import never see an fn left over from an earlier row.
            If ReadDocSuccess Then
                ' reason is passed again and, on failure, is added as the row's error. The import
                ' runs only when CheckVBK returns True.
                CheckVbkSuccess = CheckVBK(unk, fn, reason)
                If Not CheckVbkSuccess Then
                    allErrors.Add(reason)
                End If
            End If

            ' 3) Принятие

            ' Признаки того, что ВБК прошла проверку и была успешно включена в предметную область АСВКБ
            Dim isVbkCorrect As Boolean = False
            ' Set from the saldo or debt warning bit only on return code 0. It later adds a note
            ' to the protocol, and the document still counts as accepted.
            Dim isNoVbkNds As Boolean = False
            ' 1. Предупреждения из таблиц ПС при включении (расходящиеся сальдо расчетов, сальдо задолженности по основному долгу),
            ' 2. предупреждения о наличии аффилированных связей (1 - есть стоящие на учете УК с иными признаками, 2 - контрагенты закрыты для редактирования)
            ' 3. Номер пункта для сообщения КОР и номер ПС для протокола
            Dim CodeWarning As Integer = 0, nds_txt = "", npunkt_181 As String = ""

            ' Rows that failed reading or checking skip the database call entirely. They keep
            ' isVbkCorrect False, so the protocol shows "нет" in the accepted column.
            If CheckVbkSuccess Then

                Dim cmd As SqlClient.SqlCommand
                ' The contract and credit procedures share the same input and common output
                ' parameters. They differ only in the warning outputs added below.
                If isContract Then
                    cmd = Current.Sql.NewSqlCommand("dbo.XML_VBK_CONTRACT_IMPORT", CommandType.StoredProcedure)
                Else
                    cmd = Current.Sql.NewSqlCommand("dbo.XML_VBK_CREDIT_IMPORT", CommandType.StoredProcedure)
                End If

                ' Each call passes the current bank, the loaded document's fn, and the
                ' registration date from tbD_OFORM_PEREVOD, parsed with the fixed "dd.MM.yyyy"
                ' pattern.
                cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
                cmd.Parameters.AddWithValue("@XML_VBK_ID", fn)
                ' The same date from the form is used for every document in the batch; it is not
                ' read per row.
                cmd.Parameters.AddWithValue("@D_OFORM_PEREVOD", BCCAS.Convert.SQL.DateTimeFromString(tbD_OFORM_PEREVOD.Text, "dd.MM.yyyy"))

                ' Index 0 of cmbKBPr1 leaves @TYPE_DOC_PRED out of the call. Any other selection
                ' is sent as its index in text form, e.g. the third item gives "2".
                If cmbKBPr1.SelectedIndex > 0 Then
                    cmd.Parameters.AddWithValue("@TYPE_DOC_PRED", cmbKBPr1.SelectedIndex.ToString)
                End If
                ' An empty or blank date box leaves @DATE_DOC_PRED out. Any other text is parsed
                ' with the "dd.MM.yyyy" pattern.
                If tbKBDate1.Text.Trim.Length > 0 Then
                    cmd.Parameters.AddWithValue("@DATE_DOC_PRED", BCCAS.Convert.SQL.DateTimeFromString(tbKBDate1.Text, "dd.MM.yyyy"))
                End If

                ' @RESIDENT_ID is always -1 here. The resulting resident identifier comes back in
                ' @RESIDENT_ID_NEW, which this method does not read.
                cmd.Parameters.AddWithValue("@RESIDENT_ID", -1)
                cmd.Parameters.AddWithValue("@UID", Current.User.UID)

                ' 02.01.2025 возврат номера пункта для сообщения КОР при отсутствии АВ
                ' Общие выходные параметры
                cmd.Parameters.Add("@181I_NPUNKT", SqlDbType.VarChar, 5).Direction = ParameterDirection.Output
                ' Выходные параметры, связанные с нерезидентом
                cmd.Parameters.Add("@RESIDENT_ID_NEW", SqlDbType.Int).Direction = ParameterDirection.Output
                ' Выходные параметры, связанные с паспортом сделки
                cmd.Parameters.Add("@PS_ID_NEW", SqlDbType.Int).Direction = ParameterDirection.Output
                ' @N_PS_NEW is a 22-character Char output. It is printed in the protocol's last
                ' column, which is padded to the same width of 22.
                cmd.Parameters.Add("@N_PS_NEW", SqlDbType.Char, 22).Direction = ParameterDirection.Output
                ' Выходные параметры при наличии ошибок
                cmd.Parameters.Add("@INNER_CODE_ERROR", SqlDbType.Int).Direction = ParameterDirection.Output
                ' @INNER_CODE_ERROR and @INNER_ROW_ERROR refine return codes 20 to 230. The row
                ' number is shown in the messages, and the inner code selects the wording.
                cmd.Parameters.Add("@INNER_ROW_ERROR", SqlDbType.Int).Direction = ParameterDirection.Output
                ' @ERROR_MSG is read into reason after every successful execution, so it replaces
                ' whatever the read or check step left there.
                cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 8000).Direction = ParameterDirection.Output
                ' Выходные параметры - предупреждения
                If isContract Then
                    ' Only the contract procedure gets @WARNING_SALDO. Only the credit procedure
                    ' gets @WARNING_ZADOL and @WARNING_IN_PART, so reading the wrong one later
                    ' would fail because the parameter would not exist.
                    cmd.Parameters.Add("@WARNING_SALDO", SqlDbType.Bit).Direction = ParameterDirection.Output
                Else
                    cmd.Parameters.Add("@WARNING_ZADOL", SqlDbType.Bit).Direction = ParameterDirection.Output
                End If
                If Not isContract Then
                    ' @WARNING_IN_PART is the only source of CodeWarning, so affiliate warnings
                    ' can appear only for credit documents.
                    cmd.Parameters.Add("@WARNING_IN_PART", SqlDbType.Int).Direction = ParameterDirection.Output
                End If

                ' ExecuteCommand wraps the call in an ExecuteInfo. Status reports whether the call
                ' itself succeeded, and ReturnValue carries the procedure's own result code.
                Dim wres As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
                ' Only on a successful execution are the output parameters and the return code
                ' read. Otherwise the wrapper's error message becomes the row's only import error.
                If wres.Status = ExecuteCommandStatus.OK Then
                    ' The inner code and row are read for every return code, even though only the
                    ' multi-part cases below use them.
                    Dim inner_code_error As Integer = CInt(cmd.Parameters("@INNER_CODE_ERROR").Value)
                    Dim inner_row_error As Integer = CInt(cmd.Parameters("@INNER_ROW_ERROR").Value)
                    ' Trailing periods are removed so that messages which append their own "." do
                    ' not end in "..". For example "Нет данных." becomes "Нет данных", and case 10
                    ' then gives "…в систему. Нет данных.".
                    reason = cmd.Parameters("@ERROR_MSG").Value.ToString().TrimEnd("."c)
                    ' Every non-zero code is turned into a thrown exception, which the Catch below
                    ' adds to allErrors. The result is exactly one error entry per failed import,
                    ' and the loop goes on to the next row.
                    Try
                        ' Return code 0 means the document was accepted. Every other code names
                        ' the failing stage, e.g. 20 for adding a non-resident, 30 for the
                        ' contract, 70 for payments and 80 for supporting documents.
                        Select Case CInt(wres.ReturnValue)
                            Case 0
                                ' Accepted documents are counted here, before the warning outputs
                                ' are read. If reading those outputs throws, the Catch still adds
                                ' an error, but the document stays counted as good and marked
                                ' correct.
                                isVbkCorrect = True
                                GOOD_COUNT += 1

                                ' Показатель того, что ВБК включена в АСВКБ, но есть расхождения
                                If isContract Then
                                    ' The output parameter value is assigned late-bound to a
                                    ' Boolean; a DBNull value would throw and end up as an error
                                    ' entry through the Catch.
                                    isNoVbkNds = cmd.Parameters("@WARNING_SALDO").Value
                                Else
                                    isNoVbkNds = cmd.Parameters("@WARNING_ZADOL").Value
                                    ' Values 1 and 2 of @WARNING_IN_PART produce the two affiliate
                                    ' notes after the row is written. Any other value adds
                                    ' nothing.
                                    CodeWarning = cmd.Parameters("@WARNING_IN_PART").Value
                                End If
                                ' Получаем номер пункта по приложению 181-П для сообщения КОР при отсутствии АВ
                                npunkt_181 = cmd.Parameters("@181I_NPUNKT").Value.ToString()
                                ' Получаем номер ПС для протокола
                                nds_txt = cmd.Parameters("@N_PS_NEW").Value.ToString()

                                ' Убираем галочку выбора записи в таблице для отображения пользователю успешно принятых ВБК
                                tableVBK.ChooseRow(row.Index, False)

                            ' Code 1 means the preloaded document was not found, and the user is
                            ' told to refresh the list and retry.
                            Case 1
                                Throw New Exception("Информация ВБК не найдена в системе. " &
                                                    "Обновите список предварительно загруженных электронных документов ВБК и повторите операцию.")
                            Case 10
                                Throw New Exception("Ошибка при добавлении Клиента Банка в систему. " & reason & ".")
                            Case 11
                                Throw New Exception("Клиент Банка, сопоставленный с резидентом в текущей ВБК, не найден в системе. Обновите информацию.")
                            Case 20
                                ' An inner code of 0 matches an empty branch, so nothing is
                                ' thrown. The row then gets no error entry and is not counted as
                                ' accepted. The same holds for every "Case 0" in the nested
                                ' selections below.
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 30
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Нерезидент уже есть в базе данных (дублирование информации).", inner_row_error))
                                    Case 90
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Код страны отсутствует в справочнике.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Ошибка при регистрации события.", inner_row_error))
                                    Case 110
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Неверный тип Иностранного Контрагента.", inner_row_error))
                                    ' 02.04.2021 - для 321-П
                                    Case 140
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Код вида документа, удостоверяющего личность физического лица - индивидуального предпринимателя, отсутствует в справочнике (321-П).", inner_row_error))
                                    Case 150
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). " &
                                                                          "Код вида документа, подтверждающего право на пребывание (проживание) в РФ, отсутствует в справочнике (321-П).", inner_row_error))
                                    Case Else
                                        ' Unknown inner codes are reported with both the row and
                                        ' the code, e.g. row 3 and code 77 give "(строка 3, код
                                        ' ошибки 0x77)". String.Format prints the integer in
                                        ' decimal after the literal "0x".
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}, код ошибки 0x{1}). " &
                                                                          "Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            Case 22
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). " &
                                                                          "Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). " &
                                                                          "Дублирование информации.", inner_row_error))
                                    Case 30
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). " &
                                                                          "Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 101
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). " &
                                                                          "Ошибка при обновлении поля DKOR в УК.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}, код ошибки 0x{1}). " &
                                                                          "Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            Case 30
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при добавлении Контракта (Договора).")
                                    Case 23
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при коррекции Контракта (Договора).")
                                    Case 25
                                        Throw New Exception(
                                            "Не удалось создать Контракт (Договор) в системе. Дублирование уникального идентификатора Контракта (Договора) во внешней системе.")
                                    Case 30
                                        Throw New Exception("В системе уже существует Контракт (Договор) с аналогичными номером и датой. " &
                                                            "Укажите номер и дату нового дополнительного соглашения.")
                                    Case 40
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Код валюты Контракта (Договора) отсутствует в справочнике.")
                                    Case 50
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Вид Контракта (Договора) отсутствует в справочнике.")
                                    Case 90
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. " &
                                                            "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера отсутствует в справочнике.")
                                    Case 100
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при регистрации события.")
                                    Case 140
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан вид Контракта (Договора).")
                                    Case 150
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан Иностранный контрагент.")
                                    Case 160
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан номер Контракта (Договора).")
                                    Case 170
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указана дата Контракта (Договора).")
                                    Case 180
                                        Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан код валюты Контракта (Договора).")
                                    Case 350
                                        Throw New Exception("Не удалось создать Кредитный договор в системе. Код срока погашения отсутствует в справочнике.")
                                    Case 400
                                        Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 8.")
                                    Case 410
                                        Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 9.")
                                    Case 420
                                        Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 10.")
                                    Case 430
                                        Throw New Exception("Не удалось создать Кредитный договор в системе. Неверный символ в разделе 3 графа 9.")
                                    Case 540
                                        Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. " &
                                                            "Дата Контракта (Договора) больше текущей даты.")
                                    Case 550
                                        Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. " &
                                                            "Дата завершения исполнения обязательств меньше даты подписания Контракта (Договора).")
                                    Case 610
                                        Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. " &
                                                            "Контракт (Договор) или дополнительные соглашения к Контракту (Договору) закрыты для редактирования.")
                                    Case 620
                                        Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. " &
                                                            "Паспорт сделки, ссылающийся на данный Контракт (Договор), закрыт для редактирования.")
                                    Case Else
                                        Throw New Exception(String.Format("Не удалось создать Контракт (Договор) договор в системе (код ошибки 0x{0}). " &
                                                                          "Некорректная информация в XML файле.", inner_code_error))
                                End Select
                            ' Unlike the other cases, this one appends the raw @ERROR_MSG value,
                            ' not the trimmed reason. It joins the value with "+" and then adds
                            ' its own period.
                            Case 40
                                Throw New Exception("Ошибка при добавлении Учтенного контракта (договора) в систему. " +
                                                    cmd.Parameters("@ERROR_MSG").Value + ".")
                            Case 50
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). " &
                                                                          "Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). " &
                                                                          "Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 40
                                        Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). " &
                                                                          "Ошибка при вычислении номера п/п.", inner_row_error))
                                    Case 101
                                        Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). " &
                                                                          "Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}, код " &
                                                                          "ошибки 0x{1}). Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            Case 60
                                Select Case inner_code_error
                                    Case 0
                                    Case 30
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Дублирование номера переоформления.", inner_row_error))
                                    Case 50
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 101
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case 170
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Для автопролонгации контракта (договора) не указана предыдущая дата завершения исполнения обязательств по контракту (договору).", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}, код ошибки 0x{1}). " &
                                            "Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            Case 70
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 40
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код валюты платежа отсутствует в справочнике.", inner_row_error))
                                    Case 45
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код валюты контракта (договора) отсутствует в справочнике.", inner_row_error))
                                    Case 50
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код вида валютной операции отсутствует в справочнике.", inner_row_error))
                                    Case 61
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Не определён признак идентификации платежа (по 117-И или по 138-И).", inner_row_error))
                                    Case 66
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Платёж идентифицирован по 117-И, но дата платежа больше либо равна дате вступления в силу 138-И.", inner_row_error))
                                    Case 70
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код операции не входит в перечень валютных и иных операций резидентов и нерезидентов, определенных в инструкции (117-И или 138-И).", inner_row_error))
                                    Case 81
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Срок возврата аванса не может быть заполнен.", inner_row_error))
                                    Case 83
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Порядковый номер корректировки не может быть заполнен.", inner_row_error))
                                    Case 85
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Не указан ожидаемый срок при указании срока возврата аванса.", inner_row_error))
                                    Case 86
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Ожидаемый срок превышает срок возврата аванса.", inner_row_error))
                                    Case 90
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код страны банка - отправителя (получателя) платежа отсутствует в справочнике.", inner_row_error))
                                    Case 92
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Недопустимое сочетание признака платежа 0 и проведения расчётов за рубежом.", inner_row_error))
                                    ' 06.04.2021 - проверка валюты при зачислении средств на транзитный счёт нерезидента
                                    Case 95
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Код страны банка - нерезидента отсутствует в справочнике.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 200
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о платеже (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            Case 80
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 30
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Отсутствует сумма в валюте контракта (договора).", inner_row_error))
                                    Case 40
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код валюты документа отсутствует в справочнике.", inner_row_error))
                                    Case 41
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код валюты контракта (договора) отсутствует в справочнике.", inner_row_error))
                                    Case 42
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код страны грузооправителя (грузополучателя) отсутствует в справочнике.", inner_row_error))
                                    Case 49
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Паспорт сделки, на который ссылается документ, не найден.", inner_row_error))
                                    Case 60
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код вида документа отсутствует в справочнике.", inner_row_error))
                                    Case 61
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не определён признак идентификации ПД (по 258-П или по 138-И).", inner_row_error))
                                    Case 66
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). ПД идентифицирован по 258-П, но дата ПД больше либо равна дате вступления в силу 138-И.", inner_row_error))
                                    Case 67
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не указан номер ПД, идентифицированного по 138-И (при отсутствии номера указывается БН).", inner_row_error))
                                    Case 69
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не указан ожидаемый срок для ПД с признаком поставки 2.", inner_row_error))
                                    Case 71
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Указана неверная детализация кода вида документа (для ПД с кодами 01, 02, 04, 14, идентифицированных по 258-П).", inner_row_error))
                                    Case 72
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Номер ДТ должен состоять из 23 символов.", inner_row_error))
                                    Case 83
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Порядковый номер корректировки указывается только для ПД по 138-И с признаком корректировки.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 200
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.",
                                            inner_row_error, inner_code_error))
                                End Select
                            Case 111
                                Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела IV.I. " &
                                                    "Некорректная информация в XML файле.")
                            Case 112
                                Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела IV.II. " &
                                                    "Некорректная информация в XML файле.")
                            Case 113
                                Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела V.I. " &
                                                    "Некорректная информация в XML файле.")
                            Case 114
                                Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела V.II. " &
                                                    "Некорректная информация в XML файле.")
                            Case 210
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 40
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Код срока привлечения (предоставления) транша отсутствует в справочнике.", inner_row_error))
                                    Case 50
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Код валюты отсутствует в справочнике.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 200
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.",
                                            inner_row_error, inner_code_error))
                                End Select
                            Case 220
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 50
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Код валюты отсутствует в справочнике.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 200
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.",
                                            inner_row_error, inner_code_error))
                                End Select
                            Case 230
                                Select Case inner_code_error
                                    Case 0
                                    Case 10
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при добавлении записи.", inner_row_error))
                                    Case 15
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при добавлении информации об иностранном контрагенте.", inner_row_error))
                                    Case 20
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при вычислении идентификатора.", inner_row_error))
                                    Case 50
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Код валюты отсутствует в справочнике.", inner_row_error))
                                    Case 60
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при определении иностранного контрагента.", inner_row_error))
                                    Case 100
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при регистрации события.", inner_row_error))
                                    Case 150
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Код страны иностранного контрагента отсутствует в справочнике.", inner_row_error))
                                    Case 200
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при обновлении поля DKOR в ПС.", inner_row_error))
                                    Case Else
                                        Throw New Exception(String.Format(
                                            "Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}, код " &
                                            "ошибки 0x{1}). Некорректная информация в XML файле.", inner_row_error, inner_code_error))
                                End Select
                            ' Return codes not listed fall back to the procedure's message when
                            ' there is one. Otherwise they use a generic "operation failed" text.
                            Case Else
                                ' Не известная ошибка сопровождается причиной (при наличии) или сообщением "Ошибка выполнения операции"
                                If reason <> "" Then
                                    Throw New Exception(reason)
                                Else
                                    Throw New Exception("Ошибка выполнения операции.")
                                End If
                        End Select
                    Catch ex As Exception
                        ' Only the message text is kept. The exception type and stack are dropped,
                        ' because the protocol lists plain lines.
                        allErrors.Add(ex.Message)
                    End Try
                Else
                    ' A failure of the call itself gives the wrapper's error message. None of the
                    ' output parameters are read on this path.
                    allErrors.Add(wres.Error.Message)
                End If

            End If
            ' Формируем строку соответствующего отчета
            sb.AppendFormat("|{0} {1}      {2}          {3}         {4}      {5}|" & vbCrLf,
                            numDoc, fileName_.PadRight(39), If(ReadDocSuccess, "да ", "нет"), If(isVbkCorrect, "да ", "нет"), If(isVbkCorrect, npunkt_181, "".PadLeft(4)), nds_txt.PadLeft(22))

            ' Warnings are added only for accepted documents. They go into allErrors, so they
            ' print under the row in the same way as errors, though the document still counts as
            ' accepted.
            If isVbkCorrect Then
                ' Отдельно отмечаем ВБК с разными сальдо расчетов в АСВКБ и сальдо расчетов в Разд.V ВБК при включении
                If isNoVbkNds Then
                    ' The saldo note is for contracts and the debt note is for credits, matching
                    ' which warning bit each procedure returned.
                    If isContract Then
                        allErrors.Add("Обратите внимание на несоответствие сальдо расчетов (графа 9 раздел V) " &
                                   "в АСВКБ и xml-документе ВБК")
                    Else
                        allErrors.Add("Обратите внимание на несоответствие итоговой задолженности по основному долгу (графа 7 раздел IV) " &
                                   "в АСВКБ и xml-документе ВБК")
                    End If
                End If
                ' CodeWarning stays 0 for contracts and for any credit row not accepted, so these
                ' notes appear only for accepted credit documents.
                If CodeWarning = 1 Then
                    allErrors.Add("Обратите внимание на несоответствие признака аффилированных лиц (графа 4 пункт 2 раздел I) " &
                                  "в АСВКБ и xml-документе ВБК (есть стоящие на учете УК с иными признаками в ВБК)")
                ElseIf CodeWarning = 2 Then
                    allErrors.Add("Обратите внимание на несоответствие признака аффилированных лиц (графа 4 пункт 2 раздел I) " &
                                  "в АСВКБ и xml-документе ВБК (контрагенты закрыты для редактирования в АСВКБ)")
                End If

            End If

            ' Список причин, по которым ВБК не взята на обслуживание или принята с замечаниями добавляем в протокол
            If allErrors.Count > 0 Then
                ' A blank row spans the table's 110-character inner width between the two borders,
                ' separating the table row from its error list.
                sb.AppendFormat("|{0}|" & vbCrLf, "".PadLeft(110))
                ' 101 is the room left for text on each line: the 110 inner width, minus 6 leading
                ' spaces, the 2-character marker and 1 trailing space. The result is treated as
                ' one list of lines per error.
                Dim err As List(Of List(Of String)) = GetErrorsForProtokol(allErrors, 101)
                For i As Integer = 0 To err.Count - 1        ' Перебор вложенных списков
                    For j As Integer = 0 To err(i).Count - 1 ' Перебор строк
                        ' The first line of each error gets "- " and its continuation lines get
                        ' two spaces, so wrapped text lines up under the first line.
                        Dim marker As String = If(j = 0, "- ", "  ")      ' Добавляем "- " или "  " перед строкой
                        If i = 0 And j = 0 Then
                            sb.AppendFormat("|      {0} |" & vbCrLf, marker & err(0)(0))
                        Else
                            sb.AppendFormat("|      {0} |" & vbCrLf, marker & err(i)(j))
                        End If
                    Next ' Строки
                Next ' Вложенные списки
            End If

            ' The dashed separator goes between documents only. It is left out after the last row,
            ' where the closing "=" line follows.
            If ALL_COUNT < chosen.Count Then
                sb.AppendLine("|--------------------------------------------------------------------------------------------------------------|")
            End If

        Next ' Все выбранные ВБК

        ' The completion time is appended to the last progress text, so the status box ends as the
        ' last "Идет загрузка …" message followed by the finish time.
        txtStatus.Text &= " " & Date.Now.ToString()

        ' Both placeholders are filled only now, when the counts are final. StringBuilder.Replace
        ' changes every occurrence in the built text.
        sb.Replace("{GOOD}", GOOD_COUNT.ToString())
        sb.Replace("{TOTAL}", ALL_COUNT.ToString())

        ' The footer repeats the totals. Rejected is derived as ALL_COUNT − GOOD_COUNT, so rows
        ' left uncounted by a zero inner code also appear as rejected, e.g. 10 processed and 7
        ' accepted give 3 rejected.
        With sb
            .AppendLine("================================================================================================================")
            .AppendLine()
            .AppendLine("Всего файлов ВБК : " & CStr(ALL_COUNT))
            .AppendLine("       принято   : " & CStr(GOOD_COUNT))
            .AppendLine("       отклонено : " & CStr(ALL_COUNT - GOOD_COUNT))
        End With

        ' The form is re-enabled and the cursor restored before FillVBK refills the grid from the
        ' database, replacing the row ticks changed during the loop.
        SetFormEnabled()
        Me.Cursor = Cursors.Default

        ' Перезаполнение таблицы ВБК
        FillVBK()

        ' Пишем протокол
        Try
            ' Trailing blank lines are trimmed before writing, and the file is written as UTF-8 so
            ' the Cyrillic text survives. WriteAllText creates the file or overwrites an existing
            ' one with the same timestamped name.
            File.WriteAllText(fileName, sb.ToString().TrimEnd(), Encoding.UTF8)
            ' The viewer is launched only after a successful write. An exception from either the
            ' write or the viewer goes to the same handler.
            ShowByViewerFromReestr(fileName, Me.Handle, False)
        Catch ex As Exception
            ' A write or viewer failure is reported, and the method still goes on to the summary
            ' message and returns True.
            Message.Error("Ошибка записи в файл протокола " & fileName & ".", ex, Me.Text)
        End Try

        ' The summary is shown whether or not the protocol file was written. It gives the
        ' protocol's path either way.
        Message.Information("Всего выбрано файлов ВБК для приема на обслуживание : " & CStr(ALL_COUNT),
                            "Принято   : " & CStr(GOOD_COUNT) & vbCrLf &
                            "Отклонено : " & CStr(ALL_COUNT - GOOD_COUNT) & vbCrLf & vbCrLf &
                            "Путь к файлу протокола :" & vbCrLf & fileName,
                            Me.Text)
        ' True means the batch ran to the end, even if every document was rejected. False comes
        ' only from a failed Check or from the form closing during the loop.
        Return True
    End Function
#End Region

End Class
