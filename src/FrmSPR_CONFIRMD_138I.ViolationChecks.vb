' Checks the confirmation document on screen for violations by calling
' SPR_CONFIRM_CHECK_VIOLATIONS with the values in the form's fields, and fills DS_VIOLATIONS with
' what the procedure returns. The second result table holds one RC_ code for each of the 17 norms.
' Code 10 raises the matching FLAG_ field, and code 30 marks the norm as missing from the list of
' norms. Once all the codes are read, a single error message reports any missing norm. If any flag
' is set, a FrmListViolations_SPR_CONFIRM dialog opens and its result becomes the return value.
' The bln..._HANDE fields only go in as inputs, while the FLAG_ fields are the outputs, and
' DS_VIOLATIONS is the same dataset that ViolationAdd later reads rows from.
Imports BCCAS.Service
Imports ClosedXML.Excel
Imports BCCAS.BLL
Imports BCCAS.Data
Imports BCCAS

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

#Region "Процедуры"
    ''' <summary>
    ''' ПРОВЕРКА НАРУШЕНИЙ
    ''' </summary>
    Private Function CheckSPR_CONFIRMViolations(ByVal NPP_ORIGINAL As String, ByVal PD_ID As String, ByVal PRIZ_POST As String) As Integer
        ' The command text mixes values pasted in as literals with four named parameters that are
        ' added after the adapter is built.
        Dim sSQL As String

        ' This is never reassigned, so the unquoted word NULL is spliced in and the procedure
        ' receives SQL NULL for TYPE_DR_PS.
        Dim TYPE_DR_PS As String = "NULL"

        ' Gathers code 30 from every norm so that one message is shown at the end instead of one
        ' for each norm.
        Dim CheckNornNP As Boolean = False


        ' This stays 0 unless the dialog is shown, so the caller gets 0 when nothing is flagged
        ' and also when an exception is caught before the dialog opens.
        CheckSPR_CONFIRMViolations = 0

        ' Each of the 17 output flags starts False, so a flag left over from an earlier call
        ' cannot open the dialog again on its own.
        FLAG_138_9_1_2 = False
        FLAG_138_9_2_1 = False
        FLAG_138_9_2_2 = False
        FLAG_138_6_5_4 = False
        FLAG_138_6_5_5 = False
        FLAG_138_6_5_6 = False
        FLAG_138_6_5_7 = False
        FLAG_138_9_7 = False
        FLAG_138_9_8 = False

        FLAG_181_5_7_5 = False
        FLAG_181_5_7_6 = False
        FLAG_181_5_7_7 = False
        FLAG_181_5_7_8 = False
        FLAG_181_8_2_1 = False
        FLAG_181_8_2_2 = False
        FLAG_181_8_7 = False
        FLAG_181_8_8 = False

        ' The adapter is used for a single Fill. The data it returns goes into the form-level
        ' DS_VIOLATIONS.
        Dim daCurrent As SqlClient.SqlDataAdapter

        Try
            ' PD_ID, NPP_ORIGINAL and PRIZ_POST are pasted in as they are, so the caller must pass
            ' text that already reads as a SQL value. Empty optional dates become an unquoted
            ' NULL. D_PRED and D_DOC have no empty check and always go through FormatDateForSQL.
            ' Each checkbox sends '*' when checked and NULL when not. PR_N_RAZDEL_VBK sends '2'
            ' only when the trimmed field reads exactly "III.II", and '1' otherwise. Every RC_
            ' argument goes in as 0, and the real codes come back in the result set.
            sSQL = "EXECUTE SPR_CONFIRM_CHECK_VIOLATIONS " & _
                   " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & _
                   ",  @RESIDENT_ID   = " & _resident_id.ToString & _
                   ",  @PS_ID         = " & _ps_id.ToString & _
                   ", @PD_ID         = " & PD_ID & _
                   ", @SPR_ID        = @SPR_ID" & _
                   ", @NPP_ORIGINAL  = " & NPP_ORIGINAL & _
                   ", @DECADE        = " & VK.DefCurrentDecade().ToString & _
                   ", @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim()) & _
                   ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim())) & "," & _
                   " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim())) & "," & _
                   " @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim()) & "," & _
                   " @KODD          = @KODD," & _
                   " @DIRECTION     = NULL" & _
                   " , " & " @TYPE_DR_PS    = " & TYPE_DR_PS & _
                   " , " & " @TYPE          = NULL" & _
                   " , " & " @KOR           = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString() & "," & _
                   " @N_GTD         = @N_GTD," & _
                   " @PR_911        = " & IIf(Me.chkPR_911.Checked = False, "NULL", "'*'").ToString() & "," & _
                   " @PR_134        = " & IIf(Me.chkPR_134.Checked = False, "NULL", "'*'").ToString() & "," & _
                   " @PRIZ_POST     = " & PRIZ_POST & _
                   " , " & " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim())).ToString() & "," & _
                   " @PRIZ_138      = '1'" & "," & _
                   " @SUMP          = " & FormatSumForSQL(Me.tbSUMP.Text.Trim()) & "," & _
                   " @VALP          = @VALP," & _
                   " @D_PRED_STAT   = " & IIf(tbD_PRED_STAT.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_PRED_STAT.Text.Trim())) & ", " & _
                   " @PR_NOT_CALC   = " & IIf(Me.chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString() & "," & _
                   " @PR_N_RAZDEL_VBK  = " & IIf(Me.tbPR_N_RAZDEL_VBK.Text.Trim = "III.II", "'2'", "'1'").ToString() & "," & _
                   " @FLAG_138_9_1_2 = " & IIf(bln138_9_1_2_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_9_2_1 = " & IIf(bln138_9_2_1_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_9_2_2 = " & IIf(bln138_9_2_2_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_6_5_4 = " & IIf(bln138_6_5_4_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_6_5_5 = " & IIf(bln138_6_5_5_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_6_5_6 = " & IIf(bln138_6_5_6_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_6_5_7 = " & IIf(bln138_6_5_7_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_9_7   = " & IIf(bln138_9_7_HANDE, "1", "0") & ", " & _
                   " @FLAG_138_9_8   = " & IIf(bln138_9_8_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_5_7_5 = " & IIf(bln181_5_7_5_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_5_7_6 = " & IIf(bln181_5_7_6_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_5_7_7 = " & IIf(bln181_5_7_7_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_5_7_8 = " & IIf(bln181_5_7_8_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_8_2_1 = " & IIf(bln181_8_2_1_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_8_2_2 = " & IIf(bln181_8_2_2_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_8_7   = " & IIf(bln181_8_7_HANDE, "1", "0") & ", " & _
                   " @FLAG_181_8_8   = " & IIf(bln181_8_8_HANDE, "1", "0") & ", " & _
                   " @RC_181_5_7_5   = " & "0" & _
                   ", " & " @RC_181_5_7_6   = " & "0" & _
                   ", " & " @RC_181_5_7_7   = " & "0" & _
                   ", " & " @RC_181_5_7_8   = " & "0" & _
                   ", " & " @RC_181_8_2_1   = " & "0" & _
                   ", " & " @RC_181_8_2_2   = " & "0" & _
                   ", " & " @RC_181_8_7     = " & "0" & _
                   ", " & " @RC_181_8_8     = " & "0" & _
                   ", " & " @RC_138_9_1_2  = " & "0" & _
                   ", " & " @RC_138_9_2_1  = " & "0" & _
                   ", " & " @RC_138_9_2_2  = " & "0" & _
                   ", " & " @RC_138_6_5_4  = " & "0" & _
                   ", " & " @RC_138_6_5_5  = " & "0" & _
                   ", " & " @RC_138_6_5_6  = " & "0" & _
                   ", " & " @RC_138_6_5_7  = " & "0" & _
                   ", " & " @RC_138_9_7    = " & "0" & _
                   ", " & " @RC_138_9_8    = " & "0"


            ' Holds each code as text. The Select compares it with the strings "10" and "30", so
            ' any other code leaves both the flag and CheckNornNP unchanged.
            Dim sCheckNornNP As String
            daCurrent = New SqlClient.SqlDataAdapter(sSQL, gConString)
            ' The timeout comes from gCommandTimeout and is converted with CInt, because
            ' CommandTimeout takes an Integer.
            daCurrent.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            With daCurrent.SelectCommand.Parameters
                ' The number uses the invariant culture and allows only a leading sign and a
                ' decimal point. For example, "-12.5" parses, but "1,5" or "1 234" throws a
                ' FormatException, which ends up in the Catch below.
                .AddWithValue("@SPR_ID", Decimal.Parse(Me.tbNumberSpravki.Text.Trim(), System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture))
                .AddWithValue("@KODD", cmbKODD.Text.Trim())
                ' An empty customs number goes as DBNull. CObj on both branches gives If a common
                ' Object type.
                .AddWithValue("@N_GTD", If(Me.tbN_GTD.Text.Trim().Length = 0, CObj(DBNull.Value), CObj(Trim(Me.tbN_GTD.Text))))
                .AddWithValue("@VALP", Me.cmbVALP.Text.Trim())
            End With
            ' Clearing first means rows from an earlier check do not mix with this one. Fill then
            ' loads the result sets in order, as Tables(0), Tables(1) and so on. The code below
            ' expects at least two result sets with a row in Tables(1); otherwise the indexing
            ' throws and the Catch takes over.
            DS_VIOLATIONS.Clear()
            daCurrent.Fill(DS_VIOLATIONS)


            'Если одна или несколько норм нормативного правового акта не найдена - выводим сообщение об ошибке
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_5")) Then

                ' A DBNull code is skipped by the check above. Worked example: when RC_181_5_7_5
                ' is 10, FLAG_181_5_7_5 becomes True; when it is 30, only CheckNornNP is set. The
                ' same pattern repeats for each norm that follows.
                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_5").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_5_7_5 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_6")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_6").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_5_7_6 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_7")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_7").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_5_7_7 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_8")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_8").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_5_7_8 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_2_1")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_2_1").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_8_2_1 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_2_2")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_2_2").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_8_2_2 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_7")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_7").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_8_7 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_8")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_8_8").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_181_8_8 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            ' The blocks for the norms of act 138 follow the same steps as those for act 181, each
            ' one reading its own RC_ column.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_1_2")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_1_2").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_9_1_2 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_2_1")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_2_1").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_9_2_1 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_2_2")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_2_2").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_9_2_2 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_4")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_4").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_6_5_4 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_5")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_5").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_6_5_5 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If


            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_6")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_6").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_6_5_6 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_7")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_7").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_6_5_7 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_7")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_7").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_9_7 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_8")) Then

                sCheckNornNP = DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_9_8").ToString()

                Select Case sCheckNornNP

                    Case "10"
                        FLAG_138_9_8 = True
                    Case "30"
                        CheckNornNP = True

                End Select
            End If


            ' The message does not stop the check, so flags raised in the same call can still open
            ' the violation list below.
            If CheckNornNP = True Then
                Common.MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf & _
                                "выбранных в Настройке выявления нарушений -" & vbCrLf & _
                                "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf & _
                                "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf & _
                                "Обратитесь к администраторам системы или разработчикам для " & vbCrLf & _
                                "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If


            ' Or, unlike OrElse, evaluates every operand. Here that has no side effect, since each
            ' operand is only a field read.
            If FLAG_181_5_7_5 = True Or FLAG_181_5_7_6 = True Or FLAG_181_5_7_7 = True Or FLAG_181_5_7_8 = True Or FLAG_181_8_2_1 = True Or FLAG_181_8_2_2 = True Or FLAG_181_8_7 = True Or FLAG_181_8_8 = True Or _
               FLAG_138_9_1_2 = True Or FLAG_138_9_2_1 = True Or FLAG_138_9_2_2 = True Or FLAG_138_6_5_4 = True Or FLAG_138_6_5_5 = True Or FLAG_138_6_5_6 = True Or FLAG_138_6_5_7 = True Or FLAG_138_9_7 = True Or FLAG_138_9_8 = True Then

                With New FrmListViolations_SPR_CONFIRM
                    ' Hands the dialog the name of this form as NameFormFrom.
                    .NameFormFrom = Me.Name
                    ' ShowDialog returns a DialogResult, and its numeric value becomes the return
                    ' value: for example, OK gives 1 and Cancel gives 2.
                    CheckSPR_CONFIRMViolations = .ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' released here.
                    .Dispose()
                End With
            End If
        Catch ex As Exception
            ' The message carries the full exception text, and the return value stays at whatever
            ' was set before the failure, usually 0.
            Common.MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_VIOLATIONS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Runs after success and after the Catch alike, and closes the shared gConString
            ' before the function returns.
            gConString.Close()
        End Try

    End Function

#End Region

End Class
