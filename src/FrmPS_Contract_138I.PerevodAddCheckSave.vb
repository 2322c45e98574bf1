' Edits the PS transfer and closing rows held in GridPerevod and later writes them to the database
' through stored procedures. PS_PEREVOD_ADD first runs PS_PEREVOD_CHECK on the input fields. It
' then inserts a row just above the grid's last row and takes a new PEREVOD_ID from
' GridPerevod.Tag. Deleting only removes grid rows and queues their IDs in listPEREVOD_ID_DELETE.
' Selecting a row sets which buttons and inputs are available, based on chkPerevod and the row's
' PR_PS flag, and copies the row into the input fields. Nothing reaches the database until
' PS_PEREVOD_SAVE_DB runs; it deletes the queued IDs, updates or inserts each row without PR_PS,
' numbers rows by grid position and reloads them with READ_PS_PEREVOD.
Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

#Region "Перевод ПС"

    ' 17.1. Добавление новой записи в таблицу приема/выдачи ПС
    Private Sub PS_PEREVOD_ADD()
        ' Nothing is added unless every check passes. Any failed check has already shown its
        ' message and moved focus to the offending field.
        If PS_PEREVOD_CHECK() = True Then
            ' добавление записи в ds_contract.PS_PEREVOD с присвоением номера очередности
            Dim RowFields As New Dictionary(Of String, Object)
            ' GridPerevod.Tag holds the highest PEREVOD_ID handed out so far. For example, if Tag
            ' is 5, the new row gets 6 and Tag becomes 6 below. PS_PEREVOD_SAVE_DB later treats
            ' IDs above MaxValuePerevod as new rows to insert.
            Dim PEREVOD_ID As Integer = CInt(GridPerevod.Tag) + 1
            RowFields.Add("PEREVOD_ID", PEREVOD_ID)
            ' New rows never carry PR_PS. This keeps them editable and lets PS_PEREVOD_SAVE_DB
            ' write them.
            RowFields.Add("PR_PS", DBNull.Value)
            ' The two number parts are joined as "NNNN/NNNN". PS_PEREVOD_FILL_FIELDS relies on
            ' this shape when it splits the value at positions 0 and 5.
            RowFields.Add("REGNB", mtbREGNB1.Text & "/" & tbREGNB2.Text)
            ' A blank date is stored as DBNull, and any other text is converted from dd.MM.yyyy.
            ' The O_CLOSE line below does the same with a blank basis.
            If tbD_OFORM_PEREVOD.Text.Trim.Length = 0 Then
                RowFields.Add("D_OFORM_PEREVOD", DBNull.Value)
            Else
                RowFields.Add("D_OFORM_PEREVOD", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_OFORM_PEREVOD.Text))
            End If
            If tbD_CLOSE.Text.Trim.Length = 0 Then
                RowFields.Add("D_CLOSE", DBNull.Value)
            Else
                RowFields.Add("D_CLOSE", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE.Text))
            End If
            RowFields.Add("O_CLOSE", IIf(cmbO_CLOSE.Text.Trim.Length = 0, DBNull.Value, cmbO_CLOSE.Text))
            ' The row is inserted at RowCount - 1, so the grid's last row always stays last.
            GridPerevod.InsertRow(RowFields, GridPerevod.RowCount - 1)
            GridPerevod.Tag = PEREVOD_ID
            ' The change lives only in the grid; it is written to the database when the PS form is
            ' saved.
            MsgBox("Запись добавлена в списочную форму." + vbNewLine + vbNewLine + vbNewLine + _
            "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", MsgBoxStyle.Information, Text)
        End If
    End Sub

    ' 17.5. Проверка заполнения полей перед добавлением или корректировкой информации в таблице приема/выдачи ПС
    Private Function PS_PEREVOD_CHECK() As Boolean
        ' The function returns True by falling through. Each failed rule instead shows a message,
        ' switches to TabPerevod, focuses the field and returns False at once, so the rules are
        ' checked in the order written.
        PS_PEREVOD_CHECK = True
        ' Each of the two parts must be exactly four characters after trimming. For example,
        ' "1234" and "567" fails.
        If mtbREGNB1.Text.Trim.Length <> 4 Or tbREGNB2.Text.Trim.Length <> 4 Then
            Beep()
            MsgBox("Укажите регистрационный номер банка ПС.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPerevod
            mtbREGNB1.Focus()
            Return False
        End If
        If tbD_OFORM_PEREVOD.Text.Trim.Length > 0 Then
            ' Dates are compared through Common.FormatDateForEqual, with the working date
            ' Common.gBaseDate formatted as dd.MM.yyyy first, so a date equal to gBaseDate passes.
            If Common.FormatDateForEqual(tbD_OFORM_PEREVOD.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия ПС при его переводе должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPerevod
                tbD_OFORM_PEREVOD.Focus()
                Return False
            End If
        End If
        If tbD_CLOSE.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата закрытия ПС должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPerevod
                tbD_CLOSE.Focus()
                Return False
            End If
        End If
        ' This block runs only when the currently selected grid row has a non-empty PR_PS value.
        ' Such a row is described on screen as the PS's own registration, transfer and closing
        ' record.
        If GridPerevod("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
            If tbD_OFORM_PEREVOD.Text.Trim.Length > 0 Then
                If tbD_PS.Text.Trim.Length > 0 Then
                    If Common.FormatDateForEqual(tbD_OFORM_PEREVOD.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                        Beep()
                        MsgBox("Дата принятия ПС при его переводе должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPerevod
                        tbD_OFORM_PEREVOD.Focus()
                        Return False
                    End If
                End If
            End If
            ' The check that the closing date is not before the PS date is skipped while
            ' chkPerevod is checked.
            If tbD_CLOSE.Text.Trim.Length > 0 And chkPerevod.Checked = False Then
                If tbD_PS.Text.Trim.Length > 0 Then
                    If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                        Beep()
                        MsgBox("Дата закрытия ПС должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPerevod
                        tbD_CLOSE.Focus()
                        Return False
                    End If
                End If
            End If
            If tbD_CLOSE.Text.Trim.Length > 0 Then
                ' A closing date other than today's working date is allowed, but the user must
                ' confirm it; pressing Cancel aborts.
                If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) <> Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    If MsgBox("Дата закрытия ПС не соответствует текущей системной дате." + vbNewLine + vbNewLine + _
                    "Продолжить выполнение операции?" & vbNewLine, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Text) = MsgBoxResult.Cancel Then
                        TabPS_Contract.SelectedTab = TabPerevod
                        tbD_CLOSE.Focus()
                        Return False
                    End If
                End If
            End If
            ' This rule fires only on an exact trimmed basis of "7.9". The later reference check
            ' finds "7.9" anywhere inside the text.
            If cmbO_CLOSE.Text.Trim = "7.9" Then
                If tbD_END.Text.Trim.Length > 0 And tbD_CLOSE.Text.Trim.Length > 0 Then
                    ' Both dates are parsed by position as dd.MM.yyyy: day at 0, month at 3, year
                    ' at 6. For example, D_END 01.03.2020 and D_CLOSE 01.06.2020 give 92 days;
                    ' since that is 180 or less, the user is asked whether to continue.
                    If DateDiff(DateInterval.Day, New Date(CInt(tbD_END.Text.Trim.Substring(6, 4)), CInt(tbD_END.Text.Trim.Substring(3, 2)), CInt(tbD_END.Text.Trim.Substring(0, 2))), _
                    New Date(CInt(tbD_CLOSE.Text.Substring(6, 4)), CInt(tbD_CLOSE.Text.Substring(3, 2)), CInt(tbD_CLOSE.Text.Substring(0, 2)))) <= 180 Then
                        If BCCAS.Message.Information("Попытка закрыть ПС на основании пункта 7.9 Инструкции Банка Росии № 138-И. С момента даты завершения исполнения обязательств по контракту до даты закрытия ПС не прошло 180 дней." + vbNewLine + vbNewLine + _
                        "Продолжить закрытие ПС?", Me.Text, Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            TabPS_Contract.SelectedTab = TabPerevod
                            tbD_CLOSE.Focus()
                            Return False
                        End If
                    End If
                End If
            End If
        End If
        ' Rows without PR_PS must have both a closing basis and a closing date.
        If GridPerevod("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length = 0 Then
            If cmbO_CLOSE.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPerevod
                cmbO_CLOSE.Focus()
                Return False
            End If
            If tbD_CLOSE.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPerevod
                tbD_CLOSE.Focus()
                Return False
            End If
        End If
        ' The closing date and basis must be filled together. After these two branches, either
        ' both are filled or both are blank.
        If tbD_CLOSE.Text.Trim.Length > 0 And cmbO_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPerevod
            cmbO_CLOSE.Focus()
            Return False
        ElseIf tbD_CLOSE.Text.Trim.Length = 0 And cmbO_CLOSE.Text.Trim.Length <> 0 Then
            Beep()
            MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPerevod
            tbD_CLOSE.Focus()
            Return False
        Else
            If cmbO_CLOSE.Text.Trim.Length > 0 Then
                ' The basis is filled here, so the closing date is filled too. A closing date on
                ' or after 01.10.2012 selects the newer list of accepted references; an earlier
                ' date selects the older list.
                If Common.FormatDateForEqual(tbD_CLOSE.Text) >= Common.FormatDateForEqual("01.10.2012") Then
                    ' The basis passes if it contains any one of the listed references as a
                    ' substring. For example, "п. 7.1.3" is accepted.
                    If cmbO_CLOSE.Text.IndexOf("7.1.1") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.2") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.3") < 0 _
                    And cmbO_CLOSE.Text.IndexOf("7.1.4") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.5") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.6") < 0 And cmbO_CLOSE.Text.IndexOf("7.9") < 0 _
                    And cmbO_CLOSE.Text.IndexOf("20.4") < 0 And cmbO_CLOSE.Text.IndexOf("15.1") < 0 _
                    And cmbO_CLOSE.Text.IndexOf("3671-У") < 0 Then
                        MsgBox("В тексте основания закрытия ПС д.б. ссылка на один из перечисленных пунктов:" & vbNewLine & _
                        "7.1.1" & vbNewLine & "7.1.2" & vbNewLine & "7.1.3" & vbNewLine & "7.1.4" & vbNewLine & "7.1.5" & vbNewLine & "7.1.6" & vbNewLine & "7.9" & vbNewLine & "15.1" & vbNewLine & "20.4." & vbNewLine & "3671-У", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPerevod
                        cmbO_CLOSE.Focus()
                        Return False
                    End If
                Else
                    If cmbO_CLOSE.Text.IndexOf("3.18.1") < 0 And cmbO_CLOSE.Text.IndexOf("3.18.2") < 0 And cmbO_CLOSE.Text.IndexOf("3.18.3") < 0 And cmbO_CLOSE.Text.IndexOf("2557-У") < 0 Then
                        MsgBox("В тексте основания закрытия ПС д.б. ссылка на пункт 3.18.1, 3.18.2, 3.18.3 или 2557-У.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabPerevod
                        cmbO_CLOSE.Focus()
                        Return False
                    End If
                End If
            End If
            ' With chkPerevod checked, both closing fields are required. Because of the pairing
            ' rule above, this can only fail when both are blank.
            If chkPerevod.Checked = True Then
                If cmbO_CLOSE.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPerevod
                    cmbO_CLOSE.Focus()
                    Return False
                End If
                If tbD_CLOSE.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPerevod
                    tbD_CLOSE.Focus()
                    Return False
                End If
                ' The entered bank number is compared with Common.gBankRegNumber in "NNNN/NNNN"
                ' form and must differ from it.
                If mtbREGNB1.Text.Trim & "/" & tbREGNB2.Text.Trim = Common.gBankRegNumber Then
                    Beep()
                    MsgBox("Укажите регистрационный номер банка, первоначально оформившего ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabPerevod
                    mtbREGNB1.Focus()
                    Return False
                End If
            End If
        End If
    End Function

    ' 8.11. Удаление записи из табличной части формы приема/выдачи ПС
    Private Sub btnDelPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelPerevod.Click
        ' The grid's last row is never removed; deleting needs at least two rows.
        If GridPerevod.RowCount > 1 Then
            Dim idx As Integer = GridPerevod.CurrentRow.Index
            ' The ID is queued for PS_PEREVOD_SAVE_DB only when its formatted value compares
            ' greater than the string "0".
            If GridPerevod("PEREVOD_ID", idx).FormattedValue > "0" Then
                listPEREVOD_ID_DELETE.Add(GridPerevod("PEREVOD_ID", idx).FormattedValue)
            End If
            GridPerevod.RemoveCurrentRow()
            ' If chkPerevod is visible and only the last row remains, that row is rewritten with
            ' RowWithoutD_PEREVOD and chkPerevod is cleared.
            If chkPerevod.Visible = True And GridPerevod.Rows.Count = 1 Then
                GridPerevod.EditRow(GridPerevod.CurrentRow.Index, RowWithoutD_PEREVOD)
                chkPerevod.Checked = False
            End If
            MsgBox("Запись удалена из списочной формы." + vbNewLine + vbNewLine + vbNewLine + _
                        "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", MsgBoxStyle.Information, Text)
        End If
    End Sub

    ' 8.12. Перемещение записи вверх в табличной части формы приема/выдачи ПС 
    Private Sub btnUpPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpPerevod.Click
        ' Button availability set in gridPerevod_CurrentCellChanged limits which rows can be
        ' moved.
        GridPerevod.RowUp(GridPerevod.CurrentRow.Index)
    End Sub

    ' 8.13. Перемещение записи вниз в табличной части формы приема/выдачи ПС
    Private Sub btnDownPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownPerevod.Click
        GridPerevod.RowDown(GridPerevod.CurrentRow.Index)
    End Sub

    ' 8.14. Обработка события изменения текущей записи в табличной части формы приема/выдачи ПС
    Private Sub gridPerevod_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPerevod.CurrentCellChanged
        ' While chkPerevod is checked, rows cannot be reordered. Only the first of exactly two
        ' rows can be edited or deleted, and adding is blocked once two rows exist.
        If chkPerevod.Checked = True Then
            If Not GridPerevod.CurrentRow Is Nothing Then
                btnUpPerevod.Enabled = False
                btnDownPerevod.Enabled = False
                btnDelPerevod.Enabled = False
                If GridPerevod.Rows.Count = 2 Then
                    btnAddPerevod.Enabled = False
                Else
                    btnAddPerevod.Enabled = True
                End If
                If GridPerevod.Rows.Count = 2 And GridPerevod.CurrentRow.Index = 0 Then
                    btnEditPerevod.Enabled = True
                    btnDelPerevod.Enabled = True
                Else
                    btnEditPerevod.Enabled = False
                    btnDelPerevod.Enabled = False
                End If
                ' A row with PR_PS gets the asterisk note, marking it as available only for
                ' correction.
                If GridPerevod("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
                    lbPR_PS.Text = "* Запись содержит информацию об оформлении, переводе и закрытии ПС в вашем банке и доступна только для коррекции."
                    lbStar.Text = "*"
                Else
                    lbPR_PS.Text = ""
                    lbStar.Text = ""
                End If
                ' The selected row's values are copied into the input fields, ready for editing.
                PS_PEREVOD_FILL_FIELDS()
            End If
        Else
            If Not GridPerevod.CurrentRow Is Nothing Then
                ' Up is disabled on the first row and on the last row. For example, with 4 rows,
                ' only rows 1 and 2 can move up.
                btnUpPerevod.Enabled = IIf(GridPerevod.CurrentRow.Index = 0 Or GridPerevod.CurrentRow.Index = GridPerevod.RowCount - 1, False, True)
                ' Down is enabled only for rows below RowCount - 2. With 4 rows, only rows 0 and 1
                ' can move down, so no row can drop below the last row.
                btnDownPerevod.Enabled = IIf(GridPerevod.CurrentRow.Index < GridPerevod.RowCount - 2, True, False)
                If GridPerevod("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
                    lbPR_PS.Text = "* Запись содержит информацию об оформлении, переводе и закрытии ПС в вашем банке и доступна только для коррекции."
                    lbStar.Text = "*"
                    ' A PR_PS row cannot be deleted, moved or given another bank number. This
                    ' overrides the Up/Down states set just above.
                    btnDelPerevod.Enabled = False
                    btnUpPerevod.Enabled = False
                    btnDownPerevod.Enabled = False
                    mtbREGNB1.Enabled = False
                    tbREGNB2.Enabled = False
                Else
                    lbPR_PS.Text = ""
                    lbStar.Text = ""
                    btnDelPerevod.Enabled = True
                    mtbREGNB1.Enabled = True
                    tbREGNB2.Enabled = True
                End If
                PS_PEREVOD_FILL_FIELDS()
            Else
                ' With no current row, all row actions are switched off.
                btnUpPerevod.Enabled = False
                btnDownPerevod.Enabled = False
                btnDelPerevod.Enabled = False
            End If
        End If
    End Sub

    ' 8.17. Заполнение полей ввода редактированием
    Private Sub PS_PEREVOD_FILL_FIELDS()
        ' REGNB must be at least nine characters, in the "NNNN/NNNN" form built by PS_PEREVOD_ADD.
        ' Parts are read at positions 0 to 3 and 5 to 8, and a shorter value would make Substring
        ' throw.
        mtbREGNB1.Text = GridPerevod("REGNB", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim.Substring(0, 4)
        tbREGNB2.Text = GridPerevod("REGNB", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim.Substring(5, 4)
        tbD_OFORM_PEREVOD.Text = GridPerevod("D_OFORM_PEREVOD", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim
        tbD_CLOSE.Text = GridPerevod("D_CLOSE", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim
        cmbO_CLOSE.Text = GridPerevod("O_CLOSE", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim
        ' Focus moves to the transfer date field, ready for editing.
        tbD_OFORM_PEREVOD.Focus()
    End Sub

    ' 8.21. Сохранение информации в таблице приема/выдачи ПС в базе данных при сохранении информации о ПС 
    Private Sub PS_PEREVOD_SAVE_DB()
        ' удаление записей в таблице приема/выдачи ПС
        For Each pPEREVOD_ID As String In listPEREVOD_ID_DELETE
            ' Queued deletions run first, before any row is updated or inserted.
            PS_PEREVOD_DELETE_DB(pPEREVOD_ID)
        Next
        ' 8.21.2. Обновление и добавление записей в таблице приема/выдачи ПС
        For Each gRow As DataGridViewRow In GridPerevod.Rows
            Dim PEREVOD_ID As String = CStr(gRow.Cells("PEREVOD_ID").FormattedValue)
            ' The sequence number is always the row's current grid position plus one, so moving
            ' rows up or down renumbers them on save.
            Dim PEREVOD_NUM As String = CStr(gRow.Index + 1)
            Dim REGNB As String = CStr(gRow.Cells("REGNB").FormattedValue)
            Dim D_OFORM_PEREVOD As String = CStr(gRow.Cells("D_OFORM_PEREVOD").FormattedValue)
            Dim D_CLOSE As String = CStr(gRow.Cells("D_CLOSE").FormattedValue)
            Dim O_CLOSE As String = CStr(gRow.Cells("O_CLOSE").FormattedValue)
            ' Rows with PR_PS are never written from here; only rows without it are updated or
            ' inserted.
            If gRow.Cells("PR_PS").FormattedValue.ToString.Trim.Length = 0 Then
                ' IDs up to MaxValuePerevod are updated as existing rows. Larger ones came from
                ' PS_PEREVOD_ADD and are inserted; for example, with MaxValuePerevod 5, ID 6 is
                ' inserted.
                If CInt(PEREVOD_ID) <= MaxValuePerevod Then
                    PS_PEREVOD_UPDATE_DB(PEREVOD_ID, PEREVOD_NUM, REGNB, D_OFORM_PEREVOD, D_CLOSE, O_CLOSE)
                Else
                    PS_PEREVOD_INSERT_DB(PEREVOD_NUM, REGNB, D_OFORM_PEREVOD, D_CLOSE, O_CLOSE)
                End If
            End If
        Next
        ' 8.21.3. Чтение записей таблицы переводов ПС в базе данных
        READ_PS_PEREVOD(_ps_id)
    End Sub

    ' 8.22. Удаление записи из таблицы приема/выдачи ПС в базе данных
    Private Sub PS_PEREVOD_DELETE_DB(pPEREVOD_ID As String)
        Dim DS As New DataSet
        Try
            ' The bank, resident and PS IDs are built into the command text, and only the transfer
            ' ID is passed as a parameter.
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE PS_PEREVOD_DELETE" & _
            " @BANK_ID          = " & BCCAS.Current.Bank.ID.ToString.Trim & _
            ", @RESIDENT_ID      = " & _resident_id.ToString.Trim & _
            ", @PS_ID            = " & _ps_id.ToString.Trim & _
            ", @PEREVOD_ID       = @PEREVOD_ID" & _
            ", @RC               = 0", Common.gConString)
            DA.SelectCommand.Parameters.AddWithValue("@PEREVOD_ID", pPEREVOD_ID.Trim)
            DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DA.Fill(DS)
            ' The procedure returns one row with an RC column. 0 means success, 10 and 100 have
            ' their own messages, and any other non-zero code is reported as unhandled.
            Select Case CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
                Case 10
                    Common.MsgError("Ошибка при удалении информации о переводе ПС.", Text)
                Case 100
                    Common.MsgError("Ошибка во время записи в журнал событий информации об удалении информации о переводе ПС.", Text)
                Case Else
                    If CType(DS.Tables(0).Rows(0).Item("RC"), Integer) <> 0 Then
                        Common.MsgError("Необработанный код возврата: " & CType(DS.Tables(0).Rows(0).Item("RC"), Integer).ToString, "Сообщение для программиста")
                    End If
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении информации о переводе ПС." & vbNewLine & ex.Message.ToString, Text)
        Finally
            ' The shared connection Common.gConString is closed whether or not the call succeeded.
            Common.gConString.Close()
        End Try
    End Sub

    ' 8.23. Добавление записи в таблицу приема/выдачи ПС в базе данных
    Private Sub PS_PEREVOD_INSERT_DB(pNPP As String, pREGNB As String, pD_OFORM_PEREVOD As String, pD_CLOSE As String, pO_CLOSE As String)
        Dim DS As New DataSet
        Try
            ' PEREVOD_ID is passed as 0, and NPP is the grid position from PS_PEREVOD_SAVE_DB.
            ' Dates are built into the command text through Common.FormatDateForSQL, while REGNB
            ' and O_CLOSE go in as parameters.
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE PS_PEREVOD_INSERT" & _
            " @BANK_ID          = " & BCCAS.Current.Bank.ID.ToString.Trim & _
            ", @RESIDENT_ID      = " & _resident_id.ToString.Trim & _
            ", @PS_ID            = " & _ps_id.ToString.Trim & _
            ", @NPP              = " & pNPP.Trim & _
            ", @REGNB            = @REGNB" & _
            ", @D_OFORM_PEREVOD  = " & Common.FormatDateForSQL(pD_OFORM_PEREVOD) & _
            ", @D_CLOSE          = " & Common.FormatDateForSQL(pD_CLOSE) & _
            ", @O_CLOSE          = @O_CLOSE," & _
            " @PEREVOD_ID       = 0," & _
            " @RC               = 0", Common.gConString)
            DA.SelectCommand.Parameters.AddWithValue("@REGNB", pREGNB.Trim)
            ' A blank basis is sent as DBNull instead of an empty string.
            DA.SelectCommand.Parameters.AddWithValue("@O_CLOSE", IIf(pO_CLOSE.Trim.Length = 0, DBNull.Value, pO_CLOSE.Trim))
            DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DA.Fill(DS)
            ' Each known RC code shows its own message. RC 0 is success and shows nothing, and any
            ' other code is reported as unhandled.
            Select Case CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
                Case 10
                    Common.MsgError("Ошибка при добавлении информации о переводе ПС.", Text)
                Case 20
                    Common.MsgError("Ошибка при вычислении идентификатора перевода ПС.", Text)
                Case 30
                    Common.MsgError("Дублирование № п/п перевода ПС.", Text)
                Case 40
                    Common.MsgError("Ошибка при вычислении номера п/п перевода ПС.", Text)
                Case 50
                    Common.MsgError("Дублирование идентификатора перевода ПС.", Text)
                Case 100
                    Common.MsgError("Ошибка во время записи в журнал событий информации о переводе ПС.", Text)
                Case 0
                Case Else
                    Common.MsgError("Необработанный код возврата: " & CType(DS.Tables(0).Rows(0).Item("RC"), Integer).ToString, "Сообщение для программиста")
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при добавлении информации о переводе ПС." & vbNewLine & ex.Message.ToString, Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub

#End Region ' Перевод ПС


End Class
