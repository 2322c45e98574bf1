' Provides the button actions of a form that lists currency-law violations for a reporting period:
' deleting the selected violations, running violation detection, clearing the filter controls,
' opening the add and edit dialogs, setting which buttons are enabled, and including records in or
' excluding them from ES. Each action builds the period from cmbMonth, cmbYear and cmbDecade, with
' the month zero-padded to two characters. The form-level Month and Year are assigned before
' Frm4498U_ADD is opened. Actions that change data call FillGrid afterwards, so GridVIOL shows
' what the database now holds.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System
Imports BCCAS.Data
Imports BCCAS
Imports BCCAS.Security

Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

#Region " Код, автоматически созданный конструктором форм Windows "


#End Region

    ''' <summary>
    ''' For each chosen row it runs two stored-procedure checks and then VIOLATIONS_DELETE. The
    ''' first check covers the ES archive log and the second covers the ESPD archive log. A failed
    ''' check, an unexpected code, a "No" from the user or a delete error ends the whole loop with
    ''' Exit For. Rows deleted before that point stay deleted.
    ''' </summary>
    Private Sub DeleteViolationAllSelect()
        ' One DataSet is reused for every row. It is cleared before each Fill, so Tables(0) holds
        ' only the current row's result.
        Dim dsDelete As DataSet = New DataSet

        Dim strYear As String
        Dim strMonth As String
        Dim intSuccessfullyDeletedViolations As Integer = 0

        If MsgBox("Вы действительно хотите удалить все выбранные нарушения ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Удаление всех выбранных нарушений") = MsgBoxResult.Ok Then

            ' Turns the 0-based combo index into a two-character month. Index 2 gives "3", which
            ' becomes "03". Index 11 gives "12", which is kept as it is.
            strMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            strYear = cmbYear.Text.Trim()

            For Each chosen In GridVIOL.ChosenRows
                ' A non-null PR_CLOSE marks a closed row. Closed rows are skipped silently and are
                ' not counted as deleted.
                If Not IsDBNull(chosen.Cells(PR_CLOSE.Name).Value) Then
                    Continue For
                End If

                Dim cmd As SqlCommand
                Dim rc As Security.ExecuteInfo

                ' This check and the one below use BCCAS.Current for the bank and the connection,
                ' and pass the row keys as integers through CInt.
                cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHOS_CHECK_DELETE", CommandType.StoredProcedure)

                With cmd.Parameters
                    .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                    .AddWithValue("@YEAR", strYear)
                    .AddWithValue("@MONTH", strMonth)
                    .AddWithValue("@RESIDENT_ID", CInt(chosen.Cells(RESIDENT_ID.Name).Value))
                    .AddWithValue("@VIOLATION_ID", CInt(chosen.Cells(VIOLATION_ID.Name).Value))
                    .AddWithValue("@VIOLATION_NPP", CInt(chosen.Cells(VIOLATION_NPP.Name).Value))
                    .AddWithValue("@RC", 0)

                End With

                rc = BCCAS.Security.Sql.ExecuteCommand(cmd)

                If rc.Status = ExecuteCommandStatus.Success Then
                    ' Return code 0 lets the row go on to the next step with no prompt. Code 10
                    ' means ES archive log entries exist, so the user must confirm. Any other code
                    ' stops the loop.
                    Select Case rc.ReturnValue
                        Case 0
                        Case 10
                            If BCCAS.Message.Question("Внимание!" & vbNewLine + vbNewLine _
                                      & "По одному из выбранных нарушений найдена информация в Журнале регистрации архивных файлов ЭС." & vbNewLine _
                                      & "При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭС, относящиеся к данному нарушению." & vbNewLine + vbNewLine _
                                      & "Если архивный файл ЭС уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭС.", _
                                      "Вы действительно хотите продолжить выполнение операции?" & vbNewLine + vbNewLine _
                                                  & "Для подтверждения операции нажмите кнопку ""Да""." & vbNewLine _
                                                  & "Для отказа от операции нажмите кнопку ""Нет"".", _
                                                  "Удаление выбранных нарушений", False) <> DialogResult.Yes Then
                                ' Refusing here stops this row and all remaining rows, not only
                                ' the current one.
                                Exit For
                            End If
                        Case Else
                            BCCAS.Message.Information("Необработанный код возврата: " & rc.ReturnValue.ToString(), "Проверка возможности удаления информации о нарушении")
                            Exit For
                    End Select
                Else
                    BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", rc.Error, "Проверка возможности удаления информации о нарушении")
                    Exit For
                End If

                ' A second check against the ESPD archive log. It uses the same return codes as
                ' the ES check, and a refusal or an unexpected code has the same effect.
                cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHSPD_CHECK_DELETE", CommandType.StoredProcedure)

                With cmd.Parameters
                    .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                    .AddWithValue("@YEAR", strYear)
                    .AddWithValue("@MONTH", strMonth)
                    .AddWithValue("@RESIDENT_ID", CInt(chosen.Cells(RESIDENT_ID.Name).Value))
                    .AddWithValue("@VIOLATION_ID", CInt(chosen.Cells(VIOLATION_ID.Name).Value))
                    .AddWithValue("@VIOLATION_NPP", CInt(chosen.Cells(VIOLATION_NPP.Name).Value))
                    .AddWithValue("@RC", 0)

                End With

                rc = BCCAS.Security.Sql.ExecuteCommand(cmd)

                If rc.Status = ExecuteCommandStatus.Success Then
                    Select Case rc.ReturnValue
                        Case 0
                        Case 10
                            If BCCAS.Message.Question("Внимание!" & vbNewLine + vbNewLine _
                                      & "По одному из выбранных нарушений найдена информация в Журнале регистрации архивных файлов ЭСПД." & vbNewLine _
                                      & "При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭСПД, относящиеся к данному нарушению." & vbNewLine + vbNewLine _
                                      & "Если архивный файл ЭСПД уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов ЭСПД.", _
                                      "Вы действительно хотите продолжить выполнение операции?" & vbNewLine + vbNewLine _
                                                  & "Для подтверждения операции нажмите кнопку ""Да""." & vbNewLine _
                                                  & "Для отказа от операции нажмите кнопку ""Нет"".", _
                                                  "Удаление нарушения", False) <> DialogResult.Yes Then
                                Exit For
                            End If
                        Case Else
                            BCCAS.Message.Information("Необработанный код возврата: " & rc.ReturnValue.ToString(), "Проверка возможности удаления информации о нарушении")
                            Exit For
                    End Select
                Else
                    BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", rc.Error, "Проверка возможности удаления информации о нарушении")
                    Exit For
                End If

                ' The delete procedure runs through SqlDataAdapter.Fill, so its RC value is read
                ' from the first row of the returned result set. @RC is fixed at 0 in the command
                ' text and is not added as a parameter.
                Try
                    Dim ApdptrDELETE As SqlDataAdapter = New SqlDataAdapter("EXECUTE VIOLATIONS_DELETE  @BANK_ID = @BANK_ID" & _
                                                                        ", @YEAR = @YEAR" & _
                                                                        ", @MONTH = @MONTH" & _
                                                                        ", @RESIDENT_ID = @RESIDENT_ID" & _
                                                                        ", @VIOLATION_ID = @VIOLATION_ID" & _
                                                                        ", @VIOLATION_NPP = @VIOLATION_NPP" & _
                                                                        ", @RC = 0", gConString)
                    With ApdptrDELETE.SelectCommand.Parameters
                        ' Unlike the checks, the delete uses the globals gBANK_ID and gConString.
                        ' It also passes the row keys as trimmed formatted text rather than as
                        ' integers.
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@YEAR", Trim(strYear))
                        .AddWithValue("@MONTH", Trim(strMonth))
                        .AddWithValue("@RESIDENT_ID", chosen.Cells(RESIDENT_ID.Name).FormattedValue.ToString.Trim)
                        .AddWithValue("@VIOLATION_ID", chosen.Cells(VIOLATION_ID.Name).FormattedValue.ToString.Trim)
                        .AddWithValue("@VIOLATION_NPP", chosen.Cells(VIOLATION_NPP.Name).FormattedValue.ToString.Trim)
                    End With
                    dsDelete.Clear()
                    ApdptrDELETE.SelectCommand.CommandTimeout = gCommandTimeout
                    ApdptrDELETE.Fill(dsDelete)

                    ' If the procedure returns no row, Rows(0) throws and the Catch block ends the
                    ' loop. Codes 10 and 30 reload the grid, show an error and stop the loop. Code
                    ' 40 falls through, so the row is not counted but the loop continues. Only
                    ' code 0 increments the counter.
                    Select Case CInt(dsDelete.Tables(0).Rows(0)("RC"))
                        Case 10
                            FillGrid()
                            MsgError("Ошибка при удалении всех выбранных нарушений.", "Удаление всех выбранных нарушений")
                            Exit For
                        Case 30
                            FillGrid()
                            MsgError("Не найдена информация в перечне норм нормативных правовых актов.", "Удаление всех выбранных нарушений")
                            Exit For
                        Case 40
                        Case 0
                            intSuccessfullyDeletedViolations += 1
                    End Select
                Catch e As Exception
                    MsgError("Ошибка при удалении всех выбранных нарушений." + vbNewLine + e.ToString, "Удаление всех выбранных нарушений")
                    Exit For
                Finally
                    ' Finally still runs when Exit For leaves the loop from inside Try, so
                    ' gConString is closed after every processed row.
                    gConString.Close()
                End Try
            Next

            ' The grid is reloaded here only if at least one row was deleted. Otherwise one
            ' message covers three cases: nothing selected, all selected rows closed, or the
            ' operation interrupted.
            If intSuccessfullyDeletedViolations > 0 Then
                FillGrid()
                MsgBox("Изменения внесены в базу данных." & vbNewLine + vbNewLine & "Всего удалено нарушений : " + intSuccessfullyDeletedViolations.ToString, MsgBoxStyle.Information, "Удаление всех выбранных нарушений")
            Else
                MsgBox("Удаление всех выбранных нарушений не выполнено." + vbNewLine + vbNewLine + _
                       "Не выбраны нарушения для удаления" + vbNewLine + "или" + vbNewLine + _
                       "все выбранные нарушения закрыты для редактирования" + vbNewLine + "или" + vbNewLine + _
                       "операция была прервана пользователем.", MsgBoxStyle.Information, "Удаление всех выбранных нарушений")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The warning appears only when sender.Tag is Nothing or empty and at least one of the three
    ''' automatic 173-ФЗ detection flags is set. Pressing Cancel aborts the handler. In every other
    ''' case the period is built and detection runs. The handler uses late binding on sender.
    ''' </summary>
    Private Sub BtnRunFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRunFilter.Click
        Dim blnRun As Boolean = True
        If Not (sender.Tag <> Nothing AndAlso sender.Tag.length() > 0) AndAlso (bln173_19_1_1_AUTO = True Or bln173_19_1_2_AUTO = True Or bln173_19_1_3_AUTO = True) AndAlso MsgBox("Внимание!" & vbNewLine & vbNewLine _
             & "В настройке выявления нарушений указаны опции" & vbNewLine _
             & """Выявлять нарушения и рекомендовать их для включения в список нарушений"" для" & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 1 и статья 24, часть 4" & vbNewLine _
             & "и (или) " & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 2" & vbNewLine _
             & "и (или) " & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 3." & vbNewLine + vbNewLine _
             & "Если выбранный отчётный период не является текущим отчётным периодом, не рекомендуется выявлять нарушения 173-ФЗ в выбранном отчётном периоде. " & _
             "При выявлении нарушений 173-ФЗ в выбранном отчётном периоде все нарушения 173-ФЗ, по которым в разделе IV ВБК по контрактам и в разделе " & _
             "V ВБК по кредитам не зафиксирована запись с датой передачи информации в орган валютного контроля (не формировалась ЭВБК), в других отчётных периодах будут удалены!" & vbNewLine + vbNewLine + vbNewLine _
             & "Если выбранный отчётный период не является текущим отчётным периодом," & vbNewLine _
             & "и Вы не хотите потерять информацию по нарушениям 173-ФЗ в других отчётных периодах, нажмите кнопку ""Отмена""." & vbNewLine _
             & "Далее нажмите кнопку ""Настройка выявления нарушений""." & vbNewLine _
             & "Отмените опции ""Выявлять нарушения и рекомендовать их для включения в список нарушений"" для " & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 1 и статья 24, часть 4" & vbNewLine _
             & "и" & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 2." & vbNewLine _
             & "и" & vbNewLine _
             & "Закона РФ 173-ФЗ от 10.12.2003 статья 19, часть 1, пункт 3." & vbNewLine _
             & "Нажмите кнопку ""Сохранить""." & vbNewLine _
             & "Повторите добавление нарушений на основе автоматических рекомендаций." & vbNewLine + vbNewLine _
             & "Если выбранный отчётный период является текущим отчётным периодом нажмите кнопку ""Ок""." & vbNewLine _
             , MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Сообщение") = vbCancel Then
            blnRun = False
        Else
            ' Same zero-padding as in the delete routine, so January becomes "01".
            Dim strMonth As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            Dim strYear As String = cmbYear.Text.Trim
            ' The decade is 1-based: the first combo item gives 1.
            Dim intDecade As Integer = cmbDecade.SelectedIndex + 1

            ' A Tag made only of spaces skips the warning, because its length is above 0, but it
            ' still runs CALC_4498U, because it is empty after Trim. A Tag with visible text skips
            ' CALC_4498U, leaves blnRun True and only reloads the grid.
            If sender.tag <> Nothing Then
                If sender.tag.trim.length = 0 Then
                    blnRun = CALC_4498U(strYear, strMonth, intDecade)
                End If
            Else
                blnRun = CALC_4498U(strYear, strMonth, intDecade)
            End If

            ' The grid is reloaded only when CALC_4498U returned True, or when the calculation was
            ' skipped.
            If blnRun Then FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter combo to its first item, or clears its text when it has no items. Clears
    ''' all three date ranges. It does not reload the grid.
    ''' </summary>
    Private Sub BtnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearFilter.Click
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        Else
            btnFindResident.Enabled = False
        End If

        If cmbVIOLATIONS.Items.Count > 0 Then
            cmbVIOLATIONS.SelectedIndex = 0
        Else
            cmbVIOLATIONS.Text = ""
        End If

        If cmbStatus.Items.Count > 0 Then
            cmbStatus.SelectedIndex = 0
        Else
            cmbStatus.Text = ""
        End If

        tbDATE_VIOLATION_C.Text = ""
        tbDATE_VIOLATION_PO.Text = ""

        tbDATE_DEF_VIOLATION_C.Text = ""
        tbDATE_DEF_VIOLATION_PO.Text = ""

        tbDATE_CRT_VIOLATION_C.Text = ""
        tbDATE_CRT_VIOLATION_PO.Text = ""

        If cmbPR_TO_REP.Items.Count > 0 Then
            cmbPR_TO_REP.SelectedIndex = 0
        Else
            cmbPR_TO_REP.Text = ""
        End If

        If cmbLockUnlock.Items.Count > 0 Then
            cmbLockUnlock.SelectedIndex = 0
        Else
            cmbLockUnlock.Text = ""
        End If

        If cmbSERVICE_OFFICE.Items.Count > 0 Then
            cmbSERVICE_OFFICE.SelectedIndex = 0
        Else
            cmbSERVICE_OFFICE.Text = ""
        End If
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        ' Month and Year are assigned to the form-level fields before either dialog opens.
        Month = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Year = cmbYear.Text.Trim()

        Dim DialogAnswer As DialogResult
        Dim FrmAD As New FrmQuestion With {.Owner = Me}
        ' Any FrmQuestion result other than Cancel opens the add dialog. The actual answer is not
        ' passed on to it.
        DialogAnswer = FrmAD.ShowDialog()
        ' Dispose is called explicitly because a form shown with ShowDialog is not disposed when
        ' it closes.
        FrmAD.Dispose()

        Dim DECADE As Integer = cmbDecade.SelectedIndex + 1

        If DialogAnswer <> DialogResult.Cancel Then
            ' The last argument is False: a new violation is never opened in the
            ' system-recommended 173-ФЗ mode.
            Dim frmDIA As New Frm4498U_ADD(GridVIOL, DECADE, cmbResidents.Text, False)
            frmDIA.ShowDialog()
            frmDIA.Dispose()
        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Month = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Year = cmbYear.Text.Trim()

        Dim int_DECADE As Integer = cmbDecade.SelectedIndex + 1

        Dim sender_input As Boolean = False

        ' The flag is True only when the current row was recommended by the system and its act is
        ' "173-ФЗ". Both sides are compared as trimmed upper-case text. And evaluates both
        ' comparisons.
        If GridVIOL.CurrentRow.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And GridVIOL.CurrentRow.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ" Then
            sender_input = True
        End If

        Dim frmDIA As New Frm4498U_ADD(GridVIOL, int_DECADE, cmbResidents.Text, sender_input)

        ' VIOLATION_EDIT is set before the dialog is created and shown.
        VIOLATION_EDIT = True
        ' A closed row still opens, but in read-only mode.
        If Not IsDBNull(GridVIOL.CurrentRow.Cells("PR_CLOSE").Value) Then
            frmDIA.PrReadOnly = True
        End If

        frmDIA.ShowDialog()
        frmDIA.Dispose()
    End Sub

    ''' <summary>
    ''' Count above 0 enables Edit and Delete. Count 0 disables both and also btnVBK_IV_Details,
    ''' which this method never re-enables.
    ''' </summary>
    Private Sub DefButtons()
        If Count > 0 Then
            btnEdit.Enabled = True
            btnDel.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDel.Enabled = False
            btnVBK_IV_Details.Enabled = False
        End If

        ' The audit check runs last so it overrides the enabling above. For an audit user, Delete
        ' stays disabled even when Count is above 0.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
            btnDel.Enabled = False
            btnRun.Enabled = False
            btnMakeVBK.Enabled = False
            btnMakeESPD.Enabled = False
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        ' Single-row deletion is delegated entirely to DeleteViolation.
        DeleteViolation()

    End Sub

    ''' <summary>
    ''' Resets intForAll and intChoos to -1 before any processing. In single mode it works on
    ''' CurrentRow, and in mass mode on every open chosen row. The grid is reloaded afterwards in
    ''' both modes, but not on the early exit for a closed row.
    ''' </summary>
    Private Sub IncludeInES_All(Optional ByVal blnPR_Mass As Boolean = False, Optional ByVal InOut As Boolean = False)
        intForAll = -1
        intChoos = -1

        'InOut  - запись вкл. ЭС
        'InOut = False  - запись исключается из ЭС
        'InOut = True - запись включается в ЭС
        Dim PR_IN As Boolean

        If blnPR_Mass = False Then
            ' In single mode a closed current row stops the method with a message, before any
            ' database call and before FillGrid.
            If Not IsDBNull(GridVIOL.CurrentRow.Cells("PR_CLOSE").Value) Then
                MsgBox("Документ закрыт для редактирования." & vbNewLine & _
                       "Перед включением/исключением записи в/из ЭС документ необходимо открыть для редактирования.", MsgBoxStyle.Information, "Информация о нарушениях актов валютного законодательства")
                Exit Sub
            End If

            'запись вкл. ЭС
            InOut = IsDBNull(GridVIOL.CurrentRow.Cells("PR_IN").Value)

            ' In single mode the InOut argument is replaced: a null PR_IN gives True (include) and
            ' a non-null one gives False (exclude). Each call therefore toggles the current row.
            PR_IN = IncludeInES(GridVIOL.CurrentRow, InOut)
        Else
            ' In mass mode the caller's InOut applies to every open chosen row, and closed rows
            ' are skipped without a message.
            For Each chosen In GridVIOL.ChosenRows
                If IsDBNull(chosen.Cells("PR_CLOSE").Value) Then
                    ' PR_IN is overwritten on each call, so after the loop it holds only the last
                    ' processed row's result. It stays False if no row was processed.
                    PR_IN = IncludeInES(chosen, InOut)
                End If
            Next
        End If

        FillGrid()

        ' The completion message depends only on that last result.
        If PR_IN Then
            MsgBox("Операция выполнена.", MsgBoxStyle.Information, "Включение/исключение записи(ей) в/из ЭС")
        End If
    End Sub

End Class
