' Runs the PS_CHECK_VIOLATIONS stored procedure for the passport on the form and turns its three
' return codes into the FLAG_117_3_14, FLAG_117_3_15 and FLAG_117_4_10 fields. The bank, resident
' and passport ids, five dates from the form's text boxes and the three bln..._HANDE values all go
' into the command text. When any flag comes back set, the violations list opens as a dialog and
' its result becomes the return value. Otherwise 0 is returned. The shared connection gConString
' is closed on every path.
Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных "
#End Region
#Region " Признаки нарушений. "
#End Region

#Region " Проверки условий. Procedure - PS_CHECK_VIOLATIONS "
    ''' <summary>
    ''' Returns the dialog result as an Integer. It returns 0 when no flag is set, or when an
    ''' exception occurs before the dialog opens.
    ''' </summary>
    Private Function CheckViolations() As Integer
        Dim DS_CHECK_VIOLATIONS As New DataSet, iRet = 0
        ' The flags are reset first, so a null, unknown or failed result leaves each one False
        ' instead of keeping a value from an earlier call.
        FLAG_117_3_14 = False
        FLAG_117_3_15 = False
        FLAG_117_4_10 = False

        Dim ps_id_ As String
        Try
            ' A passport being added has no id yet, so the literal NULL is sent for @PS_ID.
            If _userOperation = Action.Add Then
                ps_id_ = "NULL"
            Else
                ps_id_ = _ps_id.ToString()
            End If

            ' Each blank date box becomes the literal NULL, and a filled one goes through
            ' FormatDateForSQL. Each bln..._HANDE value is sent as the number Convert.ToInt16
            ' gives. The RC_ parameters are passed as 0.
            Dim DA_CHECK_VIOLATIONS As New SqlClient.SqlDataAdapter( _
             "EXECUTE PS_CHECK_VIOLATIONS  @BANK_ID" & vbTab & "    = " & _
             BCCAS.Current.Bank.ID.ToString() & _
             ",  @RESIDENT_ID   = " & _resident_id.ToString() & _
             ",  @PS_ID         = " & ps_id_ & _
             ",  @D_CLOSE_DR    = " & IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)) & ", " & _
             " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)) & ", " & _
             " @D_PS          = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)) & ", " & _
             " @D_PS_MOD      = " & IIf(tbD_PS_MOD.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS_MOD.Text.Trim)) & ", " & _
             " @D_UPOLNOMR1   = " & IIf(tbDatePodpisiR1.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDatePodpisiR1.Text.Trim)) & ", " & _
             " @FLAG_117_3_14 = " & Convert.ToInt16(bln117_3_14_HANDE) & ", " & _
             " @FLAG_117_3_15 = " & Convert.ToInt16(bln117_3_15_HANDE) & ", " & _
             " @FLAG_117_4_10 = " & Convert.ToInt16(bln117_4_10_HANDE) & ", " & _
             " @RC_117_3_14   = 0" & ", " & _
             " @RC_117_3_15   = 0" & ", " & _
             " @RC_117_4_10" & vbTab & "= 0", _
             gConString)
            DA_CHECK_VIOLATIONS.SelectCommand.CommandTimeout = gCommandTimeout
            DA_CHECK_VIOLATIONS.Fill(DS_CHECK_VIOLATIONS)
            ' Only the first row of the first result set is read. The DBNull test comes first, so
            ' CDbl never sees a null value.
            If IsDBNull(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_14")) = True Then
                FLAG_117_3_14 = False
            Else
                ' Code 0 clears the flag, 10 sets it, and 30 clears it and reports a broken list
                ' of norms. Any other code leaves the flag False from the reset above. For
                ' example, a value of "10" converts to 10 and sets FLAG_117_3_14.
                If CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_14").ToString) = 0 Then
                    FLAG_117_3_14 = False
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_14").ToString) = 10 Then
                    FLAG_117_3_14 = True
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_14").ToString) = 30 Then
                    FLAG_117_3_14 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," + Chr(13) + Chr(10) + "выбранных в Настройке выявления нарушений -" + Chr(13) + Chr(10) + "не найдена(ы) в Перечне норм нормативных правовых актов." + Chr(13) + Chr(10) + _
                     "Информация в Перечне норм нормативных правовых актов нарушена." + Chr(13) + Chr(10) + "Обратитесь к администраторам системы или разработчикам для " + Chr(13) + Chr(10) + "восстановления информации Перечня норм нормативных правовых актов.", Text)
                End If
            End If

            ' Decoded the same way as RC_117_3_14, for FLAG_117_3_15.
            If IsDBNull(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_15")) = True Then
                FLAG_117_3_15 = False
            Else
                If CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_15").ToString) = 0 Then
                    FLAG_117_3_15 = False
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_15").ToString) = 10 Then
                    FLAG_117_3_15 = True
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_3_15").ToString) = 30 Then
                    FLAG_117_3_15 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," + Chr(13) + Chr(10) + "выбранных в Настройке выявления нарушений -" + Chr(13) + Chr(10) + "не найдена(ы) в Перечне норм нормативных правовых актов." + Chr(13) + Chr(10) + _
                    "Информация в Перечне норм нормативных правовых актов нарушена." + Chr(13) + Chr(10) + "Обратитесь к администраторам системы или разработчикам для " + Chr(13) + Chr(10) + "восстановления информации Перечня норм нормативных правовых актов.", Text)
                End If
            End If

            ' Decoded the same way again, for FLAG_117_4_10.
            If IsDBNull(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_4_10")) = True Then
                FLAG_117_4_10 = False
            Else
                If CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_4_10").ToString) = 0 Then
                    FLAG_117_4_10 = False
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_4_10").ToString) = 10 Then
                    FLAG_117_4_10 = True
                ElseIf CDbl(DS_CHECK_VIOLATIONS.Tables(0).Rows(0).Item("RC_117_4_10").ToString) = 30 Then
                    FLAG_117_4_10 = False
                    Common.MsgError("Одна или несколько норм нормативных правовых актов," + Chr(13) + Chr(10) + "выбранных в Настройке выявления нарушений -" + Chr(13) + Chr(10) + "не найдена(ы) в Перечне норм нормативных правовых актов." + Chr(13) + Chr(10) + _
                    "Информация в Перечне норм нормативных правовых актов нарушена." + Chr(13) + Chr(10) + "Обратитесь к администраторам системы или разработчикам для " + Chr(13) + Chr(10) + "восстановления информации Перечня норм нормативных правовых актов.", Text)
                End If
            End If

            ' Any one flag being True is enough to open the list.
            If FLAG_117_3_14 = True Or FLAG_117_3_15 = True Or FLAG_117_4_10 = True Then
                Dim _FrmListViolations As New FrmListViolations
                ' NameFormFrom tells the dialog which form opened it.
                _FrmListViolations.NameFormFrom = "PS_CREDIT"
                ' ShowDialog blocks until the list is closed, and its DialogResult is stored as an
                ' Integer.
                iRet = _FrmListViolations.ShowDialog()
                _FrmListViolations.Dispose()
            End If

        Catch exp As Exception
            ' The error is shown but not rethrown, so the caller still gets iRet as it stood when
            ' the exception occurred.
            Common.MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." + Chr(13) + Chr(10) + exp.ToString, Text())
        Finally
            ' This runs after success and failure alike, including after the dialog.
            gConString.Close()
        End Try
        Return iRet
    End Function
#End Region

End Class
