' Edits and deletes the permission selected in gridRAZRESH and checks the contract for violations.
' btnEdit_Click and btnDel_Click each build an EXECUTE text from the bank, _resident_id, _ps_id
' and the RAZR_ID of the current grid row. They read the return code from column RC of the first
' result row and call Load_Razresh only when that code is 0. CheckViolations sends the form's
' dates and three global settings to PS_CHECK_VIOLATIONS, sets FLAG_117_3_14, FLAG_117_3_15 and
' FLAG_117_4_10 from the returned columns, and opens FrmListViolations when any of them is set.
' All three methods close the shared gConString in their Finally block.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

#Region "Список разрешений"
    ''' <summary>
    ''' The checks run top to bottom and stop at the first failure, focusing the field at fault and,
    ''' for the permission fields, switching to the permissions tab; the update is sent only after
    ''' every check passes.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ds1 As New DataSet
        Dim RetCode As Integer

        'проверка на корректность данных
        If Len(Trim(cmbVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Exit Sub
        End If

        ' An empty name with a non-empty code is reported as a code missing from the currency
        ' list, so focus goes back to the code box, not to the name box.
        If Len(Trim(cmbNameVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты цены отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Exit Sub
        End If

        If Len(Trim(tbN_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbN_RAZR.Focus()
            Exit Sub
        End If

        If Len(Trim(tbD_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Exit Sub
        End If

        ' проверка на текущую дату
        If FormatDateForEqual(tbD_RAZR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата разрешения должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Exit Sub
        End If

        If Len(Trim(tbSUM_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbSUM_RAZR.Focus()
            Exit Sub
        End If

        If Len(Trim(tbDEND.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbDEND.Focus()
            Exit Sub
        End If


        Try
            ' Обновление данных по разрешению
            Dim str As String
            ' Values are joined into the command text. Apostrophes in the number are doubled by
            ' FormatApostropheForSQL and in the currency code by Replace, @KODS is always NULL,
            ' and the NULL branch for @VALK is never reached here because an empty code was
            ' refused above.
            str = "EXECUTE RAZRESH_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                                        "@RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                                        "@PS_ID         = " & _ps_id.ToString & ", " & _
                                        "@RAZR_ID       = " & Trim(CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID")), String)) & ", " & _
                                        "@N_RAZR        = '" & FormatApostropheForSQL(tbN_RAZR.Text.Trim) & "', " & _
                                        "@D_RAZR        = " & FormatDateForSQL(tbD_RAZR.Text.Trim) & ", " & _
                                        "@SUM_RAZR      = " & FormatSumForSQL(tbSUM_RAZR.Text.Trim) & ", " & _
                                        "@KODS          = NULL" & ", " & _
                                        "@VALK          = " & _
                                            IIf(Len(Trim(cmbVALK4.Text)) = 0, "NULL", "'" & Replace(Trim(cmbVALK4.Text), "'", "''") & "'") & ", " & _
                                        " @D_END" & vbTab & "        = " & FormatDateForSQL(tbDEND.Text.Trim) & "," & _
                                        " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," & _
                                        " @RC            = 0"
            Dim da = New SqlDataAdapter(str, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds1)
            ' Reads RC from the first row of the first result table. If the procedure returns no
            ' rows or no table, this line throws and the Catch below shows the error.
            RetCode = ds1.Tables(0).Rows(0)("RC")

            ' Only 0 falls through to the reload, so for 10, 50, 100, 200 or any other code the
            ' grid keeps its old rows; Exit Sub inside Try still runs the Finally block.
            Select Case RetCode
                Case Is = 0
                    MsgBox("Разрешение изменено.", MsgBoxStyle.Information, Me.Text)

                Case Is = 10
                    MsgError("Ошибка при редактировании разрешения.", Me.Text)
                    Exit Sub
                Case 50
                    MsgError("Код валюты " & Trim(cmbVALK4.Text) & " не найден в справочнике.", Me.Text)
                    Exit Sub
                Case 100
                    MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Sub
                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                    Exit Sub
                Case Else
                    MsgError("Необработанный код возврата : " + RetCode.ToString, Me.Text)
                    Exit Sub
            End Select

            ' Reloading after a successful update makes the grid show the changed row.
            Load_Razresh()
            tbN_RAZR.Focus()

        Catch ex As Exception
            MsgError("Ошибка при изменении разрешения." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the current permission, then clears the entry fields and
    ''' reloads the grid.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim ds As New DataSet      ' для сохр. таблицы хранимые процедуры
        Dim RetCode As Integer
        Dim str_SQL As String

        ' Val reads the leading number of the cell text, so an empty or non-numeric cell gives 0
        ' and is refused like no selection; for example "12" gives 12 and passes.
        If gridRAZRESH.CurrentRowIndex < 0 OrElse Val(Convert.ToString(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID")))) <= 0 Then
            MsgBox("Разрешение не выбрано.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not delete.
        If MsgBox("Вы действительно хотите удалить разрешение ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
            Try
                ' Удаление разрешения
                str_SQL = "EXECUTE RAZRESH_DELETE  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                                                "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                                                "@PS_ID       = " & _ps_id.ToString & ", " & _
                                                "@RAZR_ID     = " & gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID")) & "," & _
                                                " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," & _
                                                " @RC          = 0"
                ' RAZR_ID goes into the command as the grid cell's text, without the Trim used in
                ' btnEdit_Click; no currency is sent, so unlike the update there is no code 50
                ' case.
                Dim da = New SqlDataAdapter(str_SQL, gConString)
                ds.Clear()
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(ds)
                RetCode = ds.Tables(0).Rows(0)("RC")

                ' As in the update, only code 0 reaches the field clearing and the reload; every
                ' other code leaves the fields and the grid as they were.
                Select Case RetCode
                    Case Is = 10
                        MsgError("Ошибка при удалении разрешения.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub
                    Case Is = 0
                        MsgBox("Разрешение удалено.", MsgBoxStyle.Information, Me.Text)
                    Case Else
                        MsgError("Необработанный код возврата : " + RetCode.ToString, Me.Text)
                        Exit Sub
                End Select

                ' The entry fields still show the deleted permission, so they are emptied, and
                ' SelectedIndex -1 clears the currency choice.
                tbN_RAZR.Text = ""
                tbD_RAZR.Text = ""
                tbSUM_RAZR.Text = ""
                tbDEND.Text = ""
                cmbVALK4.SelectedIndex = -1
                Load_Razresh()
                tbN_RAZR.Focus()

            Catch ex As Exception
                MsgError("Ошибка при удалении информации о разрешении." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                ' Runs on every path, including the Exit Sub branches and a failed Fill.
                gConString.Close()
            End Try
        End If
    End Sub
#End Region

#Region "Проверка на наличие нарушений в контракте"
    ''' <summary>
    ''' Returns the DialogResult of FrmListViolations as an Integer when that form is shown, and 0
    ''' otherwise, including when the procedure call fails.
    ''' </summary>
    Private Function CheckViolations() As Integer

        Dim ds As New DataSet
        Dim D_CLOSE_DR As String
        Dim RetCode As Integer = 0

        ' Resetting first means a failed call, or a code other than 10, leaves all three flags
        ' False rather than left over from an earlier check.
        FLAG_117_3_14 = False
        FLAG_117_3_15 = False
        FLAG_117_4_10 = False

        Try
            ' Despite its name, D_CLOSE_DR holds the @PS_ID value: NULL while adding, since no
            ' passport id exists yet, otherwise _ps_id.
            If _userOperation = Action.Add Then
                D_CLOSE_DR = "NULL"
            Else
                D_CLOSE_DR = _ps_id.ToString
            End If

            ' Each date box sends NULL when blank, otherwise its FormatDateForSQL form.
            ' Convert.ToInt16 turns each Boolean setting into 1 for True and 0 for False.
            Dim str = "EXECUTE PS_CHECK_VIOLATIONS" _
                        & "  @BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString _
                        & ",  @RESIDENT_ID   = " & _resident_id.ToString _
                        & ",  @PS_ID         = " & D_CLOSE_DR _
                        & ",  @D_CLOSE_DR    = " & IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)) & ", " _
                        & " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)) & ", " _
                        & " @D_PS          = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)) & ", " _
                        & " @D_PS_MOD      = " & IIf(tbD_PS_MOD.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS_MOD.Text.Trim)) & ", " _
                        & " @D_UPOLNOMR1   = " & IIf(tbDatePodpisiR1.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDatePodpisiR1.Text.Trim)) & ", " _
             & " @FLAG_117_3_14 = " & Convert.ToInt16([GLOBAL].bln117_3_14_HANDE) & ", " _
             & " @FLAG_117_3_15 = " & Convert.ToInt16([GLOBAL].bln117_3_15_HANDE) & ", " _
             & " @FLAG_117_4_10 = " & Convert.ToInt16([GLOBAL].bln117_4_10_HANDE) & ", " _
                        & " @RC_117_3_14   = 0" _
                        & ", " _
             & " @RC_117_3_15   = 0" _
             & ", " _
             & " @RC_117_4_10" & vbTab & "= 0"

            Dim da = New SqlDataAdapter(str, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' Each RC column maps the same way: NULL or 0 gives False, 10 gives True, and 30 gives
            ' False with a message. Any other value, for example 20, keeps the False set at the
            ' start and shows nothing. The string from ToString is compared as a number.
            If IsDBNull(ds.Tables(0).Rows(0).Item("RC_117_3_14")) Then
                FLAG_117_3_14 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_14").ToString = 0 Then
                FLAG_117_3_14 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_14").ToString = 10 Then
                FLAG_117_3_14 = True
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_14").ToString = 30 Then
                FLAG_117_3_14 = False
                MsgError("Одна или несколько норм нормативных правовых актов," & ControlChars.NewLine & _
                            "выбранных в Настройке выявления нарушений -" & ControlChars.NewLine & _
                            "не найдена(ы) в Перечне норм нормативных правовых актов." & ControlChars.NewLine & _
                            "Информация в Перечне норм нормативных правовых актов нарушена." & ControlChars.NewLine & _
                            "Обратитесь к администраторам системы или разработчикам для " & ControlChars.NewLine & _
                            "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' Same mapping as for RC_117_3_14, applied to the second rule's column.
            If IsDBNull(ds.Tables(0).Rows(0).Item("RC_117_3_15")) Then
                FLAG_117_3_15 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_15").ToString = 0 Then
                FLAG_117_3_15 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_15").ToString = 10 Then
                FLAG_117_3_15 = True
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_3_15").ToString = 30 Then
                FLAG_117_3_15 = False
                MsgError("Одна или несколько норм нормативных правовых актов," & ControlChars.NewLine & _
                                        "выбранных в Настройке выявления нарушений -" & ControlChars.NewLine & _
                                        "не найдена(ы) в Перечне норм нормативных правовых актов." & ControlChars.NewLine & _
                                        "Информация в Перечне норм нормативных правовых актов нарушена." & ControlChars.NewLine & _
                                        "Обратитесь к администраторам системы или разработчикам для " & ControlChars.NewLine & _
                                        "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' Same mapping again, for the third rule's column.
            If IsDBNull(ds.Tables(0).Rows(0).Item("RC_117_4_10")) Then
                FLAG_117_4_10 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_4_10").ToString = 0 Then
                FLAG_117_4_10 = False
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_4_10").ToString = 10 Then
                FLAG_117_4_10 = True
            ElseIf ds.Tables(0).Rows(0).Item("RC_117_4_10").ToString = 30 Then
                FLAG_117_4_10 = False
                MsgError("Одна или несколько норм нормативных правовых актов," & ControlChars.NewLine & _
                            "выбранных в Настройке выявления нарушений -" & ControlChars.NewLine & _
                            "не найдена(ы) в Перечне норм нормативных правовых актов." & ControlChars.NewLine & _
                            "Информация в Перечне норм нормативных правовых актов нарушена." & ControlChars.NewLine & _
                            "Обратитесь к администраторам системы или разработчикам для " & ControlChars.NewLine & _
                            "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The dialog opens once, however many flags are set. NameFormFrom tells it which form
            ' called it, and Dispose is needed because a form shown with ShowDialog is not
            ' disposed when it closes.
            If FLAG_117_3_14 Or FLAG_117_3_15 Or FLAG_117_4_10 Then
                Dim frmLV As New FrmListViolations
                frmLV.NameFormFrom = "PS_CONTRACT"
                RetCode = frmLV.ShowDialog
                frmLV.Dispose()
            End If

        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            ' Closes the shared connection whether the check succeeded, failed or opened the
            ' dialog.
            gConString.Close()
        End Try

        Return RetCode
    End Function
#End Region
End Class
