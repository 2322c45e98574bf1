' Runs the server-side violation check for the payment passport shown on the form and turns its
' answer into form state and a return value. Field values, the linked contract ids and the last
' transfer row from GridPerevod are built into one EXECUTE PS_CHECK_VIOLATIONS command. The result
' codes from the second result table set the three FLAG_138 fields, or a separate error flag. Any
' set flag opens the violations list dialog, and that dialog's result is what CheckViolations
' returns.
Imports BCCAS.Current
Imports BCCAS.Data

Partial Public Class FrmPS_Contract_138I
    Inherits Form

    Private Function CheckViolations() As Integer

        Dim FLAG_ERROR_PLAN As Boolean = False

        Dim method_result As Integer = 0

        ' The three fields are reset on every call, so a flag left from an earlier check cannot
        ' survive a run where the server no longer reports it.
        FLAG_138_6_12_1 = False
        FLAG_138_6_12_4 = False
        FLAG_138_14_2 = False

        Try

            Dim Ls_ps_id, ls_exec As String

            ' On Insert the literal NULL is sent for @PS_ID. Every other operation sends the
            ' current _ps_id.
            If _userOperation = Action.Insert Then
                Ls_ps_id = "NULL"
            Else
                Ls_ps_id = _ps_id.ToString
            End If

            Dim LDt_D_OFORM_PEREVOD As String = ""
            Dim LDt_D_CLOSE As String = ""
            Dim LS_O_CLOSE As String = ""

            ' The transfer values are read only when the grid has more than one row. The
            ' registration date comes from the first row with a non-blank PR_PS. The close date
            ' and reason come from row Count - 2; with three rows that is row 1, not the last row.
            If GridPerevod.Rows.Count > 1 Then 'Есть перевод 
                Dim LRow_Perevod As DataGridViewRow = GridPerevod.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Not String.IsNullOrWhiteSpace(Convert.ToString(r.Cells("PR_PS").Value)))
                If LRow_Perevod IsNot Nothing Then LDt_D_OFORM_PEREVOD = CType(LRow_Perevod.Cells("D_OFORM_PEREVOD").FormattedValue, String)
                LDt_D_CLOSE = GridPerevod("D_CLOSE", GridPerevod.Rows.Count - 2).FormattedValue.ToString.Trim
                LS_O_CLOSE = GridPerevod("O_CLOSE", GridPerevod.Rows.Count - 2).FormattedValue.ToString.Trim
            End If

            ' Each empty date box is sent as NULL. The three hand-setting Booleans become 0 or 1
            ' through Convert.ToInt16. The closing reason is sent as NULL when empty, otherwise
            ' quoted after FormatApostropheForSQL. The five RC parameters are all passed as 0.
            ls_exec = "EXECUTE PS_CHECK_VIOLATIONS " _
                     & " @BANK_ID	    = " & Bank.ID.ToString _
                     & ",  @RESIDENT_ID   = " & _resident_id.ToString _
                     & ",  @PS_ID         = " & Ls_ps_id _
                     & ",  @DECADE        = " & VK.DefCurrentDecade.ToString _
                     & ", @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED.Text.Trim)) & ", " _
                     & " @D_PS          = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS.Text.Trim)) & ", " _
                     & " @D_PS_MOD      = " & IIf(tbD_PS_MOD.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS_MOD.Text.Trim)) & ", " _
                     & " @D_UPOLNOMR1   = " & IIf(tbDatePodpisiR1.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDatePodpisiR1.Text.Trim)) & ", " _
                     & " @DOG_ID        = " & _dog_id.ToString & "," _
                     & " @DOG_NPP       = " & _dog_npp.ToString & "," _
                     & " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," _
                     & " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," _
                     & " @D_OFORM_PEREVOD    = " & Common.FormatDateForSQL(LDt_D_OFORM_PEREVOD) & "," _
                     & " @D_CLOSE            = " & Common.FormatDateForSQL(LDt_D_CLOSE) & "," _
                     & " @O_CLOSE            = " & IIf(LS_O_CLOSE.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(LS_O_CLOSE.Trim) & "'") & "," _
                     & " @FLAG_138_6_12_1    = " & Convert.ToInt16([GLOBAL].bln138_6_12_1_HANDE) & ", " _
                     & " @FLAG_138_6_12_4    = " & Convert.ToInt16([GLOBAL].bln138_6_12_4_HANDE) & ", " _
                     & " @FLAG_138_14_2      = " & Convert.ToInt16([GLOBAL].bln138_14_2_HANDE) & ", " _
                     & " @RC_181_5_10 = 0" & ", " _
                     & " @RC_181_12_1 = 0" & ", " _
                     & " @RC_138_6_12_1 = 0" & ", " _
                     & " @RC_138_6_12_4 = 0" & ", " _
                     & " @RC_138_14_2   = 0"

            Dim da As New SqlClient.SqlDataAdapter(ls_exec, Common.gConString)
            da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)

            ' The dataset is cleared first, so tables from a previous check cannot mix with the
            ' new result.
            Me.DS_VIOLATIONS.Clear()
            da.Fill(DS_VIOLATIONS)

            Dim ls_value_rc As String = ""

            ' Codes are read from the first row of the second table. "10" raises the matching
            ' violation flag and "30" raises the error flag. DBNull or any other code changes
            ' nothing.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1")) Then
                ls_value_rc = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1").ToString
                Select Case ls_value_rc
                    Case "10"
                        FLAG_138_6_12_1 = True
                    Case "30"
                        FLAG_ERROR_PLAN = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4")) Then
                ls_value_rc = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4").ToString
                Select Case ls_value_rc
                    Case "10"
                        FLAG_138_6_12_4 = True
                    Case "30"
                        FLAG_ERROR_PLAN = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2")) Then
                ls_value_rc = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2").ToString
                Select Case ls_value_rc
                    Case "10"
                        FLAG_138_14_2 = True
                    Case "30"
                        FLAG_ERROR_PLAN = True
                End Select
            End If

            ' The error message is shown independently of the violation flags, so both the message
            ' and the list dialog can appear in one call.
            If FLAG_ERROR_PLAN Then
                Common.MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf _
                                & "выбранных в Настройке выявления нарушений -" & vbCrLf _
                                & "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf _
                                & "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf _
                                & "Обратитесь к администраторам системы или разработчикам для " & vbCrLf _
                                & "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The dialog's DialogResult is stored as an Integer, for example OK gives 1.
            If FLAG_138_6_12_1 Or FLAG_138_6_12_4 Or FLAG_138_14_2 Then
                Using frm As New FrmListViolations_PS    'Список нарушений
                    frm.NameFormFrom = Me.Name
                    method_result = frm.ShowDialog()
                End Using
            End If

        Catch ex As Exception
            ' After an exception the method still returns method_result, which stays 0 unless the
            ' dialog had already been shown.
            Common.MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try

        ' 0 means no violation was flagged, the check failed, or the dialog returned None.
        Return method_result

    End Function

End Class
