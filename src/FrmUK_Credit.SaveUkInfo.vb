' Saves the whole credit-contract registration shown on the form to the database in one
' transaction, using a single SqlCommand that calls a sequence of stored procedures. The main
' record is inserted or updated first, because its id (_ps_id) is passed to every later call. Then
' come deletions and upserts for modification rows and third parties, a clear-out of periodic
' groups when editing, and inserts for tranche, transfer, repayment-schedule and loan rows. Any
' failure, whether a non-zero return code or a conversion error, throws, rolls everything back,
' and restores _ps_id and [GLOBAL].MOD_ID_V to the values they had on entry.
Imports BCCAS
Partial Public Class FrmUK_Credit
    Inherits Form

    ''' <summary>
    ''' Returns True only after every procedure call succeeded and the transaction committed. It
    ''' returns False after a rollback and an error message, so callers can rely on the database and
    ''' the two tracked ids being unchanged when it returns False.
    ''' </summary>
    Private Function SaveUKInfo() As Boolean
        Dim errMsg As String = ""
        ' This snapshot and the one on the next line are restored in the Catch block, so an id
        ' assigned during a failed save does not outlive the rollback.
        Dim ps_id = _ps_id ''номер постановки на учёт на случай если PS_ID не будет сохранён (при нарушении целостности выполнения части процедур сохранения)
        Dim mod_id_v = [GLOBAL].MOD_ID_V

        ' The same command object is reused for every procedure. Each step replaces CommandText
        ' and clears the parameters, while the connection and transaction stay attached
        ' throughout.
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = gConString : cmd.CommandType = CommandType.StoredProcedure
        ' return code
        Dim rc As New SqlClient.SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}

        Try ' use one transcation for all database operations
            ' Because the transaction is stored on the command and never replaced, every
            ' ExecuteNonQuery below joins it. If Open or BeginTransaction fails, cmd.Transaction
            ' stays Nothing, and the Catch block skips the rollback.
            cmd.Connection.Open() : cmd.Transaction = cmd.Connection.BeginTransaction
            ' save or update UK data, save inserted ps_id into _ps_id means clarify INSERT operation into database
            cmd.CommandText = If(_userOperation = Action.Add, "UK_INSERT", "UK_UPDATE") : AddParametersUK(cmd)
            ' rc is appended after the parameters from AddParametersUK. The code below reads
            ' @PS_ID and @ERR_MSG by name from that same collection.
            cmd.Parameters.Add(rc) : cmd.ExecuteNonQuery()

            ' Return code 0 is success. For an Add, the new record id is taken from @PS_ID into
            ' _ps_id, and every child call below sends that value. Any other code aborts the save.
            Dim save_uk_rc As Integer = cmd.Parameters("RC").Value
            Select Case save_uk_rc
                Case 0
                    If _userOperation = Action.Add Then _ps_id = cmd.Parameters("@PS_ID").Value
                Case Else
                    errMsg = cmd.Parameters("@ERR_MSG").Value.ToString()
                    ' The message varies with the operation. When the procedure filled @ERR_MSG,
                    ' its text is appended after a blank line; an empty @ERR_MSG adds nothing.
                    Throw New Exception($"Ошибка при{If(_userOperation = Action.Add, " добавлении информации о постановке контракта / кредитного договора на учёт.", " изменении информации контракта / кредитного договора, поставленного на учёт.")}{If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, "")}")
            End Select
            ' --   delete mods
            For Each item_mod_id As Integer In listDeleteMOD_ID
                ' Deletions of removed modification rows run before the grid rows are saved.
                ' Return codes 1, 50 and 100 each map to their own message, 0 passes, and any
                ' other code is reported with its number.
                cmd.CommandText = "dbo.UK_MOD_DELETE" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id) : .AddWithValue("@MOD_ID", item_mod_id)
                    .Add(rc) : cmd.ExecuteNonQuery()
                    Select Case CInt(cmd.Parameters("RC").Value)
                        Case 1 : Throw New Exception("Ошибка при удалении информации о внесении изменений. Сведения отсутствуют в ВБК.")
                        Case 50 : Throw New Exception("Ошибка при удалении ссылок на внесение изменений. Ошибка обновления данных.")
                        Case 100 : Throw New Exception("Ошибка при удалении информации о внесении изменений. Ошибка обновления данных.")
                        Case 0
                        Case Else : Throw New Exception($"Ошибка при удалении информации о внесении изменений. Неизвестный код возврата: {cmd.Parameters("RC").Value}.")
                    End Select
                End With
            Next
            '--   save mods
            For Each dataGridViewRow As DataGridViewRow In gridPereof.Rows
                ' Clearing is required because insert and update take different parameter sets.
                ' Without it, parameters from the previous row or step would be sent again.
                cmd.Parameters.Clear()
                ' A DBNull MOD_ID marks a row not yet in the database, so it goes to the insert
                ' procedure with @MOD_ID as an output. A row with an id goes to update with that
                ' id as input.
                If IsDBNull(dataGridViewRow.Cells("MOD_ID").Value) Then
                    cmd.CommandText = "dbo.UK_MOD_INSERT"
                    cmd.Parameters.Add("@MOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                Else
                    cmd.CommandText = "dbo.UK_MOD_UPDATE" : cmd.Parameters.AddWithValue("@MOD_ID", CInt(dataGridViewRow.Cells("MOD_ID").Value))
                End If

                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id)
                    ' N_PS_MOD and D_PS_MOD are always converted. An empty or non-numeric N_PS_MOD
                    ' makes CInt throw, which ends in the rollback path.
                    .AddWithValue("@PS_ID", _ps_id) : .AddWithValue("@N_PS_MOD", CInt(dataGridViewRow.Cells("N_PS_MOD").FormattedValue))
                    .AddWithValue("@D_PS_MOD", BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_PS_MOD").FormattedValue, "dd.MM.yyyy"))
                    ' The optional columns here and below share one rule: if the cell's formatted
                    ' text is empty, DBNull is sent. Otherwise dates are parsed with the
                    ' dd.MM.yyyy pattern and numbers with CInt.
                    .AddWithValue("@D_PRED_PEREOF", If(dataGridViewRow.Cells("D_PRED_PEREOF").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_PRED_PEREOF").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@N_DOC_PEREOF", If(dataGridViewRow.Cells("N_DOC_PEREOF").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("N_DOC_PEREOF").FormattedValue, DBNull.Value))
                    .AddWithValue("@D_SIGN_PEREOF", If(dataGridViewRow.Cells("D_SIGN_PEREOF").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_SIGN_PEREOF").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", If(dataGridViewRow.Cells("PRIZ_D_SIGN_EQ_D_BEGIN").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("PRIZ_D_SIGN_EQ_D_BEGIN").FormattedValue, DBNull.Value))
                    .AddWithValue("@PRIM", If(dataGridViewRow.Cells("PRIM").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("PRIM").FormattedValue, DBNull.Value))
                    .AddWithValue("@PRIZ_PEREOF", If(dataGridViewRow.Cells("PRIZ_PEREOF").FormattedValue.ToString.Length > 0, CInt(dataGridViewRow.Cells("PRIZ_PEREOF").FormattedValue), DBNull.Value))
                    .AddWithValue("@D_END_PREV", If(dataGridViewRow.Cells("D_END_PREV").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_END_PREV").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@D_MOD_EGRUL", If(dataGridViewRow.Cells("D_MOD_EGRUL").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_MOD_EGRUL").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    ' Both an @RC output and the rc return value are added, but only the return
                    ' value named "RC" is checked on the next line.
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output : .Add(rc) : cmd.ExecuteNonQuery()
                    Dim save_mod_rc As Integer = cmd.Parameters("RC").Value
                    Select Case save_mod_rc
                        Case 0
                            ' This only matters when the violations dataset has tables. If this
                            ' row's PEREOF_ID equals the tracked MOD_ID_V, the tracked value is
                            ' replaced with @MOD_ID, which is the new id for an insert or the same
                            ' id for an update. The Catch block undoes this on failure.
                            If [GLOBAL].DS_VIOLATIONS_PS_MOD.Tables.Count > 0 Then If CInt(dataGridViewRow.Cells("PEREOF_ID").Value) = [GLOBAL].MOD_ID_V Then [GLOBAL].MOD_ID_V = cmd.Parameters("@MOD_ID").Value
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString() : Throw New Exception("Ошибка при добавлении / обновлении информации о внесении изменений в раздел I ВБК." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            Next
            ' delete third party
            For Each item_ps_third_party As Integer In listDeletePS_THIRD_PARTY_ID
                ' Removed third parties are deleted before the grid is saved. Code 1 and code 10
                ' get specific messages, 0 passes, and other codes are reported by number.
                cmd.CommandText = "dbo.UK_THIRD_PARTY_DELETE" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id) : .AddWithValue("@PS_THIRD_PARTY_ID", item_ps_third_party)
                    .Add(rc) : cmd.ExecuteNonQuery()
                    Select Case CInt(cmd.Parameters("RC").Value)
                        Case 1 : Throw New Exception("Ошибка при удалении информации о третьем лице. Сведения о третьем лице отсутствуют в ВБК.")
                        Case 10 : Throw New Exception("Ошибка при удалении информации о третьем лице. Ошибка обновления данных.")
                        Case 0
                        Case Else : Throw New Exception($"Ошибка при удалении информации о третьем лице. Неизвестный код возврата: {cmd.Parameters("RC").Value}.")
                    End Select
                End With
            Next
            ' edit
            For Each dataGridViewRow As DataGridViewRow In gridThirdParty.Rows
                cmd.Parameters.Clear()
                ' This uses the same insert-or-update choice as the modification rows: a DBNull
                ' PS_THIRD_PARTY_ID means insert with an output id, otherwise update.
                If IsDBNull(dataGridViewRow.Cells("PS_THIRD_PARTY_ID").Value) Then
                    cmd.CommandText = "dbo.UK_THIRD_PARTY_INSERT"
                    cmd.Parameters.Add("@PS_THIRD_PARTY_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                Else
                    cmd.CommandText = "dbo.UK_THIRD_PARTY_UPDATE" : cmd.Parameters.AddWithValue("@PS_THIRD_PARTY_ID", CInt(dataGridViewRow.Cells("PS_THIRD_PARTY_ID").Value))
                End If
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    ' NPP comes from grid position, so the visible row order sets the sequence
                    ' numbers. For example, the third row (Index 2) is saved with NPP 3.
                    .AddWithValue("@THIRD_PARTY_ID", CInt(dataGridViewRow.Cells("THIRD_PARTY_ID").Value)) : .AddWithValue("@NPP", dataGridViewRow.Index + 1)
                    ' INN and PRIM are trimmed. Text that is empty or only whitespace becomes
                    ' DBNull, so "  " is stored as NULL and not as spaces.
                    .AddWithValue("@NAME", dataGridViewRow.Cells("NAME_9").Value) : .AddWithValue("@INN", If(Not String.IsNullOrWhiteSpace(dataGridViewRow.Cells("INN").Value.ToString), dataGridViewRow.Cells("INN").Value.ToString.Trim, DBNull.Value))
                    .AddWithValue("@KODS", dataGridViewRow.Cells("KODS_9").Value) : .AddWithValue("@PRIM", If(Not String.IsNullOrWhiteSpace(dataGridViewRow.Cells("PRIM_9").Value.ToString), dataGridViewRow.Cells("PRIM_9").Value.ToString.Trim, DBNull.Value))
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output : .Add(rc) : cmd.ExecuteNonQuery()
                    Dim save_third_party_rc As Integer = cmd.Parameters("RC").Value
                    Select Case save_third_party_rc
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при добавлении / обновлении информации о третьем лице." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg & ".", ""))
                    End Select
                End With
            Next
            ' GRAFIC INFO
            If _userOperation = Action.Edit Then
                ' The tranche, repayment-schedule and loan loops below only ever call insert
                ' procedures. On Edit, this delete runs once, before them. For Add it is skipped.
                cmd.CommandText = "UK_PERIODIC_GROUPS_DELETE" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output : .Add(rc) : cmd.ExecuteNonQuery()
                    ' Only the return value is checked here. @ERR_MSG is the only output parameter
                    ' added for this procedure.
                    Dim save_third_party_rc As Integer = cmd.Parameters("RC").Value
                    Select Case save_third_party_rc
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при удалении информации периодических групп." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            End If
            'TRANSH
            For Each dataGridViewRow As DataGridViewRow In gridTransh.Rows
                ' Every tranche row is inserted. There is no update branch and no id check on the
                ' row.
                cmd.CommandText = "UK_TRANSH_INSERT" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@VALK", dataGridViewRow.Cells("TRANSH_VALK").FormattedValue)
                    .AddWithValue("@KODP", dataGridViewRow.Cells("KODP").FormattedValue)
                    ' SUM_TR is converted with CDbl and no empty check, so a blank sum throws and
                    ' rolls back the whole save.
                    .AddWithValue("@SUM_TR", CDbl(dataGridViewRow.Cells("SUM_TR").FormattedValue))
                    .AddWithValue("@D_OZHID", If(dataGridViewRow.Cells("TRANSH_D_OZHID").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("TRANSH_D_OZHID").FormattedValue.ToString, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@UNI_ID", If(dataGridViewRow.Cells("TRANSH_UNI_ID").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("TRANSH_UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(dataGridViewRow.Cells("TRANSH_MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("TRANSH_MIGRATE_SURROGAT").FormattedValue, DBNull.Value))

                    ' The @TRANSH_ID output is added for the procedure, but its value is not read
                    ' back here.
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@TRANSH_ID", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(rc) : cmd.ExecuteNonQuery()

                    Dim rc_save_transh As Integer = cmd.Parameters("RC").Value
                    Select Case rc_save_transh
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при добавлении информации о транше." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            Next
            ' --     PEREVOD
            For Each dataGridViewRow As DataGridViewRow In gridPerevod.Rows
                ' The row at index RowCount - 1 is never saved. For example, with 4 rows only
                ' indexes 0 to 2 are sent, with NPP values 1 to 3.
                If dataGridViewRow.Index = (gridPerevod.RowCount - 1) Then Exit For
                cmd.CommandText = "UK_PEREVOD_INSERT" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    ' NPP again follows grid position, and REGNB is sent as its formatted text
                    ' without an empty check.
                    .AddWithValue("@NPP", dataGridViewRow.Index + 1) : .AddWithValue("@REGNB", dataGridViewRow.Cells("REGNB").FormattedValue)
                    .AddWithValue("@D_OFORM_PEREVOD", If(dataGridViewRow.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_OFORM_PEREVOD").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@D_CLOSE", If(dataGridViewRow.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_CLOSE").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@O_CLOSE", If(dataGridViewRow.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("O_CLOSE").FormattedValue, DBNull.Value))
                    .AddWithValue("@UNI_ID", If(dataGridViewRow.Cells("UNI_ID").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(dataGridViewRow.Cells("MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("MIGRATE_SURROGAT").FormattedValue, DBNull.Value))
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@PEREVOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(rc) : cmd.ExecuteNonQuery()

                    Dim rc_save_perevod As Integer = cmd.Parameters("RC").Value
                    Select Case rc_save_perevod
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при добавлении информации о постановке на учет, переводе и снятии с учета." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            Next

            '--- save GRAF_VOZV_DETAILISATION
            For Each dataGridViewRow As DataGridViewRow In gridGrafVozvr.Rows
                ' Repayment-schedule rows are always inserted. Both date and amount columns turn
                ' empty text into DBNull, and non-empty amounts go through CDbl.
                cmd.CommandText = "UK_GRAF_VOZV_INSERT" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@VALK", dataGridViewRow.Cells("GRAF_VALK").FormattedValue)
                    .AddWithValue("@D_VOZV", If(dataGridViewRow.Cells("D_VOZV").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_VOZV").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@SUM_VOZV", If(dataGridViewRow.Cells("SUM_VOZV").FormattedValue.ToString.Length > 0, CDbl(dataGridViewRow.Cells("SUM_VOZV").FormattedValue), DBNull.Value))
                    .AddWithValue("@D_PROC", If(dataGridViewRow.Cells("D_PROC").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(dataGridViewRow.Cells("D_PROC").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@SUM_PROC", If(dataGridViewRow.Cells("SUM_PROC").FormattedValue.ToString.Length > 0, CDbl(dataGridViewRow.Cells("SUM_PROC").FormattedValue), DBNull.Value))
                    .AddWithValue("@OS_USL", If(dataGridViewRow.Cells("OS_USL").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("OS_USL").FormattedValue, DBNull.Value))
                    .AddWithValue("@UNI_ID", If(dataGridViewRow.Cells("GRAF_UNI_ID").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("GRAF_UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(dataGridViewRow.Cells("GRAF_MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("GRAF_MIGRATE_SURROGAT").FormattedValue, DBNull.Value))

                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@GRAF_ID", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(rc) : cmd.ExecuteNonQuery()

                    Dim rc_save_transh As Integer = cmd.Parameters("RC").Value
                    Select Case rc_save_transh
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при добавлении информации о возврате основного долга и процентных платежей." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            Next

            'ZAIM
            For Each dataGridViewRow As DataGridViewRow In gridZaim.Rows
                ' Loan rows are always inserted. The partner id is required, since CInt throws on
                ' an empty cell, while the two sums may be empty and then become DBNull.
                cmd.CommandText = "UK_ZAIM_INSERT" : cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID) : .AddWithValue("@RESIDENT_ID", _resident_id) : .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@PARTNER_ID", CInt(dataGridViewRow.Cells("ZAIM_PARTNER_ID").FormattedValue))
                    .AddWithValue("@VALK", dataGridViewRow.Cells("ZAIM_VALK").FormattedValue)
                    .AddWithValue("@SUMP", If(dataGridViewRow.Cells("ZAIM_SUMP").FormattedValue.ToString.Length > 0, CDbl(dataGridViewRow.Cells("ZAIM_SUMP").FormattedValue), DBNull.Value))
                    .AddWithValue("@SUM_PROC", If(dataGridViewRow.Cells("ZAIM_SUM_PROC").FormattedValue.ToString.Length > 0, CDbl(dataGridViewRow.Cells("ZAIM_SUM_PROC").FormattedValue), DBNull.Value))
                    .AddWithValue("@UNI_ID", If(dataGridViewRow.Cells("ZAIM_UNI_ID").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("ZAIM_UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(dataGridViewRow.Cells("ZAIM_MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, dataGridViewRow.Cells("ZAIM_MIGRATE_SURROGAT").FormattedValue, DBNull.Value))

                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ZAIM_ID", SqlDbType.Int).Direction = ParameterDirection.Output : .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(rc) : cmd.ExecuteNonQuery()

                    ' The @ZAIM_ID output is not read. Only the return code decides success.
                    Dim rc_save_zaim As Integer = cmd.Parameters("RC").Value
                    Select Case rc_save_zaim
                        Case 0
                        Case Else : errMsg = cmd.Parameters("@ERR_MSG").Value.ToString : Throw New Exception("Ошибка при добавлении информации о привлечении резидентом кредита (займа)." & If(errMsg.Length > 0, vbNewLine & vbNewLine & errMsg, ""))
                    End Select
                End With
            Next
            ' The commit is reached only when no step threw. A failure in any loop skips it and
            ' goes to the rollback.
            cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            ' Everything sent since BeginTransaction is undone, including the main record insert.
            ' That is why _ps_id must go back to its entry value on the next line.
            If cmd.Transaction IsNot Nothing Then cmd.Transaction.Rollback()
            _ps_id = ps_id ''попытка сбросить номер постановки на учёт для передачи на вторую закладку
            ' This restores the tracked modification id that may have been replaced during the row
            ' loop above.
            [GLOBAL].MOD_ID_V = mod_id_v
            ' The user sees a generic message together with the exception and the form caption,
            ' and the method reports failure to its caller.
            Message.Error("Не удалось сохранить информацию.", ex, Me.Text) : Return False
        Finally
            ' The connection is closed on every path, including after Return True and after a
            ' rollback.
            cmd.Connection.Close()
        End Try

    End Function
End Class
