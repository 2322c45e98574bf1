' Runs the SPR_CONFIRM_CHECK_VIOLATIONS procedure for the current document and turns its per-rule
' return codes into the form's FLAG_ fields. The method first clears all seventeen FLAG_ fields,
' builds one EXECUTE text from the form's controls and the caller's arguments, fills
' DS_VIOLATIONS, and reads the RC_ columns of the second result table. A code of 10 raises the
' matching flag, and 30 marks a norm missing from the norms list for a single error message. When
' any flag is up, the violations list dialog opens and its result becomes the return value. The
' shared connection gConString is closed on every path.
Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 unless at least one flag is raised. In that case it returns the DialogResult of
    ''' the violations list converted to Integer (OK gives 1, Cancel gives 2), so callers can tell
    ''' how the user closed the list. NPP_ORIGINAL, PD_ID and PRIZ_POST are pasted into the SQL text
    ''' unchanged, so each must already be a valid SQL literal such as a number, a quoted string or
    ''' NULL.
    ''' </summary>
    Private Function CheckSPR_CONFIRMViolations(ByVal NPP_ORIGINAL As String, ByVal PD_ID As String, ByVal PRIZ_POST As String) As Integer
        ' Never changed in this method, so @TYPE_DR_PS is always sent as SQL NULL.
        Dim TypeDR_Ps As String = "NULL"
        ' Set by any code 30, so the missing-norm message is shown at most once per call however
        ' many rules report it.
        Dim flgWasMistakes As Boolean = False
        Dim rc1 As String
        ' Stays 0 when the procedure fails, when no rule is flagged, or when its output cannot be
        ' read.
        CheckSPR_CONFIRMViolations = 0

        ' The FLAG_ fields belong to the form and outlive the call, so they are reset first.
        ' Without this, a rule flagged by an earlier check would still count as violated after a
        ' later clean check.
        FLAG_138_9_1_2 = False : FLAG_138_9_2_1 = False : FLAG_138_9_2_2 = False : FLAG_138_6_5_4 = False : FLAG_138_6_5_5 = False : FLAG_138_6_5_6 = False : FLAG_138_6_5_7 = False : FLAG_138_9_7 = False : FLAG_138_9_8 = False : FLAG_181_5_7_5 = False : FLAG_181_5_7_6 = False : FLAG_181_5_7_7 = False : FLAG_181_5_7_8 = False : FLAG_181_8_2_1 = False : FLAG_181_8_2_2 = False : FLAG_181_8_7 = False : FLAG_181_8_8 = False

        Try
            ' Everything except the document number is concatenated into the EXECUTE text. Empty
            ' optional dates become NULL, check boxes become '*' or NULL, quotes in KODD and VALP
            ' are doubled, each bln..._HANDE field becomes 1 or 0, and every RC_ argument starts
            ' at 0. IIf evaluates both branches, so FormatDateForSQL also runs on empty text.
            ' @PR_N_RAZDEL_VBK is '2' only when the trimmed section box reads exactly III.II,
            ' otherwise '1'. @PRIZ_138 is fixed at '2'.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_CHECK_VIOLATIONS  @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString() & ",  @RESIDENT_ID   = " & _resident_id.ToString _
                                         & ",  @PS_ID         = " & _ps_id.ToString _
                                         & ", @PD_ID         = " & PD_ID _
                                         & ", @SPR_ID        = @SPR_ID_VALUE" _
                                         & ", @NPP_ORIGINAL  = " & NPP_ORIGINAL _
                                         & ", @DECADE        = " & DefCurrentDecade().ToString _
                        & ", @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) _
                        & ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)) & "," _
                        & " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim)) & "," _
                        & " @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & "," _
                        & " @KODD          = '" & cmbKODD.Text.Trim.Replace("'", "''") & "'," _
                        & " @DIRECTION     = NULL" _
                        & " , " _
                        & " @TYPE_DR_PS    = " & TypeDR_Ps _
                        & " , " _
                        & " @TYPE          = NULL" _
                        & " , " _
                        & " @KOR           = " & IIf(chkKOR.Checked, "'*'", "NULL") & "," _
                        & " @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim$(tbN_GTD.Text)) & "'").ToString() & "," _
                        & " @PR_911        = " & IIf(Not chkPR_911.Checked, "NULL", "'*'").ToString() & "," _
                        & " @PR_134        = " & IIf(Not chkPR_134.Checked, "NULL", "'*'").ToString() & "," _
                        & " @PRIZ_POST     = " & PRIZ_POST _
                        & " , " _
                        & " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," _
                        & " @PRIZ_138      = '2'" & "," _
                        & " @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & "," _
                        & " @VALP          = '" & cmbVALP.Text.Trim.Replace("'", "''") & "'," _
                        & " @D_PRED_STAT   = NULL, " _
                        & " @PR_NOT_CALC   = " & IIf(Not chkPR_NOT_CALC.Checked, "NULL", "'*'").ToString() & "," _
                        & " @PR_N_RAZDEL_VBK  = " & IIf(tbPR_N_RAZDEL_VBK.Text.Trim = "III.II", "'2'", "'1'").ToString() & "," _
                        & " @FLAG_138_9_1_2 = " & IIf(bln138_9_1_2_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_9_2_1 = " & IIf(bln138_9_2_1_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_9_2_2 = " & IIf(bln138_9_2_2_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_6_5_4 = " & IIf(bln138_6_5_4_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_6_5_5 = " & IIf(bln138_6_5_5_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_6_5_6 = " & IIf(bln138_6_5_6_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_6_5_7 = " & IIf(bln138_6_5_7_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_9_7   = " & IIf(bln138_9_7_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_138_9_8   = " & IIf(bln138_9_8_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_5_7_5 = " & IIf(bln181_5_7_5_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_5_7_6 = " & IIf(bln181_5_7_6_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_5_7_7 = " & IIf(bln181_5_7_7_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_5_7_8 = " & IIf(bln181_5_7_8_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_8_2_1 = " & IIf(bln181_8_2_1_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_8_2_2 = " & IIf(bln181_8_2_2_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_8_7   = " & IIf(bln181_8_7_HANDE, "1", "0") _
                        & ", " _
                        & " @FLAG_181_8_8   = " & IIf(bln181_8_8_HANDE, "1", "0") _
                        & ", " _
                        & " @RC_181_5_7_5   = 0" _
                        & ", " _
                        & " @RC_181_5_7_6   = 0" _
                        & ", " _
                        & " @RC_181_5_7_7   = 0" _
                        & ", " _
                        & " @RC_181_5_7_8   = 0" _
                        & ", " _
                        & " @RC_181_8_2_1   = 0" _
                        & ", " _
                        & " @RC_181_8_2_2   = 0" _
                        & ", " _
                        & " @RC_181_8_7     = 0" _
                        & ", " _
                        & " @RC_181_8_8     = 0" _
                        & ", " _
                        & " @RC_138_9_1_2  = 0" _
                        & ", " _
                        & " @RC_138_9_2_1  = 0" _
                        & ", " _
                        & " @RC_138_9_2_2  = 0" _
                        & ", " _
                        & " @RC_138_6_5_4  = 0" _
                        & ", " _
                        & " @RC_138_6_5_5  = 0" _
                        & ", " _
                        & " @RC_138_6_5_6  = 0" _
                        & ", " _
                        & " @RC_138_6_5_7  = 0" _
                        & ", " _
                        & " @RC_138_9_7    = 0" _
                        & ", " _
                        & " @RC_138_9_8     = 0", gConString)
            ' The program-wide timeout covers the whole procedure call, not just the connection.
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The only bound parameter: the trimmed text of tbNumberSpravki is sent as a string
            ' value for @SPR_ID_VALUE instead of being concatenated.
            da.SelectCommand.Parameters.AddWithValue("@SPR_ID_VALUE", tbNumberSpravki.Text.Trim)
            ' Clearing first keeps rows from a previous check out of DS_VIOLATIONS, which still
            ' holds this call's result after the method returns.
            DS_VIOLATIONS.Clear()
            ' Fill loads each result set the procedure returns as a separate table. The codes are
            ' read from the second one, Tables(1), which must have at least one row; otherwise the
            ' lookups below throw and end in the Catch.
            da.Fill(DS_VIOLATIONS)
            ' Each RC_ column is decoded the same way: DBNull is skipped and the value is compared
            ' as text. 10 raises the matching FLAG_ field, 30 sets flgWasMistakes, and any other
            ' value, such as 0, leaves both untouched. For example RC_181_5_7_5 = 10 sets
            ' FLAG_181_5_7_5, which later opens the list.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5")) Then
                ' ToString lets the Case labels match numeric and text columns alike; a numeric 10
                ' becomes "10".
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_5_7_5 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        ' Code 30 only records the problem; the remaining rules are still decoded,
                        ' so one missing norm does not hide violations found by other rules.
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_5_7_6 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_5_7_7 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_5_7_8 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_1")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_1").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_8_2_1 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_2")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_2").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_8_2_2 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_7")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_7").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_8_7 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_8")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_8").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_181_8_8 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            ' The 138 rules use the same decoding as the 181 rules above. A column missing from
            ' the result table throws and aborts the whole check, including the rules not yet
            ' read.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_1_2")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_1_2").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_9_1_2 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_1")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_1").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_9_2_1 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_2")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_2").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_9_2_2 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_4")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_4").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_6_5_4 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_5")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_5").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_6_5_5 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_6")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_6").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_6_5_6 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_7")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_7").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_6_5_7 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_7")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_7").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_9_7 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_8")) Then
                rc1 = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_8").ToString
                Select Case rc1
                    Case "10" ' есть Нарушение
                        FLAG_138_9_8 = True
                    Case "30" ' НЕТ НОРМ В Перечне норм нормативных правовых актов 
                        flgWasMistakes = True
                End Select
            End If

            ' Shown before the list dialog, so one run can report both a missing norm and real
            ' violations. This message alone does not change the return value.
            If flgWasMistakes Then
                MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                         "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                         "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                         "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If
            ' Any single raised flag from either group is enough to open the list; with none
            ' raised, the method returns 0 without showing anything.
            If (FLAG_181_5_7_5 = True Or _
                FLAG_181_5_7_6 = True Or _
                FLAG_181_5_7_7 = True Or _
                FLAG_181_5_7_8 = True Or _
                FLAG_181_8_2_1 = True Or _
                FLAG_181_8_2_2 = True Or _
                FLAG_181_8_7 = True Or _
                FLAG_181_8_8 = True _
                Or _
                FLAG_138_9_1_2 = True Or _
                FLAG_138_9_2_1 = True Or _
                FLAG_138_9_2_2 = True Or _
                FLAG_138_6_5_4 = True Or _
                FLAG_138_6_5_5 = True Or _
                FLAG_138_6_5_6 = True Or _
                FLAG_138_6_5_7 = True Or _
                FLAG_138_9_7 = True Or _
                FLAG_138_9_8 = True) Then
                ' A new dialog is created per call and disposed right after ShowDialog returns,
                ' because forms shown modally are not disposed automatically when closed.
                With New FrmListViolations_SPR_CONFIRM
                    .NameFormFrom = Me.Name
                    ' The dialog's DialogResult becomes the Integer result through implicit
                    ' conversion.
                    CheckSPR_CONFIRMViolations = .ShowDialog()
                    .Dispose()
                End With
            End If
        Catch ex As Exception
            ' Any failure lands here, including a missing result table, row or column. The message
            ' carries ex.ToString with the stack trace, and the function returns 0, the same value
            ' as a clean check.
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_VIOLATIONS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Closes the shared connection on every path, including after an exception or after
            ' the dialog.
            gConString.Close()
        End Try
    End Function

End Class 'FrmSPR_CONFIRMD_181I
