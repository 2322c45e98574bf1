' Inserts one bank client record from parsed load-document entries by calling the RESIDENTS_INSERT
' stored procedure. It first reads two auto-fill settings, then adds bank, user and load-time
' parameters. Each entry tagged RESIDENTS is then turned into a procedure parameter, with blank
' dates and some blank codes sent as DBNull. The PR_CLOSE entry is not sent to the procedure but
' is passed back to the caller through the ByRef flag. A nonzero procedure return writes the
' server's error text to the log stream and yields -1; otherwise the new resident id is returned.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports ClosedXML.Excel

Imports System.Web


Imports BCCAS

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' Добавление клиента банка
    ''' </summary>
    Private Function ResidentInsert(arLoad_Doc() As strLoad_Document, NPP_DOC As String, sw As StreamWriter, ByRef PR_CLOSE As Boolean) As Integer
        Dim AUTO_FILL_PLACE As String = ""
        Dim AUTO_FILL_LIVE_ADRESS As String = ""
        ' Reset first so the caller sees True only when the current document actually carries a
        ' non-blank PR_CLOSE entry.
        PR_CLOSE = False

        ' A True result from the lookup is treated as a read failure: the setting falls back to
        ' "0" and the user is warned, but the insert still continues.
        If TUNER_DATA_GetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LOCATION", AUTO_FILL_PLACE) Then AUTO_FILL_PLACE = "0" : MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
        If TUNER_DATA_GetValue("LOAD_RESIDENTS_AUTO_FILL_PLACE_LIVE_ADRESS", AUTO_FILL_LIVE_ADRESS) Then AUTO_FILL_LIVE_ADRESS = "0" : MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)

        Dim sqlCmd As SqlClient.SqlCommand
        ' The parameters built below must match RESIDENTS_INSERT's parameter names, because the
        ' loop derives most names directly from the column names.
        sqlCmd = BCCAS.Current.Sql.NewSqlCommand("RESIDENTS_INSERT", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .AddWithValue("@AUTO_FILL_ADRESS", AUTO_FILL_PLACE)
            .AddWithValue("@AUTO_FILL_LIVE_ADRESS", AUTO_FILL_LIVE_ADRESS)
            .AddWithValue("@D_LOAD", DateTime.Now)

            Dim i As Integer

            ' Entries for other tables are skipped, so one mixed document array can feed several
            ' insert routines.
            For i = 0 To arLoad_Doc.Length - 1 Step 1
                If arLoad_Doc(i).NameTable = "RESIDENTS" Then
                    Select Case arLoad_Doc(i).NameColumn
                        Case "PR_CLOSE"
                            ' Any non-blank text counts as closed, so "N" or "0" also yields True;
                            ' only empty or whitespace gives False.
                            PR_CLOSE = IIf(arLoad_Doc(i).Value.Trim.Length > 0, True, False)

                        Case "TELEX" : .AddWithValue("@TELEX", arLoad_Doc(i).Value)
                        Case "NAMER" : .AddWithValue("@NAMER", arLoad_Doc(i).Value)
                        Case "NAMER_S" : .AddWithValue("@NAMER_S", arLoad_Doc(i).Value)
                        Case "NAMER_B" : .AddWithValue("@NAMER_B", arLoad_Doc(i).Value)

                        ' Blank dates become DBNull instead of being converted; for example "  "
                        ' sends NULL, while a filled value goes through
                        ' Convert_YYYY_MM_DD_To_Date.
                        Case "DREG_BANK" : .AddWithValue("@DREG_BANK", If(arLoad_Doc(i).Value.Trim <> "", Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value), System.DBNull.Value))

                        Case "INN" : .AddWithValue("@INN", arLoad_Doc(i).Value)
                        Case "KPP" : .AddWithValue("@KPP", arLoad_Doc(i).Value)
                        Case "OKPOR" : .AddWithValue("@OKPOR", arLoad_Doc(i).Value)
                        Case "OGRN" : .AddWithValue("@OGRN", arLoad_Doc(i).Value)

                        Case "DGR" : .AddWithValue("@DGR", If(arLoad_Doc(i).Value.Trim <> "", Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value), System.DBNull.Value))
                        Case "DGREG" : .AddWithValue("@DGREG", If(arLoad_Doc(i).Value.Trim <> "", Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value), System.DBNull.Value))

                        Case "SUB" : .AddWithValue("@SUB", arLoad_Doc(i).Value)
                        Case "REGION" : .AddWithValue("@REGION", arLoad_Doc(i).Value)
                        Case "CITY" : .AddWithValue("@CITY", arLoad_Doc(i).Value)
                        Case "PUNKT" : .AddWithValue("@PUNKT", arLoad_Doc(i).Value)
                        Case "STREET" : .AddWithValue("@STREET", arLoad_Doc(i).Value)
                        Case "HOUSE" : .AddWithValue("@HOUSE", arLoad_Doc(i).Value)
                        Case "KORPUS" : .AddWithValue("@KORPUS", arLoad_Doc(i).Value)
                        Case "OFFICE" : .AddWithValue("@OFFICE", arLoad_Doc(i).Value)

                        Case "TEL" : .AddWithValue("@TEL", arLoad_Doc(i).Value)
                        Case "FAX" : .AddWithValue("@FAX", arLoad_Doc(i).Value)
                        Case "E_MAIL" : .AddWithValue("@E_MAIL", arLoad_Doc(i).Value)

                        Case "NSET" : .AddWithValue("@NSET", arLoad_Doc(i).Value)
                        Case "PRIM" : .AddWithValue("@PRIM", arLoad_Doc(i).Value)

                        Case "PR_REZ" : .AddWithValue("@PR_REZ", arLoad_Doc(i).Value)
                        Case "KSTR" : .AddWithValue("@KSTR", arLoad_Doc(i).Value)
                        Case "TYPE" : .AddWithValue("@TYPE", arLoad_Doc(i).Value)
                        Case "KIO" : .AddWithValue("@KIO", arLoad_Doc(i).Value)

                        Case "SERVICE_OFFICE" : .AddWithValue("@SERVICE_OFFICE", arLoad_Doc(i).Value)
                        Case "FIO_OPER1" : .AddWithValue("@FIO_OPER1", arLoad_Doc(i).Value)
                        Case "FIO_OPER2" : .AddWithValue("@FIO_OPER2", arLoad_Doc(i).Value)
                        Case "OKATO" : .AddWithValue("@OKATO", arLoad_Doc(i).Value)

                        Case "PATH_TO_SELNEZO" : .AddWithValue("@PATH_TO_SELNEZO", arLoad_Doc(i).Value)
                        Case "PLACE_GREG" : .AddWithValue("@PLACE_GREG", arLoad_Doc(i).Value)
                        Case "ADRESS" : .AddWithValue("@ADRESS", arLoad_Doc(i).Value)
                        ' This case matches but adds nothing, so a POST_ADRESS value is dropped
                        ' rather than reaching Case Else.
                        Case "POST_ADRESS"
                        Case "LIVE_ADRESS" : .AddWithValue("@LIVE_ADRESS", arLoad_Doc(i).Value)

                        ' Unlike ID_SERIA or ID_NUMBER, a blank ID_TYPE is sent as NULL rather
                        ' than as an empty string; VID_ID, INDEX and FLP_PRIZ below follow the
                        ' same rule.
                        Case "ID_TYPE" : .AddWithValue("@ID_TYPE", If(arLoad_Doc(i).Value.Trim.Length > 0, arLoad_Doc(i).Value, System.DBNull.Value))
                        Case "ID_SERIA" : .AddWithValue("@ID_SERIA", arLoad_Doc(i).Value)
                        Case "ID_NUMBER" : .AddWithValue("@ID_NUMBER", arLoad_Doc(i).Value)
                        Case "ID_PLACE" : .AddWithValue("@ID_PLACE", arLoad_Doc(i).Value)
                        Case "ID_DATE" : .AddWithValue("@ID_DATE", If(arLoad_Doc(i).Value.Trim <> "", Convert_YYYY_MM_DD_To_Date(arLoad_Doc(i).Value), System.DBNull.Value))

                        Case "VID_ID" : .AddWithValue("@VID_ID", If(arLoad_Doc(i).Value.Trim.Length > 0, arLoad_Doc(i).Value, System.DBNull.Value))
                        Case "INDEX" : .AddWithValue("@INDEX", If(arLoad_Doc(i).Value.Trim.Length > 0, arLoad_Doc(i).Value, System.DBNull.Value))
                        Case "FLP_PRIZ" : .AddWithValue("@FLP_PRIZ", If(arLoad_Doc(i).Value.Trim.Length > 0, arLoad_Doc(i).Value, System.DBNull.Value))

                        Case Else
                            ' Any column not listed above is passed through as "@" plus its column
                            ' name with its raw text, so that name must exist as a parameter on
                            ' the procedure.
                            .AddWithValue("@" & arLoad_Doc(i).NameColumn, arLoad_Doc(i).Value)
                    End Select
                End If
            Next

            ' Output parameter that receives the id of the inserted client; it is read only on the
            ' success path.
            Dim sqlResidentId As SqlClient.SqlParameter = New SqlClient.SqlParameter("@RESIDENT_ID", SqlDbType.Int)
            .Add(sqlResidentId).Direction = ParameterDirection.Output

            ' The 8000-character size is set so the procedure's error text and parameter info can
            ' be returned without truncation at the client side.
            Dim sqlMSG As SqlClient.SqlParameter = New SqlClient.SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)
            Dim sqlParam As SqlClient.SqlParameter = New SqlClient.SqlParameter("@ERROR_PARAM", SqlDbType.VarChar, 8000)

            .Add(sqlMSG).Direction = ParameterDirection.Output
            .Add(sqlParam).Direction = ParameterDirection.Output

            Dim State As Security.ExecuteInfo = Security.Sql.ExecuteCommand(sqlCmd)

            ' Connection and server failures show a message but do not stop the method; the
            ' outcome is still decided by the return-value check below.
            If State.Status <> Security.ExecuteCommandStatus.Success Then
                If State.Status = Security.ExecuteCommandStatus.Failed Then
                    Message.Error("Не удалось соединиться с базой данных Валютного контроля.", "")
                Else
                    Message.Error("Ошибка выполнения запроса на сервере.", "")
                End If
            End If

            ' A nonzero procedure return value marks a rejected insert, whatever the execution
            ' status was.
            If State.ReturnValue <> 0 Then
                WriteTab(sw)
                ' The log line joins the procedure's @ERROR_MSG with a fixed suffix saying the
                ' client load was interrupted, preceded by a tab written by WriteTab.
                WriteRow(sw, sqlMSG.Value + "." & " " & "Загрузка Клиента Банка прервана.")

                ' -1 is the failure signal to the caller; on success a real id is returned.
                ResidentInsert = -1
                Exit Function
            Else
                ' The Int output parameter is returned as the result; Option Strict Off lets it
                ' convert implicitly to Integer.
                ResidentInsert = sqlResidentId.Value
            End If
        End With
    End Function

End Module
