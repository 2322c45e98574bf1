' Saves account, foreign-account and third-party records from a parsed load document through
' stored procedures, and checks field text against column types before loading. The save functions
' share one pattern. Each opens the shared connection gConString and adds fixed parameters, then
' one parameter per array entry whose NameTable matches the target table. Each then runs the
' procedure, writes any failure to the StreamWriter report, returns -1 on failure and closes
' gConString in its Finally. GetTypeCurItemFromDBTable reads a column's type, length and
' nullability, which the Check functions test text against; blank text passes every check.
' UNAUTORIZATE turns a procedure's return code into message text, empty on success, and OldName
' maps combined field names to their first part.
Partial Module IMPORT_EXPORT_DATA

#Region "Функции Обновления/Добавления Выходных Документов"
    Private Function SchetUpdate(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal intSCHET_ID As Integer) As Integer
        Dim sqlComm As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
        Dim i As Integer
        Dim sType As String = ""

        ' A nonzero return from TUNER_DATA_GetValue means the setting could not be read. The mask
        ' type then falls back to "0", the user sees a message box and the update still goes on.
        If VK.TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_SCHET_TYPE", sType) <> 0 Then
            sType = "0"
            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If

        Try
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "SCHET_UPDATE"
            sqlComm.Connection = gConString
            ' Open sits inside the Try, so a failure to connect is written to sw like any other
            ' error, and the Finally still closes the shared connection.
            gConString.Open()

            sqlComm.CommandTimeout = gCommandTimeout
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SCHET_ID", intSCHET_ID))

            ' CInt throws if the stored setting is not numeric text, and the Catch below then
            ' reports it as an update error.
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TYPE_BY_MASK", CInt(sType)))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TYPE_UPDATE", XMLLoadTunerDefSchet))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            ' Each entry tagged for the SCHET table becomes a parameter named "@" plus its column
            ' name, so the entries' column names must match the procedure's parameter names.
            For i = 0 To arLoad_OPLATA.Length - 1
                If arLoad_OPLATA(i).NameTable = "SCHET" Then
                    sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@" & arLoad_OPLATA(i).NameColumn, arLoad_OPLATA(i).ValueForSQL_CMD))
                End If
            Next i

            ' @RC is added after the row parameters; stored procedure parameters are bound by
            ' name, so their position does not matter to the call.
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RC", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The value -999 is replaced by the one read after execution. If @RC comes back as
            ' DBNull, CInt throws and the Catch reports it.
            Dim intRC As Integer = -999
            sqlComm.ExecuteNonQuery()
            intRC = CInt(sqlComm.Parameters.Item("@RC").Value)
            If intRC <> 0 Then
                Dim sError As String = ""
                ' Codes not listed here leave sError empty, so the report line holds only the
                ' abort text. Example: @RC = 15 writes "Счёт не найден. Загрузка Платежа
                ' прервана."
                Select Case intRC
                    Case 10
                        sError = "Ошибка при обновлении информации Счета."
                    Case 15
                        sError = "Счёт не найден."
                    Case 30
                        sError = "Дублирование информации Счета."
                    Case 40
                        sError = "Код валюты Счета отсутствует в справочнике."
                    Case 50
                        sError = "Тип Счета отсутствует в справочнике."
                    Case 60
                        sError = "Cчет закрыт для редактирования."
                End Select
                WriteTab(sw)
                WriteRow(sw, sError & " Загрузка Платежа прервана.")
                Return -1
            End If
            Return intSCHET_ID
        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, "Ошибка при обновлении информации Счета. " & ex.Message & " Загрузка Платежа прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try

    End Function
    Private Function ZARUBEZH_SCHETInsert(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer) As Integer
        Dim sqlComm As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
        Dim i As Integer
        Try
            'OPEN {
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "ZARUBEZH_SCHET_INSERT"
            sqlComm.Connection = gConString
            gConString.Open()
            'OPEN }

            sqlComm.CommandTimeout = gCommandTimeout
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))

            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            For i = 0 To arLoad_OPLATA.Length - 1
                If arLoad_OPLATA(i).NameTable = "ZARUBEZH_SCHET" Then
                    sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@" & arLoad_OPLATA(i).NameColumn, arLoad_OPLATA(i).ValueForSQL_CMD))
                End If
            Next i
            ' The new id and the procedure's own error text come back in these two output
            ' parameters, and @ERROR_MSG holds up to 1000 characters.
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SCHET_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ERROR_MSG", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))


            Dim d As BCCAS.Security.ExecuteInfo
            d = BCCAS.Security.Sql.ExecuteCommand(sqlComm)
            ' Two levels of failure are kept apart here. A status other than
            ' SuccessAndReturnSuccess reports d.Error, while a success status with a nonzero
            ' ReturnValue reports the procedure's @ERROR_MSG text.
            If d.Status = BCCAS.Security.ExecuteCommandStatus.SuccessAndReturnSuccess Then
                If d.ReturnValue <> 0 Then
                    WriteTab(sw)
                    WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры добавления информации о заграничном счёте Клиента." & sqlComm.Parameters("@ERROR_MSG").Value.ToString & " Загрузка Счёта прервана.")
                    Return -1
                Else
                    ' Convert.ToInt32 throws on a DBNull id, and the Catch turns that into the
                    ' usual -1 report.
                    Return Convert.ToInt32(sqlComm.Parameters("@SCHET_ID").Value)
                End If
            Else
                WriteTab(sw)
                WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры добавления информации о заграничном счёте Клиента." & d.Error.ToString & " Загрузка Счёта прервана.")
                Return -1
            End If


        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры добавления информации о заграничном счёте Клиента." & ex.Message & " Загрузка Счёта прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Updates a foreign account through ZARUBEZH_SCHET_UPDATE with the same failure handling as
    ''' the insert. No id comes back from this procedure, so on success it returns the id it was
    ''' given.
    ''' </summary>
    Private Function ZARUBEZH_SCHETUpdate(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal intSCHET_ID As Integer) As Integer
        Dim sqlComm As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
        Dim i As Integer
        Try
            'OPEN {
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "ZARUBEZH_SCHET_UPDATE"
            sqlComm.Connection = gConString
            gConString.Open()
            'OPEN }

            sqlComm.CommandTimeout = gCommandTimeout
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SCHET_ID", intSCHET_ID))

            ' XMLLoadTunerDefSchet is passed as @TYPE_UPDATE here as in SchetUpdate, so both
            ' account updates follow the same module-level setting.
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TYPE_UPDATE", XMLLoadTunerDefSchet))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            For i = 0 To arLoad_OPLATA.Length - 1
                If arLoad_OPLATA(i).NameTable = "ZARUBEZH_SCHET" Then
                    sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@" & arLoad_OPLATA(i).NameColumn, arLoad_OPLATA(i).ValueForSQL_CMD))
                End If
            Next i
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ERROR_MSG", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))


            Dim d As BCCAS.Security.ExecuteInfo
            d = BCCAS.Security.Sql.ExecuteCommand(sqlComm)
            If d.Status = BCCAS.Security.ExecuteCommandStatus.SuccessAndReturnSuccess Then
                If d.ReturnValue <> 0 Then
                    WriteTab(sw)
                    WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры обновления информации о заграничном счёте Клиента." & sqlComm.Parameters("@ERROR_MSG").Value.ToString & " Загрузка Счёта прервана.")
                    Return -1
                Else
                    Return intSCHET_ID
                End If
            Else
                WriteTab(sw)
                WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры обновления информации о заграничном счёте Клиента." & d.Error.ToString & " Загрузка Счёта прервана.")
                Return -1
            End If


        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, "Произошла ошибка при выполнении хранимой процедуры обновления информации о заграничном счёте Клиента." & ex.Message & " Загрузка Счёта прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try

    End Function
    Private Function THIRD_PARTYInsert(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer) As Integer
        Dim sqlComm As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
        Dim i As Integer
        Try
            'OPEN {
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "THIRD_PARTY_INSERT"
            sqlComm.Connection = gConString
            gConString.Open()
            'OPEN }

            sqlComm.CommandTimeout = gCommandTimeout
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))

            ' @PRIM is always sent as a database NULL, and it is added before the row parameters.
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PRIM", DBNull.Value))
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            For i = 0 To arLoad_OPLATA.Length - 1
                If arLoad_OPLATA(i).NameTable = "THIRD_PARTY" Then
                    sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@" & arLoad_OPLATA(i).NameColumn, arLoad_OPLATA(i).ValueForSQL_CMD))
                End If
            Next i
            sqlComm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@THIRD_PARTY_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))


            Dim e As BCCAS.Security.ExecuteInfo
            e = BCCAS.Security.Sql.ExecuteCommand(sqlComm)
            ' A failed call is split into a connection failure and any other server-side failure,
            ' and each report carries the e.Error text.
            If e.Status <> BCCAS.Security.ExecuteCommandStatus.SuccessAndReturnSuccess Then
                If e.Status = BCCAS.Security.ExecuteCommandStatus.ConnectError Then
                    WriteTab(sw)
                    WriteRow(sw, "Не удалось соединиться с базой данных Валютного контроля. " & e.Error.ToString & " Загрузка прервана.")
                Else
                    WriteTab(sw)
                    WriteRow(sw, "Ошибка выполнения запроса на сервере. " & e.Error.ToString & " Загрузка прервана.")
                End If
                Return -1
            End If
            ' Only a successful call reaches this point. A nonzero return code from the procedure
            ' maps to a message, and codes not listed leave only the abort text. Example: return
            ' code 90 reports the missing country code.
            If e.ReturnValue <> 0 Then
                Dim sError As String = ""
                Select Case e.ReturnValue
                    Case 10
                        sError = "Ошибка при добавлении информации о третьем лице."
                    Case 30
                        sError = "Дублирование информации о третьем лице."
                    Case 90
                        sError = "Код страны третьего лица отсутствует в справочнике."
                    Case 100
                        sError = "Ошибка регистрации события."

                End Select
                WriteTab(sw)
                WriteRow(sw, sError & " Загрузка прервана.")
                Return -1
            End If


            ' CInt throws on a DBNull id, which ends in the Catch with -1.
            Return CInt(sqlComm.Parameters("@THIRD_PARTY_ID").Value)

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, "Ошибка при добавлении информации о третьем лице. " & ex.Message & " Загрузка прервана.")
            Return -1
        Finally
            gConString.Close()
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Reads a column's type name through XML_LOAD_TYPE_COLUMNS. When a row comes back, it returns
    ''' the name from the first row and sets MaxLength and sIsnull from that row. Otherwise it
    ''' returns a message text in place of a type name, and MaxLength stays -1 whenever no row was
    ''' read.
    ''' </summary>
    Function GetTypeCurItemFromDBTable(ByVal sColumnName As String, ByVal sTableName As String, ByRef MaxLength As Integer, ByRef sIsnull As String) As String
        Dim DS As DataSet = New DataSet
        Dim nameDataRow As DataRow
        MaxLength = -1
        ' Assigning the number 0 to this String parameter stores the text "0", which callers get
        ' back when no row is found.
        sIsnull = 0
        Try
            ' The table and column names go in as parameters of the EXECUTE text, not pasted into
            ' it, and a Nothing name is sent as an empty string.
            Dim SqlString As String = "EXECUTE XML_LOAD_TYPE_COLUMNS  @TABLE_NAME     = @TABLE_NAME, @COLUMN_NAME    = @COLUMN_NAME"
            Dim sqladapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SqlString, gConString)
            sqladapter.SelectCommand.Parameters.AddWithValue("@TABLE_NAME", If(sTableName, ""))
            sqladapter.SelectCommand.Parameters.AddWithValue("@COLUMN_NAME", If(sColumnName, ""))
            sqladapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the connection itself when it is closed and closes it afterwards. If the
            ' connection was already open, Fill leaves it open and the Close in the Finally shuts
            ' it.
            sqladapter.Fill(DS)

            ' If the procedure returns several rows, only the first one is read.
            If DS.Tables(0).Rows.Count > 0 Then
                nameDataRow = DS.Tables(0).Rows(0)
                GetTypeCurItemFromDBTable = nameDataRow("name").ToString.Trim
                ' The Convert.ToInt64 result is narrowed into the Integer MaxLength. A DBNull
                ' length throws here and turns the result into the error message.
                MaxLength = Convert.ToInt64(nameDataRow("length"))
                sIsnull = nameDataRow("isnullable").ToString.Trim
            Else
                ' The record count in this message is always 0, because this branch runs only when
                ' no rows came back.
                GetTypeCurItemFromDBTable = "Отсутствует поле " & sColumnName & " в таблице " & sTableName & vbCrLf & " кол-во записей: " & DS.Tables(0).Rows.Count.ToString
            End If

        Catch ex As Exception
            GetTypeCurItemFromDBTable = "Ошибка при определении типа поля " & sColumnName & " в таблице " & sTableName & vbCrLf & ex.ToString
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns True for blank text or text that reads as a whole number within Int32, and False for
    ''' fractional or non-numeric text. Example with "." as the culture's decimal separator: "12.0"
    ''' gives 12 and 12.0, so True; "12.5" rounds to 12 but reads as 12.5, so False.
    ''' </summary>
    Private Function CheckInt(ByVal pStr As String) As Boolean
        Dim ex As Exception
        Dim b As Boolean = False

        ' Whitespace-only text counts as an empty, valid value.
        If pStr.Trim.Length = 0 Then
            b = True
        Else
            Try
                ' CInt parses in the current culture and rounds fractional text, so the text is
                ' also read as Decimal and must equal the rounded value. Text outside the Int32
                ' range throws and returns False.
                Dim iValue As Integer = CInt(pStr)
                If CDec(pStr) = iValue Then
                    b = True
                End If
            Catch ex
            End Try
        End If

        Return b
    End Function
    ''' <summary>
    ''' Checks a money amount and, on success, rewrites the caller's string in the current culture's
    ''' "N2" form: rounded to two decimals, with group separators. Example in a culture using "."
    ''' and ",": "1234.567" becomes "1,234.57".
    ''' </summary>
    Private Function CheckSum(ByRef pStr As String) As Boolean
        Dim ex As Exception
        Dim b As Boolean = False

        ' Blank text passes and is handed back unchanged.
        If pStr.Trim.Length = 0 Then
            b = True
        Else
            Try
                ' The result of ChangeDecimalSymbol is stored in pStr before parsing, so text that
                ' then fails CDec still reaches the caller in that changed form.
                pStr = Common.ChangeDecimalSymbol(pStr)
                pStr = CDec(pStr).ToString("N2")
                b = True
            Catch ex
            End Try
        End If

        Return b
    End Function
    ''' <summary>
    ''' Blank text passes; otherwise the trimmed text must have exactly iLength characters, not at
    ''' most that many. Example: "AB " with iLength 2 is True, while "A" is False.
    ''' </summary>
    Private Function CheckChar(ByVal pStr As String, ByVal iLength As Integer) As Boolean
        Dim b As Boolean = False

        If pStr.Trim.Length = 0 Then
            b = True
        Else
            If pStr.Trim.Length = iLength Then
                b = True
            Else
                b = False
            End If
        End If
        Return b
    End Function
    ''' <summary>
    ''' Checks text laid out as year, month and day at positions 0-3, 5-6 and 8-9. The characters at
    ''' positions 4 and 7 are never looked at, so "2023-04-05" and "2023.04.05" both pass. Text
    ''' shorter than 10 characters makes Substring throw, and the empty Catch turns every error into
    ''' False. Type narrows the range for "smalldatetime" and "datetime"; any other Type only needs
    ''' a real calendar date.
    ''' </summary>
    Public Function CheckDatYYYYMMDD(ByVal pStr As String, ByVal Type As String) As Boolean
        Dim ex As Exception
        Dim StrDate As String
        Dim b As Boolean = False

        If pStr.Trim.Length = 0 Then
            b = True
        Else
            Try
                ' Non-digit text in any of the three fields makes Convert.ToInt32 throw, which
                ' ends in False.
                Dim tmp = DateSerial(Convert.ToInt32(pStr.Substring(0, 4)), Convert.ToInt32(pStr.Substring(5, 2)), Convert.ToInt32(pStr.Substring(8, 2)))
                ' DateSerial rolls out-of-range parts over into the next month or year instead of
                ' failing, so the month and day limits have to be tested here by hand: a day past
                ' the month's end, such as 2023-04-31, rolls over and no longer matches tmp.Day.
                If Convert.ToInt16(pStr.Substring(5, 2)) > 12 Or Convert.ToInt16(pStr.Substring(5, 2)) <= 0 Or Convert.ToInt16(pStr.Substring(8, 2)) <> tmp.Day Or Convert.ToInt16(pStr.Substring(8, 2)) <= 0 Or pStr.Trim.Length > 10 Then
                    b = False
                Else
                    ' The date is rebuilt as DD.MM.YYYY, the same form used for the limit dates
                    ' passed to Common.FormatDateForEqual. Example: "2023-04-05" becomes
                    ' "05.04.2023".
                    StrDate = pStr.Substring(8, 2) & "." & pStr.Substring(5, 2) & "." & pStr.Substring(0, 4)
                    If Type = "smalldatetime" Then
                        ' These limits follow the smalldatetime range of SQL Server; the last day
                        ' accepted is 05.06.2079, as the load report's message says. FormatDateForEqual
                        ' puts both sides into a form that can be compared.
                        If Common.FormatDateForEqual(StrDate) >= Common.FormatDateForEqual("06.06.2079") Then
                            ' Exit Function returns the function's implicit return value, not b.
                            ' That value is never assigned in this function, so it is False, and
                            ' the result is False either way.
                            b = False
                            Exit Function
                        End If
                        If Common.FormatDateForEqual(StrDate) < Common.FormatDateForEqual("01.01.1900") Then
                            b = False
                            Exit Function
                        End If
                    End If
                    If Type = "datetime" Then
                        ' For datetime only the upper limit is tested, so early dates pass.
                        If Common.FormatDateForEqual(StrDate) > Common.FormatDateForEqual("31.12.9999") Then
                            b = False
                            Exit Function
                        End If
                    End If
                    b = True
                End If

            Catch ex
            End Try
        End If

        Return b
    End Function
    ''' <summary>
    ''' Runs dbo.sProc to cancel the authorisation of a record and returns "" on success, or a
    ''' message describing the failure. The first id is always sent under the name sNameID1. The
    ''' second is sent only when intID2 is 0 or more, so a negative intID2 leaves it out.
    ''' </summary>
    Private Function UNAUTORIZATE(ByVal sProc As String, ByVal intRESIDENT_ID As Integer, ByVal sNameID1 As String, ByVal intID1 As Integer, ByVal sNameID2 As String, ByVal intID2 As Integer) As String
        Dim DS As DataSet = New DataSet
        Try
            ' The result starts empty, so the success path with return code 0 returns an empty
            ' string.
            UNAUTORIZATE = ""
            Dim StrSql As String = "dbo." & sProc
            Dim sqlComm As System.Data.SqlClient.SqlCommand
            sqlComm = BCCAS.Current.Sql.NewSqlCommand(StrSql, CommandType.StoredProcedure)

            ' The bank id here comes from MDI.CurrentID.BANK_ID, not from the gBANK_ID used by the
            ' save functions.
            sqlComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
            sqlComm.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            sqlComm.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            sqlComm.Parameters.AddWithValue(sNameID1, intID1)
            If intID2 >= 0 Then
                sqlComm.Parameters.AddWithValue(sNameID2, intID2)
            End If

            Dim d As BCCAS.Security.ExecuteInfo
            d = BCCAS.Security.Sql.ExecuteCommand(sqlComm)
            ' Any status other than SuccessAndReturnSuccess gives the same general message,
            ' without the error detail.
            If d.Status <> BCCAS.Security.ExecuteCommandStatus.SuccessAndReturnSuccess Then
                UNAUTORIZATE = "Ошибка при отмене авторизации."
                Exit Function
            Else
                Select Case d.ReturnValue
                    Case 5
                        UNAUTORIZATE = "Действие не применимо."
                        Exit Function
                    Case 10
                        UNAUTORIZATE = "Ошибка при отмене авторизации."
                        Exit Function
                    Case 15
                        UNAUTORIZATE = "Запись не найдена."
                        Exit Function
                    Case 20
                        UNAUTORIZATE = "Запись удалена."
                        Exit Function
                    Case 100
                        UNAUTORIZATE = "Ошибка регистрации события."
                        Exit Function
                    ' Return code 0 falls through with the empty result. Any other unlisted code
                    ' gets a message that ends with the number; for example, code 42 ends with
                    ' "кода возврата: 42".
                    Case 0
                    Case Else
                        UNAUTORIZATE = "Ошибка при отмене авторизации. Необработанный код возврата: " & d.ReturnValue
                        Exit Function
                End Select
            End If
        Catch ex As Exception
            ' The message carries the full ex.ToString text, including the stack trace, after a
            ' line break.
            UNAUTORIZATE = "Ошибка при отмене авторизации." & vbCrLf & ex.ToString
            Exit Function
        Finally
            gConString.Close()
            DS = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Maps a combined field name of the form "first___second" to its part before the triple
    ''' underscore, for the listed names only. Any other name, including other names that contain
    ''' "___", is returned unchanged. Example: "F2_R67_SUM___F2_R9_4_SUM" gives "F2_R67_SUM".
    ''' </summary>
    Private Function OldName(ByVal NameField As String) As String
        Select Case NameField
            'ПОЛУЧЕНИЕ
            Case "F2_R3_G10___F2_R3_1_G9"
                OldName = "F2_R3_G10"
                'ОТПРАВЛЕНИЕ
            Case "F2_R61_G1___F2_R8_1_G1"
                OldName = "F2_R61_G1"
            Case "F2_R61_G2___F2_R8_1_G2"
                OldName = "F2_R61_G2"
            Case "F2_R61_G3___F2_R8_1_G3"
                OldName = "F2_R61_G3"
            Case "F2_R61_G4___F2_R8_1_G4"
                OldName = "F2_R61_G4"
            Case "F2_R62_G1___F2_R8_3_G1"
                OldName = "F2_R62_G1"
            Case "F2_R62_G2___F2_R8_3_G2"
                OldName = "F2_R62_G2"
                'ИНВЕСТИРОВАНИЕ
            Case "F2_R66_INVEST___F2_R9_3_INVEST"
                OldName = "F2_R66_INVEST"
                'ЛОКО СЧЁТА
            Case "F2_R67_SUM___F2_R9_4_SUM"
                OldName = "F2_R67_SUM"
            Case "F2_R62_G3_DATE___F2_R8_3_G3_DATE"
                OldName = "F2_R62_G3_DATE"
            Case Else
                OldName = NameField
        End Select
    End Function

End Module
