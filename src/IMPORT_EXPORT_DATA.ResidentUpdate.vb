' Fills one bank client (resident) record from the parsed fields of a loaded document by calling
' the RESIDENTS_UPDATE stored procedure. ResidentUpdate first reads two address auto-fill settings
' from TUNER_DATA and adds fixed parameters. It then turns each RESIDENTS field of the document
' into at most one procedure parameter. After execution it reports connection or server failures
' in a message box, and on a non-zero procedure return value it writes the procedure's error text
' to the caller's report stream and returns -1. It also hands back, through PR_CLOSE, whether the
' document asked for the summary account to be closed.
Imports BCCAS
Imports System.Data.SqlClient

Partial Module IMPORT_EXPORT_DATA
    '1. Выгрузка в файл
    '2. Загрузка из файла
    '3. Создание НПП
    '4. Передача на обработку
    ' === Заполнение резидентов по суммарному счету данными из заявлений на открытие и прочих подтверждающих документов
    Private Function ResidentUpdate(ByVal arLoad_Doc() As strLoad_Document, _
                                         ByVal NPP_DOC As String, _
                                         ByVal sw As System.IO.StreamWriter, _
                                         ByVal intRESIDENT_ID As Integer, _
                                         ByRef PR_CLOSE As Boolean) As Integer ' получаем ID неявно так как не пишем в файл
        Dim i As Integer
        ' Result on success, set only from the @RESIDENT_ID parameter after the procedure returns
        ' zero.
        Dim RESIDENT_ID As Integer

        ' Setting strings are passed to the procedure as read, or as "0" on a failed read, and
        ' start empty so the ByRef read has a defined value.
        Dim AUTO_FILL_PLACE_LOCATION As String = ""
        Dim AUTO_FILL_PLACE_LIVE_ADRESS As String = ""

        'Обнуление признака закрытия суммарного счета
        PR_CLOSE = False

        '############ Проверка необходимости любого типа заполнения адресов ############
        ' Адрес места нахождения (для Юрл)
        If TUNER_DATA_GetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LOCATION", AUTO_FILL_PLACE_LOCATION) <> 0 Then
            ' When the setting cannot be read, the flag falls back to "0" so the procedure still
            ' gets a value, and the load goes on after the warning instead of stopping.
            AUTO_FILL_PLACE_LOCATION = "0"
            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If

        ' Адрес места проживания (для Физ Лиц)
        If TUNER_DATA_GetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LIVE_ADRESS", AUTO_FILL_PLACE_LIVE_ADRESS) <> 0 Then
            ' Same fallback for the living-address setting, read independently so one failed read
            ' does not affect the other.
            AUTO_FILL_PLACE_LIVE_ADRESS = "0"
            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If
        '###############################################################################

        '########################################### Заполение резидентов данными из заявлений и прочих подтверждающих документов
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("RESIDENTS_UPDATE", CommandType.StoredProcedure)
        Dim prm As SqlParameterCollection

        ' prm is the same collection as cmd.Parameters, and the loop below adds through
        ' cmd.Parameters directly, so both names add to one list.
        prm = cmd.Parameters
        prm.AddWithValue("@BANK_ID", Current.Bank.ID)
        prm.AddWithValue("@UID", Current.User.UID)

        ' для заполнения пустых адресов, сюда:
        prm.AddWithValue("@AUTO_FILL_ADRESS", AUTO_FILL_PLACE_LOCATION)                 ' адресом места нахождения (для Юрл)
        ' Both auto-fill flags are sent on every call, whatever address fields the document
        ' carries, so the procedure decides itself whether to fill empty addresses.
        prm.AddWithValue("@AUTO_FILL_LIVE_ADRESS", AUTO_FILL_PLACE_LIVE_ADRESS)         ' адресом места проживания (для Физ Лиц)
        ' XMLLoadTunerDefResidents is sent as text, so the procedure receives its ToString form.
        prm.AddWithValue("@TYPE_UPDATE", XMLLoadTunerDefResidents.ToString)
        ' Load time comes from the local clock at the moment of the call, not from the document.
        prm.AddWithValue("@D_LOAD", DateTime.Now)

        ' Fields whose NameTable is not "RESIDENTS" are skipped, so one document array can carry
        ' data for several tables.
        For i = 0 To arLoad_Doc.Length - 1
            If arLoad_Doc(i).NameTable = "RESIDENTS" Then
                ' Most cases pass the raw text to the parameter of the same name; cases differ
                ' only where a blank value becomes NULL, a date is parsed, or the field is not
                ' sent at all.
                Select Case arLoad_Doc(i).NameColumn
                    Case "PR_CLOSE"                                                                             ' Сразу заполнение с проверкой
                        ' Any non-blank text counts as a close request, whatever it says: " 0 "
                        ' trims to "0", length 1, so PR_CLOSE becomes True, while "   " trims to
                        ' length 0 and leaves it False. This field is not sent to the procedure.
                        PR_CLOSE = IIf(arLoad_Doc(i).Value.Trim.Length > 0, True, False)
                    Case "TELEX"                ' Телекс
                        cmd.Parameters.AddWithValue("@TELEX", arLoad_Doc(i).Value)
                    Case "NAMER"                ' Наименование
                        cmd.Parameters.AddWithValue("@NAMER", arLoad_Doc(i).Value)
                    Case "NAMER_S"              ' Сокращенное наименование
                        cmd.Parameters.AddWithValue("@NAMER_S", arLoad_Doc(i).Value)
                    Case "NAMER_B"              ' Наименование на латинице
                        cmd.Parameters.AddWithValue("@NAMER_B", arLoad_Doc(i).Value)
                    Case "DREG_BANK"            ' Дата регистрации в банке России (уч. № Центробанка)
                        ' Blank dates become DBNull; non-blank text is parsed by
                        ' Convert_YYYY_MM_DD_To_Date, and CObj gives both branches of If the
                        ' common type Object.
                        cmd.Parameters.AddWithValue("@DREG_BANK", If(arLoad_Doc(i).Value.Trim <> "", CObj(Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value)), DBNull.Value))
                    Case "INN"                  ' ИНН
                        cmd.Parameters.AddWithValue("@INN", arLoad_Doc(i).Value)
                    Case "KPP"                  ' КПП
                        cmd.Parameters.AddWithValue("@KPP", arLoad_Doc(i).Value)
                    Case "OKPOR"                ' Код ОКПО
                        cmd.Parameters.AddWithValue("@OKPOR", arLoad_Doc(i).Value)
                    Case "OGRN"                 ' Код ОГРН
                        cmd.Parameters.AddWithValue("@OGRN", arLoad_Doc(i).Value)
                    Case "DGR"                  ' Дата гос регистрации
                        ' DGR and DGREG are separate columns, each converted by the same
                        ' blank-to-NULL date rule.
                        cmd.Parameters.AddWithValue("@DGR", If(arLoad_Doc(i).Value.Trim <> "", CObj(Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value)), DBNull.Value))
                    Case "DGREG"                  ' Дата гос регистрации
                        cmd.Parameters.AddWithValue("@DGREG", If(arLoad_Doc(i).Value.Trim <> "", CObj(Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value)), DBNull.Value))
                    Case "SUB"                  ' Субъект федерации
                        cmd.Parameters.AddWithValue("@SUB", arLoad_Doc(i).Value)
                    Case "REGION"               ' Район
                        cmd.Parameters.AddWithValue("@REGION", arLoad_Doc(i).Value)
                    Case "CITY"                 ' Город
                        cmd.Parameters.AddWithValue("@CITY", arLoad_Doc(i).Value)
                    Case "PUNKT"                ' Нас пункт
                        cmd.Parameters.AddWithValue("@PUNKT", arLoad_Doc(i).Value)
                    Case "STREET"               ' Улица
                        cmd.Parameters.AddWithValue("@STREET", arLoad_Doc(i).Value)
                    Case "HOUSE"                ' Дом
                        cmd.Parameters.AddWithValue("@HOUSE", arLoad_Doc(i).Value)
                    Case "KORPUS"               ' Корпус
                        cmd.Parameters.AddWithValue("@KORPUS", arLoad_Doc(i).Value)
                    Case "OFFICE"               ' Офис
                        cmd.Parameters.AddWithValue("@OFFICE", arLoad_Doc(i).Value)
                    Case "TEL"                  ' Телэфон
                        cmd.Parameters.AddWithValue("@TEL", arLoad_Doc(i).Value)
                    Case "FAX"                  ' Факс
                        cmd.Parameters.AddWithValue("@FAX", arLoad_Doc(i).Value)
                    Case "E_MAIL"               ' E-mail
                        cmd.Parameters.AddWithValue("@E_MAIL", arLoad_Doc(i).Value)
                    Case "NSET"                 ' ЕСН сети
                        cmd.Parameters.AddWithValue("@NSET", arLoad_Doc(i).Value)
                    Case "PRIM"                 ' Примечание
                        cmd.Parameters.AddWithValue("@PRIM", arLoad_Doc(i).Value)
                    Case "PR_REZ"               ' Признак резидент
                        cmd.Parameters.AddWithValue("@PR_REZ", arLoad_Doc(i).Value)
                    Case "KSTR"                 ' Код страны
                        cmd.Parameters.AddWithValue("@KSTR", arLoad_Doc(i).Value)
                    Case "TYPE"                 ' Тип клиента
                        cmd.Parameters.AddWithValue("@TYPE", arLoad_Doc(i).Value)
                    Case "KIO"                 ' КИО
                        cmd.Parameters.AddWithValue("@KIO", arLoad_Doc(i).Value)
                    Case "SERVICE_OFFICE"                 ' ФИЛИАЛ
                        cmd.Parameters.AddWithValue("@SERVICE_OFFICE", arLoad_Doc(i).Value)
                    Case "FIO_OPER1"                 ' ФИО УПОЛНОМОЧЕННОГО ЛИЦА1
                        cmd.Parameters.AddWithValue("@FIO_OPER1", arLoad_Doc(i).Value)
                    Case "FIO_OPER2"                 ' ФИО УПОЛНОМОЧЕННОГО ЛИЦА2
                        cmd.Parameters.AddWithValue("@FIO_OPER2", arLoad_Doc(i).Value)
                    Case "OKATO"                 ' ОКАТО
                        cmd.Parameters.AddWithValue("@OKATO", arLoad_Doc(i).Value)
                        'Путь к файлу соотнесения счетов
                    Case "PATH_TO_SELNEZO"
                        cmd.Parameters.AddWithValue("@PATH_TO_SELNEZO", arLoad_Doc(i).Value)
                    Case "PLACE_GREG"
                        cmd.Parameters.AddWithValue("@PLACE_GREG", arLoad_Doc(i).Value)
                    Case "ADRESS"
                        cmd.Parameters.AddWithValue("@ADRESS", arLoad_Doc(i).Value)
                    ' POST_ADRESS has an empty case body, so the field is matched but adds no
                    ' parameter and does not fall through to Case Else.
                    Case "POST_ADRESS"
                    Case "LIVE_ADRESS"
                        cmd.Parameters.AddWithValue("@LIVE_ADRESS", arLoad_Doc(i).Value)
                    Case "ID_TYPE"
                        ' ID_TYPE, VID_ID, INDEX and FLP_PRIZ send NULL when blank, unlike the
                        ' plain text fields, which pass an empty or whitespace string through
                        ' unchanged.
                        cmd.Parameters.AddWithValue("@ID_TYPE", If(arLoad_Doc(i).Value.Trim.Length > 0, CObj(arLoad_Doc(i).Value), DBNull.Value))
                    Case "ID_SERIA"
                        cmd.Parameters.AddWithValue("@ID_SERIA", arLoad_Doc(i).Value)
                    Case "ID_NUMBER"
                        cmd.Parameters.AddWithValue("@ID_NUMBER", arLoad_Doc(i).Value)
                    Case "ID_PLACE"
                        cmd.Parameters.AddWithValue("@ID_PLACE", arLoad_Doc(i).Value)
                    Case "ID_DATE"
                        cmd.Parameters.AddWithValue("@ID_DATE", If(arLoad_Doc(i).Value.Trim <> "", CObj(Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value)), DBNull.Value))
                    Case "VID_ID"
                        cmd.Parameters.AddWithValue("@VID_ID", If(arLoad_Doc(i).Value.Trim.Length > 0, CObj(arLoad_Doc(i).Value), DBNull.Value))
                    Case "INDEX"
                        cmd.Parameters.AddWithValue("@INDEX", If(arLoad_Doc(i).Value.Trim.Length > 0, CObj(arLoad_Doc(i).Value), DBNull.Value))
                    Case "FLP_PRIZ"
                        cmd.Parameters.AddWithValue("@FLP_PRIZ", If(arLoad_Doc(i).Value.Trim.Length > 0, CObj(arLoad_Doc(i).Value), DBNull.Value))
                    Case Else
                        ' Any other RESIDENTS column becomes a parameter named "@" plus the column
                        ' name, so such a column name must match a parameter declared by
                        ' RESIDENTS_UPDATE.
                        cmd.Parameters.AddWithValue("@" & arLoad_Doc(i).NameColumn, arLoad_Doc(i).Value)
                End Select
            End If
        Next

        ' These three parameters are kept in locals so that their values can be read after
        ' execution.
        Dim sqlparamRETURN As SqlParameter
        Dim sqlparamERROR_MSG As SqlParameter
        Dim sqlparamERROR_PARAM As SqlParameter

        ' intRESIDENT_ID goes in as an input-only parameter, so the procedure receives the
        ' caller's ID but cannot send a new one back through it.
        sqlparamRETURN = New SqlParameter("@RESIDENT_ID", SqlDbType.Int)
        sqlparamRETURN.Value = intRESIDENT_ID
        cmd.Parameters.Add(sqlparamRETURN).Direction = ParameterDirection.Input

        ' Both error parameters are output strings of up to 8000 characters; only ERROR_MSG is
        ' read afterwards.
        sqlparamERROR_MSG = New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)
        sqlparamERROR_PARAM = New SqlParameter("@ERROR_PARAM", SqlDbType.VarChar, 8000)
        cmd.Parameters.Add(sqlparamERROR_MSG).Direction = ParameterDirection.Output
        cmd.Parameters.Add(sqlparamERROR_PARAM).Direction = ParameterDirection.Output
        ' ExecuteCommand returns an ExecuteInfo whose Status and ReturnValue drive the two checks
        ' below.
        Dim ExecuteInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If ExecuteInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            ' A connection failure gets its own message; every other non-success status gets the
            ' generic server error.
            If (ExecuteInfo.Status = BCCAS.Security.ExecuteCommandStatus.ConnectionFailed) Then
                BCCAS.Message.Error("Не удалось соединиться с базой данных Валютного контроля.", "")
            Else
                BCCAS.Message.Error("Ошибка выполнения запроса на сервере.", "")
            End If
        End If

        ' Zero from the procedure means the client was updated; any other value aborts this
        ' client's load.
        If ExecuteInfo.ReturnValue <> 0 Then
            ' WriteTab then WriteRow put the error line into the caller's report stream sw,
            ' appending the note that the client load was aborted to the procedure's message.
            WriteTab(sw)
            WriteRow(sw, sqlparamERROR_MSG.Value + "." & " Загрузка Клиента Банка прервана.")
            ' -1 tells the caller the client was not loaded.
            Return -1
        Else
            ' Because @RESIDENT_ID is input only, this reads back the value passed in, so on
            ' success the function returns intRESIDENT_ID, and nothing is written to sw on this
            ' path.
            RESIDENT_ID = sqlparamRETURN.Value
            ' Не будем писать результаты обработки в файл
        End If
        '############################################################################################

        Return RESIDENT_ID
    End Function
End Module
