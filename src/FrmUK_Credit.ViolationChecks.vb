' Runs the server-side violation check for the current resident and agreement, and lets the user
' review any findings in a modal list. CheckViolations takes dates from the text boxes and from
' the last two rows of gridPerevod, and takes the manual switches from [GLOBAL]. It then calls
' PS_CHECK_VIOLATIONS, which fills DS_VIOLATIONS with two tables: the first is the list of found
' violations that ViolationAdd later walks, and the second holds one RC code per legal norm. Each
' code can raise one of the form's FLAG_ fields or the error flag. The return value is the list
' dialog's result, 0 when nothing was found, or Abort on an exception.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

#Region "Выявление нарушений"

    ''' <summary>
    ''' Выявленвание нарушений
    ''' </summary>
    ''' <param name="sPS_ID">ИД платежного соглашения</param>
    Private Function CheckViolations(Optional ByVal sPS_ID As String = "NULL") As Integer
        ' Set when any RC code is 30. The error message is then shown once, after all codes have
        ' been read.
        Dim bFlagError As Boolean

        ' 0 stays the result when no flag becomes True. It equals DialogResult.None, so the caller
        ' can tell that no dialog was shown.
        CheckViolations = 0
        bFlagError = False

        ' The form-level flags are reset on each run, so only codes from this call can raise them
        ' and open the list dialog.
        FLAG_138_6_12_1 = False
        FLAG_138_6_12_4 = False
        FLAG_138_14_2 = False
        FLAG_181_5_7_1 = False
        FLAG_181_5_7_2 = False
        FLAG_181_5_7_3 = False
        FLAG_181_5_7_5 = False
        FLAG_181_5_7_6 = False
        FLAG_181_5_7_7 = False
        FLAG_181_5_7_8 = False
        FLAG_181_5_10 = False
        FLAG_181_10_2_5 = False
        FLAG_181_12_1 = False

        Try
            ' These stay empty when gridPerevod has too few rows. In that case O_CLOSE is sent as
            ' NULL.
            Dim sDATE_OFORM_PEREVOD As String = ""
            Dim sDATE_CLOSE As String = ""
            Dim stDatePeredStatus As String = ""

            ' The last grid row supplies D_OFORM_PEREVOD. With three rows, index 2 gives
            ' D_OFORM_PEREVOD and index 1 gives D_CLOSE and O_CLOSE. With one row, only
            ' D_OFORM_PEREVOD is set.
            If gridPerevod.RowCount > 0 Then
                Dim row As DataGridViewRow = gridPerevod.Rows(gridPerevod.RowCount - 1)

                sDATE_OFORM_PEREVOD = If(row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Length > 0, row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString, "")
            End If

            ' The second-to-last row supplies D_CLOSE and O_CLOSE, so a grid with a single row
            ' leaves both empty.
            If gridPerevod.RowCount > 1 Then
                Dim row As DataGridViewRow = gridPerevod.Rows(gridPerevod.RowCount - 2)

                sDATE_CLOSE = If(row.Cells("D_CLOSE").FormattedValue.ToString.Length > 0, row.Cells("D_CLOSE").FormattedValue.ToString, "")

                ' stDatePeredStatus holds the O_CLOSE text. It is later sent quoted as text, not
                ' as a date.
                stDatePeredStatus = If(row.Cells("O_CLOSE").FormattedValue.ToString.Length > 0, row.Cells("O_CLOSE").FormattedValue.ToString, "")
            End If

            ' Parameters are spliced into the EXECUTE text. sPS_ID goes in unquoted, so it must be
            ' numeric text or the default NULL. Optional text boxes become NULL when empty, but
            ' D_PS from tbD_UK is always formatted. Each [GLOBAL] switch becomes 1 or 0, whether
            ' through Convert.ToInt16 (True gives 1) or IIf. PRIZ_138 is fixed at '2'. The RC_
            ' parameters are sent as 0 because the codes come back in a result set.
            Dim da As New SqlDataAdapter("EXECUTE PS_CHECK_VIOLATIONS " _
                                         & " @BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString _
                                         & ",  @RESIDENT_ID   = " & _resident_id.ToString _
                                         & ",  @PS_ID         = " & sPS_ID _
                                         & ",  @N_PS_DR       = " & IIf(Len(FormatApostropheForSQL(Trim(Me.tbN_PS_DR.Text))) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(Me.tbN_PS_DR.Text)) & "'") _
                                         & ", " & " @D_CLOSE_DR    = " & IIf(Len(tbD_CLOSE_DR.Text.Trim) = 0, "NULL", FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)) _
                                         & ", " & " @DECADE        = " & VK.DefCurrentDecade.ToString _
                                         & "," & " @PRIZ_138      = '2'," _
                                         & " @D_PS          = " & FormatDateForSQL(tbD_UK.Text.Trim) _
                                         & "," & " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)) _
                                         & ", " & " @D_UPOLNOMR1   = " & IIf(tbDatePodpisiR1.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDatePodpisiR1.Text.Trim)) _
                                         & ", " & " @DOG_ID        = " & _dog_id.ToString _
                                         & "," & " @DOG_NPP       = " & _dog_npp.ToString _
                                         & "," & " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim())).ToString() _
                                         & "," & " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim())).ToString() _
                                         & "," & " @D_OFORM_PEREVOD    = " & FormatDateForSQL(sDATE_OFORM_PEREVOD) _
                                         & "," & " @D_CLOSE            = " & FormatDateForSQL(sDATE_CLOSE) _
                                         & "," & " @O_CLOSE            = " & IIf(stDatePeredStatus.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(stDatePeredStatus.Trim) & "'") _
                                         & "," & " @FLAG_138_6_12_1    = " & Convert.ToInt16([GLOBAL].bln138_6_12_1_HANDE) _
                                         & ", " & " @FLAG_138_6_12_4    = " & Convert.ToInt16([GLOBAL].bln138_6_12_4_HANDE) _
                                         & ", " & " @FLAG_138_14_2      = " & Convert.ToInt16([GLOBAL].bln138_14_2_HANDE) _
                                         & ", " & " @FLAG_181_5_7_1     = " & IIf([GLOBAL].bln181_5_7_1_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_2     = " & IIf([GLOBAL].bln181_5_7_2_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_3     = " & IIf([GLOBAL].bln181_5_7_3_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_1_OPL     = " & IIf([GLOBAL].bln181_5_7_1_OPL_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_1_SPR     = " & IIf([GLOBAL].bln181_5_7_1_SPR_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_2_OPL     = " & IIf([GLOBAL].bln181_5_7_2_OPL_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_2_SPR     = " & IIf([GLOBAL].bln181_5_7_2_SPR_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_3_OPL     = " & IIf([GLOBAL].bln181_5_7_3_OPL_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_3_SPR     = " & IIf([GLOBAL].bln181_5_7_3_SPR_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_5     = " & IIf([GLOBAL].bln181_5_7_5_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_6     = " & IIf([GLOBAL].bln181_5_7_6_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_7     = " & IIf([GLOBAL].bln181_5_7_7_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_7_8     = " & IIf([GLOBAL].bln181_5_7_8_HANDE = True, "1", "0") _
                                         & ", " & " @FLAG_181_5_10      = " & Convert.ToInt16([GLOBAL].bln181_5_10_HANDE) _
                                         & ", " & " @FLAG_181_10_2_5    = " & Convert.ToInt16([GLOBAL].bln181_10_2_5_HANDE) _
                                         & ", " & " @FLAG_181_12_1      = " & Convert.ToInt16([GLOBAL].bln181_12_1_HANDE) _
                                         & ", " & " @FLAG_181_10_2_5_SPR = " & Convert.ToInt16([GLOBAL].bln181_10_2_5_SPR_HANDE) _
                                         & ", " & " @FLAG_181_10_2_5_OPL = " & Convert.ToInt16([GLOBAL].bln181_10_2_5_OPL_HANDE) _
                                         & ", " & " @RC_181_5_7_2   = 0" _
                                         & ", " & " @RC_181_5_7_1   = 0" _
                                         & ", " & " @RC_181_5_7_3   = 0" _
                                         & ", " & " @RC_181_5_7_5   = 0" _
                                         & ", " & " @RC_181_5_7_6   = 0" _
                                         & ", " & " @RC_181_5_7_7   = 0" _
                                         & ", " & " @RC_181_5_7_8   = 0" _
                                         & ", " & " @RC_181_5_10    = 0" _
                                         & ", " & " @RC_181_10_2_5  = 0" _
                                         & ", " & " @RC_181_12_1    = 0" _
                                         & ", " & " @RC_138_6_12_1  = 0" _
                                         & ", " & " @RC_138_6_12_4  = 0" _
                                         & ", " & " @RC_138_14_2    = 0", gConString)

            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' Clear empties every table in the set. Without it, Fill would append, so old rows
            ' would reach ViolationAdd and Tables(1).Rows(0) would hold the codes of an earlier
            ' check.
            DS_VIOLATIONS.Clear()
            ' Fill maps the procedure's result sets to Tables(0) and Tables(1). If the second set
            ' is missing or empty, the reads below throw and the method returns Abort.
            da.Fill(DS_VIOLATIONS)

            ' Every RC column follows one rule: DBNull is skipped, 10 raises the matching flag, 30
            ' sets bFlagError, and any other value is ignored. The value is compared as text, so a
            ' numeric 10 matches "10".
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_1").ToString
                    Case "10"
                        FLAG_181_5_7_1 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_2").ToString
                    Case "10"
                        FLAG_181_5_7_2 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            ' The _OPL and _SPR switches sent for 181_5_7_1 to 181_5_7_3 get no codes of their
            ' own. Each of these norms returns a single RC.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_3").ToString
                    Case "10"
                        FLAG_181_5_7_3 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5").ToString
                    Case "10"
                        FLAG_181_5_7_5 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6").ToString
                    Case "10"
                        FLAG_181_5_7_6 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7").ToString
                    Case "10"
                        FLAG_181_5_7_7 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8").ToString
                    Case "10"
                        FLAG_181_5_7_8 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_10")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_10").ToString
                    Case "10"
                        FLAG_181_5_10 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            ' The _SPR and _OPL switches sent for this norm also share this one code.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_2_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_2_5").ToString
                    Case "10"
                        FLAG_181_10_2_5 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_12_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_12_1").ToString
                    Case "10"
                        FLAG_181_12_1 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            ' The 138 norms use the same 10 and 30 codes as the 181 norms. Their flags were reset
            ' at the top as well.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1").ToString
                    Case "10"
                        FLAG_138_6_12_1 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4").ToString
                    Case "10"
                        FLAG_138_6_12_4 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2").ToString
                    Case "10"
                        FLAG_138_14_2 = True
                    Case "30"
                        bFlagError = True
                End Select
            End If


            ' Shown once, whether one code or several returned 30. The method still goes on to
            ' open the list if other codes returned 10.
            If bFlagError = True Then
                MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The list dialog opens only if at least one code returned 10. If the codes were only
            ' 30 or other values, the method returns 0 after the error message.
            If FLAG_181_5_7_1 Or _
                FLAG_181_5_7_2 Or _
                FLAG_181_5_7_3 Or _
                FLAG_181_5_7_5 Or _
                FLAG_181_5_7_6 Or _
                FLAG_181_5_7_7 Or _
                FLAG_181_5_7_8 Or _
                FLAG_181_5_10 Or _
                FLAG_181_10_2_5 Or _
                FLAG_181_12_1 Or FLAG_138_6_12_1 Or FLAG_138_6_12_4 Or FLAG_138_14_2 Then

                Dim frm As New FrmListViolations_PS With {.NameFormFrom = Me.Name}
                ' The DialogResult becomes the return value as its Integer value, for example 1
                ' for OK and 2 for Cancel.
                CheckViolations = frm.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                frm.Dispose()
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." & vbNewLine & _
            ex.ToString, Me.Text)
            ' Abort (3) lets the caller tell a failed check apart from 0, which means no
            ' violations were found.
            CheckViolations = DialogResult.Abort
        Finally
            ' Closes the shared gConString on every path.
            gConString.Close()
        End Try
    End Function

#End Region
End Class
