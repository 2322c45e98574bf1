' Runs the server-side violation check for the payment entered on the form and opens the list of
' found violations. CheckOplataViolations first clears every form-level FLAG_ field. It then
' builds one EXECUTE OPLATA_CHECK_VIOLATIONS statement from the form's controls, the caller's IDs
' and the per-norm _HANDE switches, and fills the shared DS_VIOLATIONS dataset with the returned
' result sets. The first row of the second result table holds one RC_ code per norm: code 10
' raises the matching FLAG_ field, and code 30 leads to a single error message about the list of
' norms. When at least one flag is raised, FrmListViolations_SVO_OPLATA is shown modally and its
' dialog result, as an Integer, becomes the return value; otherwise, or after an error, 0 is
' returned.
Partial Public Class FrmOplataD
    Inherits Form


#Region " Выявление нарушений "


    ''' <summary>
    ''' Выявление нарушений
    ''' </summary>
    ''' <param name="sDIRECTION">Направление оплаты</param>
    ''' <param name="sPS_ID">ID паспорта согласованности</param>
    ''' <param name="sOPL_ID">ID платёжного поручения</param>
    ''' <param name="sDOG_ID">ID договора</param>
    ''' <param name="sDOG_NPP">Номер дополнительного соглашения к договору</param>
    ''' <param name="SCHET_ID">ID сведений о получении/отправления счетов</param>
    ''' <returns>Количество нарушений</returns>
    Private Function CheckOplataViolations(ByVal sDIRECTION As String,
                                           ByVal sPS_ID As String,
                                           ByVal sOPL_ID As String,
                                           ByVal sDOG_ID As String,
                                           ByVal sDOG_NPP As String,
                                           ByVal SCHET_ID As String) As Integer

        ' Stays 0 on every path except the one that opens the violation list below, where it takes
        ' the dialog's result.
        Dim CountViolations As Integer : CountViolations = 0

        ' Set when any RC_ code read below equals 30. It only decides whether the error message
        ' about the list of norms appears; it does not stop the check, block the violation list or
        ' change the returned value.
        Dim BadFLAG As Boolean = False

        ' Обнулим результирующие переменные, сигнализирующие о наличии нарушений
        FLAG_138_2_3 = False
        ' Each FLAG_ field is form-level state, and the read blocks below can only set a flag to
        ' True. Without this reset, a flag raised by an earlier call on the same form would still
        ' count in the final Or test and reopen the violation list.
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

        ' Each 181 and 138 norm has a pair of switches, bln..._HANDE and bln..._OPL_HANDE, and the
        ' statement sends its @FLAG_ argument as 1 only when both are True; for example True with
        ' False sends 0.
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

        ' The 79, 2433 and 1681 norms have one switch each on the input side: their @FLAG_
        ' arguments follow bln..._HANDE alone, with no _OPL_HANDE partner.
        FLAG_79_1 = False
        FLAG_79_2 = False

        FLAG_2433_3_V = False
        FLAG_2433_4_A = False

        ' Each norm appears in five places: a reset here, an @FLAG_ and an @RC_ argument in the
        ' statement, a read block below and an entry in the final Or test. All five currently
        ' cover the same 34 norms, and a change to one place has to be mirrored in the others.
        FLAG_1681_1_B = False

        ' Выполним выявление нарушений для одного реестра
        Try

            ' The whole call is one literal T-SQL string. Text fields are quoted after
            ' FormatApostropheForSQL, dates and sums go through FormatDateForSQL and
            ' FormatSumForSQL, and blank optional fields, unchecked boxes and disabled combos
            ' become the word NULL. sDIRECTION, sOPL_ID, sDOG_ID, sDOG_NPP and SCHET_ID are pasted
            ' unquoted, so the caller must pass ready SQL literals such as a number or NULL.
            ' sPS_ID is replaced by NULL whenever cmbPS is blank. @SUMP, @SUMK, @D_REFER and
            ' @D_IZM_FOR_KOR have no blank check and always go through the formatters.
            Dim SQLCheckOplataViolations As String = ""
            ' @PR_CASH uses If rather than IIf because IIf evaluates both branches. With If,
            ' the Substring call is not evaluated when the combo is empty or disabled. A text
            ' starting with "AB" sends 'AB'.
            SQLCheckOplataViolations += "EXECUTE OPLATA_CHECK_VIOLATIONS  @BANK_ID" + vbTab + "    = " + BCCAS.Current.Bank.ID.ToString + ",  " +
                                        "@RESIDENT_ID   = " + _resident_id.ToString + ",  " +
                                        "@DECADE        = " + DefCurrentDecade().ToString + "," +
                                        " @VALP          = '" + FormatApostropheForSQL((cmbVALP.Text)) + "',  " +
                                        "@SUMP          = " + FormatSumForSQL(tbSUMP.Text.Trim()) + ", " +
                                        "@PRIZ_OUT      = " + IIf(chkPRIZ_OUT.Checked = False, "NULL", "'N'") + ", " +
                                        " @D_SPR_PRED    = " + IIf(tbD_SPR_PRED.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_SPR_PRED.Text.Trim())) + ", " +
                                        " @D_REFER       = " + FormatDateForSQL(tbD_REFER.Text.Trim()) + ", " +
                                        " @DIRECTION     = " + sDIRECTION + ", " +
                                        " @PS_ID         = " + IIf(Len(Trim(cmbPS.Text)) = 0, "NULL", sPS_ID) + ", " +
                                        " @OPL_ID        = " + sOPL_ID + ", " +
                                        " @DOG_ID        = " + sDOG_ID + ", " +
                                        " @DOG_NPP       = " + sDOG_NPP + ", " +
                                        " @SCHET_ID      = " + SCHET_ID + ", " +
                                        " @N_KONTR       = " + IIf(Len(FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text))) = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text)) + "'") + ", " +
                                        " @D_KONTR       = " + IIf(Len(tbD_KONTR_OTHER.Text.Trim()) = 0, "NULL", FormatDateForSQL(tbD_KONTR_OTHER.Text.Trim())) + ", " +
                                        " @KOR           = " + IIf(chkKOR.Checked = False, "NULL", "'*'") + ", " +
                                        " @PRIZ_BCARD    = " + IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'") + ", " +
                                        " @D_IZM_FOR_KOR = " + FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim()) + ", " +
                                        " @PRIZ_REASON_KOR = " + IIf(cmbPRIZ_REASON_KOR.Text.Trim().Length = 0, "NULL", cmbPRIZ_REASON_KOR.SelectedIndex) + ", " +
                                        " @D_SPR_DR_BANK = " + IIf(tbD_SPR_DR_BANK.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim())) + ", " +
                                        " @PRIZ_138      = " + "'" + cmbPRIZ_138.SelectedIndex.ToString + "', " +
                                        " @NPP           = " + IIf(Len(tbNPP.Text.Trim()) = 0, "NULL", "@P_NPP") + ", " +
                                        " @VALK          = " + IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbVALK.Text)) + "'") + ", " +
                                        " @SUMK          = " + FormatSumForSQL(tbSUMK.Text.Trim()) + "," +
                                        " @KODOP         = '" + FormatApostropheForSQL((cmbKODOP.Text)) + "', " +
                                        " @KODS_IN_BANK  = " + IIf(cmbKODS_IN_BANK.Enabled = False Or cmbKODS_IN_BANK.Text.Trim().Length = 0, "NULL", "'" + FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim()) + "'").ToString + ", " +
                                        " @D_VAL_PROD    = " + IIf(tbD_VAL_PROD.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_VAL_PROD.Text.Trim())) + ", " +
                                        " @SUM_VAL_PROD  = " + IIf(Len(tbSUM_VAL_PROD.Text.Trim()) = 0, "NULL", FormatSumForSQL(tbSUM_VAL_PROD.Text.Trim())) + ", " +
                                        " @PERCENT_VAL_PROD    = " + IIf(Len(tbPERCENT_VAL_PROD.Text.Trim()) = 0, "NULL", FormatSumForSQL(tbPERCENT_VAL_PROD.Text.Trim())) + ", " +
                                        " @COUNT_DAYS_VAL_PROD = " + IIf(Len(tbCOUNT_DAYS_VAL_PROD.Text.Trim()) = 0, "NULL", "@P_COUNT_DAYS_VAL_PROD") + ", " +
                                        " @NOT_VAL_PROD        = " + IIf(chkNOT_VAL_PROD.Checked = True, "1", "NULL") + ", " +
                                        " @D_CASH_IMPORT = " + IIf(Len(tbD_CASH_IMPORT.Text.Trim()) = 0, "NULL", FormatDateForSQL(tbD_CASH_IMPORT.Text.Trim())) + ", " +
                                        " @PR_CASH       = " + If((cmbPR_CASH.Enabled = True) And (cmbPR_CASH.Text.Length > 0), "'" + FormatApostropheForSQL(cmbPR_CASH.Text.Substring(0, Math.Min(2, cmbPR_CASH.Text.Length))) + "'", "NULL") + ", " +
                                        " @D_CASH_SCHET_KASSA = " + IIf(Len(tbD_CASH_SCHET_KASSA.Text.Trim()) = 0, "NULL", FormatDateForSQL(tbD_CASH_SCHET_KASSA.Text.Trim())) + ", " +
                                        " @D_ACCEPT      = " + IIf(Len(tbD_ACCEPT.Text.Trim()) = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim())) + ", " +
                                        " @PR_NOT_BANK_UK = " + IIf(chkPR_NOT_BANK_UK.Checked = False, "NULL", "'*'") + ", " +
                                        " @FLAG_79_1     = " + IIf(bln79_1_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_79_2     = " + IIf(bln79_2_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_2433_3_V = " + IIf(bln2433_3_V_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_2433_4_A = " + IIf(bln2433_4_A_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_1681_1_B = " + IIf(bln1681_1_B_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_2_3  = " + IIf(bln138_2_3_HANDE = True And bln138_2_3_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_2_5  = " + IIf(bln138_2_5_HANDE = True And bln138_2_5_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_2_6  = " + IIf(bln138_2_6_HANDE = True And bln138_2_6_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_2_9  = " + IIf(bln138_2_9_HANDE = True And bln138_2_9_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_3_8  = " + IIf(bln138_3_8_HANDE = True And bln138_3_8_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_3_10 = " + IIf(bln138_3_10_HANDE = True And bln138_3_10_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_3_11 = " + IIf(bln138_3_11_HANDE = True And bln138_3_11_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_3_15 = " + IIf(bln138_3_15_HANDE = True And bln138_3_15_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_6_5_1 = " + IIf(bln138_6_5_1_HANDE = True And bln138_6_5_1_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_6_5_2 = " + IIf(bln138_6_5_2_HANDE = True And bln138_6_5_2_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_6_5_3 = " + IIf(bln138_6_5_3_HANDE = True And bln138_6_5_3_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_11_10 = " + IIf(bln138_11_10_HANDE = True And bln138_11_10_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_12_5  = " + IIf(bln138_12_5_HANDE = True And bln138_12_5_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_12_6  = " + IIf(bln138_12_6_HANDE = True And bln138_12_6_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_138_16_3  = " + IIf(bln138_16_3_HANDE = True And bln138_16_3_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_2_1   = " + IIf(bln181_2_1_HANDE = True And bln181_2_1_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_2_20  = " + IIf(bln181_2_20_HANDE = True And bln181_2_20_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_2_22  = " + IIf(bln181_2_22_HANDE = True And bln181_2_22_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_2_23  = " + IIf(bln181_2_23_HANDE = True And bln181_2_23_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_2_24  = " + IIf(bln181_2_24_HANDE = True And bln181_2_24_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_5_7_1 = " + IIf(bln181_5_7_1_HANDE = True And bln181_5_7_1_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_5_7_2 = " + IIf(bln181_5_7_2_HANDE = True And bln181_5_7_2_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_5_7_3 = " + IIf(bln181_5_7_3_HANDE = True And bln181_5_7_3_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_5_7_4 = " + IIf(bln181_5_7_4_HANDE = True And bln181_5_7_4_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_10_4  = " + IIf(bln181_10_4_HANDE = True And bln181_10_4_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_10_5  = " + IIf(bln181_10_5_HANDE = True And bln181_10_5_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_10_11 = " + IIf(bln181_10_11_HANDE = True And bln181_10_11_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_10_13 = " + IIf(bln181_10_13_HANDE = True And bln181_10_13_OPL_HANDE = True, "1", "0") + ", " +
                                        " @FLAG_181_14_2  = " + IIf(bln181_14_2_HANDE = True And bln181_14_2_OPL_HANDE = True, "1", "0") + ", " +
                                        " @RC_79_1       = 0" + ", " +
                                        " @RC_79_2       = 0" + ", " +
                                        " @RC_2433_3_V   = 0" + ", " +
                                        " @RC_2433_4_A   = 0" + ", " +
                                        " @RC_1681_1_B   = 0" + ", " +
                                        " @RC_181_2_1    = 0" + ", " +
                                        " @RC_181_10_11  = 0" + ", " +
                                        " @RC_181_10_13  = 0" + ", " +
                                        " @RC_181_2_20   = 0" + ", " +
                                        " @RC_181_2_22   = 0" + ", " +
                                        " @RC_181_2_23   = 0" + ", " +
                                        " @RC_181_2_24   = 0" + ", " +
                                        " @RC_181_5_7_2  = 0" + ", " +
                                        " @RC_181_5_7_1  = 0" + ", " +
                                        " @RC_181_5_7_3  = 0" + ", " +
                                        " @RC_181_5_7_4  = 0" + ", " +
                                        " @RC_181_10_4   = 0" + ", " +
                                        " @RC_181_10_5   = 0" + ", " +
                                        " @RC_181_14_2   = 0" + ", " +
                                        " @RC_138_2_3    = 0" + ", " +
                                        " @RC_138_2_5    = 0" + ", " +
                                        " @RC_138_2_6    = 0" + ", " +
                                        " @RC_138_2_9    = 0" + ", " +
                                        " @RC_138_3_8    = 0" + ", " +
                                        " @RC_138_3_10   = 0" + ", " +
                                        " @RC_138_3_11   = 0" + ", " +
                                        " @RC_138_3_15   = 0" + ", " +
                                        " @RC_138_6_5_1  = 0" + ", " +
                                        " @RC_138_6_5_2  = 0" + ", " +
                                        " @RC_138_6_5_3  = 0" + ", " +
                                        " @RC_138_11_10  = 0" + ", " +
                                        " @RC_138_12_5   = 0" + ", " +
                                        " @RC_138_12_6   = 0" + ", " +
                                        " @RC_138_16_3   = 0"

            ' The adapter runs the text as its SelectCommand on gConString. Two arguments carry
            ' combo positions rather than texts: with the third item selected, SelectedIndex 2 is
            ' sent as 2 for @PRIZ_REASON_KOR (NULL if its text is blank) and as '2' for @PRIZ_138.
            ' Every @RC_ argument is the literal 0; the codes evaluated below are read from the
            ' result table, not from these arguments.
            Dim daCheckOplataViolations As New SqlClient.SqlDataAdapter(SQLCheckOplataViolations, gConString)
            ' Applies the shared timeout to the procedure call. A run that exceeds it raises an
            ' exception, which lands in the Catch block and leaves the result at 0.
            daCheckOplataViolations.SelectCommand.CommandTimeout = gCommandTimeout
            ' Only @NPP and @COUNT_DAYS_VAL_PROD refer to real command parameters. The statement
            ' names @P_NPP only when tbNPP has text and otherwise sends NULL. The value is added
            ' as a trimmed string, so any conversion to the procedure's parameter type happens on
            ' the server.
            daCheckOplataViolations.SelectCommand.Parameters.AddWithValue("@P_NPP", tbNPP.Text.Trim())
            ' Same scheme for the day count: @P_COUNT_DAYS_VAL_PROD is referenced only when
            ' tbCOUNT_DAYS_VAL_PROD has text; otherwise the literal NULL is sent.
            daCheckOplataViolations.SelectCommand.Parameters.AddWithValue("@P_COUNT_DAYS_VAL_PROD", tbCOUNT_DAYS_VAL_PROD.Text.Trim())
            ' DS_VIOLATIONS is form-level and reused between calls. Clearing its rows first means
            ' Tables(1).Rows(0) below is the row produced by this call, not one left over from an
            ' earlier check.
            DS_VIOLATIONS.Clear()
            ' Fill adds one table per result set returned by the procedure. This method reads only
            ' the second table, Tables(1), and needs it to have at least one row; otherwise the
            ' index access below throws and the Catch block shows the error.
            daCheckOplataViolations.Fill(DS_VIOLATIONS)

            ' Проверка наличия фиктивных нарушений

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_1")))) Then
                ' Each RC_ column of that row is compared as text. "10" raises the matching FLAG_
                ' field, "30" sets BadFLAG, and DBNull or any other value leaves both unchanged.
                ' Because one value cannot equal both strings, the Else at the end of the line
                ' followed by the test on the next line gives the same outcome as an ElseIf.
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_1").ToString = "10") Then FLAG_79_1 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_1").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_2")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_2").ToString = "10") Then FLAG_79_2 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_79_2").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_3_V")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_3_V").ToString = "10") Then FLAG_2433_3_V = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_3_V").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_4_A")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_4_A").ToString = "10") Then FLAG_2433_4_A = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_2433_4_A").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_1681_1_B")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_1681_1_B").ToString = "10") Then FLAG_1681_1_B = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_1681_1_B").ToString = "30") Then BadFLAG = True
            End If

            ' Columns are looked up by name, so the order of these blocks has no effect on the
            ' result. This order differs from the order of the @RC_ arguments, where 5_7_2 is sent
            ' before 5_7_1 and 10_11 before 2_20.
            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_1")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_1").ToString = "10") Then FLAG_181_2_1 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_1").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_20")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_20").ToString = "10") Then FLAG_181_2_20 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_20").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_22")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_22").ToString = "10") Then FLAG_181_2_22 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_22").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_23")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_23").ToString = "10") Then FLAG_181_2_23 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_23").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_24")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_24").ToString = "10") Then FLAG_181_2_24 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_2_24").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1").ToString = "10") Then FLAG_181_5_7_1 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_1").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2").ToString = "10") Then FLAG_181_5_7_2 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_2").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3").ToString = "10") Then FLAG_181_5_7_3 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_3").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_4")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_4").ToString = "10") Then FLAG_181_5_7_4 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_5_7_4").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_4")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_4").ToString = "10") Then FLAG_181_10_4 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_4").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_5")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_5").ToString = "10") Then FLAG_181_10_5 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_5").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_11")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_11").ToString = "10") Then FLAG_181_10_11 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_11").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_13")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_13").ToString = "10") Then FLAG_181_10_13 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_10_13").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_14_2")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_14_2").ToString = "10") Then FLAG_181_14_2 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_181_14_2").ToString = "30") Then BadFLAG = True
            End If

            ' The 138 codes follow the same rule. If a column name is missing from the result
            ' table, the lookup throws here and the remaining reads are skipped; flags already set
            ' stay True on the form, but the list is not shown and 0 is returned.
            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_3")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_3").ToString = "10") Then FLAG_138_2_3 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_3").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_5")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_5").ToString = "10") Then FLAG_138_2_5 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_5").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_6")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_6").ToString = "10") Then FLAG_138_2_6 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_6").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_9")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_9").ToString = "10") Then FLAG_138_2_9 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_2_9").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_8")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_8").ToString = "10") Then FLAG_138_3_8 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_8").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_10")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_10").ToString = "10") Then FLAG_138_3_10 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_10").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_11")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_11").ToString = "10") Then FLAG_138_3_11 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_11").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_15")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_15").ToString = "10") Then FLAG_138_3_15 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_3_15").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_1")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_1").ToString = "10") Then FLAG_138_6_5_1 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_1").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_2")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_2").ToString = "10") Then FLAG_138_6_5_2 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_2").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_3")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_3").ToString = "10") Then FLAG_138_6_5_3 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_6_5_3").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_11_10")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_11_10").ToString = "10") Then FLAG_138_11_10 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_11_10").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_5")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_5").ToString = "10") Then FLAG_138_12_5 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_5").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_6")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_6").ToString = "10") Then FLAG_138_12_6 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_12_6").ToString = "30") Then BadFLAG = True
            End If

            If (Not (IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_16_3")))) Then
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_16_3").ToString = "10") Then FLAG_138_16_3 = True Else
                If (DS_VIOLATIONS.Tables(1).Rows(0)("RC_138_16_3").ToString = "30") Then BadFLAG = True
            End If


            ' BadFLAG produces this one message no matter how many codes were 30. The check then
            ' continues, so the violation list can still open right after it. The text says that
            ' norms chosen in the violation detection settings are missing from the list of legal
            ' norms and that administrators must restore that list.
            If (BadFLAG = True) Then
                MsgError("Одна или несколько норм нормативных правовых актов," + Chr(13) + Chr(10) +
                         "выбранных в Настройке выявления нарушений -" + Chr(13) + Chr(10) +
                         "не найдена(ы) в Перечне норм нормативных правовых актов." + Chr(13) + Chr(10) +
                         "Информация в Перечне норм нормативных правовых актов нарушена." + Chr(13) + Chr(10) +
                         "Обратитесь к администраторам системы или разработчикам для " + Chr(13) + Chr(10) +
                         "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The list dialog opens only when at least one of the 34 flags set above is True. If
            ' the codes were only 30, DBNull or other values, nothing is shown and the function
            ' returns 0.
            If (FLAG_79_1 = True Or
                FLAG_79_2 = True Or
                FLAG_2433_3_V = True Or
                FLAG_2433_4_A = True Or
                FLAG_1681_1_B = True Or
                FLAG_181_2_1 = True Or
                FLAG_181_2_20 = True Or
                FLAG_181_2_22 = True Or
                FLAG_181_2_23 = True Or
                FLAG_181_2_24 = True Or
                FLAG_181_5_7_1 = True Or
                FLAG_181_5_7_2 = True Or
                FLAG_181_5_7_3 = True Or
                FLAG_181_5_7_4 = True Or
                FLAG_181_10_4 = True Or
                FLAG_181_10_5 = True Or
                FLAG_181_10_11 = True Or
                FLAG_181_10_13 = True Or
                FLAG_181_14_2 = True Or
                FLAG_138_2_3 = True Or
                FLAG_138_2_5 = True Or
                FLAG_138_2_6 = True Or
                FLAG_138_2_9 = True Or
                FLAG_138_3_8 = True Or
                FLAG_138_3_10 = True Or
                FLAG_138_3_11 = True Or
                FLAG_138_3_15 = True Or
                FLAG_138_6_5_1 = True Or
                FLAG_138_6_5_2 = True Or
                FLAG_138_6_5_3 = True Or
                FLAG_138_11_10 = True Or
                FLAG_138_12_5 = True Or
                FLAG_138_12_6 = True Or
                FLAG_138_16_3 = True) = True Then
                ' Using disposes the dialog once it has closed. NameFormFrom receives this form's
                ' Name before ShowDialog is called.
                Using FrmResult As New FrmListViolations_SVO_OPLATA With {.NameFormFrom = Me.Name}
                    ' ShowDialog blocks until the list closes, and its DialogResult converts
                    ' implicitly to Integer here. For example, a dialog closed with
                    ' DialogResult.OK makes the function return 1, and DialogResult.Cancel makes
                    ' it return 2.
                    CountViolations = FrmResult.ShowDialog()
                End Using
            End If

        Catch ex As Exception
            ' Any failure ends up here: a rejected statement, a server error, a timeout, or a
            ' missing table, row or column. The full exception text, including the stack, is shown
            ' to the user, and the result keeps its current value, which is 0 unless the dialog
            ' has already closed.
            MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_VIOLATIONS." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
            ' Exit Try leaves the block at once; the Finally block still runs before the Return
            ' below.
            Exit Try
        Finally
            ' Runs after both the normal path and the error path, so gConString is closed whether
            ' or not the call succeeded.
            gConString.Close()
        End Try
        ' Returns 0 when no violation flag was raised or the call failed; otherwise returns the
        ' dialog's result converted to Integer.
        Return CountViolations
    End Function


#End Region


End Class
