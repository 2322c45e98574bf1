' Runs the stored-procedure violation check for the document open on this form and turns its
' answer into one flag per rule. SqlNumberLiteral checks the numeric identifiers before
' CheckSPR_VAL_OPRViolations puts them into a single EXECUTE text for
' SPR_VAL_OPR_CHECK_VIOLATIONS. The form's field values and the paired rule switches go into the
' same text. The result is loaded into the form-level DS_VIOLATIONS dataset, whose second table
' holds one return code per rule: code 10 raises the matching FLAG_ field and code 30 leads to a
' single error message. When any flag is raised, FrmListViolations_SVO_OPLATA is shown as a modal
' dialog and its result becomes the return value; any exception yields 3 instead.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS
Imports BCCAS.Uni

Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Числовое значение или NULL для текста вызова процедуры.
    ''' </summary>
    Private Shared Function SqlNumberLiteral(ByVal value As String) As String
        ' Nothing becomes an empty string and surrounding blanks are dropped, so the value is both
        ' checked and returned in trimmed form.
        Dim s As String = If(value, String.Empty).Trim()
        ' The word NULL in any letter case passes through unchanged, so a caller can ask for an
        ' SQL NULL instead of a number.
        If String.Equals(s, "NULL", StringComparison.OrdinalIgnoreCase) Then Return "NULL"
        Dim d As Decimal
        ' Only an optional leading sign, digits and one decimal point are accepted, read with the
        ' invariant culture: " -12.50 " comes back as "-12.50", while "1,5", "1e3", "1 000" and an
        ' empty string all fail.
        If Not Decimal.TryParse(s, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, _
                                Globalization.CultureInfo.InvariantCulture, d) Then
            ' When called from CheckSPR_VAL_OPRViolations, this exception lands in that method's
            ' Catch block, so a malformed identifier makes the check return 3.
            Throw New FormatException("Некорректное числовое значение: " & s)
        End If
        ' The trimmed input text is returned rather than d, so the literal keeps the digits
        ' exactly as typed, e.g. "007.10" stays "007.10".
        Return s
    End Function

    ''' <summary>
    ''' Проверка документа на нарушения.
    ''' </summary>
    ''' <returns>результат формы списка нарушений, 0 - нарушения не найдены, 3 - проверка не выполнена</returns>
    Private Function CheckSPR_VAL_OPRViolations(ByVal sDIRECTION As String, _
                                                ByVal sPS_ID As String, _
                                                ByVal sVO_ID As String, _
                                                ByVal SCHET_ID As String) As Integer

        ' Clears every FLAG_ field and sends one EXECUTE text built from the arguments and the
        ' form's controls. It then reads the single row of return codes from the second result
        ' table. The result stays 0 unless a flag is raised and the violations dialog is shown,
        ' and becomes 3 when anything throws. PRINT_ERR_MSG gathers code 30 from any rule, so the
        ' integrity message appears at most once per call.
        Dim PRINT_ERR_MSG As Boolean = False

        ' Assigning to the function name sets the default result; only the dialog result or the 3
        ' in the Catch block replaces it.
        CheckSPR_VAL_OPRViolations = 0

        Dim DS As DataSet
        Dim DA As SqlDataAdapter

        ' The flags are form-level state, cleared before the call so that rules raised by an
        ' earlier check cannot carry into this one; only a return code of 10 sets one back to
        ' True. If the method throws partway through reading codes, the flags raised before the
        ' exception stay True.
        FLAG_138_2_3 = False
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

        FLAG_181_2_1 = False
        FLAG_181_2_20 = False
        FLAG_181_2_22 = False
        FLAG_181_2_23 = False
        FLAG_181_2_24 = False

        FLAG_181_5_7_1 = False
        FLAG_181_5_7_2 = False
        FLAG_181_5_7_3 = False
        FLAG_181_5_7_4 = False

        FLAG_181_10_4 = False
        FLAG_181_10_5 = False

        FLAG_181_10_11 = False
        FLAG_181_10_13 = False

        FLAG_181_14_2 = False

        ' Building the text, running the procedure, reading codes and showing the dialog all sit
        ' in one Try. A FormatException from SqlNumberLiteral, a database error or a missing
        ' result table therefore all end in the same Catch.
        Try

#Region "Проверка по аналитике НСИ"


            ' Holds the complete call text. @PRIZ_138 is always the literal '2', and @KOR and
            ' @PRIZ_BCARD send '*' for a checked box and NULL otherwise. @PRIZ_REASON_KOR sends
            ' the combo's SelectedIndex rather than its text once the combo shows anything.
            Dim sqlTextPROC As String

            ' Values are joined straight into the text: numeric identifiers pass through
            ' SqlNumberLiteral, text values are quoted with each apostrophe doubled (ab'c becomes
            ' 'ab''c'), and blank optional fields become NULL. @PS_ID is NULL whenever cmbPS shows
            ' only blanks, and the inner If short-circuits, so sPS_ID is not checked then. Each
            ' @FLAG_ argument is 1 only when both its _HANDE and _SPR_HANDE switches are True;
            ' True with False gives 0. Every @RC_ argument is sent as 0 and its value is read back
            ' from the result.
            sqlTextPROC = "EXECUTE SPR_VAL_OPR_CHECK_VIOLATIONS " _
                        + " @BANK_ID	    = " & Current.Bank.ID.ToString() & ", " _
                        + " @RESIDENT_ID   = " & Me._resident_id.ToString() & ", " _
                        + " @VO_ID         = " & SqlNumberLiteral(sVO_ID) & ", " _
                        + " @PS_ID         = " & IIf(Len(Trim(Me.cmbPS.Text)) = 0, "NULL", If(Len(Trim(Me.cmbPS.Text)) = 0, "NULL", SqlNumberLiteral(sPS_ID))) & ", " _
                        + " @SCHET_ID      = " & SqlNumberLiteral(SCHET_ID) & ", " _
                        + " @DECADE        = " & DefCurrentDecade.ToString() & "," _
                        + " @VALP          = '" & cmbVALP.Text.Replace("'", "''") & "', " _
                        + " @SUMP          = " & FormatSumForSQL(Me.tbSUMP.Text.Trim()) & "," _
                        + " @DIRECTION     = '" & sDIRECTION.Replace("'", "''") & "', " _
                        + " @KODOP         = '" & cmbKODOP.Text.Trim().Replace("'", "''") & "'," _
                        + " @D_PRED        = " & FormatDateForSQL(Me.tbD_PRED.Text.Trim()) & "," _
                        + " @D_PRED_BANK   = " & IIf(Me.tbD_PRED_BANK.Text.Trim().Length = 0, "NULL", FormatDateForSQL(Me.tbD_PRED_BANK.Text.Trim())).ToString() & "," _
                        + " @D_SPR         = " & FormatDateForSQL(Me.tbD_SPR.Text.Trim()) & "," _
                        + " @KOR           = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString() & "," _
                        + " @KODS_IN_BANK  = " & IIf(Me.cmbKODS_IN_BANK.Text.Trim().Length = 0, "NULL", "'" & Me.cmbKODS_IN_BANK.Text.Trim().Replace("'", "''") & "'").ToString() & ", " _
                        + " @PRIZ_BCARD    = " & IIf(Me.chkPRIZ_BCARD.Checked = False, "NULL", "'*'") & ", " _
                        + " @N_DOG         = " & IIf(Me.tbN_DOG.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(Me.tbN_DOG.Text.Trim()) & "'").ToString() & "," _
                        + " @D_DOG         = " & IIf(Me.tbD_DOG.Text.Trim().Length = 0, "NULL", FormatDateForSQL(Me.tbD_DOG.Text.Trim())).ToString() & "," _
                        + " @D_IZM_FOR_KOR = " & IIf(Me.tbD_IZM_FOR_KOR.Text.Trim().Length = 0, "NULL", FormatDateForSQL(Me.tbD_IZM_FOR_KOR.Text.Trim())).ToString() & "," _
                        + " @PRIZ_REASON_KOR = " & IIf(Me.cmbPRIZ_REASON_KOR.Text.Trim().Length = 0, "NULL", Me.cmbPRIZ_REASON_KOR.SelectedIndex) & ", " _
                        + " @PRIZ_138      = '2'" & ", " _
                        + " @D_SPR_DR_BANK = " & IIf(Me.tbD_SPR_DR_BANK.Text.Trim().Length = 0, "NULL", FormatDateForSQL(Me.tbD_SPR_DR_BANK.Text.Trim())).ToString() & "," _
                        + " @NPP           = " & SqlNumberLiteral(Me.tbNPP.Text.Trim()) & "," _
                        + " @VALK          = " & IIf(Me.cmbVALK.Text.Trim().Length = 0, "NULL", "'" & Me.cmbVALK.Text.Trim().Replace("'", "''") & "'").ToString() & ", " _
                        + " @SUMK          = " & FormatSumForSQL(Me.tbSUMK.Text.Trim()) & "," _
                        + " @FLAG_138_2_3  = " & IIf(bln138_2_3_HANDE And bln138_2_3_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_2_5  = " & IIf(bln138_2_5_HANDE And bln138_2_5_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_2_6  = " & IIf(bln138_2_6_HANDE And bln138_2_6_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_2_9  = " & IIf(bln138_2_9_HANDE And bln138_2_9_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_3_8  = " & IIf(bln138_3_8_HANDE And bln138_3_8_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_3_10 = " & IIf(bln138_3_10_HANDE And bln138_3_10_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_3_11 = " & IIf(bln138_3_11_HANDE And bln138_3_11_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_3_15 = " & IIf(bln138_3_15_HANDE And bln138_3_15_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_6_5_1 = " & IIf(bln138_6_5_1_HANDE And bln138_6_5_1_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_6_5_2 = " & IIf(bln138_6_5_2_HANDE And bln138_6_5_2_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_6_5_3 = " & IIf(bln138_6_5_3_HANDE And bln138_6_5_3_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_11_10 = " & IIf(bln138_11_10_HANDE And bln138_11_10_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_12_5  = " & IIf(bln138_12_5_HANDE And bln138_12_5_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_12_6  = " & IIf(bln138_12_6_HANDE And bln138_12_6_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_138_16_3  = " & IIf(bln138_16_3_HANDE And bln138_16_3_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_2_1   = " & IIf(bln181_2_1_HANDE And bln181_2_1_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_2_20  = " & IIf(bln181_2_20_HANDE And bln181_2_20_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_2_22  = " & IIf(bln181_2_22_HANDE And bln181_2_22_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_2_23  = " & IIf(bln181_2_23_HANDE And bln181_2_23_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_2_24  = " & IIf(bln181_2_24_HANDE And bln181_2_24_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_5_7_1 = " & IIf(bln181_5_7_1_HANDE And bln181_5_7_1_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_5_7_2 = " & IIf(bln181_5_7_2_HANDE And bln181_5_7_2_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_5_7_3 = " & IIf(bln181_5_7_3_HANDE And bln181_5_7_3_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_5_7_4 = " & IIf(bln181_5_7_4_HANDE And bln181_5_7_4_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_10_4  = " & IIf(bln181_10_4_HANDE And bln181_10_4_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_10_5  = " & IIf(bln181_10_5_HANDE And bln181_10_5_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_10_11 = " & IIf(bln181_10_11_HANDE And bln181_10_11_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_10_13 = " & IIf(bln181_10_13_HANDE And bln181_10_13_SPR_HANDE, "1", "0") & ", " _
                        + " @FLAG_181_14_2  = " & IIf(bln181_14_2_HANDE And bln181_14_2_SPR_HANDE, "1", "0") & ", " _
                        + " @RC_181_2_1    = 0" & ", " _
                        + " @RC_181_10_11  = 0" & ", " _
                        + " @RC_181_10_13  = 0" & ", " _
                        + " @RC_181_2_20   = 0" & ", " _
                        + " @RC_181_2_22   = 0" & ", " _
                        + " @RC_181_2_23   = 0" & ", " _
                        + " @RC_181_2_24   = 0" & ", " _
                        + " @RC_181_5_7_2  = 0" & ", " _
                        + " @RC_181_5_7_1  = 0" & ", " _
                        + " @RC_181_5_7_3  = 0" & ", " _
                        + " @RC_181_5_7_4  = 0" & ", " _
                        + " @RC_181_10_4   = 0" & ", " _
                        + " @RC_181_10_5   = 0" & ", " _
                        + " @RC_181_14_2   = 0" & ", " _
                        + " @RC_138_2_3    = 0" & ", " _
                        + " @RC_138_2_5    = 0" & ", " _
                        + " @RC_138_2_6    = 0" & ", " _
                        + " @RC_138_2_9    = 0" & ", " _
                        + " @RC_138_3_8    = 0" & ", " _
                        + " @RC_138_3_10   = 0" & ", " _
                        + " @RC_138_3_11   = 0" & ", " _
                        + " @RC_138_3_15   = 0" & ", " _
                        + " @RC_138_6_5_1  = 0" & ", " _
                        + " @RC_138_6_5_2  = 0" & ", " _
                        + " @RC_138_6_5_3  = 0" & ", " _
                        + " @RC_138_11_10  = 0" & ", " _
                        + " @RC_138_12_5   = 0" & ", " _
                        + " @RC_138_12_6   = 0" & ", " _
                        + " @RC_138_16_3   = 0"

            ' The call text becomes the adapter's select command, and gCommandTimeout limits how
            ' long the procedure may run before the call throws into the Catch.
            DA = New SqlDataAdapter(sqlTextPROC, gConString)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            ' DS_VIOLATIONS belongs to the form; clearing it first keeps rows from an earlier
            ' check out of the tables this Fill produces.
            DS_VIOLATIONS.Clear()
            ' Fill loads each result set into its own table in order, so Tables(1) below is the
            ' procedure's second result set.
            DA.Fill(DS_VIOLATIONS)

            ' Every rule is read from row 0 of that table; if the table or the row is absent, the
            ' indexer throws and the method returns 3. A DBNull code is skipped and leaves the
            ' flag False.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_1")) Then
                ' Codes are compared as text: "10" marks the rule as violated, "30" asks for the
                ' integrity message, and any other value, such as "0" or "20", changes nothing.
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_1").ToString
                    Case "10"
                        FLAG_181_2_1 = True
                    Case "30"
                        ' Code 30 does not raise the rule's flag, so a rule answered with 30 alone
                        ' never opens the violations dialog.
                        PRINT_ERR_MSG = True
                End Select
            End If
            ' The same DBNull test and 10/30 mapping repeats for every rule. The order of the
            ' blocks does not matter, because each one writes only its own flag and the shared
            ' PRINT_ERR_MSG.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_20")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_20").ToString
                    Case "10"
                        FLAG_181_2_20 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_22")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_22").ToString
                    Case "10"
                        FLAG_181_2_22 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_23")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_23").ToString
                    Case "10"
                        FLAG_181_2_23 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_24")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_24").ToString
                    Case "10"
                        FLAG_181_2_24 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            ' Rules 181_5_7_1 to 181_5_7_4 come back as four separate columns, each mapped to its
            ' own flag; raising one leaves the others untouched.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1").ToString
                    Case "10"
                        FLAG_181_5_7_1 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2").ToString
                    Case "10"
                        FLAG_181_5_7_2 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3").ToString
                    Case "10"
                        FLAG_181_5_7_3 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_4").ToString
                    Case "10"
                        FLAG_181_5_7_4 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            ' One call may raise several flags at once, for example both 181_10_4 and 181_10_5;
            ' the dialog still opens only once.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_4").ToString
                    Case "10"
                        FLAG_181_10_4 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_5").ToString
                    Case "10"
                        FLAG_181_10_5 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_11")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_11").ToString
                    Case "10"
                        FLAG_181_10_11 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_13")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_13").ToString
                    Case "10"
                        FLAG_181_10_13 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_14_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_14_2").ToString
                    Case "10"
                        FLAG_181_14_2 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            ' The 138 rules follow the same pattern. A new rule needs its @FLAG_ and @RC_
            ' arguments in the call text, a reset at the top, a block here and an entry in the
            ' final Or test.
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_3").ToString
                    Case "10"
                        FLAG_138_2_3 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_5").ToString
                    Case "10"
                        FLAG_138_2_5 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_6")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_6").ToString
                    Case "10"
                        FLAG_138_2_6 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_9")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_9").ToString
                    Case "10"
                        FLAG_138_2_9 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_8")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_8").ToString
                    Case "10"
                        FLAG_138_3_8 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_10")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_10").ToString
                    Case "10"
                        FLAG_138_3_10 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_11")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_11").ToString
                    Case "10"
                        FLAG_138_3_11 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_15")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_15").ToString
                    Case "10"
                        FLAG_138_3_15 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            'новые
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_1").ToString
                    Case "10"
                        FLAG_138_6_5_1 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_2").ToString
                    Case "10"
                        FLAG_138_6_5_2 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_3").ToString
                    Case "10"
                        FLAG_138_6_5_3 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_11_10")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_11_10").ToString
                    Case "10"
                        FLAG_138_11_10 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_5")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_5").ToString
                    Case "10"
                        FLAG_138_12_5 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_6")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_6").ToString
                    Case "10"
                        FLAG_138_12_6 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If
            If Not Convert.IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_16_3")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_16_3").ToString
                    Case "10"
                        FLAG_138_16_3 = True
                    Case "30"
                        PRINT_ERR_MSG = True
                End Select


            End If

            ' The message is shown after all codes are read and before any dialog, and it does not
            ' change the return value: a call whose only non-null codes are 30 still ends with 0.
            If PRINT_ERR_MSG Then
                MsgError("Одна или несколько норм нормативных правовых актов," & vbNewLine & _
                         "выбранных в Настройке выявления нарушений -" & vbNewLine & _
                         "не найдена(ы) в Перечне норм нормативных правовых актов." & vbNewLine & _
                         "Информация в Перечне норм нормативных правовых актов нарушена." & vbNewLine & _
                         "Обратитесь к администраторам системы или разработчикам для " & vbNewLine & _
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

#End Region

            ' The 29 flags tested here match the 29 reset at the top; any single True opens the
            ' dialog, and with none raised the method keeps its default 0.
            If FLAG_181_2_1 Or _
            FLAG_181_2_20 Or _
            FLAG_181_2_22 Or _
            FLAG_181_2_23 Or _
            FLAG_181_2_24 Or _
            FLAG_181_5_7_1 Or _
            FLAG_181_5_7_2 Or _
            FLAG_181_5_7_3 Or _
            FLAG_181_5_7_4 Or _
            FLAG_181_10_4 Or _
            FLAG_181_10_5 Or _
            FLAG_181_10_11 Or _
            FLAG_181_10_13 Or _
            FLAG_181_14_2 Or _
            FLAG_138_2_3 Or _
            FLAG_138_2_5 Or _
        FLAG_138_2_6 Or _
        FLAG_138_2_9 Or _
        FLAG_138_3_8 Or _
        FLAG_138_3_10 Or _
        FLAG_138_3_11 Or _
        FLAG_138_3_15 Or _
        FLAG_138_6_5_1 Or _
        FLAG_138_6_5_2 Or _
        FLAG_138_6_5_3 Or _
        FLAG_138_11_10 Or _
        FLAG_138_12_5 Or _
        FLAG_138_12_6 Or _
        FLAG_138_16_3 Then

                ' A new list form is created on each call and disposed as soon as its modal dialog
                ' closes.
                Dim frmErrors As New FrmListViolations_SVO_OPLATA()

                ' NameFormFrom receives this form's Name before ShowDialog, so the value is
                ' already set when the list form loads.
                frmErrors.NameFormFrom = Me.Name
                ' ShowDialog blocks until the list form closes, and its DialogResult is converted
                ' to an integer, so OK gives 1 and Cancel gives 2.
                CheckSPR_VAL_OPRViolations = CInt(frmErrors.ShowDialog())
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here explicitly.
                frmErrors.Dispose()

            End If

        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, and all of it
            ' appears in the error box along with the procedure name.
            MsgError("Ошибка при выполнении процедуры SPR_VAL_OPR_CHECK_VIOLATIONS." & vbNewLine & ex.ToString, Me.Text)
            ' 3 reports that the check was not completed, as the function's documented return
            ' values state.
            CheckSPR_VAL_OPRViolations = 3
        Finally
            ' Runs after success and after any exception, so gConString is closed however the
            ' method ends.
            gConString.Close()
        End Try

    End Function

End Class
