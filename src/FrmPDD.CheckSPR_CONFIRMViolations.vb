' Runs the server-side violation check for the confirming document on the form, and turns the
' procedure's per-rule return codes into form-level flags. CheckSPR_CONFIRMViolations first clears
' all seventeen FLAG_ fields. It then builds one EXECUTE statement from the form's controls and
' the matching bln..._HANDE fields, and fills DS_VIOLATIONS from it. Next it reads one RC_ column
' per rule from the first row of the second result table, sets the matching flag for code "10" and
' records code "30" as a list error. When any flag ends up set, it opens the violations list
' modally and returns that dialog's result. Otherwise it returns 0.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.BDTransfer
Imports System.Data.SqlClient
Imports ClosedXML
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Web
Imports System.Math

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NPP_ORIGINAL, PD_ID and PRIZ_POST are pasted into the SQL text exactly as given. The caller
    ''' must therefore pass them already in SQL literal form, such as a number or NULL.
    ''' </summary>
    Private Function CheckSPR_CONFIRMViolations(ByVal NPP_ORIGINAL As String,
                                                ByVal PD_ID As String,
                                                ByVal PRIZ_POST As String) As Integer

        ' Tracks whether any rule came back with code "30". This only decides whether the single
        ' error message is shown, and it does not stop the dialog from opening.
        Dim errCONT As Boolean = False
        ' The result stays 0 unless the violations dialog is shown. 0 is the numeric value of
        ' DialogResult.None.
        CheckSPR_CONFIRMViolations = 0

        ' The flags are form-level and stay set after the call returns. They are reset here so
        ' that results from an earlier check cannot carry over when a rule now returns NULL or
        ' another code.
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

        Try

            ' Only @SPR_ID goes in as a real parameter. Every other value is written into the
            ' text. The KODD and VALP texts have their apostrophes doubled, dates go through
            ' FormatDateForSQL or become NULL when the box is empty, and checkboxes become '*' or
            ' NULL. D_DOC has no NULL branch, so tbD_DOC must hold a date. PRIZ_138 is the
            ' selected index in quotes, which gives '-1' when nothing is selected. PR_N_RAZDEL_VBK
            ' is '2' only for the exact text "III.II", and '1' for anything else. The RC_
            ' arguments are written as literal zeros, so the results must be read from a returned
            ' result set.
            Dim sSQL As String = "EXECUTE SPR_CONFIRM_CHECK_VIOLATIONS " &
                                 " @BANK_ID" & vbTab & "      = " & Bank.ID.ToString & ", " &
                                 " @RESIDENT_ID   = " & _resident_id.ToString & ", " &
                                 " @PS_ID         = " & gCurID_PS_ID_Saved.ToString & "," &
                                 " @PD_ID         = " & PD_ID & "," &
                                 " @SPR_ID        = @SPR_ID_VALUE," &
                                 " @NPP_ORIGINAL  = " & NPP_ORIGINAL & "," &
                                 " @DECADE        = " & DefCurrentDecade.ToString & "," &
                                 " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)) & "," &
                                 " @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)) & "," &
                                 " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim)) & "," &
                                 " @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & "," &
                                 " @KODD          = '" & Replace(cmbKODD.Text.Trim, "'", "''") & "'," &
                                 " @DIRECTION     = NULL" &
                                 " , " &
                                 " @TYPE_DR_PS    = NULL" &
                                 " , " &
                                 " @TYPE          = NULL" &
                                 " , " &
                                 " @KOR           = " & IIf(Not chkKOR.Checked, "NULL", "'*'").ToString & "," &
                                 " @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_GTD.Text)) & "'").ToString & "," &
                                 " @PR_911        = " & IIf(Not chkPR_911.Checked, "NULL", "'*'").ToString & "," &
                                 " @PR_134        = " & IIf(Not chkPR_134.Checked, "NULL", "'*'").ToString & "," &
                                 " @PRIZ_POST     = " & PRIZ_POST &
                                 " , " &
                                 " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," &
                                 " @PRIZ_138      = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "'," &
                                 " @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & "," &
                                 " @VALP          = '" & Replace(cmbVALP.Text.Trim, "'", "''") & "'," &
                                 " @D_PRED_STAT   = " & IIf(tbD_PRED_STAT.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_STAT.Text.Trim)) & ", " &
                                 " @PR_NOT_CALC   = " & IIf(Not chkPR_NOT_CALC.Checked, "NULL", "'*'").ToString & "," &
                                 " @PR_N_RAZDEL_VBK  = " & IIf(tbPR_N_RAZDEL_VBK.Text.Trim = "III.II", "'2'", "'1'").ToString & "," &
                                 " @FLAG_138_9_1_2 = " & IIf(bln138_9_1_2_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_9_2_1 = " & IIf(bln138_9_2_1_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_9_2_2 = " & IIf(bln138_9_2_2_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_6_5_4 = " & IIf(bln138_6_5_4_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_6_5_5 = " & IIf(bln138_6_5_5_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_6_5_6 = " & IIf(bln138_6_5_6_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_6_5_7 = " & IIf(bln138_6_5_7_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_9_7   = " & IIf(bln138_9_7_HANDE, "1", "0") & ", " &
                                 " @FLAG_138_9_8   = " & IIf(bln138_9_8_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_5_7_5   = " & IIf(bln181_5_7_5_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_5_7_6   = " & IIf(bln181_5_7_6_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_5_7_7   = " & IIf(bln181_5_7_7_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_5_7_8   = " & IIf(bln181_5_7_8_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_8_2_1   = " & IIf(bln181_8_2_1_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_8_2_2   = " & IIf(bln181_8_2_2_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_8_7     = " & IIf(bln181_8_7_HANDE, "1", "0") & ", " &
                                 " @FLAG_181_8_8     = " & IIf(bln181_8_8_HANDE, "1", "0") & ", " &
                                 " @RC_181_5_7_5   = 0" & ", " &
                                 " @RC_181_5_7_6   = 0" & ", " &
                                 " @RC_181_5_7_7   = 0" & ", " &
                                 " @RC_181_5_7_8   = 0" & ", " &
                                 " @RC_181_8_2_1   = 0" & ", " &
                                 " @RC_181_8_2_2   = 0" & ", " &
                                 " @RC_181_8_7     = 0" & ", " &
                                 " @RC_181_8_8     = 0" & ", " &
                                 " @RC_138_9_1_2   = 0" & ", " &
                                 " @RC_138_9_2_1   = 0" & ", " &
                                 " @RC_138_9_2_2   = 0" & ", " &
                                 " @RC_138_6_5_4   = 0" & ", " &
                                 " @RC_138_6_5_5   = 0" & ", " &
                                 " @RC_138_6_5_6   = 0" & ", " &
                                 " @RC_138_6_5_7   = 0" & ", " &
                                 " @RC_138_9_7     = 0" & ", " &
                                 " @RC_138_9_8     = 0"


            ' gConString serves as the connection for the adapter. It is closed in the Finally
            ' block on every path.
            Dim dap As New SqlClient.SqlDataAdapter(sSQL, gConString)

            dap.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' An empty certificate-number box sends DBNull, so the procedure receives NULL rather
            ' than an empty string.
            dap.SelectCommand.Parameters.AddWithValue("@SPR_ID_VALUE", If(cmbNumberSpravki.Text.Trim.Length = 0, CObj(DBNull.Value), CObj(cmbNumberSpravki.Text.Trim)))
            ' Fill adds rows to tables that already exist. Without this Clear, a repeated check
            ' would add a second row, and rows from a previous run would remain in the DataSet.
            DS_VIOLATIONS.Clear()
            dap.Fill(DS_VIOLATIONS)

            ' This variable is reused for each rule in turn. Each block assigns it before
            ' comparing, so a value left from the previous rule is never tested.
            Dim strPRIZ As String = ""

            ' The codes are read from Tables(1), the second result set, row 0. If the procedure
            ' returns fewer tables or no row, this line throws and the Catch reports it. A NULL
            ' code, or any code other than "10" or "30", leaves the flag False and counts as no
            ' violation.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_5").ToString
                Select Case strPRIZ
                    ' For example, RC_181_5_7_5 = 10 sets FLAG_181_5_7_5, and that alone is enough
                    ' to open the violations dialog below.
                    Case "10"
                        FLAG_181_5_7_5 = True
                    ' Code "30" only marks the error. The flag stays False, so this rule does not
                    ' add a reason to open the dialog.
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_6").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_5_7_6 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_7").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_5_7_7 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_8").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_5_7_8 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_1")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_1").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_8_2_1 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_2")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_2_2").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_8_2_2 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_7")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_7").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_8_7 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_8")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_8_8").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_181_8_8 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            ' The 138 rules follow the same 10/30 mapping as the 181 rules above. The order of the
            ' blocks does not affect the result, because each block touches only its own flag and
            ' errCONT.
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_1_2")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_1_2").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_9_1_2 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_1")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_1").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_9_2_1 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_2")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_2_2").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_9_2_2 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_4")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_4").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_6_5_4 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_5")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_5").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_6_5_5 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_6")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_6").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_6_5_6 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_7")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_7").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_6_5_7 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_7")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_7").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_9_7 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_8")) Then
                strPRIZ = DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_9_8").ToString
                Select Case strPRIZ
                    Case "10"
                        FLAG_138_9_8 = True
                    Case "30"
                        errCONT = True
                End Select
            End If

            ' The message is shown once, however many rules returned "30", and only after all
            ' seventeen codes have been read. Flags set by other rules still open the dialog
            ' afterwards.
            If errCONT Then
                MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf &
                          "выбранных в Настройке выявления нарушений -" & vbCrLf &
                          "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf &
                          "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf &
                          "Обратитесь к администраторам системы или разработчикам для " & vbCrLf &
                          "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The dialog opens if at least one flag is True. If every code was NULL, "30" or some
            ' other value, no dialog appears and the function returns 0, even when the error
            ' message above was shown.
            If FLAG_181_5_7_5 = True Or
               FLAG_181_5_7_6 = True Or
               FLAG_181_5_7_7 = True Or
               FLAG_181_5_7_8 = True Or
               FLAG_181_8_2_1 = True Or
               FLAG_181_8_2_2 = True Or
               FLAG_181_8_7 = True Or
               FLAG_181_8_8 = True Or
               FLAG_138_9_1_2 = True Or
               FLAG_138_9_2_1 = True Or
               FLAG_138_9_2_2 = True Or
               FLAG_138_6_5_4 = True Or
               FLAG_138_6_5_5 = True Or
               FLAG_138_6_5_6 = True Or
               FLAG_138_6_5_7 = True Or
               FLAG_138_9_7 = True Or
               FLAG_138_9_8 = True Then
                ' The Using block disposes the modal form once ShowDialog returns. The form is
                ' created new on each call, so it carries no state from earlier checks.
                Using FrmResult As New FrmListViolations_SPR_CONFIRM
                    ' Passes this form's Name to the dialog before it is shown. The dialog can
                    ' only read the property if it is set before ShowDialog.
                    FrmResult.NameFormFrom = Me.Name
                    ' The DialogResult the user closes the dialog with is converted to Integer and
                    ' becomes the function's result, so callers compare it against DialogResult
                    ' values.
                    CheckSPR_CONFIRMViolations = FrmResult.ShowDialog
                End Using
            End If

        Catch ex As Exception
            ' Errors in building the text, running the procedure or reading the codes all end
            ' here. The result stays 0, and flags set before the failure keep their values.
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_VIOLATIONS." & vbCrLf &
                        ex.ToString, Me.Text)
        Finally
            ' Runs after success or failure alike, so the shared connection is never left open by
            ' this check.
            gConString.Close()
        End Try

    End Function

End Class
