' Runs the violation-check stored procedure for the values currently entered on this form and
' turns its result codes into the form-level rule flags. The method builds one EXECUTE batch from
' the form's controls, its arguments and the paired HANDE/SPR_HANDE booleans. It fills the shared
' DS_VIOLATIONS dataset and reads one row of RC_ codes from the second result table. A code of 10
' sets the matching FLAG_ field, and a code of 30 triggers a data-integrity message. If any flag
' ends up set, FrmListViolations_SVO_OPLATA is shown modally, and its dialog result becomes the
' return value; otherwise the method returns 0.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form



    '--- finction Check Violations for SPR_VAL_OPRD-138_I  -----------------------------------------------
    Private Function CheckSPR_VAL_OPRViolations(ByVal sDIRECTION As String, _
                                                ByVal sPS_ID As String, _
                                                ByVal sVO_ID As String, _
                                                ByVal SCHET_ID As String) As Integer
        ' Becomes True when at least one RC_ code is 30. It only decides whether the integrity
        ' message is shown; it does not change the return value or stop the remaining codes from
        ' being read.
        Dim bViolation As Boolean

        ' The default result is 0. It is kept when no rule flag is set and when an exception is
        ' caught, so callers get 0 both for "nothing to show" and for a failed check.
        CheckSPR_VAL_OPRViolations = 0
        ' Starts with no integrity problem; only a returned code of 30 can change it.
        bViolation = False

        '--- Defined Violation flag -----------------------------------
        FLAG_138_2_3 = False
        ' The FLAG_ fields are form members that outlive this call. Clearing all of them first
        ' means that only codes returned by this run can set them. The list dialog and any later
        ' code therefore never see a flag left over from an earlier check.
        FLAG_138_2_5 = False
        FLAG_138_2_6 = False
        FLAG_138_2_9 = False
        FLAG_138_3_8 = False
        FLAG_138_3_10 = False
        FLAG_138_3_11 = False
        FLAG_138_3_15 = False
        FLAG_138_6_5_1 = False
        FLAG_138_6_5_2 = False
        FLAG_138_6_5_3 = False
        FLAG_138_11_10 = False
        FLAG_138_12_5 = False
        FLAG_138_12_6 = False
        FLAG_138_16_3 = False

        ' The second group of flags is reset the same way. It must be cleared before the call,
        ' because the decoding below only ever sets flags to True and never back to False.
        FLAG_181_2_1 = False
        FLAG_181_2_20 = False
        FLAG_181_2_22 = False
        FLAG_181_2_23 = False
        FLAG_181_5_7_1 = False
        FLAG_181_5_7_2 = False
        FLAG_181_5_7_3 = False
        FLAG_181_5_7_4 = False
        FLAG_181_10_4 = False
        FLAG_181_10_5 = False
        FLAG_181_10_11 = False
        FLAG_181_10_13 = False
        FLAG_181_14_2 = False
        '-------------------------------------------------------------

        Try


            ' Bank, resident and decade are written into the text as literal values. Sums and
            ' dates go through the Common formatters. Free-text and combo values go through @p
            ' parameters. Optional fields emit NULL when their box is empty after trimming, and
            ' check boxes map to '*' when checked or NULL when not. IIf evaluates both of its
            ' branches, so each formatter also runs on an empty box and must accept empty input.
            ' @PS_ID is chosen by whether cmbPS has text, but the value sent is the sPS_ID
            ' argument. Each @FLAG_ input is 1 only when both of its booleans are True. For
            ' example, bln138_2_3_HANDE True with bln138_2_3_SPR_HANDE False sends @FLAG_138_2_3 =
            ' 0. Every @RC_ argument is seeded with 0.
            Dim s As String = "EXECUTE SPR_VAL_OPR_CHECK_VIOLATIONS " & _
                    " @BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString() & ", " & _
                    " @RESIDENT_ID   = " & _resident_id.ToString() & ", " & _
                    " @VO_ID         = @pVO_ID, " & _
                    " @PS_ID         = " & IIf(Len(Trim(cmbPS.Text)) = 0, "NULL", "@pPS_ID") & ", " & _
                    " @SCHET_ID      = @pSCHET_ID, " & _
                    " @DECADE        = " & DefCurrentDecade().ToString() & "," & _
                    " @VALP          = @pVALP, " & _
                    " @SUMP          = " & (Common.FormatSumForSQL(tbSUMP.Text.Trim())) & "," & _
                    " @DIRECTION     = @pDIRECTION, " & _
                    " @KODOP         = @pKODOP," & _
                    " @D_PRED        = " & (Common.FormatDateForSQL(tbD_PRED.Text.Trim())) & "," & _
                    " @D_PRED_BANK   = " & (IIf(tbD_PRED_BANK.Text.Trim().Length = 0, "NULL", (Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim())))).ToString & "," & _
                    " @D_SPR         = " & (Common.FormatDateForSQL(tbD_SPR.Text.Trim())) & "," & _
                    " @KOR           = " & (IIf(chkKOR.Checked = False, "NULL", "'*'")).ToString & "," & _
                    " @KODS_IN_BANK  = " & (IIf(cmbKODS_IN_BANK.Text.Trim().Length = 0, "NULL", "@pKODS_IN_BANK")).ToString & ", " & _
                    " @PRIZ_BCARD    = " & (IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'")) & ", " & _
                    " @N_DOG         = " & (IIf(tbN_DOG.Text.Trim().Length = 0, "NULL", "@pN_DOG")).ToString & "," & _
                    " @D_DOG         = " & (IIf(tbD_DOG.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_DOG.Text.Trim()))).ToString & "," & _
                    " @D_IZM_FOR_KOR = " & (IIf(tbD_IZM_FOR_KOR.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim()))).ToString & "," & _
                    " @PRIZ_138      = '1'" & ", " & _
                    " @D_SPR_DR_BANK = " & (IIf(tbD_SPR_DR_BANK.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim()))).ToString & "," & _
                    " @NPP           = @pNPP," & _
                    " @VALK          = " & (IIf(cmbVALK.Text.Trim().Length = 0, "NULL", "@pVALK")).ToString & ", " & _
                    " @SUMK          = " & (Common.FormatSumForSQL(Me.tbSUMK.Text.Trim())) & "," & _
                    " @FLAG_138_2_3  = " & (IIf(bln138_2_3_HANDE And bln138_2_3_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_2_5  = " & (IIf(bln138_2_5_HANDE And bln138_2_5_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_2_6  = " & (IIf(bln138_2_6_HANDE And bln138_2_6_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_2_9  = " & (IIf(bln138_2_9_HANDE And bln138_2_9_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_3_8  = " & (IIf(bln138_3_8_HANDE And bln138_3_8_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_3_10 = " & (IIf(bln138_3_10_HANDE And bln138_3_10_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_3_11 = " & (IIf(bln138_3_11_HANDE And bln138_3_11_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_3_15 = " & (IIf(bln138_3_15_HANDE And bln138_3_15_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_6_5_1 = " & (IIf(bln138_6_5_1_HANDE And bln138_6_5_1_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_6_5_2 = " & (IIf(bln138_6_5_2_HANDE And bln138_6_5_2_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_6_5_3 = " & (IIf(bln138_6_5_3_HANDE And bln138_6_5_3_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_11_10 = " & (IIf(bln138_11_10_HANDE And bln138_11_10_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_12_5  = " & (IIf(bln138_12_5_HANDE And bln138_12_5_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_12_6  = " & (IIf(bln138_12_6_HANDE And bln138_12_6_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_138_16_3  = " & (IIf(bln138_16_3_HANDE And bln138_16_3_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_2_1   = " & (IIf(bln181_2_1_HANDE And bln181_2_1_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_2_20  = " & (IIf(bln181_2_20_HANDE And bln181_2_20_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_2_22  = " & (IIf(bln181_2_22_HANDE And bln181_2_22_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_2_23  = " & (IIf(bln181_2_23_HANDE And bln181_2_23_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_5_7_1 = " & (IIf(bln181_5_7_1_HANDE And bln181_5_7_1_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_5_7_2 = " & (IIf(bln181_5_7_2_HANDE And bln181_5_7_2_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_5_7_3 = " & (IIf(bln181_5_7_3_HANDE And bln181_5_7_3_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_5_7_4 = " & (IIf(bln181_5_7_4_HANDE And bln181_5_7_4_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_10_4  = " & (IIf(bln181_10_4_HANDE And bln181_10_4_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_10_5  = " & (IIf(bln181_10_5_HANDE And bln181_10_5_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_10_11 = " & (IIf(bln181_10_11_HANDE And bln181_10_11_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_10_13 = " & (IIf(bln181_10_13_HANDE And bln181_10_13_SPR_HANDE, "1", "0")) & ", " & _
                    " @FLAG_181_14_2  = " & (IIf(bln181_14_2_HANDE And bln181_14_2_SPR_HANDE, "1", "0")) & ", " & _
                    " @RC_181_2_1    = 0" & ", " & _
                    " @RC_181_10_11  = 0" & ", " & _
                    " @RC_181_10_13  = 0" & ", " & _
                    " @RC_181_2_20   = 0" & ", " & _
                    " @RC_181_2_22   = 0" & ", " & _
                    " @RC_181_2_23   = 0" & ", " & _
                    " @RC_181_2_24   = 0" & ", " & _
                    " @RC_181_5_7_2  = 0" & ", " & _
                    " @RC_181_5_7_1  = 0" & ", " & _
                    " @RC_181_5_7_3  = 0" & ", " & _
                    " @RC_181_5_7_4  = 0" & ", " & _
                    " @RC_181_10_4   = 0" & ", " & _
                    " @RC_181_10_5   = 0" & ", " & _
                    " @RC_181_14_2   = 0" & ", " & _
                    " @RC_138_2_3    = 0" & ", " & _
                    " @RC_138_2_5    = 0" & ", " & _
                    " @RC_138_2_6    = 0" & ", " & _
                    " @RC_138_2_9    = 0" & ", " & _
                    " @RC_138_3_8    = 0" & ", " & _
                    " @RC_138_3_10   = 0" & ", " & _
                    " @RC_138_3_11   = 0" & ", " & _
                    " @RC_138_3_15   = 0" & ", " & _
                    " @RC_138_6_5_1  = 0" & ", " & _
                    " @RC_138_6_5_2  = 0" & ", " & _
                    " @RC_138_6_5_3  = 0" & ", " & _
                    " @RC_138_11_10  = 0" & ", " & _
                    " @RC_138_12_5   = 0" & ", " & _
                    " @RC_138_12_6   = 0" & ", " & _
                    " @RC_138_16_3   = 0"

            ' The adapter uses the batch as its select command and runs it on the shared
            ' Common.gConString connection. Fill opens that connection when it is closed and
            ' closes it again afterwards.
            Dim adp = New Data.SqlClient.SqlDataAdapter(s, Common.gConString)

            ' Uses the application-wide timeout, so a slow check fails in the same way as the
            ' program's other queries.
            adp.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' AddWithValue infers the type from the .NET string, so every parameter is sent as a
            ' Unicode string and SQL Server converts it to the procedure's declared type. @pVALP
            ' is the only parameter whose text is not trimmed.
            adp.SelectCommand.Parameters.AddWithValue("@pVALP", cmbVALP.Text)
            adp.SelectCommand.Parameters.AddWithValue("@pDIRECTION", sDIRECTION)
            adp.SelectCommand.Parameters.AddWithValue("@pKODOP", cmbKODOP.Text.Trim())
            ' @pKODS_IN_BANK, @pN_DOG and @pVALK are added even when the batch emits NULL for them
            ' instead. In that case the added value is simply not referenced, so these additions
            ' need no condition.
            adp.SelectCommand.Parameters.AddWithValue("@pKODS_IN_BANK", cmbKODS_IN_BANK.Text.Trim())
            adp.SelectCommand.Parameters.AddWithValue("@pNPP", tbNPP.Text.Trim())
            adp.SelectCommand.Parameters.AddWithValue("@pVALK", cmbVALK.Text.Trim())
            ' @pVO_ID, @pPS_ID and @pSCHET_ID carry the method's arguments, not control text, so
            ' the caller decides which identifiers are checked.
            adp.SelectCommand.Parameters.AddWithValue("@pVO_ID", sVO_ID)
            adp.SelectCommand.Parameters.AddWithValue("@pPS_ID", sPS_ID)
            adp.SelectCommand.Parameters.AddWithValue("@pSCHET_ID", SCHET_ID)
            adp.SelectCommand.Parameters.AddWithValue("@pN_DOG", tbN_DOG.Text.Trim())

            ' Clearing removes rows from every table in the dataset before Fill. Without it, rows
            ' from a previous check would remain, and Rows(0) could show stale codes.
            DS_VIOLATIONS.Clear()
            ' Fill loads each result set into its own table in order, so the procedure must return
            ' at least two result sets. The second must hold at least one row containing every RC_
            ' column read below. Otherwise the indexing throws, and the Catch reports it.
            adp.Fill(DS_VIOLATIONS)

            ' Each code is compared as text. DBNull and any value other than 10 or 30 leave its
            ' flag False and bViolation unchanged. For example, 10 makes FLAG_181_2_1 True, 30
            ' only sets bViolation, and 0 does nothing.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_1").ToString()
                    Case "10"
                        FLAG_181_2_1 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' Same decoding for RC_181_2_20; every block below repeats it for its own column and
            ' its own flag.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_20")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_20").ToString()
                    Case "10"
                        FLAG_181_2_20 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_22")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_22").ToString()
                    Case "10"
                        FLAG_181_2_22 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_23")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_2_23").ToString()
                    Case "10"
                        FLAG_181_2_23 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' The 5_7 sub-rules each have their own column and flag, so any combination of them
            ' can be set on one run.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_1").ToString()
                    Case "10"
                        FLAG_181_5_7_1 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_2").ToString()
                    Case "10"
                        FLAG_181_5_7_2 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_3").ToString()
                    Case "10"
                        FLAG_181_5_7_3 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_5_7_4").ToString()
                    Case "10"
                        FLAG_181_5_7_4 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' A code of 10 always maps to the flag with the same suffix as its column. Adding a
            ' new rule needs a column here, a flag reset at the top and a term in the combined
            ' test further down.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_4").ToString()
                    Case "10"
                        FLAG_181_10_4 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_5").ToString()
                    Case "10"
                        FLAG_181_10_5 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_11")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_11").ToString()
                    Case "10"
                        FLAG_181_10_11 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_13")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_10_13").ToString()
                    Case "10"
                        FLAG_181_10_13 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_14_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_181_14_2").ToString()
                    Case "10"
                        FLAG_181_14_2 = True
                    Case "30"
                        bViolation = True
                End Select
            End If

            ' The 138 codes are decoded exactly like the 181 codes above. The order of the blocks
            ' does not matter, because each one touches only its own flag and the shared
            ' bViolation.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_3").ToString()
                    Case "10"
                        FLAG_138_2_3 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_5").ToString()
                    Case "10"
                        FLAG_138_2_5 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_6")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_6").ToString()
                    Case "10"
                        FLAG_138_2_6 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_9")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_2_9").ToString()
                    Case "10"
                        FLAG_138_2_9 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_8")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_8").ToString()
                    Case "10"
                        FLAG_138_3_8 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_10")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_10").ToString()
                    Case "10"
                        FLAG_138_3_10 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_11")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_11").ToString()
                    Case "10"
                        FLAG_138_3_11 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_15")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_3_15").ToString()
                    Case "10"
                        FLAG_138_3_15 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' Each of the 6_5 sub-rules is read independently; all three can be flagged together.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_1").ToString()
                    Case "10"
                        FLAG_138_6_5_1 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_2").ToString()
                    Case "10"
                        FLAG_138_6_5_2 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_5_3").ToString()
                    Case "10"
                        FLAG_138_6_5_3 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_11_10")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_11_10").ToString()
                    Case "10"
                        FLAG_138_11_10 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' When a code is 30, its flag stays False, so that rule cannot by itself open the
            ' violation list.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_12_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_12_5").ToString()
                    Case "10"
                        FLAG_138_12_5 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_12_6")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_12_6").ToString()
                    Case "10"
                        FLAG_138_12_6 = True
                    Case "30"
                        bViolation = True
                End Select
            End If
            ' This is the last code read; after it, every flag reflects only this run's result
            ' row.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_16_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_16_3").ToString()
                    Case "10"
                        FLAG_138_16_3 = True
                    Case "30"
                        bViolation = True
                End Select
            End If

            ' The message appears once, however many codes were 30, and processing goes on. It
            ' tells the user that one or more norms chosen in the violation-detection settings
            ' were not found in the list of legal norms, and that administrators or developers
            ' should be contacted.
            If bViolation = True Then
                Common.MsgError("Одна или несколько норм нормативных правовых актов," + Chr(13) + Chr(10) + _
                         "выбранных в Настройке выявления нарушений -" + Chr(13) + Chr(10) + _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + Chr(13) + Chr(10) + _
                         "Информация в Перечне норм нормативных правовых актов нарушена." + Chr(13) + Chr(10) + _
                         "Обратитесь к администраторам системы или разработчикам для " + Chr(13) + Chr(10) + _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            '--- Проверяем наличие нарушений -------------------------------------------------------------
            If FLAG_181_2_1 Or FLAG_181_2_20 Or FLAG_181_2_22 Or FLAG_181_2_23 Or FLAG_181_5_7_1 Or _
               FLAG_181_5_7_2 Or FLAG_181_5_7_3 Or FLAG_181_5_7_4 Or FLAG_181_10_4 Or FLAG_181_10_5 Or _
               FLAG_181_10_11 Or FLAG_181_10_13 Or FLAG_181_14_2 Or _
               FLAG_138_2_3 Or FLAG_138_2_5 Or FLAG_138_2_6 Or FLAG_138_2_9 Or FLAG_138_3_8 Or _
               FLAG_138_3_10 Or FLAG_138_3_11 Or FLAG_138_3_15 Or FLAG_138_6_5_1 Or FLAG_138_6_5_2 Or _
               FLAG_138_6_5_3 Or FLAG_138_11_10 Or FLAG_138_12_5 Or FLAG_138_12_6 Or FLAG_138_16_3 Then

                ' The list form is created only when at least one of the rule flags is True. With
                ' none set, no dialog appears and the result stays 0.
                Dim frmLst = New FrmListViolations_SVO_OPLATA
                ' Passes this form's Name so the list form can tell which form opened it.
                frmLst.NameFormFrom = Name
                ' ShowDialog blocks until the list form closes. Its DialogResult is converted to
                ' Integer for the return value, for example OK gives 1 and Cancel gives 2. Callers
                ' can therefore tell how the user closed the list.
                CheckSPR_VAL_OPRViolations = frmLst.ShowDialog()
                ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
                ' released here explicitly.
                frmLst.Dispose()
            End If
            '----------------------------------------------------------------------------------------------

        Catch ex As Exception
            ' Any failure, including SQL errors and a missing result table, row or column, is
            ' shown with the full exception text. The method then returns normally with its result
            ' still 0.
            Common.MsgError("Ошибка при выполнении процедуры SPR_VAL_OPR_CHECK_VIOLATIONS." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' Runs on both success and failure, so the shared connection is closed whichever path
            ' led here, including when the exception happened after Fill opened it.
            Common.gConString.Close()
        End Try

    End Function

End Class
