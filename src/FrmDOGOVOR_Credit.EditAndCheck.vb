' Validates and saves edits to a credit contract, and reloads the resident's foreign-partner list
' that the contract form picks from. Edit runs Check first and stops on the first failed rule. It
' then asks for confirmation if the contract kind changed, and sends the form's values to the
' DOGOVOR_UPDATE procedure. The outcome is decided by the RC column of the first returned row.
' FillTabIn_PartnerRekvizit fills cmbListInPartner in the same row order as DS_InPartner, so Edit
' can map the combo's SelectedIndex directly to a PARTNER_ID row. Every database call closes
' gConString in its Finally block.
Imports System.Data.SqlClient
Imports BCCAS.Message
Imports System.Data.OleDb
Imports ELSANOR.Common

Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

#Region "Edit contract info from grid"

    Private Sub Edit()
        Dim DSIn_partBank As String
        ' Receives the single result row from DOGOVOR_UPDATE. Edit reads its RC, COMMON_GUID,
        ' U_ISB_ID and ERR_MSG columns.
        Dim DS_ref0030 As New DataSet
        'Проверяем введенные пользователем данные
        If Check() = True Then
            '
            ' Если вид договора был изменён - выводим сообщение и получаем подтверждение
            '
            If strVidDOG_BeforEdit = cmbKodContract.Text.Trim.Substring(0, 1) OrElse _
                    MsgBox("Вид договора был изменён с """ & strVidDOG_BeforEdit & """ на """ & cmbKodContract.Text.Trim.Substring(0, 1) & _
                            """." & Chr(13) & Chr(10) & _
                         "Вы действительно хотите изменить Вид договора ?", vbOKCancel + vbQuestion + vbDefaultButton2, Text) = vbOK Then           ' ********* 04-07-13
                '
                ' Пользователь подтвердил изменение вида контракта
                '
                'Изменяем данные о ДОГОВОРЕ
                Dim rc As Integer
                ' Declared as Object so it can hold either DBNull or a one-character string for
                ' the @F2_R3_G10 parameter.
                Dim strR3_G10 As Object
                ' An empty term-code combo sends NULL. Otherwise only the first character is kept,
                ' so a combo entry such as "5 ..." sends "5".
                If cmbF2_R3_G10.Text.Trim.Length = 0 Then
                    strR3_G10 = DBNull.Value
                Else
                    strR3_G10 = Mid(cmbF2_R3_G10.Text, 1, 1)

                End If
                ' The partner-bank rows are read at SelectedIndex - 1, so combo item 0 has no
                ' matching row. For example, SelectedIndex 3 reads row 2.
                If cmbIN_PART_BANKS.Text.Trim.Length > 0 Then
                    DSIn_partBank = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("IN_PART_BANK_ID")
                Else
                    ' The text NULL is pasted straight into the command string, so the procedure
                    ' receives a SQL NULL rather than a parameter.
                    DSIn_partBank = "NULL"
                End If
                Try
                    ' Some arguments are concatenated into the command text: ids, the flags '*' or
                    ' 'X' versus NULL, and the user UID. The @-names refer to parameters added
                    ' below. The three F1_R3 arguments are always NULL here. @RC is passed as 0,
                    ' and the real status comes back as a result column.
                    Dim da As New SqlDataAdapter("EXECUTE DOGOVOR_UPDATE " _
                                              & "@BANK_ID         = " & gBANK_ID.ToString & ", " _
                                              & "@RESIDENT_ID     = " & _resident_id.ToString & ", " _
                                              & "@VID_KONTR       = @VID_KONTR, " _
                                              & "@PARTNER_ID      = " & Trim(DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex).Item("PARTNER_ID")) & ", " _
                                              & "@IN_PART_BANK_ID = " & DSIn_partBank & ",  " _
                                              & "@N_KONTR         = @N_KONTR, " _
                                              & "@D_KONTR         = @D_KONTR, " _
                                              & "@PRIZ_PROLONG    = " & CStr(IIf(chkPRIZ_PROLONG.Checked = False, "NULL", "'*'")) & "," & _
                                                " @N_DOPSOGL       = @N_DOPSOGL," & _
                                                " @D_DOPSOGL       = @D_DOPSOGL," & _
                                                " @KVALK           = @KVALK," & _
                                                " @SUMK            = @SUMK," & _
                                                " @D_BEGIN         = @D_BEGIN," & _
                                                " @D_END           = @D_END," & _
                                                " @R3_G7           = @R3_G7," & _
                                                " @F1_R3_G8        = NULL," & _
                                                " @F1_R3_G9        = NULL," & _
                                                " @F1_R3_G10       = NULL," & _
                                                " @F2_R3_G8        = @F2_R3_G8," & _
                                                " @F2_R3_G9        = " & IIf(chkF2_R3_G9.Checked = False, "NULL", "'X'") & "," & _
                                                " @F2_R3_G10       = @F2_R3_G10," & _
                                                " @VID_USLUG       = @VID_USLUG," & _
                                                " @CHECK_321P      = " & IIf(chkCHECK_321P.Checked = False, "NULL", "'X'") & "," & _
                                                " @UID			    = " & BCCAS.Current.User.UID & "," & _
                                                " @PRIM            = @PRIM," & _
                                                " @PRIM_PREDMET    = @PRIM_PREDMET," & _
                                                " @PRIM_FIO_OTV    = @PRIM_FIO_OTV," & _
                                                " @DOG_ID          = " & _dog_id.ToString & "," & _
                                                " @DOG_NPP         = " & _dog_npp.ToString & "," & _
                                                " @COMMON_GUID     = @COMMON_GUID," & _
                                                " @U_ISB_ID        = @U_ISB_ID," & _
                                                " @RC              = 0", gConString)
                    ' These names must match the placeholders in the command text exactly. CDate
                    ' and CDec throw on unparsable text, because Check only tests for emptiness.
                    ' Such an exception lands in the Catch below.
                    With da.SelectCommand.Parameters
                        .AddWithValue("@VID_KONTR", cmbKodContract.Text.Trim.Substring(0, 1))
                        .AddWithValue("@N_KONTR", Trim(tbN_KONTR.Text))
                        .AddWithValue("@D_KONTR", CDate(tbD_KONTR.Text.Trim))
                        .AddWithValue("@N_DOPSOGL", If(tbN_DOPSOGL.Text.Trim.Length = 0, CObj(DBNull.Value), tbN_DOPSOGL.Text.Trim))
                        .AddWithValue("@D_DOPSOGL", If(tbD_DOPSOGL.Text.Trim.Length = 0, CObj(DBNull.Value), CDate(tbD_DOPSOGL.Text.Trim)))
                        .AddWithValue("@KVALK", Trim(cmbKVALK.Text))
                        .AddWithValue("@SUMK", CDec(tbSUMK.Text.Trim))
                        .AddWithValue("@D_BEGIN", If(tbD_BEGIN.Text.Trim.Length = 0, CObj(DBNull.Value), CDate(tbD_BEGIN.Text.Trim)))
                        .AddWithValue("@D_END", CDate(tbD_END.Text.Trim))
                        .AddWithValue("@R3_G7", If(tbR3_G7.Text.Trim.Length = 0, CObj(DBNull.Value), CDec(tbR3_G7.Text.Trim)))
                        .AddWithValue("@F2_R3_G8", If(tbF2_R3_G8.Text.Trim.Length = 0, CObj(DBNull.Value), CDec(tbF2_R3_G8.Text.Trim)))
                        .AddWithValue("@F2_R3_G10", strR3_G10)
                        .AddWithValue("@VID_USLUG", If(cmbVID_USLUG.Text.Trim.Length = 0, CObj(DBNull.Value), cmbVID_USLUG.Text.Trim))
                        .AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length = 0, CObj(DBNull.Value), tbPRIM.Text.Trim))
                        .AddWithValue("@PRIM_PREDMET", If(tbPRIM_PREDMET.Text.Trim.Length = 0, CObj(DBNull.Value), tbPRIM_PREDMET.Text.Trim))
                        .AddWithValue("@PRIM_FIO_OTV", If(tbPRIM_FIO_OTV.Text.Trim.Length = 0, CObj(DBNull.Value), tbPRIM_FIO_OTV.Text.Trim))
                        .AddWithValue("@COMMON_GUID", If(tbCOMMON_GUID.Text.Trim.Length = 0, CObj(DBNull.Value), tbCOMMON_GUID.Text.Trim))
                        .AddWithValue("@U_ISB_ID", If(tbU_ISB_ID.Text.Trim.Length = 0, CObj(DBNull.Value), tbU_ISB_ID.Text.Trim))
                    End With
                    ' The global timeout is applied before Fill, which is the call that actually
                    ' executes the procedure.
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    ' If the procedure returns no rows, reading Rows(0) throws, and the generic
                    ' error message is shown instead.
                    da.Fill(DS_ref0030)
                    ' RC = 0 means the update succeeded. Any other value is reported using the
                    ' procedure's ERR_MSG text.
                    rc = DS_ref0030.Tables(0).Rows(0).Item("RC")
                    If rc = 0 Then      'не было ошибок при изменении записи; даём сообщение в зависимости от того, изменяется договор или доп.соглашение
                        ' Runs only after a successful contract update.
                        Call DOGOVOR_IN_PART_SAVE()
                        ' Refreshes the two identifier boxes with the values the procedure
                        ' returned, so that the next Edit sends them back.
                        tbCOMMON_GUID.Text = DS_ref0030.Tables(0).Rows(0).Item("COMMON_GUID").ToString
                        tbU_ISB_ID.Text = DS_ref0030.Tables(0).Rows(0).Item("U_ISB_ID").ToString
                        'пользователь отредактировал контракт
                        MDI.EditDocument(MDI.MDIForm.Dogovor)
                        ' The message depends on whether an additional agreement number is filled
                        ' in. An empty number means the main contract was edited.
                        BCCAS.Message.Information(IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "Кредитный договор изменён.", "Дополнительное соглашение к кредитному договору изменено."), Text)
                        ' Remembers the saved kind, so a later Edit prompts only when the kind
                        ' changes again.
                        strVidDOG_BeforEdit = cmbKodContract.Text.Trim.Substring(0, 1)
                    Else
                        MsgError(DS_ref0030.Tables(0).Rows(0).Item("ERR_MSG").ToString, Text)
                        ' Leaving here still runs Finally, which closes the connection.
                        Exit Sub
                    End If
                    cmbKodContract.Focus()

                    'если форма была вызвана из других для добавления,закрываем ее
                    If PrAddFromOtherForm = True Then
                        ' Only when the form was opened by another form to add a contract does a
                        ' successful save also close it.
                        Me.Close()
                    End If
                Catch ex As Exception
                    ' Catches conversion errors from the parameter values as well as database
                    ' errors.
                    BCCAS.Message.Error("Ошибка при изменении " & IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "кредитного договора", "дополнительного соглашения к кредитному договору."), ex, Text)
                Finally
                    ' Runs on every path, including the Exit Sub above.
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every rule passes. Each failure beeps, shows a message, moves focus
    ''' (switching tabs where needed) and returns False. Because the rules form one ElseIf chain,
    ''' only the first failing rule is reported.
    ''' </summary>
    Private Function Check() As Boolean
        ' Defaults to failure, so every Exit Function below returns False.
        Check = False
        If cmbKodContract.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Вид контракта (договора).", vbExclamation, Text)
            cmbKodContract.Focus()
        ElseIf cmbListInPartner.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Иностранный контрагент.", vbExclamation, Text)
            cmbListInPartner.Focus()
        ElseIf tbN_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует номер Договора.", vbExclamation, Text)
            tbN_KONTR.Focus()
        ElseIf tbD_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата Договора.", vbExclamation, Text)
            tbD_KONTR.Focus()
        ElseIf FormatDateForEqual(tbD_KONTR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата Договора должна быть не больше текущей даты.", vbExclamation, Text)
            tbD_KONTR.Focus()
        ElseIf tbD_DOPSOGL.Text.Trim.Length > 0 And tbN_DOPSOGL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Номер дополнительного соглашения.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            tbN_DOPSOGL.Focus()
        ElseIf tbD_DOPSOGL.Text.Trim.Length = 0 And tbN_DOPSOGL.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Дата дополнительного соглашения.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            tbD_DOPSOGL.Focus()   ' ** 08.11.2016
        ElseIf tbD_DOPSOGL.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_DOPSOGL.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата дополнительного соглашения должна быть не больше текущей даты.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            tbD_DOPSOGL.Focus()
        ElseIf tbD_DOPSOGL.Text.Trim.Length > 0 And tbD_KONTR.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_DOPSOGL.Text.Trim) < FormatDateForEqual(tbD_KONTR.Text.Trim) Then
            Beep()
            MsgBox("Дата доп.соглашения должна быть не меньше даты Договора.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            tbD_DOPSOGL.Focus()
        ElseIf cmbKVALK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            cmbKVALK.Focus()
        ElseIf tbNameValw.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            cmbKVALK.Focus()
        ElseIf tbSUMK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма Договора. При невозможности определения суммы Договора проставляется 0.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 09-21-11
            tbSUMK.Focus()
        ElseIf tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата завершения исполнения обязательств по Договору.", vbExclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 11-05-11
            tbD_END.Focus()
        Else
            ' The amount is optional, but when it is given it must parse as a Double and be
            ' positive. "0" or "-5" fails the test, while "abc" makes CDbl throw, and that path
            ' shows the same message without a beep.
            If tbR3_G7.Text.Trim.Length <> 0 Then
                Try
                    If CDbl(tbR3_G7.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы.", vbExclamation, Text)
                        TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 11-05-11
                        tbR3_G7.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("Некорректное значение суммы.", vbExclamation, Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    tbR3_G7.Focus()
                    Exit Function
                End Try
            End If
            ' Same rule as the amount above: optional, but positive and parsable when present.
            If tbF2_R3_G8.Text.Trim.Length <> 0 Then
                Try
                    If CDbl(tbF2_R3_G8.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы.", vbExclamation, Text)
                        TabPS_Contract.SelectedTab = TabContractRekvizit ' ************ 11-05-11
                        tbF2_R3_G8.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("Некорректное значение суммы.", vbExclamation, Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    tbF2_R3_G8.Focus()
                    Exit Function
                End Try
            End If
            ' A missing term code is allowed. The user presses OK to continue or Cancel to return
            ' to the field.
            If cmbF2_R3_G10.Text.Trim.Length = 0 Then
                If MsgBox("Не указан код срока привлечения/предоставления (погашения по договору)." & Chr(13) & Chr(10) & _
                          "Продолжить?", vbOKCancel, Text) = vbCancel Then
                    cmbF2_R3_G10.Focus()
                    Exit Function
                End If
            ElseIf cmbF2_R3_G10.Text.Trim.Substring(0, 1) = "5" AndAlso _
               MsgBox("Код срока привлечения/предоставления (погашения по договору) ""5"" отсутствует в списке действующих кодов Инструкции Банка России № 181-И." & vbCrLf & vbCrLf & "Продолжить?", vbOKCancel + MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Cancel Then
                cmbF2_R3_G10.Focus()
                Exit Function
            End If
            ' gridPartners.Tag holds the main partner's id as text. If any row in the list of
            ' other partners has the same PARTNER_ID, the check fails.
            If gridPartners.Tag.ToString.Length > 0 AndAlso gridPartners.RowCount > 0 Then
                For Each p As DataGridViewRow In gridPartners.Rows
                    If p.Cells("PARTNER_ID").Value.ToString = gridPartners.Tag.ToString Then
                        BCCAS.Message.Information("Дублирование информации основного иностранного контрагента в списке других иностранных контрагентов.",
                                            Text)
                        TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit ' ************ 11-05-11
                        Exit Function
                    End If
                Next
            End If
            ' Reached only when no rule above has exited.
            Check = True
        End If
    End Function

    ''' <summary>
    ''' Reloads the resident's foreign partners from IN_PART_SELECT into DS_InPartner and lists
    ''' their NAMEP values in cmbListInPartner. Combo item i is row i, which Edit depends on when it
    ''' reads PARTNER_ID.
    ''' </summary>
    Private Sub FillTabIn_PartnerRekvizit()

        Try
            Dim i As Integer

            'чистим список иностранных контарентов в комбобоксе
            cmbListInPartner.Items.Clear()
            ' Clearing the dataset first keeps Fill from adding the new rows after those of an
            ' earlier load.
            DS_InPartner.Clear()
            '  * Выбираем список иностранных контрагентов резидента
            Dim da As New SqlDataAdapter("EXECUTE IN_PART_SELECT @BANK_ID     = " _
            & gBANK_ID.ToString & " , @RESIDENT_ID = " & _resident_id.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_InPartner, "IN_PART")
            ' When no rows come back, the combo simply stays empty. Check then stops Edit because
            ' no partner is selected.
            If DS_InPartner.Tables(0).Rows.Count > 0 Then
                'получаем информацию об иностранных контрагентах
                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    cmbListInPartner.Items.Add(Trim(DS_InPartner.Tables(0).Rows(i).Item("NAMEP")))
                Next
                ' кончаем заполнять иностранных контрагентов
            End If
        Catch ex As Exception
            ' Read errors are shown with the exception text, and the combo is left as far as it
            ' was filled.
            MsgError("Ошибка чтения информации из таблицы IN_PART." & Chr(13) & Chr(10) & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' Closes the shared connection whether the load succeeded or not.
            gConString.Close()
        End Try

    End Sub

#End Region

End Class
