' Writes loaded payment and supporting-document rows to the database through stored procedures,
' and logs each failure as a tab-indented line to the caller's StreamWriter. Each routine filters
' a strLoad_Document array by NameTable and turns every matching NameColumn into an "@"-prefixed
' procedure parameter, so column names in the load layout must match the procedure's parameter
' names. OplataInsert and OplataUpdate return the payment ID or -1, and InPartBankInsert returns
' the new bank ID or -1. SPR_CONFIRM_INSERT_UPDATE splits the SPR_CONFIRM fields into rows by
' their Row number and saves each row through Spr_ConfirmInsert or Spr_ConfirmInsertDT. For a
' correction row it then calls SPR_CONFIRM_UPDATE_PR_NOT_CALC. All of them share the module
' connection gConString.
Imports BCCAS.Data
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft
Imports System.Security.Cryptography
Partial Module IMPORT_EXPORT_DATA
    'параметр типа загрузки данных в формах 0409656 и 0409667 табл Оплата из файла TXT в Таблицу БД

    Private Function OplataInsert(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, _
                          ByVal sw As StreamWriter, ByVal intRESIDENT_ID As Integer, _
                          ByVal intPS_ID As Integer, ByVal intSCHET_ID As Integer, _
                          ByVal intZARUBEZH_SCHET_ID As Integer, ByVal intPARTNER_ID As Integer, _
                          ByVal intIN_PART_BANK_ID As Integer, ByVal intOPL_NPP As Integer, _
                          ByVal intDOG_ID As Integer, ByVal intDOG_NPP As Integer, _
                          ByVal intTHIRD_PARTY_ID As Integer _
                          ) As Integer

        ' Calls OPLATA_INSERT with fixed keys, the resolved IDs and every OPLATA field from the
        ' array. It returns the OPL_ID from the first result row, or -1 after logging the
        ' procedure's ERR_MSG when RC is nonzero.
        Dim ds As New DataSet()
        Dim sSQL As String = ""
        Dim iii As Integer
        Dim sAUTO_FILL_D_SPR_PRED As String = "0"
        Dim sAUTO_FILL_INPARTNER As String = "0"

        'значения параметров для признак "Автоматически заполнять поля" процедуры EXECUTE OPLATA_INSERT 
        If TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_D_SPR_PRED", sAUTO_FILL_D_SPR_PRED) <> 0 Then
            ' When a setting cannot be read, it falls back to "0" and a message box warns the
            ' user. The load is not stopped.
            sAUTO_FILL_D_SPR_PRED = "0"
            VB.MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If
        If TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_INPARTNER", sAUTO_FILL_INPARTNER) <> 0 Then
            sAUTO_FILL_INPARTNER = "0"
            VB.MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If

        ' When a passport ID is known, the contract keys are forced to -1, which the IIf calls
        ' below turn into DBNull. The payment is then tied to the passport, not to the contract.
        If intPS_ID > 0 Then
            intDOG_ID = -1
            intDOG_NPP = -1
        End If

        Dim dNow As Date = Date.Now
        ' Drops the sub-second ticks, so 12:30:45.678 becomes 12:30:45.000 and D_LOAD is stored to
        ' the whole second.
        dNow = dNow.AddTicks(-(dNow.Ticks Mod TimeSpan.TicksPerSecond))

        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "OPLATA_INSERT"
        ' The connection is not opened here. SqlDataAdapter.Fill opens a closed connection itself
        ' and closes it again afterwards.
        cmd.Connection = gConString

        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
        cmd.Parameters.AddWithValue("@NPP", intOPL_NPP)
        ' An ID of zero or less means "none" and reaches the procedure as DBNull. For example,
        ' intSCHET_ID = 0 sends NULL and intSCHET_ID = 57 sends 57.
        cmd.Parameters.AddWithValue("@SCHET_ID", VB.IIf(intSCHET_ID <= 0, DBNull.Value, intSCHET_ID))
        cmd.Parameters.AddWithValue("@ZARUBEZH_SCHET_ID", VB.IIf(intZARUBEZH_SCHET_ID <= 0, DBNull.Value, intZARUBEZH_SCHET_ID))
        ' PRIZ_OUT is "N" only when a foreign account ID is given. Otherwise it is NULL.
        cmd.Parameters.AddWithValue("@PRIZ_OUT", VB.IIf(intZARUBEZH_SCHET_ID <= 0, DBNull.Value, "N"))
        cmd.Parameters.AddWithValue("@THIRD_PARTY_ID", VB.IIf(intTHIRD_PARTY_ID <= 0, DBNull.Value, intTHIRD_PARTY_ID))
        cmd.Parameters.AddWithValue("@PS_ID", VB.IIf(intPS_ID <= 0, DBNull.Value, intPS_ID))
        cmd.Parameters.AddWithValue("@DOG_ID", VB.IIf(intDOG_ID <= 0, DBNull.Value, intDOG_ID))
        cmd.Parameters.AddWithValue("@DOG_NPP", VB.IIf(intDOG_NPP <= 0, DBNull.Value, intDOG_NPP))
        cmd.Parameters.AddWithValue("@PARTNER_ID", VB.IIf(intPARTNER_ID <= 0, DBNull.Value, intPARTNER_ID))
        cmd.Parameters.AddWithValue("@IN_PART_BANK_ID", VB.IIf(intIN_PART_BANK_ID <= 0, DBNull.Value, intIN_PART_BANK_ID))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@D_LOAD", dNow)
        'сведения из справочника "Контрагенты-нерезиденты" (ЗАРУБЕЖЬЕ)
        cmd.Parameters.AddWithValue("@AUTO_FILL_INPARTNER", sAUTO_FILL_INPARTNER)
        ' PRIZ_138 is always "2" for loaded payments, both here and in OplataUpdate.
        cmd.Parameters.AddWithValue("@PRIZ_138", "2")

        ' KODS_IN_BANK is excluded because it is not passed as a parameter. Each other OPLATA
        ' column must be a parameter name of OPLATA_INSERT, or the call fails.
        For iii = 0 To arLoad_OPLATA.Length - 1
            If arLoad_OPLATA(iii).NameTable = "OPLATA" And arLoad_OPLATA(iii).NameColumn <> "KODS_IN_BANK" Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@" & arLoad_OPLATA(iii).NameColumn, arLoad_OPLATA(iii).ValueForSQL_CMD))
            End If
        Next

        ' @OPL_ID and @RC are sent as plain input values of 0. The results are read from the
        ' returned row, not from output parameters.
        cmd.Parameters.AddWithValue("@OPL_ID", CObj(0))
        cmd.Parameters.AddWithValue("@RC", CObj(0))

        Dim da As New SqlClient.SqlDataAdapter(cmd)
        ds.Clear()
        ds.Reset()
        da.Fill(ds)

        ' The procedure must return at least one row with RC, ERR_MSG and OPL_ID columns. Without
        ' such a row, the indexing here throws to the caller, because this function has no Try
        ' block.
        If CInt(ds.Tables(0).Rows(0)("RC")) <> 0 Then 'ERR
            Dim sMsg As String = ds.Tables(0).Rows(0)("ERR_MSG").ToString()
            WriteTab(sw)
            WriteRow(sw, sMsg & " Загрузка Платежа прервана.")  '"Ошибка при вызове процедуры. Загрузка операции прервана." 
            OplataInsert = (-1)
        Else
            OplataInsert = Convert.ToInt32(ds.Tables(0).Rows(0)("OPL_ID"))
        End If

    End Function

    ''' <summary>
    ''' Works like OplataInsert but calls OPLATA_UPDATE for the existing payment intOPL_ID. On
    ''' success it returns that same ID, and on a nonzero RC it returns -1.
    ''' </summary>
    Private Function OplataUpdate(ByVal arLoad_OPLATA() As strLoad_Document, ByVal NPP_OPLATA As String, _
                          ByVal sw As StreamWriter, ByVal intRESIDENT_ID As Integer, _
                          ByVal intPS_ID As Integer, ByVal intSCHET_ID As Integer, _
                          ByVal intZARUBEZH_SCHET_ID As Integer, ByVal intPARTNER_ID As Integer, _
                          ByVal intIN_PART_BANK_ID As Integer, ByVal intOPL_ID As Integer, _
                          ByVal intOPL_NPP As Integer, ByVal intDOG_ID As Integer, ByVal intDOG_NPP As Integer, _
                          ByVal intTHIRD_PARTY_ID As Integer _
                          ) As Integer

        Dim ds As New DataSet()
        Dim sSQL As String = ""
        Dim iii As Integer

        'если  Сч.ФХД нужно обновлять значения в процедуре OPLATA_UPDATE 
        Dim sAUTO_FILL_INPARTNER As String = "0"

        'значения параметров для признак "Автоматически заполнять поля" процедуры EXECUTE OPLATA_INSERT 
        If TUNER_DATA_GetValue("LOAD_OPLATA_AUTO_FILL_INPARTNER", sAUTO_FILL_INPARTNER) <> 0 Then
            sAUTO_FILL_INPARTNER = "0"
            VB.MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        End If

        ' Same rule as in OplataInsert: a known passport clears the contract link.
        If intPS_ID > 0 Then
            intDOG_ID = -1
            intDOG_NPP = -1
        End If

        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "OPLATA_UPDATE"
        cmd.Connection = gConString

        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
        ' The payment being updated is identified by @OPL_ID, so unlike the insert there is no
        ' placeholder for it at the end.
        cmd.Parameters.AddWithValue("@OPL_ID", intOPL_ID)
        cmd.Parameters.AddWithValue("@NPP", intOPL_NPP)
        cmd.Parameters.AddWithValue("@SCHET_ID", VB.IIf(intSCHET_ID <= 0, DBNull.Value, intSCHET_ID))
        cmd.Parameters.AddWithValue("@ZARUBEZH_SCHET_ID", VB.IIf(intZARUBEZH_SCHET_ID <= 0, DBNull.Value, intZARUBEZH_SCHET_ID))
        cmd.Parameters.AddWithValue("@PRIZ_OUT", VB.IIf(intZARUBEZH_SCHET_ID <= 0, DBNull.Value, "N"))
        cmd.Parameters.AddWithValue("@THIRD_PARTY_ID", VB.IIf(intTHIRD_PARTY_ID <= 0, DBNull.Value, intTHIRD_PARTY_ID))
        cmd.Parameters.AddWithValue("@PS_ID", VB.IIf(intPS_ID <= 0, DBNull.Value, intPS_ID))
        cmd.Parameters.AddWithValue("@DOG_ID", VB.IIf(intDOG_ID <= 0, DBNull.Value, intDOG_ID))
        cmd.Parameters.AddWithValue("@DOG_NPP", VB.IIf(intDOG_NPP <= 0, DBNull.Value, intDOG_NPP))
        cmd.Parameters.AddWithValue("@PARTNER_ID", VB.IIf(intPARTNER_ID <= 0, DBNull.Value, intPARTNER_ID))
        cmd.Parameters.AddWithValue("@IN_PART_BANK_ID", VB.IIf(intIN_PART_BANK_ID <= 0, DBNull.Value, intIN_PART_BANK_ID))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@TYPE_UPDATE", XMLLoadTunerDefOplata) 'если XMLLoadTunerDefOplata = 2, то обновляем и по номеру СЧЕТ
        cmd.Parameters.AddWithValue("@AUTO_FILL_INPARTNER", sAUTO_FILL_INPARTNER)
        cmd.Parameters.AddWithValue("@PRIZ_138", "2")


        ' Field parameters are built the same way as in OplataInsert, so the same
        ' column-to-parameter naming rule applies to OPLATA_UPDATE.
        For iii = 0 To arLoad_OPLATA.Length - 1
            If arLoad_OPLATA(iii).NameTable = "OPLATA" And arLoad_OPLATA(iii).NameColumn <> "KODS_IN_BANK" Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@" & arLoad_OPLATA(iii).NameColumn, arLoad_OPLATA(iii).ValueForSQL_CMD))
            End If
        Next

        cmd.Parameters.AddWithValue("@RC", CObj(0))

        Dim da As New SqlClient.SqlDataAdapter(cmd)
        ds.Clear()
        ds.Reset()
        da.Fill(ds)

        ' A nonzero RC is logged with the procedure's own message, and -1 tells the caller the
        ' update failed.
        If CInt(ds.Tables(0).Rows(0)("RC")) <> 0 Then 'ERR
            Dim sMsg As String = ds.Tables(0).Rows(0)("ERR_MSG").ToString()
            WriteTab(sw)
            WriteRow(sw, sMsg & " Загрузка Платежа прервана.")  '"Ошибка при вызове процедуры. Загрузка операции прервана." 
            OplataUpdate = (-1)
        Else
            OplataUpdate = intOPL_ID
        End If

    End Function

    Private Function InPartBankInsert( _
                          ByVal arLoad_OPLATA() As strLoad_Document, _
                          ByVal NPP_OPLATA As String, _
                          ByVal sw As StreamWriter, _
                          ByVal intRESIDENT_ID As Integer, _
                          ByVal intPARTNER_ID As Integer _
                          ) As Integer

        Dim ii As Integer

        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "IN_PART_BANKS_INSERT"
            cmd.Connection = gConString
            ' ExecuteNonQuery needs an open connection, so this method opens it itself. If
            ' gConString is already open, Open throws, and the Catch logs the exception and
            ' returns -1.
            gConString.Open()
            cmd.CommandTimeout = CInt(gCommandTimeout)

            'Входные параметры -------------------------------------------------
            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@PARTNER_ID", intPARTNER_ID))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            For ii = 0 To arLoad_OPLATA.Length - 1
                If arLoad_OPLATA(ii).NameTable = "IN_PART_BANKS" Then 'И из документа
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@" & arLoad_OPLATA(ii).NameColumn, arLoad_OPLATA(ii).ValueForSQL_CMD))
                End If
            Next
            'Выходные параметры ------------------------------------------------
            cmd.Parameters.Add(New SqlClient.SqlParameter("@IN_PART_BANK_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            ' The results come back through these two Int output parameters. They are read only
            ' after ExecuteNonQuery has run.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            Dim iRC As Integer = -999 'Код ошибки, присвоенный по-умолчанию

            cmd.ExecuteNonQuery()
            ' If the procedure leaves @RC as DBNull, CInt throws, and the Catch block logs the
            ' exception.
            iRC = CInt(cmd.Parameters("@RC").Value)

            '..........................................................................
            'Проверка кодов ошибок
            If iRC <> 0 Then 'недопустимый код ошибки
                Dim sErrMsg As String = ""
                ' A return code other than 10, 20, 90 or 100 leaves sErrMsg empty, so the log line
                ' holds only the closing phrase.
                Select Case iRC
                    Case 10
                        sErrMsg = "Ошибка при добавлении Банка Иностранного Контрагента."
                    Case 20
                        sErrMsg = "Ошибка при вычислении идентификатора Банка Иностранного Контрагента."
                    Case 90
                        sErrMsg = "Код страны Банка Иностранного Контрагента отсутствует в справочнике."
                    Case 100
                        sErrMsg = "Данный Банк Иностранного Контрагента уже существует."
                End Select

                WriteTab(sw)
                WriteRow(sw, sErrMsg & " Загрузка Платежа прервана.")
                InPartBankInsert = -1 'добавление не выполнено
                Exit Function
            End If
            '..........................................................................
            'Добавление выполнено успешно, возвращается Идентификатор 
            InPartBankInsert = Convert.ToInt32(cmd.Parameters("@IN_PART_BANK_ID").Value)
        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString)
            InPartBankInsert = -1 'добавление не выполнено
        Finally
            ' The Finally block also runs after the Exit Function above, so the connection is
            ' closed on every path.
            gConString.Close()
        End Try

    End Function

    ' добавление/обновление сведений в справочнике СПД для 0409661 таблица  
    Private Function SPR_CONFIRM_INSERT_UPDATE(ByVal arLoad_DOC() As strLoad_Document, _
                                               ByVal sw As StreamWriter, _
                                               ByVal intRESIDENT_ID As Integer, _
                                               ByVal intPS_ID As Integer, _
                                               ByRef intSPR_ID As Integer, _
                                               ByVal intSPR_NPP As Integer, _
                                               ByVal intDOG_ID As Integer, _
                                               ByVal intDOG_NPP As Integer, _
                                               ByVal iTypeLoad As Integer _
                                               ) As Integer

        ' Returns 0 or 1 when every row is saved (1 when intSPR_NPP > 0, otherwise 0) and 2 in any
        ' other case. For example, if row 1 saves and row 2 fails, the result is 2 even though row
        ' 1 stays in the database.
        Dim ds As New DataSet()
        Dim ii, jStr As Integer
        Dim iCOUNT_ROW As Integer = 0
        Dim iStrNum As Integer = -1
        Dim sTableName As String = "SPR_CONFIRM"
        Dim strLoad_Document() As strLoad_Document
        Dim kASSET_PASSIVE As Boolean = False
        Dim nGTD As String = ""
        Dim kKor As Boolean = False
        Dim sD_PRED As String = ""   'дата предыдущей спец.документ операции
        Dim sNPP As String = ""
        Dim typeCalc As Boolean
        Dim PD_ID As Integer
        Dim bRowErr As Boolean = False


        ReDim strLoad_Document(0)

        ' 2 remains the result when there are no SPR_CONFIRM fields or when intSPR_ID is not
        ' positive, because then no row is saved.
        SPR_CONFIRM_INSERT_UPDATE = 2


        ' Row numbers start at 1. The highest Row among the SPR_CONFIRM fields sets how many rows
        ' are processed.
        For ii = 0 To arLoad_DOC.Length - 1
            If arLoad_DOC(ii).NameTable = sTableName Then
                If arLoad_DOC(ii).Row > iCOUNT_ROW Then
                    iCOUNT_ROW = arLoad_DOC(ii).Row
                End If
            End If
        Next

        For jStr = 1 To iCOUNT_ROW
            ' The per-row flags are reset here. The fields for row jStr are then copied into a
            ' fresh array that starts at index 0.
            iStrNum = (-1)
            kASSET_PASSIVE = False
            kKor = False
            sNPP = ""
            sD_PRED = ""
            ' Shrinking to one element lets the first matching field overwrite index 0, and ReDim
            ' Preserve grows the array by one for each further field.
            ReDim Preserve strLoad_Document(0)
            For ii = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(ii).NameTable = sTableName And arLoad_DOC(ii).Row = jStr Then
                    iStrNum = iStrNum + 1
                    ReDim Preserve strLoad_Document(iStrNum)
                    strLoad_Document(iStrNum) = arLoad_DOC(ii)
                    'Определяем Актив - Пассив
                    If arLoad_DOC(ii).NameColumn = "PD_ID" And arLoad_DOC(ii).ValueForSQL <> "NULL" Then
                        PD_ID = CInt(arLoad_DOC(ii).ValueForSQL)
                    End If
                    'по графе 6 проставлен признак корректировки и отлична от NULL
                    If arLoad_DOC(ii).NameColumn = "KOR" And arLoad_DOC(ii).ValueForSQL <> "NULL" Then
                        kKor = True
                    End If
                    'берем D_PRED
                    If arLoad_DOC(ii).NameColumn = "D_PRED" And arLoad_DOC(ii).ValueForSQL <> "NULL" Then
                        sD_PRED = arLoad_DOC(ii).ValueForSQL
                    End If
                    'берем NPP
                    If arLoad_DOC(ii).NameColumn = "NPP" And arLoad_DOC(ii).NameField = "SPR_CONFIRM__NPP" And arLoad_DOC(ii).ValueForSQL <> "NULL" Then
                        sNPP = arLoad_DOC(ii).ValueForSQL
                    End If
                    '----
                    If arLoad_DOC(ii).NameColumn = "N_GTD" Then
                        nGTD = arLoad_DOC(ii).Value.Trim
                    End If
                    ' KODD is checked against the N_GTD value already read, so N_GTD must come
                    ' before KODD in the array. A non-blank GTD number together with KODD 01_3 or
                    ' 01_4 sends the row to Spr_ConfirmInsertDT.
                    If arLoad_DOC(ii).NameColumn = "KODD" And nGTD.Trim.Length > 0 And (arLoad_DOC(ii).Value = "01_3" Or arLoad_DOC(ii).Value = "01_4") Then
                        kASSET_PASSIVE = True
                    End If

                End If
            Next

            If intSPR_ID > 0 Then
                'загрузка в таблицы SPR_CONFIRM, SPR_CONFIRM_DT в зависимости от значения счета в БУХ
                If kASSET_PASSIVE Then
                    typeCalc = Spr_ConfirmInsertDT(strLoad_Document, sw, intRESIDENT_ID, intPS_ID, intSPR_ID, intDOG_ID, intDOG_NPP, jStr.ToString)
                    If typeCalc = False Then
                        SPR_CONFIRM_INSERT_UPDATE = 2
                        bRowErr = True
                    Else
                        ' Each successful row sets 0 or 1. A later success can overwrite an
                        ' earlier 2, which is why bRowErr is checked again after the loop.
                        If intSPR_NPP > 0 Then
                            SPR_CONFIRM_INSERT_UPDATE = 1
                        Else
                            SPR_CONFIRM_INSERT_UPDATE = 0
                        End If
                    End If
                Else
                    typeCalc = Spr_ConfirmInsert(strLoad_Document, sw, intRESIDENT_ID, intPS_ID, intSPR_ID, intDOG_ID, intDOG_NPP, jStr.ToString)
                    If typeCalc = False Then
                        SPR_CONFIRM_INSERT_UPDATE = 2
                        bRowErr = True
                    Else
                        If intSPR_NPP > 0 Then
                            SPR_CONFIRM_INSERT_UPDATE = 1
                        Else
                            SPR_CONFIRM_INSERT_UPDATE = 0
                        End If
                    End If
                End If
                ' For a correction row, the document it corrects is marked using NPP and D_PRED.
                ' This runs whether or not the row's save succeeded.
                If kKor And intSPR_ID > 0 Then
                    'проставляется признак для от которого идет корректировка
                    SPR_CONFIRM_UPDATE_PR_NOT_CALC(sw, intRESIDENT_ID, intPS_ID, intSPR_ID, sNPP, sD_PRED)
                End If
            End If
        Next

        ' One failed row makes the whole result 2, whatever later rows returned.
        If bRowErr Then
            SPR_CONFIRM_INSERT_UPDATE = 2
        End If

    End Function

    'проставляется для проставляется для корректировки, где от которого идет корректировка значение - "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"
    Private Sub SPR_CONFIRM_UPDATE_PR_NOT_CALC(ByVal sw As StreamWriter, _
                                               ByVal intRESIDENT_ID As Integer, _
                                               ByVal intPS_ID As Integer, _
                                               ByVal intSPR_ID As Integer, _
                                               ByVal sNPP As String, _
                                               ByVal sD_PRED As String)

        ' Builds the EXECUTE statement as text. sNPP and sD_PRED are inserted exactly as given, so
        ' they must already be SQL literals, such as the ValueForSQL form of a date. Blank values
        ' become NULL.
        Dim ds As New DataSet()
        Dim sSQL As String = ""

        sSQL = "EXECUTE SPR_CONFIRM_UPDATE_PR_NOT_CALC"
        sSQL = sSQL & " @BANK_ID	                = " & gBANK_ID.ToString & ", "
        sSQL = sSQL & " @RESIDENT_ID              = " & intRESIDENT_ID.ToString & ", "
        sSQL = sSQL & " @PS_ID                    = " & VB.IIf(intPS_ID <= 0, "NULL", intPS_ID.ToString) & ", "
        sSQL = sSQL & " @SPR_ID                   = " & VB.IIf(intSPR_ID <= 0, "NULL", intSPR_ID.ToString) & ", "
        sSQL = sSQL & " @NPP                      = " & VB.IIf(sNPP.Trim.Length <= 0, "NULL", sNPP.Trim) & ", "
        sSQL = sSQL & " @D_PRED                   = " & VB.IIf(sD_PRED.Trim.Length = 0, "NULL", sD_PRED) & ", "

        sSQL = sSQL & " @UID			            = " & BCCAS.Current.User.UID.ToString & ", "

        ' @RC is passed as a literal 0, and the return code is read from the first returned row.
        sSQL = sSQL & "@RC = 0 "

        Try

            Dim da As New SqlClient.SqlDataAdapter(sSQL, gConString)
            ds.Clear()
            ds.Reset()
            da.Fill(ds)

            ' Failures are only written to the log. The Sub returns nothing, so the result of
            ' SPR_CONFIRM_INSERT_UPDATE does not reflect them.
            If ds.Tables(0).Rows(0)("RC") <> 0 Then 'ERR
                Dim sMsg As String = ""
                Dim iRC As Integer = CInt(ds.Tables(0).Rows(0)("RC"))
                ' Codes other than 10 and 20 leave sMsg empty, so the log line holds only the
                ' document number.
                Select Case iRC
                    Case 10
                        sMsg = "Ошибка при проставлении признака Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК."
                    Case 20
                        sMsg = "В базе несколько СПД от одной даты с одним №п/п. В предыдущих ПД признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"" не проставлен."
                End Select
                WriteTab(sw)
                WriteRow(sw, sMsg & " Загрузка ПД порядковый № " & sNPP & ".")
            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString)
        Finally
            gConString.Close()
        End Try
    End Sub

End Module
