' Saves a contract's registration record and its child records in one SQL Server transaction, and
' drives that save from the Save button. SaveUKInfo writes the header first, because an insert
' yields the PS_ID that every later child call needs. It then applies, in order, pending deletions
' and saves of modification rows, pending deletions and saves of third parties, removal of
' periodic groups on edit, and inserts of transfer rows. Any failure rolls everything back and
' restores _ps_id and [GLOBAL].MOD_ID_V. The click handler validates and checks violations before
' saving, then refreshes the MDI and records violations using the IDs the save produced.
Imports BCCAS
Imports BCCAS.Convert.Sql
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Data.SqlClient

Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Сохранение информации о постановки контракта
    ''' </summary>
    ''' <returns>
    ''' false - сохранение не выполнено.
    ''' </returns>
    ''' <remarks></remarks>
    Private Function SaveUKInfo() As Boolean
        Dim ERR_MSG As String = ""
        ' Snapshots of values this method may overwrite: the header insert replaces _ps_id, and
        ' the modification loop may replace MOD_ID_V. The Catch block puts them back so the form's
        ' state matches the rolled-back database.
        Dim PS_ID_old As Integer = _ps_id
        Dim MOD_ID_V_old = [GLOBAL].MOD_ID_V
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        ' One return-value parameter object is shared by every call. It is re-added after each
        ' Parameters.Clear, and every success check reads it by the name "RC".
        Dim param = New SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}

        Try
            cmd.Connection.Open()
            ' Every later call reuses this one command, connection and transaction, so nothing is
            ' permanent until the Commit near the end.
            cmd.Transaction = cmd.Connection.BeginTransaction

            'Сохраняем информацию
            cmd.CommandText = If(_userOperation = Action.Add, "UK_INSERT", "UK_UPDATE")
            ' AddParametersUK must supply @PS_ID, @U_ISB_ID and @ERR_MSG, because they are read
            ' back by name after execution.
            AddParametersUK(cmd)

            cmd.Parameters.Add(param)
            cmd.ExecuteNonQuery()

            ' A return value of 0 means success; any other value takes the error branch.
            Dim RC As Integer = cmd.Parameters("RC").Value
            Dim U_ISB_ID As String

            If RC = 0 Then
                If _userOperation = Action.Add Then
                    ' Only an insert assigns a new PS_ID. Every child call below sends _ps_id,
                    ' which is why the header is saved first.
                    _ps_id = cmd.Parameters("@PS_ID").Value
                End If
                ' Held until after Commit, so the text box shows the identifier only once the save
                ' has succeeded.
                U_ISB_ID = cmd.Parameters("@U_ISB_ID").Value.ToString
            Else
                ERR_MSG = cmd.Parameters("@ERR_MSG").Value.ToString
                ' Throwing sends control to Catch, which rolls back. Server text in @ERR_MSG is
                ' appended after a blank line only when it is non-empty.
                Throw New Exception("Ошибка при" & If(_userOperation = Action.Add, " добавлении информации о постановке контракта / кредитного договора на учёт.", " изменении информации контракта / кредитного договора, поставленного на учёт.") & If(ERR_MSG.Length > 0, vbNewLine & vbNewLine & ERR_MSG, ""))
            End If

            'Удаляем информацию о внесении изменений, поставленных на удаление 
            For Each ID As Integer In listDeleteMOD_ID
                cmd.CommandText = "dbo.UK_MOD_DELETE"
                cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@MOD_ID", ID)
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()
                Select Case cmd.Parameters("RC").Value
                    Case 0
                        ' Операция выполнена успешно.
                    Case 1
                        Throw New Exception("Ошибка при удалении информации о внесении изменений. Сведения отсутствуют в ВБК.")
                    Case 50
                        Throw New Exception("Ошибка при удалении ссылок на внесение изменений. Ошибка обновления данных.")
                    Case 100
                        Throw New Exception("Ошибка при удалении информации о внесении изменений. Ошибка обновления данных.")
                    Case Else
                        Throw New Exception(String.Format("Ошибка при удалении информации о внесении изменений. Неизвестный код возврата: {0}.", cmd.Parameters("RC").Value))
                End Select
            Next

            'Сохраняем информацию о внесении изменений
            For Each row As DataGridViewRow In gridPereof.Rows
                cmd.Parameters.Clear()

                ' A DBNull MOD_ID marks a row not yet stored. It is inserted with @MOD_ID as an
                ' output, while a stored row is updated by its existing ID.
                If IsDBNull(row.Cells("MOD_ID").Value) Then
                    cmd.CommandText = "dbo.UK_MOD_INSERT"
                    cmd.Parameters.Add("@MOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                Else
                    cmd.CommandText = "dbo.UK_MOD_UPDATE"
                    cmd.Parameters.AddWithValue("@MOD_ID", CInt(row.Cells("MOD_ID").Value))
                End If

                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    ' N_PS_MOD and D_PS_MOD are converted without an empty check. A blank or
                    ' non-numeric value throws, which rolls the save back, so these cells are
                    ' effectively required.
                    .AddWithValue("@N_PS_MOD", CInt(row.Cells("N_PS_MOD").FormattedValue))
                    .AddWithValue("@D_PS_MOD", BCCAS.Convert.Date.FromString(row.Cells("D_PS_MOD").FormattedValue, "dd.MM.yyyy"))
                    ' Each optional cell whose formatted text is empty is sent as DBNull instead
                    ' of being converted. Non-empty dates are parsed with the dd.MM.yyyy pattern.
                    .AddWithValue("@D_PRED_PEREOF", If(row.Cells("D_PRED_PEREOF").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_PRED_PEREOF").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@N_DOC_PEREOF", If(row.Cells("N_DOC_PEREOF").FormattedValue.ToString.Length > 0, row.Cells("N_DOC_PEREOF").FormattedValue, DBNull.Value))
                    .AddWithValue("@D_SIGN_PEREOF", If(row.Cells("D_SIGN_PEREOF").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_SIGN_PEREOF").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", If(row.Cells("PRIZ_D_SIGN_EQ_D_BEGIN").FormattedValue.ToString.Length > 0, row.Cells("PRIZ_D_SIGN_EQ_D_BEGIN").FormattedValue, DBNull.Value))
                    .AddWithValue("@PRIM", If(row.Cells("PRIM").FormattedValue.ToString.Length > 0, row.Cells("PRIM").FormattedValue, DBNull.Value))
                    .AddWithValue("@PRIZ_PEREOF", If(row.Cells("PRIZ_PEREOF").FormattedValue.ToString.Length > 0, CInt(row.Cells("PRIZ_PEREOF").FormattedValue), DBNull.Value))
                    .AddWithValue("@D_END_PREV", If(row.Cells("D_END_PREV").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_END_PREV").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@D_MOD_EGRUL", If(row.Cells("D_MOD_EGRUL").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_MOD_EGRUL").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    ' @ERR_MSG returns up to 1000 characters of server error text, which is used
                    ' only when the return code is non-zero.
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()

                Dim RC9 As Integer = cmd.Parameters("RC").Value
                If RC9 = 0 Then
                    ' This only applies when violation data is loaded. If this row's PEREOF_ID
                    ' equals MOD_ID_V, MOD_ID_V becomes the stored MOD_ID. For example, a new row
                    ' with PEREOF_ID 5 and MOD_ID_V 5 that the insert gives ID 812 leaves MOD_ID_V
                    ' at 812, which the click handler later passes to ViolationAddMOD.
                    If [GLOBAL].DS_VIOLATIONS_PS_MOD.Tables.Count > 0 Then
                        If CInt(row.Cells("PEREOF_ID").Value) = [GLOBAL].MOD_ID_V Then
                            [GLOBAL].MOD_ID_V = cmd.Parameters("@MOD_ID").Value
                        End If
                    End If
                Else
                    ERR_MSG = cmd.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении / обновлении информации о внесении изменений в раздел I ВБК." & If(ERR_MSG.Length > 0, vbNewLine & vbNewLine & ERR_MSG, ""))
                End If
            Next


            'Удаляем информацию о третьих лицах, поставленных на удаление
            For Each ID As Integer In listDeletePS_THIRD_PARTY_ID
                cmd.CommandText = "dbo.UK_THIRD_PARTY_DELETE"
                cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@PS_THIRD_PARTY_ID", ID)
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()
                Select Case cmd.Parameters("RC").Value
                    Case 0
                        ' Операция выполнена успешно.
                    Case 1
                        Throw New Exception("Ошибка при удалении информации о третьем лице. Сведения о третьем лице отсутствуют в ВБК.")
                    Case 10
                        Throw New Exception("Ошибка при удалении информации о третьем лице. Ошибка обновления данных.")
                    Case Else
                        Throw New Exception(String.Format("Ошибка при удалении информации о третьем лице. Неизвестный код возврата: {0}.", cmd.Parameters("RC").Value))
                End Select
            Next


            'Сохраняем информацию о третьих лицах
            For Each row As DataGridViewRow In gridThirdParty.Rows
                cmd.Parameters.Clear()

                ' The same split as for modifications applies: a DBNull PS_THIRD_PARTY_ID means
                ' insert with an output ID, otherwise update by the existing ID.
                If IsDBNull(row.Cells("PS_THIRD_PARTY_ID").Value) Then
                    cmd.CommandText = "dbo.UK_THIRD_PARTY_INSERT"
                    cmd.Parameters.Add("@PS_THIRD_PARTY_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                Else
                    cmd.CommandText = "dbo.UK_THIRD_PARTY_UPDATE"
                    cmd.Parameters.AddWithValue("@PS_THIRD_PARTY_ID", CInt(row.Cells("PS_THIRD_PARTY_ID").Value))
                End If

                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@THIRD_PARTY_ID", CInt(row.Cells("THIRD_PARTY_ID").Value))
                    ' NPP is the 1-based grid position, so the third visible row is stored as 3
                    ' and the saved order follows the current row order.
                    .AddWithValue("@NPP", row.Index + 1)
                    .AddWithValue("@NAME", row.Cells("NAME_9").Value)
                    ' INN and the note are trimmed, and a value that is empty or whitespace only
                    ' is sent as DBNull.
                    .AddWithValue("@INN", If(Not String.IsNullOrWhiteSpace(row.Cells("INN").Value.ToString()), row.Cells("INN").Value.ToString().Trim(), DBNull.Value))
                    .AddWithValue("@KODS", row.Cells("KODS_9").Value)
                    .AddWithValue("@PRIM", If(Not String.IsNullOrWhiteSpace(row.Cells("PRIM_9").Value.ToString()), row.Cells("PRIM_9").Value.ToString().Trim(), DBNull.Value))
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()

                Dim RC9 As Integer = cmd.Parameters("RC").Value
                If RC9 <> 0 Then
                    ERR_MSG = cmd.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении / обновлении информации о третьем лице." & If(ERR_MSG.Length > 0, vbNewLine & vbNewLine & ERR_MSG & ".", ""))
                End If
            Next

            'Удаляем всю информацию о периодических групп (PS_PERIODIC_GROUPS) если это изменения
            If _userOperation = Action.Edit Then
                cmd.CommandText = "UK_PERIODIC_GROUPS_DELETE"
                cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()

                Dim RC9 As Integer = cmd.Parameters("RC").Value
                If RC9 <> 0 Then
                    ERR_MSG = cmd.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при удалении информации периодических групп." & If(ERR_MSG.Length > 0, vbNewLine & vbNewLine & ERR_MSG, ""))
                End If
            End If

            'Сохраняем информацию о переводах, снятии с учёта и перерегистрации
            For Each row As DataGridViewRow In gridPerevod.Rows
                ' The last grid row is never sent. With RowCount 4, rows 0 to 2 are inserted with
                ' NPP 1 to 3. Each remaining row is always inserted and never updated.
                If row.Index = gridPerevod.RowCount - 1 Then Exit For
                cmd.CommandText = "UK_PEREVOD_INSERT"
                cmd.Parameters.Clear()
                With cmd.Parameters
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@PS_ID", _ps_id)
                    .AddWithValue("@NPP", row.Index + 1)
                    .AddWithValue("@REGNB", row.Cells("REGNB").FormattedValue)
                    ' Empty date and text cells become DBNull, while REGNB is sent as its
                    ' formatted value without an empty check.
                    .AddWithValue("@D_OFORM_PEREVOD", If(row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_OFORM_PEREVOD").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@D_CLOSE", If(row.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(row.Cells("D_CLOSE").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@O_CLOSE", If(row.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, row.Cells("O_CLOSE").FormattedValue, DBNull.Value))
                    .AddWithValue("@UNI_ID", If(row.Cells("UNI_ID").FormattedValue.ToString.Length > 0, row.Cells("UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(row.Cells("MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, row.Cells("MIGRATE_SURROGAT").FormattedValue, DBNull.Value))
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@PEREVOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                    .Add(param)
                End With
                cmd.ExecuteNonQuery()
                Dim RC9 As Integer = cmd.Parameters("RC").Value
                If RC9 <> 0 Then
                    ERR_MSG = cmd.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении информации о постановке на учет, переводе и снятии с учета." & If(ERR_MSG.Length > 0, vbNewLine & vbNewLine & ERR_MSG, ""))
                End If
            Next

            ' Commit is reached only when every step above returned 0. Only after that are
            ' U_ISB_ID shown and True returned.
            cmd.Transaction.Commit()

            tbU_ISB_ID.Text = U_ISB_ID

            Return True
        Catch ex As Exception
            ' Rollback is skipped if the failure happened before a transaction existed. The
            ' restored fields undo the in-memory effects of a partly successful save before the
            ' error is shown.
            If Not cmd.Transaction Is Nothing Then cmd.Transaction.Rollback()
            _ps_id = PS_ID_old
            [GLOBAL].MOD_ID_V = MOD_ID_V_old
            Message.Error("Не удалось сохранить информацию.", ex, Text)
            Return False
        Finally
            ' Closing here runs on both the success path and the failure path, so the connection
            ' never stays open after a save attempt.
            cmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Нажатие кнопки "Сохранить"
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

        ' проверка на обязательность заполнения полей
        If Check() Then
            ' A result of 3 cancels the save. A result of 1 means ViolationAdd is called after a
            ' successful save, and any other value saves without it.
            Dim CheckViolationFlag% = 0

            ' проверка на ПТС, если запись поступила из Excel от ЦБ
            CheckViolationFlag = CheckViolations(IIf(_ps_id > 0, _ps_id, "NULL"))
            If CheckViolationFlag = 3 Then Exit Sub ' не сохраняем, т.к. пользователь не принял решение (не ответил на вопрос)

            ' Nothing below runs when the save fails, because SaveUKInfo has already shown the
            ' error and restored the state.
            If SaveUKInfo() Then
                If _userOperation = Action.Add Then
                    ' The new record is registered in the MDI using the _ps_id that the header
                    ' insert has just assigned.
                    MDI.AddDocument(MDI.MDIForm.UK, , , _resident_id, , , , , , , , _ps_id)
                    Message.Information("Информация о постановке на учёт контракта добавлена в базу данных.", "")
                    ' Close does not end this handler, so the violation steps below still run
                    ' after an add.
                    Close()
                Else
                    MDI.EditDocument(MDI.MDIForm.UK)
                    Message.Information("Изменения внесены в базу данных.", Text)
                    ' Reloading after an edit refreshes the grids with the IDs assigned by any
                    ' inserts, so a second save updates those rows instead of inserting them
                    ' again.
                    ReadUKInfo()
                End If

                If CheckViolationFlag = 1 Then ViolationAdd(_ps_id)

                If [GLOBAL].DS_VIOLATIONS_PS_MOD.Tables.Count > 0 Then
                    If [GLOBAL].DS_VIOLATIONS_PS_MOD.Tables(0).Rows.Count > 0 Then
                        ' MOD_ID_V may have been replaced during the save by the stored MOD_ID of
                        ' the matching modification row, so violations are linked to the stored
                        ' ID.
                        ViolationAddMOD(_ps_id, [GLOBAL].MOD_ID_V)
                    End If
                End If
            End If

        End If
    End Sub
End Class
