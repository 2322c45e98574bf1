' Loads parsed document fields, held as strLoad_Document entries, into the database through stored
' procedures. The procedures cover currency operation certificate rows (SPR_VAL_OPR), deleting a
' certificate before a reload, foreign partners and their banks (IN_PART, IN_PART_BANKS) and
' accounts (SCHET). Each function picks the entries whose NameTable matches and passes each one as
' a parameter named "@" plus NameColumn, together with gBANK_ID and User.UID. It then reads the RC
' result code and, when RC is non-zero, writes a message to the log writer sw through WriteTab and
' WriteRow. All functions share the gConString connection and close it in Finally, so calls must
' not overlap. SPR_VAL_OPR_INSERT_UPDATE splits entries by Row and calls Spr_Val_OprInsert once
' per row, sharing the certificate id by reference.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.IO
Imports System.IO.Compression
Imports System.Xml
Imports BCCAS.Current
Partial Module IMPORT_EXPORT_DATA

    'Метод для Загрузка справки о валютных операциях 
    Private Function SPR_VAL_OPR_INSERT_UPDATE(arLoad_DOC() As strLoad_Document, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByRef intSPR_ID As Integer, ByVal intSPR_NPP As Integer, ByVal iTypeLoad As Integer, ByVal intSCHET_ID As Integer) As Integer

        ' 0 - SPR_VAL_OPR_INSERT_UPDATE 
        '               - успешная загрузка сведений об операции(ях), приведённых в справке ВО, информация отражается в файле ЖР

        ' 1 - SPR_VAL_OPR_INSERT_UPDATE 
        '               - появились документы со статусом неверно > 0, информация отражается в файле ЖР
        Dim ds As New DataSet
        Dim j As Integer

        Dim cnt As Integer

        Dim intCount_ROW As Integer
        intCount_ROW = 0

        Dim arLoad_DOC_MASSIVE() As strLoad_Document
        ' Buffer for the fields of one certificate row. It starts with one element so that ReDim
        ' Preserve can resize it for every row.
        ReDim arLoad_DOC_MASSIVE(0)

        ' Index of the last field copied for the current row. -1 means no field has been copied
        ' yet.
        Dim iRC As Integer = -1
        Dim blnFailed As Boolean = False
        Dim s_NameTable As String
        s_NameTable = "SPR_VAL_OPR"

        ' Default result. When no SPR_VAL_OPR entry exists, intCount_ROW stays 0, the row loop
        ' never runs, and the caller gets 2.
        SPR_VAL_OPR_INSERT_UPDATE = 2
        '
        'перебираем содержимое и проверяем
        '
        'количество строк в стостоянии
        For j = 0 To (arLoad_DOC.Length - 1)
            ' Rows are numbered from 1, and the highest row number found sets how many certificate
            ' rows are loaded. Row numbers with no fields are skipped in the loop below.
            If arLoad_DOC(j).NameTable = s_NameTable AndAlso arLoad_DOC(j).Row > intCount_ROW Then
                ' Example: entries with Row 1, 1, 2 and 4 give intCount_ROW = 4, and row 3 then
                ' finds no fields.
                intCount_ROW = arLoad_DOC(j).Row
            End If
        Next j


        '***************************************************************************
        '
        'делаем массив из одной слуги для хранения информации о одном платеже
        For cnt = 1 To intCount_ROW
            ' Reset for each row so the copy below starts at index 0 again.
            iRC = -1
            ' Shrinks the buffer to one element, dropping fields of the previous row. Element 0
            ' keeps the old value until the first match overwrites it, and a row with no match
            ' never reaches the insert.
            ReDim Preserve arLoad_DOC_MASSIVE(0)

            ' The whole input is scanned once per row number, so the work grows with rows times
            ' entries.
            For j = 0 To (arLoad_DOC.Length - 1)
                If arLoad_DOC(j).NameTable = s_NameTable And arLoad_DOC(j).Row = cnt Then
                    iRC = iRC + 1
                    ReDim Preserve arLoad_DOC_MASSIVE(iRC)
                    ' Fields keep their input order within the row. Spr_Val_OprInsert turns each
                    ' one into its own parameter.
                    arLoad_DOC_MASSIVE(iRC) = arLoad_DOC(j)
                End If
            Next j
            ' A row number with no fields leaves the result and blnFailed as they were.
            If iRC < 0 Then Continue For
            '*************************************************************
            ' добавление строки в таблицу платеж
            If intSPR_ID > 0 Then
                ' Each row sets the function result, but a failure on any row is kept and
                ' returned as 2 after the loop.
                If Not Spr_Val_OprInsert(arLoad_DOC_MASSIVE, sw, intRESIDENT_ID, intSPR_ID, cnt.ToString, intSCHET_ID) Then
                    ' добавление строки не прошло
                    SPR_VAL_OPR_INSERT_UPDATE = 2
                    ' Spr_Val_OprInsert may have set intSPR_ID to 0 (RC 130). Every later row then
                    ' takes the Else branch below and logs the missing SPR_ID message.
                    blnFailed = True
                Else
                    ' добавление строки прошло
                    If intSPR_NPP > 0 Then
                        ' не все загружено
                        SPR_VAL_OPR_INSERT_UPDATE = 1
                    Else
                        ' все загружено
                        SPR_VAL_OPR_INSERT_UPDATE = 0
                    End If
                End If
            Else
                ' No insert is tried without a positive SPR_ID. Each row still logs its own
                ' message with its number cnt.
                WriteTab(sw)
                WriteRow(sw, "Логическая проверка на сервере выполнилась с ошибками, " & _
                                        "не определен SPR_ID. " & _
                                        "Загрузка ВО  порядковый № " & (cnt).ToString & " прервана.")
                SPR_VAL_OPR_INSERT_UPDATE = 2
                blnFailed = True
            End If
        Next cnt
        ' Final result: 2 if any row failed or none was loaded, otherwise 1 when intSPR_NPP > 0
        ' and 0 when it is not. Example: rows 1 and 2 succeed with intSPR_NPP = 0, giving 0. If
        ' row 1 fails and row 2 succeeds, the result is 2.
        If blnFailed Then SPR_VAL_OPR_INSERT_UPDATE = 2

    End Function
    ''' <summary>
    ''' Inserts one certificate row through SPR_VAL_OPR_INSERT and returns True only when the
    ''' procedure reports RC = 0. On a non-zero RC or any exception it logs a message ending with
    ''' the row number sNPP and returns False. The ByRef intSPR_ID is the only value passed back to
    ''' the caller.
    ''' </summary>
    Private Function Spr_Val_OprInsert(ByVal arLoad_DOC() As strLoad_Document, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByRef intSPR_ID As Integer, ByVal sNPP As String, ByVal intSCHET_ID As Integer) As Boolean
        Dim ds As New DataSet
        Dim cm As New SqlCommand
        Dim j As Integer

        Dim rc As Integer
        Try
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "SPR_VAL_OPR_INSERT"
            ' The connection is not opened here. SqlDataAdapter.Fill opens a closed connection
            ' itself and closes it again afterwards.
            cm.Connection = gConString
            cm.CommandTimeout = gCommandTimeout

            Dim dNow As DateTime = DateTime.Now
            cm.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cm.Parameters.Add(New SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            cm.Parameters.Add(New SqlParameter("@UID", User.UID))
            ' A SCHET_ID of 0 or below, such as 0 or -1, is sent as NULL.
            cm.Parameters.Add(New SqlParameter("@SCHET_ID", If(intSCHET_ID <= 0, CObj(DBNull.Value), CObj(intSCHET_ID))))
            ' Rebuilds the current time without its fraction of a second, so D_LOAD holds whole
            ' seconds.
            cm.Parameters.Add(New SqlParameter("@D_LOAD", New DateTime(dNow.Year, dNow.Month, dNow.Day, dNow.Hour, dNow.Minute, dNow.Second)))
            ' Both dates come from module-level strings. Blank text becomes NULL, and other text
            ' is parsed by CDate under the current culture. Text that cannot be parsed throws, and
            ' the Catch below logs it and returns False.
            cm.Parameters.Add(New SqlParameter("@D_PRED_BANK", If(sD_PRED_BANK_SPR_VAL_OPR.Trim.Length = 0, CObj(DBNull.Value), CObj(CDate(sD_PRED_BANK_SPR_VAL_OPR.Trim)))))
            cm.Parameters.Add(New SqlParameter("@D_ACCEPT", If(sD_ACCEPT_SPR_VAL_OPR.Trim.Length = 0, CObj(DBNull.Value), CObj(CDate(sD_ACCEPT_SPR_VAL_OPR.Trim)))))

            For j = 0 To (arLoad_DOC.Length - 1)
                ' The NPP field is not passed. The row number reaches this function only as sNPP,
                ' for log messages.
                If arLoad_DOC(j).NameTable = "SPR_VAL_OPR" And arLoad_DOC(j).NameField <> "NPP" Then
                    Select Case arLoad_DOC(j).NameColumn
                        ' Any SPR_ID field in the row is replaced by the caller's intSPR_ID. If
                        ' the row has no SPR_ID field, no @SPR_ID parameter is added at all.
                        Case "SPR_ID"
                            If intSPR_ID > 0 Then
                                cm.Parameters.Add(New SqlParameter("@SPR_ID", intSPR_ID))
                            Else
                                cm.Parameters.Add(New SqlParameter("@SPR_ID", DBNull.Value))
                            End If
                        Case Else
                            ' Each NameColumn must match a parameter name of the procedure. The
                            ' value from ValueForSQL_CMD is passed unchanged.
                            cm.Parameters.Add(New SqlParameter("@" & arLoad_DOC(j).NameColumn, arLoad_DOC(j).ValueForSQL_CMD))
                    End Select
                End If
            Next j
            ' @RC is sent as an input of 0. The result code is read back from column RC of the
            ' first row of the first result set, so a procedure that returns no such set raises an
            ' exception here and is logged.
            cm.Parameters.Add(New SqlParameter("@RC", 0))

            Dim sqlda As New SqlDataAdapter(cm)
            ds.Clear()
            ds.Reset()
            sqlda.Fill(ds)

            If ds.Tables(0).Rows(0).Item("RC") <> 0 Then
                Dim strErr As String
                strErr = ""

                ' The same column is read again as an Integer so it can select the message.
                rc = ds.Tables(0).Rows(0).Item("RC")

                ' A code with no Case leaves strErr empty, so the log line has only the row
                ' suffix.
                Select Case rc
                    Case 10
                        strErr = "Ошибка при добавлении ВО."
                    Case 40
                        strErr = "Код валюты документа отсутствует в справочнике."
                    Case 50
                        strErr = "Код операции отсутствует в справочнике."
                    Case 60
                        strErr = "Ошибка добавления уполномоченного лица Клиента Банка."
                    Case 70
                        strErr = "Ошибка добавления уполномоченного лица Банка."
                    Case 100
                        strErr = "Ошибка регистрации события."
                    Case 130
                        ' Zeroing the shared id stops the caller from inserting any later row of
                        ' this certificate.
                        intSPR_ID = 0
                        strErr = "Дублирование порядковых номеров справки и записи в справке."


                End Select


                WriteTab(sw)
                WriteRow(sw, strErr & " Загрузка ВО порядковый № " & sNPP & " прервана.")
                Spr_Val_OprInsert = False
                Exit Function
            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка ВО порядковый № " & sNPP & " прервана.")
            Spr_Val_OprInsert = False
            Exit Function
        Finally
            ' Fill has already closed a connection it opened itself. This Close also covers a
            ' connection that was already open before the call.
            gConString.Close()

        End Try

        ' Reached only when RC is 0.
        Spr_Val_OprInsert = True
    End Function

    ' Функция проверяет и если необходимо, удаляет информацию в справке о валютных операциях перед загрузкой новых данных
    Private Function Spr_Val_Opr_Delete_Befor_Load(ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal intSPR_ID As Integer) As Boolean
        ' Runs SPR_VAL_OPR_DELETE for the given certificate before new data is loaded. Returns
        ' True only when RC is 0. A non-zero RC or an exception is logged and returns False.
        Dim ds As New DataSet

        Try
            ' The statement is built as text from integer ids and run as a plain command. Its RC
            ' is read from the returned result set, not from an output parameter.
            Dim sqlda As New SqlDataAdapter("EXECUTE SPR_VAL_OPR_DELETE " & _
                                            " @BANK_ID     = " & gBANK_ID.ToString & ", " & _
                                            " @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
                                            " @SPR_ID      = " & intSPR_ID.ToString & ", " & _
                                            " @UID		  = " & User.UID.ToString & ", " & _
                                            " @RC          = 0", gConString)
            ds.Clear()
            ds.Reset()
            sqlda.Fill(ds)

            If ds.Tables(0).Rows(0).Item("RC") <> 0 Then
                Dim strErr As String
                strErr = ""

                ' The result code chooses the message. A code with no Case logs an empty line.
                Dim result As Integer = ds.Tables(0).Rows(0).Item("RC")
                Select Case result
                    Case 10
                        strErr = "Ошибка при удалении справки о валютных операциях."
                    Case 30
                        strErr = "Ошибка при удалении ссылок в таблице нарушений."
                    Case 50
                        strErr = "Ошибка при удалении ссылок на графические документы."
                        ' Case 65 ВО закрыты от редактирования в одном из документов
                    Case 65
                        strErr = "Удаление невозможно - записи (одна из записей) закрыты для редактирования."
                    Case 100
                        strErr = "Ошибка регистрации события."
                    Case 250
                        strErr = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля."
                End Select

                WriteTab(sw)
                ' Unlike the insert, this message carries no row number.
                WriteRow(sw, strErr)
                Spr_Val_Opr_Delete_Befor_Load = False
                Exit Function
            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString)
            Spr_Val_Opr_Delete_Befor_Load = False
            Exit Function
        Finally
            ' Fill restores the state it found, and this Close ensures the shared connection ends
            ' up closed.
            gConString.Close()

        End Try

        Spr_Val_Opr_Delete_Befor_Load = True
    End Function


    ''' <summary>
    ''' Updates a foreign partner's bank details through IN_PART_BANKS_UPDATE. On RC = 0 it returns
    ''' the intIN_PART_BANK_ID it was given, and on any failure it returns -1.
    ''' </summary>
    Private Function InPartBankUpdate(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal intPARTNER_ID As Integer, ByVal intIN_PART_BANK_ID As Integer) As Integer
        Dim cm As New SqlCommand
        Try
            Dim j As Integer
            Dim retval As Integer

            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "IN_PART_BANKS_UPDATE"
            cm.Connection = gConString
            ' ExecuteNonQuery needs an open connection, unlike Fill. Opening a connection that is
            ' already open throws, and the Catch then logs the error and returns -1.
            gConString.Open()
            cm.CommandTimeout = gCommandTimeout

            cm.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cm.Parameters.Add(New SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            cm.Parameters.Add(New SqlParameter("@PARTNER_ID", intPARTNER_ID))
            cm.Parameters.Add(New SqlParameter("@IN_PART_BANK_ID", intIN_PART_BANK_ID))
            ' The module-level setting XMLLoadTunerDefInPartBank is passed through as @TYPE_UPDATE
            ' unchanged.
            cm.Parameters.Add(New SqlParameter("@TYPE_UPDATE", XMLLoadTunerDefInPartBank))
            cm.Parameters.Add(New SqlParameter("@UID", User.UID))
            ' Every IN_PART_BANKS entry becomes a parameter, in input order.
            For j = 0 To (arLoad_OPLATA.Length - 1)
                If arLoad_OPLATA(j).NameTable = "IN_PART_BANKS" Then
                    cm.Parameters.Add(New SqlParameter("@" & arLoad_OPLATA(j).NameColumn, arLoad_OPLATA(j).ValueForSQL_CMD))
                End If
            Next j
            ' Output Int parameter: size 4, precision 10, scale 0, and no source column. Its value
            ' is read after the call.
            cm.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            ' Placeholder that is overwritten by the read below. An exception from the call skips
            ' straight to the Catch.
            retval = -999
            cm.ExecuteNonQuery()
            ' If the procedure leaves @RC unset, the value is DBNull and converting it to Integer
            ' throws. That exception ends in the Catch.
            retval = cm.Parameters.Item("@RC").Value

            If retval <> 0 Then
                Dim strErr As String
                strErr = ""

                Select Case retval
                    Case 10
                        strErr = "Ошибка при обновлении реквизитов Банка Иностранного Контрагента."
                    Case 20
                        strErr = "Ошибка при обновлении платежей в результате обновления реквизитов Банка Иностранного Контрагента."
                    Case 60
                        strErr = "Реквизиты Банка Иностранного Контрагента закрыты для редактирования."
                    Case 90
                        strErr = "Код страны Банка Иностранного Контрагента отсутствует в справочнике."


                End Select


                WriteTab(sw)
                WriteRow(sw, strErr & " Загрузка Платежа прервана.")
                ' -1 marks a rejection that has already been logged. An exception is logged and
                ' also returns -1.
                Return -1
            End If

            ' Setting the function name stores the result, and Return below hands it back after
            ' Finally closes the connection.
            InPartBankUpdate = intIN_PART_BANK_ID

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка Платежа прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try

        Return InPartBankUpdate
    End Function


    ''' <summary>
    ''' Inserts a foreign partner through IN_PART_INSERT and returns the new PARTNER_ID, or -1 after
    ''' logging a failure. On success it also appends an element holding the new id to
    ''' arDOG_IN_PART_ID. That array must already be allocated, because UBound on Nothing throws.
    ''' </summary>
    Private Function InPartInsert(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByRef arDOG_IN_PART_ID() As IN_PART_ID_FOR_DOGOVOR) As Integer
        Dim cm As New SqlCommand
        Try
            Dim j As Integer
            Dim retval As Integer

            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "IN_PART_INSERT"
            cm.Connection = gConString
            ' Same as the other ExecuteNonQuery calls: an already open connection throws and ends
            ' in the Catch.
            gConString.Open()
            cm.CommandTimeout = gCommandTimeout

            cm.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cm.Parameters.Add(New SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            cm.Parameters.Add(New SqlParameter("@UID", User.UID))
            For j = 0 To (arLoad_OPLATA.Length - 1)
                ' A PARTNER_ID entry from the input is skipped because PARTNER_ID is added below
                ' as the output parameter.
                If arLoad_OPLATA(j).NameTable = "IN_PART" And arLoad_OPLATA(j).NameColumn <> "PARTNER_ID" Then
                    cm.Parameters.Add(New SqlParameter("@" & arLoad_OPLATA(j).NameColumn, arLoad_OPLATA(j).ValueForSQL_CMD))
                End If
            Next j
            ' Receives the id the procedure assigns. It is read only when RC is 0.
            cm.Parameters.Add(New SqlParameter("@PARTNER_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cm.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            retval = -999
            cm.ExecuteNonQuery()
            ' A DBNull RC throws here and is caught and logged.
            retval = cm.Parameters.Item("@RC").Value

            If retval <> 0 Then
                Dim strErr As String
                strErr = ""

                Select Case retval
                    Case 10
                        strErr = "Ошибка при добавлении Иностранного Контрагента."
                    Case 20
                        strErr = "Ошибка при вычислении идентификатора Иностранного Контрагента."
                    Case 30
                        strErr = "Дублирование информации Иностранного Контрагента."
                    Case 90
                        strErr = "Код страны Иностранного Контрагента отсутствует в справочнике."
                    Case 110
                        strErr = "Указан неверный тип Иностранного Контрагента."
                    Case 140
                        strErr = "Код вида документа, удостоверяющего личность физического лица, индивидульного предпринимателя отсутствует в справочнике."
                    Case 150
                        strErr = "Код вида документа, подтверждающего право на пребывание (проживание) в РФ отсутствует в справочнике."

                End Select


                WriteTab(sw)
                WriteRow(sw, strErr & " Загрузка Платежа прервана.")
                Return -1
            End If
            ' The new partner id comes only from the output parameter. A rejection or an
            ' exception returns -1.
            InPartInsert = Convert.ToInt32(cm.Parameters.Item("@PARTNER_ID").Value)
            ' Example: an array with indexes 0 to 2 grows to 0 to 3, and index 3 gets the new
            ' PARTNER_ID. The element's other fields keep their defaults.
            ReDim Preserve arDOG_IN_PART_ID(UBound(arDOG_IN_PART_ID) + 1)
            arDOG_IN_PART_ID(UBound(arDOG_IN_PART_ID)).PARTNER_ID = Convert.ToInt32(cm.Parameters.Item("@PARTNER_ID").Value)

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка Платежа прервана.")
            Return -1
        Finally
            ' Closes the shared connection on success, rejection and exception alike.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing foreign partner through IN_PART_UPDATE. Returns intPARTNER_ID on RC = 0
    ''' and -1 after logging any failure.
    ''' </summary>
    Private Function InPartUpdate(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal intPARTNER_ID As Integer) As Integer
        Dim cm As New SqlCommand
        Try
            Dim j As Integer
            Dim retval As Integer

            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "IN_PART_UPDATE"
            cm.Connection = gConString
            gConString.Open()
            cm.CommandTimeout = gCommandTimeout

            cm.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cm.Parameters.Add(New SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            cm.Parameters.Add(New SqlParameter("@PARTNER_ID", intPARTNER_ID))
            ' The module-level setting XMLLoadTunerDefInPart is passed through as @TYPE_UPDATE.
            cm.Parameters.Add(New SqlParameter("@TYPE_UPDATE", XMLLoadTunerDefInPart))
            cm.Parameters.Add(New SqlParameter("@UID", User.UID))
            For j = 0 To (arLoad_OPLATA.Length - 1)
                ' Every IN_PART entry is passed here, including PARTNER_ID, which InPartInsert
                ' leaves out.
                If arLoad_OPLATA(j).NameTable = "IN_PART" Then
                    cm.Parameters.Add(New SqlParameter("@" & arLoad_OPLATA(j).NameColumn, arLoad_OPLATA(j).ValueForSQL_CMD))
                End If
            Next j
            cm.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            retval = -999
            cm.ExecuteNonQuery()
            ' A DBNull RC throws here and goes to the Catch, like any other error.
            retval = cm.Parameters.Item("@RC").Value

            If retval <> 0 Then
                Dim strErr As String
                strErr = ""

                Select Case retval
                    Case 5
                        strErr = "Не указаны обязательные параметры (наименование или код страны иностранного контрагента)."
                    Case 10
                        strErr = "Ошибка при обновлении реквизитов Иностранного Контрагента."
                    Case 15
                        strErr = "Иностранный Контрагент не найден."
                    Case 30
                        strErr = "Дублирование информации об Иностранном Контрагенте."
                    Case 60
                        strErr = "Реквизиты Иностранного Контрагента закрыты для редактирования."
                    Case 90
                        strErr = "Код страны Иностранного Контрагента отсутствует в справочнике."
                    Case 110
                        strErr = "Указан неверный тип Иностранного Контрагента."
                    Case 140
                        strErr = "Код вида документа Иностранного Контрагента, удостоверяющего личность физического лица, индивидульного предпринимателя отсутствует в справочнике."
                    Case 150
                        strErr = "Код вида документа Иностранного Контрагента, подтверждающего право на пребывание (проживание) в РФ отсутствует в справочнике."

                End Select


                WriteTab(sw)
                WriteRow(sw, strErr & " Загрузка Платежа прервана.")
                Return -1
            End If

            ' The result is the id passed in, not one read from the procedure.
            InPartUpdate = intPARTNER_ID

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка Платежа прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try

        Return InPartUpdate
    End Function

    ''' <summary>
    ''' Inserts an account through SCHET_INSERT and returns the new SCHET_ID, or -1 after logging a
    ''' failure. The setting LOAD_OPLATA_AUTO_FILL_SCHET_TYPE is read before any connection is
    ''' opened.
    ''' </summary>
    Private Function SchetInsert(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer) As Integer
        Dim cm As New SqlCommand
        Dim retval As Integer
        Dim s As String = "0"
        ' A non-zero status from the settings lookup counts as a read failure. The value falls
        ' back to "0", and a message box, which waits for the user, reports it.
        If TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_SCHET_TYPE", s) <> 0 Then
            s = "0"
            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If

        Try
            Dim j As Integer

            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "SCHET_INSERT"
            cm.Connection = gConString
            ' The shared connection must be closed on entry, or Open throws and the Catch returns
            ' -1.
            gConString.Open()
            cm.CommandTimeout = gCommandTimeout

            cm.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cm.Parameters.Add(New SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            ' The setting must hold an integer. Other text makes CInt throw, which ends in the
            ' Catch, where it is logged and -1 is returned.
            cm.Parameters.Add(New SqlParameter("@TYPE_BY_MASK", CInt(s)))
            cm.Parameters.Add(New SqlParameter("@UID", User.UID))
            For j = 0 To (arLoad_OPLATA.Length - 1)
                ' Every SCHET entry becomes a parameter named after its column.
                If arLoad_OPLATA(j).NameTable = "SCHET" Then
                    cm.Parameters.Add(New SqlParameter("@" & arLoad_OPLATA(j).NameColumn, arLoad_OPLATA(j).ValueForSQL_CMD))
                End If
            Next j
            ' Receives the id the procedure assigns to the new account. It is read only after RC
            ' is 0.
            cm.Parameters.Add(New SqlParameter("@SCHET_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cm.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            retval = -999
            cm.ExecuteNonQuery()
            ' A DBNull RC throws and is handled by the Catch.
            retval = cm.Parameters.Item("@RC").Value

            If retval <> 0 Then
                Dim strErr As String
                strErr = ""

                ' A code with no Case leaves strErr empty, so only the suffix is logged.
                Select Case retval
                    Case 10
                        strErr = "Ошибка при добавлении Счёта."
                    Case 20
                        strErr = "Ошибка при вычислении идентификатора Счета."
                    Case 30
                        strErr = "Дублирование информации Счета."
                    Case 40
                        strErr = "Код валюты Счета отсутствует в справочнике."
                    Case 50
                        strErr = "Тип счета отсутствует в справочнике."

                End Select


                WriteTab(sw)
                WriteRow(sw, strErr & " Загрузка Платежа прервана.")
                ' -1 marks a logged rejection. An exception is also logged and returns -1.
                Return -1
            End If
            ' Converting a DBNull output throws, and the Catch then logs the error and returns -1.
            SchetInsert = Convert.ToInt32(cm.Parameters.Item("@SCHET_ID").Value)

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка Платежа прервана.")
            Return -1
        Finally
            ' Closes the shared connection on every path, so the next function can open it again.
            gConString.Close()
        End Try
    End Function

End Module
