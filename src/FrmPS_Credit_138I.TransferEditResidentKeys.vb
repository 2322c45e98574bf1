' Validates, edits and deletes rows of the transfer grid on the "Перевод ПС" tab, and handles
' keyboard, focus and paint behavior for the counterparty and contract fields. When the current
' grid cell changes, the handler enables or disables the buttons and registration-number fields,
' then copies the row into the edit fields. PS_PEREVOD_EDIT runs PS_PEREVOD_CHECK first and writes
' the fields back to that same row. Edits and deletes change only the grid and
' listPEREVOD_ID_DELETE, and the user is told the database is updated only when the correction
' form is saved. DeleteZadol is the one routine here that calls the database directly, through a
' stored procedure whose return code picks the message shown.
Imports BCCAS

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

#Region " Вкладка : Перевод ПС "
    '========================================================================================
    ' Функция проверки полноты и корректности заполнения обязательных полей вкладки "Перевод ПС"
    '========================================================================================
    Private Function PS_PEREVOD_CHECK() As Boolean
        'Проверка РНБ
        If (mtbREGNB1.Text.Trim.Length <> 4) Or (tbREGNB2.Text.Trim.Length <> 4) Then
            Beep()
            MsgBox("Укажите регистрационный номер банка ПС.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            mtbREGNB1.Focus()
            Return False
        End If

        ' Both sides go through Common.FormatDateForEqual, and gBaseDate is first formatted as
        ' dd.MM.yyyy to match the text fields. An empty field skips the check, so blank dates pass
        ' here and are handled by the required-field rules further down.
        If tbD_OFORM_PEREVOD.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_OFORM_PEREVOD.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата принятия ПС при его переводе должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            tbD_OFORM_PEREVOD.Focus()
            Return False
        ElseIf tbD_CLOSE.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата закрытия ПС должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            tbD_CLOSE.Focus()
            Return False
        End If

        ' Rows with a non-empty PR_PS value get extra date checks. The label set in
        ' gridPerevod_CurrentCellChanged marks such rows as correction-only. The method reads
        ' CurrentRow directly, so it needs a current row in the grid.
        If GridPerevod.Item("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
            ' Runs only when both the transfer date and the PS date are filled. Either one left
            ' empty skips the comparison.
            If tbD_OFORM_PEREVOD.Text.Trim.Length > 0 AndAlso tbD_PS.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_OFORM_PEREVOD.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                Beep()
                MsgBox("Дата принятия ПС при его переводе должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod
                tbD_OFORM_PEREVOD.Focus()
                Return False
            End If
            If tbD_CLOSE.Text.Trim.Length > 0 And Not chkPerevod.Checked AndAlso tbD_PS.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                Beep()
                MsgBox("Дата закрытия ПС должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod
                tbD_CLOSE.Focus()
                Return False
            End If
            ' Future close dates were already rejected above, so only an earlier close date
            ' reaches this prompt. Only Cancel stops validation; OK falls through to the remaining
            ' checks.
            If tbD_CLOSE.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) <> Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                If MsgBox("Дата закрытия ПС не соответствует текущей системной дате." & vbNewLine & vbNewLine & _
                          "Продолжить выполнение операции?" & vbNewLine, _
                          MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Me.Text) = MsgBoxResult.Cancel Then
                    TabPS_Credit.SelectedTab = TabPerevod
                    tbD_CLOSE.Focus()
                    Return False
                End If
            End If

            ' Dates are parsed by fixed positions in dd.MM.yyyy text: day from index 0, month from
            ' index 3, year from index 6. The prompt shows when the close date is at most 180 days
            ' after D_END. For example, a gap of exactly 180 days still asks, while 181 days
            ' passes silently; a close date before D_END gives a negative difference and also
            ' asks.
            If cmbO_CLOSE.Text.Trim = "7.9" AndAlso tbD_END.Text.Trim.Length > 0 AndAlso tbD_CLOSE.Text.Trim.Length > 0 AndAlso _
                DateDiff(DateInterval.Day, New Date(CInt(tbD_END.Text.Trim.Substring(6, 4)), CInt(tbD_END.Text.Trim.Substring(3, 2)), CInt(tbD_END.Text.Trim.Substring(0, 2))), _
                New Date(CInt(tbD_CLOSE.Text.Substring(6, 4)), CInt(tbD_CLOSE.Text.Substring(3, 2)), CInt(tbD_CLOSE.Text.Substring(0, 2)))) <= 180 Then
                If BCCAS.Message.Information("Попытка закрыть ПС на основании пункта 7.9 Инструкции Банка Росии № 138-И. С момента даты завершения исполнения обязательств по кредитному договору до даты закрытия ПС не прошло 180 дней." & vbNewLine & vbNewLine & _
                                        "Продолжить закрытие ПС?", Me.Text, MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                    TabPS_Credit.SelectedTab = TabPerevod
                    tbD_CLOSE.Focus()
                    Return False
                End If

            End If

        End If


        ' For rows without PR_PS, both the close basis and the close date are required. For any
        ' row, the two must be filled together. The ElseIf chain stops at the first failing rule,
        ' so only one message is shown per attempt.
        If GridPerevod.Item("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length = 0 AndAlso cmbO_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            cmbO_CLOSE.Focus()
            Return False

        ElseIf GridPerevod.Item("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length = 0 AndAlso tbD_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            tbD_CLOSE.Focus()
            Return False

        ElseIf tbD_CLOSE.Text.Trim.Length > 0 And cmbO_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            cmbO_CLOSE.Focus()
            Return False

        ElseIf tbD_CLOSE.Text.Trim.Length = 0 And cmbO_CLOSE.Text.Trim.Length <> 0 Then
            Beep()
            MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabPerevod
            tbD_CLOSE.Focus()
            Return False

        ElseIf cmbO_CLOSE.Text.Trim.Length > 0 Then

            If (Common.FormatDateForEqual(tbD_CLOSE.Text) >= Common.FormatDateForEqual("01.10.2012")) Then
                ' A plain substring search: the basis passes if any listed reference appears
                ' anywhere in its text.
                If (cmbO_CLOSE.Text.IndexOf("7.1.1") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.2") < 0 And _
                    cmbO_CLOSE.Text.IndexOf("7.1.3") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.4") < 0 And _
                    cmbO_CLOSE.Text.IndexOf("7.1.5") < 0 And cmbO_CLOSE.Text.IndexOf("7.1.6") < 0 And _
                    cmbO_CLOSE.Text.IndexOf("7.9") < 0 And cmbO_CLOSE.Text.IndexOf("20.4") < 0 And _
                    cmbO_CLOSE.Text.IndexOf("15.1") < 0 And cmbO_CLOSE.Text.IndexOf("3671-У") < 0) Then
                    MsgBox("В тексте основания закрытия ПС д.б. ссылка на один из перечисленных пунктов:" & vbNewLine + _
        "7.1.1" & vbNewLine + _
        "7.1.2" & vbNewLine + _
        "7.1.3" & vbNewLine + _
        "7.1.4" & vbNewLine + _
        "7.1.5" & vbNewLine + _
        "7.1.6" & vbNewLine + _
        "7.9" & vbNewLine + _
        "15.1" & vbNewLine + _
        "20.4." & vbNewLine + _
        "3671-У", MsgBoxStyle.Exclamation, Me.Text)

                    TabPS_Credit.SelectedTab = TabPerevod
                    cmbO_CLOSE.Focus()
                    Return False
                End If


            Else
                ' For close dates before the cutoff, a different, shorter set of references is
                ' accepted.
                If (cmbO_CLOSE.Text.IndexOf("3.18.1") < 0 And cmbO_CLOSE.Text.IndexOf("3.18.2") < 0 And _
                    cmbO_CLOSE.Text.IndexOf("3.18.3") < 0 And cmbO_CLOSE.Text.IndexOf("2557-У") < 0) Then
                    MsgBox("В тексте основания закрытия ПС д.б. ссылка на пункт 3.18.1, 3.18.2, 3.18.3 или 2557-У", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPerevod
                    cmbO_CLOSE.Focus()
                    Return False
                End If
            End If


        End If


        ' In transfer mode, both close fields are required whatever the row's PR_PS value. The
        ' bank number must also differ from this bank's own registration number, because it has to
        ' identify the bank that first issued the PS.
        If chkPerevod.Checked Then

            If cmbO_CLOSE.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod
                cmbO_CLOSE.Focus()
                Return False
            ElseIf tbD_CLOSE.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod
                tbD_CLOSE.Focus()
                Return False
            End If

            If mtbREGNB1.Text.Trim & "/" & tbREGNB2.Text.Trim = Common.gBankRegNumber Then
                Beep()
                MsgBox("Укажите регистрационный номер банка, первоначально оформившего ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod
                mtbREGNB1.Focus()
                Return False
            End If

        End If

        ' Every check above returns False after moving focus to the offending field, so True means
        ' the tab passed all rules.
        Return True
    End Function

    Private Sub btnEditPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditPerevod.Click
        PS_PEREVOD_EDIT()
    End Sub
    '========================================================================================
    ' Процедура корректировки записи в таблицу "Перевод ПС" списочной формы
    '========================================================================================
    Private Sub PS_PEREVOD_EDIT()
        ' A failed check leaves the grid untouched; the message and focus were already set by
        ' PS_PEREVOD_CHECK.
        If PS_PEREVOD_CHECK() = False Then Exit Sub

        Dim mRowIndex As Integer = GridPerevod.CurrentCell.RowIndex

        ' Keys match the grid column names. Empty dates and an empty close basis become DBNull
        ' rather than empty strings, while non-empty dates are converted from dd.MM.yyyy text into
        ' Date values.
        Dim Row As New Dictionary(Of String, Object)
        Row.Add("REGNB", mtbREGNB1.Text.Trim & "/" & tbREGNB2.Text.Trim)
        If tbD_OFORM_PEREVOD.Text.Trim.Length = 0 Then
            Row.Add("D_OFORM_PEREVOD", DBNull.Value)
        Else
            Row.Add("D_OFORM_PEREVOD", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_OFORM_PEREVOD.Text))
        End If
        If tbD_CLOSE.Text.Trim.Length = 0 Then
            Row.Add("D_CLOSE", DBNull.Value)
        Else
            Row.Add("D_CLOSE", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE.Text))
        End If

        Row.Add("O_CLOSE", IIf(cmbO_CLOSE.Text.Trim.Length = 0, System.DBNull.Value, cmbO_CLOSE.Text))

        ' Only these four columns are written to the row that was current when the edit started.
        GridPerevod.EditRow(mRowIndex, Row)
        MsgBox("Запись изменена в списочной форме." & vbNewLine & vbNewLine & vbNewLine & _
                  "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", _
                  MsgBoxStyle.Information, Me.Text)
    End Sub

    '========================================================================================
    ' Процедура заполнения полей вкладки "Перевод ПС" при смене строки грида
    '========================================================================================
    Private Sub PS_PEREVOD_FILL_FIELDS()

        ' REGNB is expected as "NNNN/NNNN": characters 0–3 fill the first part and 5–8 the second,
        ' skipping the slash at index 4. For example, "1234/0001" yields "1234" and "0001". A
        ' formatted value shorter than 9 characters throws ArgumentOutOfRangeException.
        mtbREGNB1.Text = GridPerevod.Item("REGNB", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim.Substring(0, 4)
        tbREGNB2.Text = GridPerevod.Item("REGNB", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim.Substring(5, 4)

        tbD_OFORM_PEREVOD.Text = GridPerevod.Item("D_OFORM_PEREVOD", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim
        tbD_CLOSE.Text = GridPerevod.Item("D_CLOSE", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim
        cmbO_CLOSE.Text = GridPerevod.Item("O_CLOSE", GridPerevod.CurrentRow.Index).FormattedValue.ToString.Trim

        tbD_OFORM_PEREVOD.Focus()
    End Sub

    Private Sub gridPerevod_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPerevod.CurrentCellChanged

        ' In transfer mode, Up and Down are always disabled. Add is offered unless the grid has
        ' exactly two rows, and Edit and Delete are enabled only when there are exactly two rows
        ' and the first one is current.
        If chkPerevod.Checked Then
            If GridPerevod.CurrentRow IsNot Nothing Then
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

                ' PR_PS only changes the explanatory label here; unlike the branch below, it does
                ' not lock the registration-number fields.
                If GridPerevod.Item("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
                    lbPR_PS.Text = "* Запись содержит информацию об оформлении, о переводе и закрытии ПС в вашем банке и доступна только для коррекции."
                    lbStar.Text = "*"
                Else
                    lbPR_PS.Text = ""
                    lbStar.Text = ""
                End If
                PS_PEREVOD_FILL_FIELDS()
            End If
        Else

            If GridPerevod.CurrentRow IsNot Nothing Then
                ' Up is disabled on the first and last rows. Down is enabled only below index
                ' RowCount-2. With 4 rows (indices 0–3), Up is enabled on rows 1 and 2 and Down on
                ' rows 0 and 1.
                btnUpPerevod.Enabled = IIf(GridPerevod.CurrentRow.Index = 0 Or GridPerevod.CurrentRow.Index = GridPerevod.RowCount - 1, False, True)
                btnDownPerevod.Enabled = IIf(GridPerevod.CurrentRow.Index < GridPerevod.RowCount - 2, True, False)

                ' Rows with PR_PS cannot be deleted or moved, and their bank number cannot be
                ' edited. These settings override the Up and Down values computed just above.
                If GridPerevod.Item("PR_PS", GridPerevod.CurrentRow.Index).Value.ToString.Length > 0 Then
                    lbPR_PS.Text = "* Запись содержит информацию об оформлении, о переводе и закрытии ПС в вашем банке и доступна только для коррекции."
                    lbStar.Text = "*"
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
                btnUpPerevod.Enabled = False
                btnDownPerevod.Enabled = False
                btnDelPerevod.Enabled = False
            End If
        End If

    End Sub

    '========================================================================================
    ' Процедура удаления сведений об изменении задолженности
    '========================================================================================
    Private Sub DeleteZadol()
        Dim Ds As New DataSet
        Dim mRC As Integer

        ' DefaultButton2 makes Cancel the default, so pressing Enter at this prompt does not
        ' delete.
        If MsgBox("Вы действительно хотите удалить сведения об изменении задолженности ?", _
                  MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, _
                  "Удаление сведений об изменении задолженности") <> MsgBoxResult.Ok Then Exit Sub

        Try
            ' The stored procedure reports its outcome through an RC column in its result set
            ' rather than through an exception. That is why the result is read from the first row
            ' of the first table.
            Dim Adp As New SqlClient.SqlDataAdapter("EXECUTE PS_IZMEN_ZADOL_DELETE " & _
                        " @BANK_ID     = @BANK_ID" & _
                        ", @RESIDENT_ID = @RESIDENT_ID" & _
                        ", @PS_ID       = @PS_ID" & _
                        ", @IZM_ID      = @IZM_ID" & _
                        ", @UID		     = @UID" & _
                        ", @RC          = 0", gConString)
            Adp.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Adp.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            Adp.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            ' The change record to delete is identified by column 0 of FGridZadol's current row,
            ' passed as text.
            Adp.SelectCommand.Parameters.AddWithValue("@IZM_ID", FGridZadol.Item(FGridZadol.CurrentRowIndex, 0).ToString)
            Adp.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            Adp.SelectCommand.CommandTimeout = gCommandTimeout
            Adp.Fill(Ds)

            mRC = Ds.Tables(0).Rows(0).Item("RC")
            ' Only the codes listed here produce a message. Any other RC value ends silently, and
            ' the grid is reloaded only on success.
            Select Case mRC
                Case 0 'Успешное завершение
                    Read_ZADOL()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление сведений об изменении задолженности")
                Case 100 'Ошибка при регистрации события
                    MsgError("Ошибка при регистрации события.", "Удаление сведений об изменении задолженности")
                Case 200 'Ошибка при записи даты коррекции Паспорта сделки.
                    MsgError("Ошибка при записи даты коррекции Паспорта сделки.", "Удаление сведений об изменении задолженности")
                Case 10 'Ошибка при удалении сведений об изменении задолженности
                    MsgError("Ошибка при удалении сведений об изменении задолженности.", "Удаление сведений об изменении задолженности")
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении сведений об изменении задолженности." & vbNewLine & ex.ToString, "Удаление сведений об изменении задолженности")
        Finally
            ' Runs on both success and error, so the shared connection is closed after every
            ' attempt.
            gConString.Close()
        End Try
    End Sub

    Private Sub btnDelPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelPerevod.Click
        'Удаление записи из таблицы PS_PEREVOD_TBL.
        '================================================
        If GridPerevod.RowCount > 1 Then
            Dim mRowIndex As Integer = GridPerevod.CurrentRow.Index
            ' Only rows whose PEREVOD_ID text compares greater than "0" are queued in
            ' listPEREVOD_ID_DELETE. Other rows are just removed from the grid.
            If GridPerevod.Item("PEREVOD_ID", mRowIndex).FormattedValue > "0" Then
                listPEREVOD_ID_DELETE.Add(GridPerevod.Item("PEREVOD_ID", mRowIndex).FormattedValue)
            End If
            GridPerevod.RemoveCurrentRow()
            ' When transfer mode is visible and only one row remains, that row is overwritten with
            ' RowWithoutD_PEREVOD and transfer mode is switched off.
            If chkPerevod.Visible And GridPerevod.Rows.Count = 1 Then
                GridPerevod.EditRow(GridPerevod.CurrentRow.Index, RowWithoutD_PEREVOD)
                chkPerevod.Checked = False

            End If

            MsgBox("Запись удалена из списочной формы." & vbNewLine & vbNewLine & vbNewLine & _
                      "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", _
                      MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
#End Region

#Region " Вкладка : Контрагент "
    '========================================================================================
    ' Процедура обработки события GotFocus в текстовых полях
    '========================================================================================
    Private Sub tbNameR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameR.GotFocus
        ' Each GotFocus handler in this region clears the selection length so that text is not
        ' left highlighted when the field gains focus.
        tbNameR.SelectionLength = 0
    End Sub
    Private Sub tbSub_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSub.GotFocus
        tbSub.SelectionLength = 0
    End Sub
    Private Sub tbRegion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegion.GotFocus
        tbRegion.SelectionLength = 0
    End Sub
    Private Sub tbCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCity.GotFocus
        tbCity.SelectionLength = 0
    End Sub
    Private Sub tbPunkt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPunkt.GotFocus
        tbPunkt.SelectionLength = 0
    End Sub
    Private Sub tbStreet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStreet.GotFocus
        tbStreet.SelectionLength = 0
    End Sub
    Private Sub tbHouse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHouse.GotFocus
        tbHouse.SelectionLength = 0
    End Sub
    Private Sub tbKorpus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKorpus.GotFocus
        tbKorpus.SelectionLength = 0
    End Sub
    Private Sub tbOffice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOffice.GotFocus
        tbOffice.SelectionLength = 0
    End Sub
    Private Sub tbOGRN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.GotFocus
        tbOGRN.SelectionLength = 0
    End Sub
    Private Sub tbOGRN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.TextChanged
        ' OGRN uses a filter that also allows a slash, while INN and KPP below allow digits only.
        FiltrInputNumberAndSlesh(tbOGRN)
    End Sub
    Private Sub tbINN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.GotFocus
        tbINN.SelectionLength = 0
    End Sub
    Private Sub tbINN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(tbINN)
    End Sub
    Private Sub tbKPP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.GotFocus
        tbKPP.SelectionLength = 0
    End Sub
    Private Sub tbKPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
        FiltrInputNumber(tbKPP)
    End Sub

    '========================================================================================
    ' Процедура обработки события KeyDown в текстовых полях
    '========================================================================================

    Private Sub tbNameR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNameR.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled and moving to the next tab-stop control makes Enter act like
            ' Tab through the counterparty fields, wrapping at the end. The same pattern repeats
            ' in each KeyDown handler that follows.
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbPunkt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPunkt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbStreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStreet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbHouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbHouse.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbKorpus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKorpus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbOffice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOffice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbKPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKPP.KeyDown
        ' KPP is the last counterparty field, so Enter here moves to the contract details tab
        ' instead of the next control.
        If e.KeyCode = Keys.Enter Then
            'Переход на следующую вкладку
            TabPS_Credit.SelectedTab = TabContractRekvizit
            cmbVID_USLUG.Focus()
        End If
    End Sub

#End Region

    Private Sub gridGRAF_VOZVR_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridGRAF_VOZVR.Paint
        ' Re-selects the current row on every repaint so that it stays highlighted. A negative
        ' index means no current row, and then nothing is selected.
        If gridGRAF_VOZVR.CurrentRowIndex >= 0 Then
            gridGRAF_VOZVR.Select(gridGRAF_VOZVR.CurrentRowIndex)
        End If
    End Sub

    Private Sub gridZAIM_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridZAIM.Paint
        If gridZAIM.CurrentRowIndex >= 0 Then
            gridZAIM.Select(gridZAIM.CurrentRowIndex)
        End If
    End Sub

    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        ' Enter in the service-type combo moves on to the transfer tab and its first bank field.
        If e.KeyCode = Keys.Enter Then
            If e.KeyCode = Keys.Enter Then
                TabPS_Credit.SelectedTab = TabPerevod
                tbNAMEB_OFORM.Focus()
            End If
        End If
    End Sub
    Private Sub cmbVID_USLUG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        ' Swallows the carriage return produced by the same Enter key that KeyDown already used
        ' for navigation.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        ' Empty or whitespace-only text is never matched against the list.
        If Len(cmbVID_USLUG.Text.Trim) <> 0 AndAlso cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim) >= 0 Then
            ' Snaps the text to the list entry that matches exactly, ignoring case. With no match
            ' the text is left as typed.
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
        End If
    End Sub

    Private Sub cmbVID_USLUG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        ' Runs after LostFocus. If the non-empty text is still not a list entry, the user gets an
        ' error and is sent back to this combo on the contract tab. An empty combo is accepted
        ' without any check.
        If Me.cmbVID_USLUG.Text.Trim.Length <> 0 Then
            Me.cmbVID_USLUG.SelectedIndex = Me.cmbVID_USLUG.FindStringExact(Me.cmbVID_USLUG.Text.Trim)
            If Me.cmbVID_USLUG.SelectedIndex < 0 Then
                MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                TabPS_Credit.SelectedTab = TabContractRekvizit
                Me.cmbVID_USLUG.Focus()
                Exit Sub
            End If
        End If
    End Sub


End Class
