' Saves the payment entered on this form: it validates the input, turns each control's value into
' a SQL literal, and runs either the OPLATA_INSERT or the OPLATA_UPDATE stored procedure, chosen
' by _userOperation. Before any write, control passes through three Boolean guard calls, a client
' check and CheckOplataViolations, and a result of 3 from that last call stops the save. The
' procedure's reply is read from the first row of the returned table. Its RC column either selects
' an error message, often also moving to the tab and field at fault, or, when 0, leads to storing
' identifiers from the reply, saving the return schedule, recording a violation if one was
' flagged, and notifying the MDI document list. After a successful insert the form either resets
' for the next entry or closes; after a successful edit it stays open on the main tab.
Imports System.Data.SqlClient

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------------------------------
    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        ' Receives the procedure's reply. Only Tables(0).Rows(0) is read: the RC column, plus
        ' OPL_ID, U_ISB_ID or ERR_MSG depending on the code.
        Dim ds As New DataSet
        ' If no exception occurs, RC is assigned from the reply before the return-code switch
        ' reads it. PS_ID stays 0 when no PS entry is selected, and that 0 later becomes NULL in
        ' the violation check.
        Dim RC, PS_ID As Integer
        ' Both hold ready-made SQL text, either a number converted with ToString or the bare word
        ' NULL. They are therefore spliced into the commands without quotes.
        Dim new_ps_id, new_ps_npp As String
        ' Result of CheckOplataViolations. 3 aborts the save, 1 causes ViolationAdd after a
        ' successful write, and any other value lets the save go ahead without extra logging.
        Dim num_violations As Integer

        ' Three Boolean guards run first, in this order. A False result leaves silently here, so
        ' each guard must show its own message. No SQL is sent until all three return True.
        If Not Check() Then

            Exit Sub
        End If

        ' The guard receives "ADD" for a new payment and "EDIT" for any other operation, so the
        ' same check serves both branches of the Select below.
        If Not CheckControlMsg(IIf(_userOperation = Action.Insert, "ADD", "EDIT")) Then

            Exit Sub
        End If

        ' Called only when the previous guard passed, with the same ADD/EDIT selection; a False
        ' result again ends the handler without a message here.
        If Not CheckControlDouble(IIf(_userOperation = Action.Insert, "ADD", "EDIT")) Then

            Exit Sub
        End If
        ' Only the first character of the type combo is stored. Example: a trimmed text starting
        ' with "2" gives the quoted literal '2', and an empty or blank combo gives the unquoted
        ' word NULL. Substring(0, 1) is reached only when the trimmed text has at least one
        ' character.
        Dim VID_SCHET As String
        If Len(Trim(cmbTYPE.Text)) = 0 Then
            VID_SCHET = "NULL"
        Else
            VID_SCHET = "'" & Common.FormatApostropheForSQL(Me.cmbTYPE.Text.Trim().Substring(0, 1)) & "'"
        End If

        ' Same first-character rule for the second type combo; the result is passed as @TYPE_99010
        ' in both procedure calls.
        Dim VID_SCHET_99010 As String
        If Len(Trim(cmbTYPE_99010.Text)) = 0 Then
            VID_SCHET_99010 = "NULL"
        Else
            VID_SCHET_99010 = "'" & Common.FormatApostropheForSQL(Me.cmbTYPE_99010.Text.Trim().Substring(0, 1)) & "'"
        End If

        ' The contract pair _dog_id/_dog_npp is sent only when no PS entry is chosen. Choosing one
        ' makes both values NULL, so this form passes either a PS reference or a contract
        ' reference, never both.
        If (Me.cmbPS.Text.Trim().Length = 0) Then
            new_ps_id = Me._dog_id.ToString
            new_ps_npp = Me._dog_npp.ToString
        Else
            new_ps_id = "NULL"
            new_ps_npp = "NULL"
        End If

        ' A zero in either part cancels both. For _dog_id 15 and _dog_npp 0 the pair becomes NULL,
        ' NULL, so a half-filled contract key never reaches the database. The test compares
        ' strings, so only the exact text "0" matches.
        If (new_ps_id = "0" Or new_ps_npp = "0") Then
            new_ps_id = "NULL"
            new_ps_npp = "NULL"
        End If

        ' The client selection is checked after the guard calls and the literal preparation, but
        ' still before any database call, so leaving here writes nothing.
        If (Me._resident_id <= 0) Then
            MsgError("Выберите Клиента Банка.", Me.Text)
            Exit Sub
        End If
        ' Direction code: the first character of the combo in quotes, or NULL. The same string is
        ' used in the violation check and as @DIRECTION in both procedure calls.
        Dim VID_DIRECTION_PLAT As String
        If cmbDIRECTION.Text.Trim().Length = 0 Then
            VID_DIRECTION_PLAT = "NULL"
        Else
            VID_DIRECTION_PLAT = "'" & Common.FormatApostropheForSQL(Me.cmbDIRECTION.Text.Trim().Substring(0, 1)) & "'"
        End If

        ' PS_ID is looked up by position: the combo's SelectedIndex is used as a row index into
        ' DS_PS.Tables(0). The combo items must therefore be listed in the same order as that
        ' table's rows.
        If Len(Trim(cmbPS.Text)) > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID")
        End If
        ' Business-rule check run before saving. Every argument is a SQL-ready string. PS_ID of 0
        ' or less becomes NULL, a new payment passes NULL instead of _opl_id, and the account is
        ' NULL when cmbNumSchet is disabled or has no selection (If(x, -1) turns Nothing into -1).
        ' Example: editing payment 512 with PS_ID 7 passes "7" and "512".
        num_violations = CheckOplataViolations(VID_DIRECTION_PLAT,
                                             IIf(PS_ID <= 0, "NULL", PS_ID.ToString),
                                             IIf(_userOperation = Action.Insert, "NULL", _opl_id.ToString()),
                                            new_ps_id,
                                             new_ps_npp,
                                              If(cmbNumSchet.Enabled = False Or If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue))

        ' Only the value 3 cancels the save here. num_violations is kept for the success branches,
        ' where the value 1 triggers ViolationAdd.
        If num_violations = 3 Then
            Exit Sub
        End If

        ' Select Case True runs the first case whose expression is True. Action.Insert leads to
        ' OPLATA_INSERT; every other operation value falls to Case Else and OPLATA_UPDATE.
        Select Case True

            ' Insert path. A new payment row is created, and its OPL_ID and U_ISB_ID come back in
            ' the reply row.
            Case _userOperation = Action.Insert

                ' Routing rules in the command below. tbPRIM1 goes to @BUILD_NAME_USLUG unless
                ' cmbF402_KODOP is "ПРЧ", in which case it goes to @PRIM_GOAL. tbPRIM2 goes to
                ' @PRIM_NAME_DOLG when IsVID_USLUG_USTUPKA() is True, otherwise to
                ' @BUILD_PLACE_USLUG. The registration number joins two boxes with a slash, so
                ' 1234 and 5 give '1234/5'. @PR_CASH keeps the first two characters and
                ' @PR_PRED_DOC the first character without quotes. @PRIZ_138 is the selected index
                ' in quotes (index 1 gives '1'), and @PRIZ_REASON_KOR is the index without quotes.
                Try
                    ' The whole call is one EXECUTE text with literal values. Optional text is
                    ' trimmed: empty gives NULL, otherwise the FormatApostropheForSQL output in
                    ' quotes. Sums go through FormatSumForSQL and dates through FormatDateForSQL,
                    ' inserted with no added quotes. @D_PLAT, @D_REFER and @D_IZM_FOR_KOR are
                    ' formatted even when blank. Checkboxes give '*' (or 'N' for PRIZ_OUT, 1 for
                    ' NOT_VAL_PROD) or NULL, and disabled controls give NULL. @OPL_ID and @RC are
                    ' passed as 0; the results are read from the reply row instead.
                    Dim adr As New SqlDataAdapter("EXECUTE OPLATA_INSERT @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString() & ",  @RESIDENT_ID = " & _
                                                   Me._resident_id.ToString() & ",  @NPP         = " & IIf(Len(tbNPP.Text.Trim()) = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbNPP.Text.Trim()) & "'") & ", " & _
                                                   " @DIRECTION   = " & VID_DIRECTION_PLAT & ", " & _
                                                   " @SCHET_ID    = " & If(cmbNumSchet.Enabled = False Or If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue) & ", " & _
                                                   " @KODOP       = '" & Common.FormatApostropheForSQL(cmbKODOP.Text) & "', " & _
                                                   " @VALP        = '" & Common.FormatApostropheForSQL(cmbVALP.Text) & "', " & _
                                                   " @SUMP        = " & Common.FormatSumForSQL(tbSUMP.Text.Trim()) & "," & _
                                                   " @VALK        = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'") & ", " & _
                                                   " @SUMK        = " & Common.FormatSumForSQL(tbSUMK.Text.Trim()) & "," & _
                                                   " @KODS        = '" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'," & _
                                                   " @PS_ID       = " & IIf(Len(Trim(cmbPS.Text)) = 0, "NULL", CStr(PS_ID)) & ", " & _
                                                   " @N_PS_OLD    = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_PS_OLD.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PS_OLD.Text)) & "'") & ", " & _
                                                   " @D_PLAT      = " & Common.FormatDateForSQL(tbD_PLAT.Text.Trim()) & ", " & _
                                                   " @N_PLAT      = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_PLAT.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PLAT.Text)) & "'") & ", " & _
                                                   " @D_REFER     = " & Common.FormatDateForSQL(tbD_REFER.Text.Trim()) & ", " & _
                                                   " @N_REFER     = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_REFER.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_REFER.Text)) & "'") & ", " & _
                                                   " @PRIZ_OUT    = " & IIf(chkPRIZ_OUT.Checked = False, "NULL", "'N'") & ", " & _
                                                   " @PRIM        = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") & ", " & _
                                                   " @UID		   = " & BCCAS.Current.User.UID.ToString() & "," & _
                                                   " @TYPE        = " & VID_SCHET & " , " & _
                                                   " @TYPE_99010  = " & VID_SCHET_99010 & " , " & _
                                                   " @KODS_IN_BANK  = " & IIf((cmbKODS_IN_BANK.Enabled = False Or Len(cmbKODS_IN_BANK.Text.Trim) = 0), "NULL", "'" & Common.FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim) & "'") & ", " & _
                                                   " @ZARUBEZH_SCHET_ID = " & If(cmbZARUBEZH_SCHET.Enabled = False Or If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1, "NULL", cmbZARUBEZH_SCHET.SelectedValue) & ", " & _
                                                   " @D_VAL         = " & IIf(Len(tbD_VAL.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_VAL.Text.Trim) & "") & ", " & _
                                                   " @D_REFER_FIRST = " & IIf(Len(tbD_REFER_FIRST.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_REFER_FIRST.Text.Trim) & "") & ", " & _
                                                   " @DIRECTION_FIRST = " & IIf(Len(cmbVID_DIRECTION_FIRST.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_DIRECTION_FIRST.Text.Trim) & "'") & ", " & _
                                                   " @KODOP_FIRST   = " & IIf(Len(cmbKODOP_FIRST.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKODOP_FIRST.Text.Trim) & "'") & ", " & _
                                                   " @KOD_VAL       = " & IIf(Len(cmbKOD_VAL.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKOD_VAL.Text.Trim) & "'") & ", " & _
                                                   " @SUM_VAL       = " & IIf(Len(tbSUM_VAL.Text.Trim) = 0, "NULL", "" & Common.FormatSumForSQL(tbSUM_VAL.Text.Trim) & "") & ", " & _
                                                   " @VID_USLUG     = " & IIf(Len(cmbVID_USLUG.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @F402_KODOP    = " & IIf(Len(cmbF402_KODOP.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbF402_KODOP.Text.Trim) & "'") & ", " & _
                                                   " @VID_DIRECTION = " & IIf(Len(cmbVID_DIRECTION.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_DIRECTION.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_USLUG    = " & IIf(Len(Trim(tbPRIM_USL.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM_USL.Text)) & "'") & ", " & _
                                                   " @PRIM_BANK     = " & IIf(Len(Trim(tbPRIM_BANK.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM_BANK.Text)) & "'") & ", " & _
                                                   " @BIK_UPOLNOMB  = " & IIf(Len(Trim(tbBIK_UPOLNOMB.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbBIK_UPOLNOMB.Text)) & "'") & ", " & _
                                                   " @D_SPR_PRED    = " & IIf(Len(tbD_SPR_PRED.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_SPR_PRED.Text.Trim) & "") & ", " & _
                                                   " @OPL_ID        = 0, " & _
                                                   " @PARTNER_ID    = " & If(If(cmbListInPartner.SelectedValue, -1) = -1, "NULL", cmbListInPartner.SelectedValue) & ", " & _
                                                   " @IN_PART_BANK_ID   = " & If(If(cmbIN_PART_BANK.SelectedValue, -1) = -1, "NULL", cmbIN_PART_BANK.SelectedValue) & ", " & _
                                                   " @THIRD_PARTY_ID    = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                                                   " @BUILD_NAME_USLUG  = " & IIf(tbPRIM1.Text.Trim.Length > 0 And cmbF402_KODOP.Text.Trim <> "ПРЧ", "'" & Common.FormatApostropheForSQL(tbPRIM1.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @BUILD_PLACE_USLUG = " & IIf(tbPRIM2.Text.Trim.Length > 0 And Not IsVID_USLUG_USTUPKA(), "'" & Common.FormatApostropheForSQL(tbPRIM2.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @KOD_IO_USLUG  = " & IIf(CmbKOD_IO_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(CmbKOD_IO_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim) & "'").ToString & "," & _
                                                   " @DOG_ID        = " & new_ps_id & ", " & _
                                                   " @DOG_NPP       = " & new_ps_npp & ", " & _
                                                   " @PRIM_IN_PART_BANK_USLUG  = " & IIf(tbPRIM_IN_PART_BANK_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_IN_PART_BANK_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_KODS     = " & IIf(cmbPRIM_KODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPRIM_KODS.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_GOAL     = " & IIf(tbPRIM1.Text.Trim.Length > 0 And cmbF402_KODOP.Text.Trim = "ПРЧ", "'" & Common.FormatApostropheForSQL(tbPRIM1.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim()) & "'") & "," & _
                                                   " @PLAT_GUID     = " & IIf(tbPLAT_GUID.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPLAT_GUID.Text.Trim()) & "'") & "," & _
                                                   " @D_AVANS       = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " & _
                                                   " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                                                   " @D_SPR_DR_BANK = " & IIf(tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim)) & ", " & _
                                                   " @PRIZ_138      = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "', " & _
                                                   " @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_KOR.Text.Trim.ToString) & "'") & "," & _
                                                   " @D_IZM_FOR_KOR = " & Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim) & ", " & _
                                                   " @N_KONTR       = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text)) & "'") & ", " & _
                                                   " @D_KONTR       = " & IIf(Len(tbD_KONTR_OTHER.Text.Trim()) = 0, "NULL", Common.FormatDateForSQL(tbD_KONTR_OTHER.Text.Trim())) & ", " & _
                                                   " @PRIZ_FIX      = " & IIf(chkPRIZ_FIX.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @FIO_OPER      = " & IIf(Common.FormatApostropheForSQL(tbFIO_OPER.Text.Trim()).Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbFIO_OPER.Text.Trim()) & "'") & ", " & _
                                                   " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim())).ToString() & "," & _
                                                   " @PRIZ_BCARD    = " & IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @PRIM_NAME_DOLG = " & IIf(tbPRIM2.Text.Trim.Length > 0 And IsVID_USLUG_USTUPKA(), "'" & Common.FormatApostropheForSQL(tbPRIM2.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @PRIM_KODS_DOLG = " & IIf(cmbPRIM_KODS_DOLG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPRIM_KODS_DOLG.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_INN_DOLG  = " & IIf(tbPRIM_INN_DOLG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_INN_DOLG.Text.Trim) & "'") & ", " & _
                                                   " @PR_NO_DOCUMENTS = " & IIf(chkPR_NO_DOCUMENTS.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @PR_PRED_DOC    = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " & _
                                                   " @PRIZ_REASON_KOR  = " & IIf(cmbPRIZ_REASON_KOR.Text.Trim().Length = 0, "NULL", cmbPRIZ_REASON_KOR.SelectedIndex) & ", " &
                                                   " @D_VAL_PROD    = " & IIf(tbD_VAL_PROD.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_VAL_PROD.Text.Trim())) & ", " & _
                                                   " @SUM_VAL_PROD  = " & IIf(Len(tbSUM_VAL_PROD.Text.Trim) = 0, "NULL", "" & Common.FormatSumForSQL(tbSUM_VAL_PROD.Text.Trim) & "") & ", " & _
                                                   " @COUNT_DAYS_VAL_PROD = " & IIf(tbCOUNT_DAYS_VAL_PROD.Text.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbCOUNT_DAYS_VAL_PROD.Text) & "'") & ", " & _
                                                   " @PERCENT_VAL_PROD = " & IIf(tbPERCENT_VAL_PROD.Text.Length = 0, "NULL", Common.FormatSumForSQL(tbPERCENT_VAL_PROD.Text)) & ", " & _
                                                   " @NOT_VAL_PROD = " & IIf(chkNOT_VAL_PROD.Checked = False, "NULL", "1") & ", " & _
                                                   " @PR_NOT_BANK_UK = " & If(chkPR_NOT_BANK_UK.Checked = False, "NULL", "'*'") & ", " & _
                                                    " @REGNB_NOT_BANK_UK = " & If(tbREGNB_NOT_BANK_UK1.Enabled = False Or String.IsNullOrWhiteSpace(tbREGNB_NOT_BANK_UK1.Text) = True, "NULL", String.Format("'{0}/{1}'", Common.FormatApostropheForSQL(tbREGNB_NOT_BANK_UK1.Text.Trim()), Common.FormatApostropheForSQL(tbREGNB_NOT_BANK_UK2.Text.Trim()))) & ", " & _
                                                    " @PR_CASH = " & If(cmbPR_CASH.Enabled = False Or cmbPR_CASH.Text.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPR_CASH.Text.Substring(0, 2)) & "'") & ", " & _
                                                    " @D_CASH_SCHET_KASSA = " & If(tbD_CASH_SCHET_KASSA.Enabled = False Or tbD_CASH_SCHET_KASSA.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CASH_SCHET_KASSA.Text.Trim)) & "," & _
                                                    " @CASH_PRIZ_OUT = " & If(chkCASH_PRIZ_OUT.Enabled = False Or chkCASH_PRIZ_OUT.Checked = False, "NULL", "'*'") & ", " & _
                                                    " @D_CASH_IMPORT = " & If(tbD_CASH_IMPORT.Enabled = False Or tbD_CASH_IMPORT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CASH_IMPORT.Text.Trim)) & "," & _
                                                   " @RC            = 0", gConString)

                    ' Applies the shared gCommandTimeout to the adapter's SelectCommand, the only
                    ' command this adapter runs.
                    adr.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Fill executes the procedure and loads its result set into ds. If the first
                    ' table has no row, the Rows(0) read below throws and the Catch reports it.
                    adr.Fill(ds)
                    'Определяем код возврата
                    RC = CInt(ds.Tables(0).Rows(0).Item("RC"))

                Catch ex As Exception
                    ' The full exception text follows a line break built from Chr(13) & Chr(10).
                    ' The handler then ends with no RC processing, and the Finally block still
                    ' runs.
                    MsgError("Ошибка при добавлении Платежа в таблицу OPLATA." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
                    Exit Sub
                Finally
                    ' Runs after both success and failure, so the shared connection is closed
                    ' before the reply is examined or the handler exits.
                    gConString.Close()
                End Try

                ' Maps the insert procedure's return code to a message. Every non-zero case ends
                ' the handler and leaves the user's input on the form for correction; several
                ' cases also switch tab and focus the field named in the message.
                Select Case RC

                    ' Codes 10 and 20 report a failure inside the insert itself. No single field
                    ' is at fault, so there is no focus change.
                    Case 10

                        MsgError("Ошибка при добавлении Платежа.", Me.Text)
                        Exit Sub

                    Case 20

                        MsgError("Ошибка при вычислении идентификатора Платежа.", Me.Text)
                        Exit Sub

                    ' Codes 40 to 50 report codes from the currency and operation combos that the
                    ' procedure could not find or match. The user has to correct those combo
                    ' values before retrying.
                    Case 40

                        MsgError("Код валюты платежа отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 41

                        MsgError("Код валюты счёта отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 45

                        MsgError("Код валюты цены контракта (договора) отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 46

                        MsgError("Код валюты корреспондентского счёта отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 47

                        MsgError("Код валюты цены контракта (договора) не соответсвует коду валюты, указанному в контракте (договоре).", Me.Text)
                        Exit Sub

                    Case 50

                        MsgError("Код вида валютной операции отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    ' The contract referenced by the form is missing on the server; the message
                    ' asks the user to refresh the data rather than edit a field.
                    Case 55

                        MsgError("Договор не найден в базе данных, обновите информацию.", Me.Text)
                        Exit Sub

                    ' For date errors the handler first selects the tab page holding the field,
                    ' then focuses it. A control on a hidden tab page is not visible and cannot
                    ' take focus.
                    Case 59

                        MsgError("Дата принятия справки о валютных операциях Банком меньше Даты представления справки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_ACCEPT.Focus()
                        Exit Sub

                    ' The instruction named in the message follows cmbPRIZ_138. A selected index
                    ' above 0 names 138-И; index 0, or no selection (-1), names 117-И. Example:
                    ' index 1 produces "№ 138-И".
                    Case 60
                        MsgError("Код операции не входит в перечень валютных и иных операций резидентов и нерезидентов, определенных в инструкции " &
                                 IIf(cmbPRIZ_138.SelectedIndex > 0, "№ 138-И", "№ 117-И"), Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        cmbKODOP.Focus()
                        Exit Sub

                    ' The expected date is compared by the procedure with the obligation end date.
                    ' The user is taken to that date on the additional-info tab.
                    Case 62
                        MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    ' Codes 81 to 87 concern the advance-return date, the expected date and the
                    ' correction number. Each one sends the user to the tab that holds the field
                    ' to fix.
                    Case 81

                        MsgError("Cрок возврата аванса указывается только для авансовых платежей по 138-И.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    Case 82

                        MsgError("Необходимо указать срок возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    ' The correction-number checks (83 and 84) focus tbN_KOR on the main payment
                    ' tab, not the additional-info tab used by the date checks.
                    Case 83

                        MsgError("Порядковый номер корректировки указывается только для платажей по 138-И с признаком корректировки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbN_KOR.Focus()
                        Exit Sub

                    Case 84

                        MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbN_KOR.Focus()
                        Exit Sub

                    Case 85

                        MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    Case 86

                        MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    Case 87

                        MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    ' Codes 90 and 96 to 98 only report a missing reference entry and leave focus
                    ' where it was.
                    Case 90

                        MsgError("Код страны банка - отправителя (получателя) платежа отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    ' Focus moves straight to cmbNumSchet with no tab change.
                    Case 91

                        MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                        cmbNumSchet.Focus()
                        Exit Sub
                    ' Codes 92 to 95 and 99 are shown as warnings rather than errors. They
                    ' highlight the combo text with SelectAll instead of moving focus, and the
                    ' save is still abandoned.
                    Case 92
                        BCCAS.Message.Warning("Код страны банка - нерезидента несоответствует значению в сведениях о счёте в банке - нерезиденте.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 93
                        BCCAS.Message.Warning("Код страны банка - нерезидента заполняется только при указании признака Проведения расчётов через счета резидента в банках за пределами РФ.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 94
                        BCCAS.Message.Warning("Счёт в банке - нерезиденте заполняется только при указании признака Проведения расчётов через счета резидента в банках за пределами РФ.", Me.Text)
                        cmbZARUBEZH_SCHET.SelectAll()
                        Exit Sub

                    Case 95
                        BCCAS.Message.Warning("Код страны банка - нерезидента отсутствует в справочнике.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 96
                        MsgError("Код страны, на территории которой осуществлялась покупка (продажа) товара (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 97
                        MsgError("Код операции (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 98
                        MsgError("Код вида работ, услуг ... (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 99
                        BCCAS.Message.Warning("Счёт в банке - нерезиденте отсутствует в справочнике.", Me.Text)
                        cmbZARUBEZH_SCHET.SelectAll()
                        Exit Sub

                    ' Code 100 has its own message, separate from the payment-field checks; like
                    ' the other codes it ends the handler.
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub

                    Case 130
                        MsgError("Дублирование номера платежа.", Me.Text)
                        Exit Sub

                    ' Codes 141 to 151 cover the document-presentation flag, the correction reason
                    ' and the compulsory-sale fields. They show a message only, with no tab or
                    ' focus change.
                    Case 141
                        MsgError("Некорректное значение Признака представления документов, связанных с проведением операций.", Me.Text)
                        Exit Sub

                    Case 142
                        MsgError("Причина корректировки указывается одновременно с Признаком корректировки.", Me.Text)
                        Exit Sub

                    Case 143
                        MsgError("Некорректное значение Причины корректировки.", Me.Text)
                        Exit Sub

                    Case 145
                        MsgError("Информация об обязательной продаже иностранной валюты не может быть заполнена для данного платежа.", Me.Text)
                        Exit Sub

                    Case 146
                        MsgError("Не указано значение одного из полей (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 147
                        MsgError("Дата продажи меньше даты платежа (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 148
                        MsgError("Сумма продажи превышает сумму в валюте платежа (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 149
                        MsgError("Некорректное значение иного срока (в рабочих днях) (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 150
                        MsgError("Некорректное значение иного размера (в процентах) (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 151
                        MsgError("Информация об обязательной продаже иностранной валюты не заполняется при указании признака ""не подлежит продаже"".", Me.Text)
                        Exit Sub

                    ' Codes 154 to 158 concern the other-bank registration number and its flag.
                    ' All of them move to the main payment tab, then focus either the first number
                    ' box or the flag checkbox.
                    Case 154
                        MsgError("Регистрационный номер банка, в котором проведены расчёты, может быть заполнен только при указании признака проведения расчётов в УБ, отличном от банка УК.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    ' The account number and the other-bank flag exclude each other; the flag
                    ' checkbox gets focus so it can be cleared.
                    Case 155
                        MsgError("Одновременное заполнение Номера счёта и Признака проведения расчётов в УБ, отличном от банка УК, недопустимо.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        chkPR_NOT_BANK_UK.Focus()
                        Exit Sub

                    Case 156
                        MsgError("Одновременное заполнение Признака проведения расчётов в УБ, отличном от банка УК, и Признака проведения расчётов в банках за пределами РФ недопустимо.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        chkPR_NOT_BANK_UK.Focus()
                        Exit Sub

                    Case 157
                        MsgError("Некорректное значение регистрационного номера банка, в котором проведены расчёты.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    Case 158
                        MsgError("Регистрационный номер банка, в котором проведены расчёты, совпадает с регистрационным номером банка УК.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    ' Codes 160, 200 and 210 show the text the procedure returns in ERR_MSG, with
                    ' a full stop added, so the wording comes from the server. Only 160 also moves
                    ' to the cash combo on the additional-info tab.
                    Case 160
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        cmbPR_CASH.Focus()
                        Exit Sub

                    Case 200
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        Exit Sub

                    Case 210
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        Exit Sub

                    ' Success. The reply row carries the new OPL_ID and U_ISB_ID. _opl_id is set
                    ' first because ViolationAdd and AddDocument below receive it.
                    Case 0

                        _opl_id = ds.Tables(0).Rows(0).Item("OPL_ID")
                        tbU_ISB_ID.Text = ds.Tables(0).Rows(0).Item("U_ISB_ID").ToString

                        ' The return schedule is saved only after the payment row exists and
                        ' _opl_id holds its new value.
                        Call SaveGrafVozvr()

                        ' A value of 1 from the earlier violation check is recorded against the
                        ' new payment and the PS_ID chosen on the form, which is 0 when none was
                        ' chosen.
                        If num_violations = 1 Then
                            Call ViolationAdd(_opl_id.ToString, PS_ID)
                        End If
                        ' Добавляем документ в список изменённых 
                        MDI.AddDocument(MDI.MDIForm.Oplata, , , _resident_id, , , , , , , , , _opl_id)

                        ' Shown before the form decides whether to close or to reset for another
                        ' entry.
                        MsgBox("Платёж добавлен в базу данных.", MsgBoxStyle.Information, Me.Text)
                        ' When the form was opened from the SVO form it is closed after the
                        ' message. The stream check below is still evaluated.
                        If Parent_Form = MDI.MDIForm.SVO Then
                            Me.Close()
                        End If
                        ' Stream mode keeps the form open for the next payment: ClearFields
                        ' empties the inputs, and focus returns to cmbPR_PRED_DOC on the main tab.
                        ' Without stream mode the form closes. Both branches exit, so a successful
                        ' insert never reaches the code after the outer Select.
                        If chkStream.Checked = True Then
                            ClearFields()

                            tabOPLATA_D.SelectedTab = tabOPLATA
                            cmbPR_PRED_DOC.Focus()
                            Exit Sub
                        Else
                            Me.Close()
                            Exit Sub
                        End If

                    ' A return code missing from the list above is shown with its number, so a new
                    ' procedure code is reported rather than taken as success.
                    Case Else

                        MsgError("Необработанный код возврата : " & RC.ToString(), Me.Text)
                        Exit Sub

                End Select

            ' Edit path, taken for every _userOperation value other than Insert. It updates the
            ' payment identified by _opl_id.
            Case Else

                ' Exception handling matches the insert branch: the message carries the full
                ' exception text, and Finally closes the connection.
                Try
                    ' Same conversions as the insert call, with three differences. @OPL_ID carries
                    ' the existing _opl_id. @NPP is always quoted, so a blank number is sent as an
                    ' empty string instead of NULL. The parameters come in another order, which
                    ' has no effect because each is passed by name. tbPRIM1 and tbPRIM2 are routed
                    ' by the same cmbF402_KODOP and IsVID_USLUG_USTUPKA rules.
                    Dim adr As New SqlDataAdapter("EXECUTE OPLATA_UPDATE @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString() & ",  @RESIDENT_ID = " & Me._resident_id.ToString() & _
                                                   ",  @OPL_ID      = " & Me._opl_id.ToString() & ",  @NPP         = '" & Common.FormatApostropheForSQL(tbNPP.Text.ToString.Trim) & "'" & _
                                                   ",  @DIRECTION   = " & VID_DIRECTION_PLAT & ",  @SCHET_ID    = " & If(cmbNumSchet.Enabled = False Or If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue) & ", " & _
                                                   " @KODOP       = '" & Common.FormatApostropheForSQL(cmbKODOP.Text) & "', " & _
                                                   " @VALP        = '" & Common.FormatApostropheForSQL(cmbVALP.Text) & "', " & _
                                                   " @SUMP        = " & Common.FormatSumForSQL(tbSUMP.Text.Trim()) & "," & _
                                                   " @VALK        = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'") & ", " & _
                                                   " @SUMK        = " & Common.FormatSumForSQL(tbSUMK.Text.Trim()) & "," & _
                                                   " @KODS        = '" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'," & _
                                                   " @PS_ID       = " & IIf(Len(Trim(cmbPS.Text)) = 0, "NULL", CStr(PS_ID)) & ", " & _
                                                   " @N_PS_OLD    = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_PS_OLD.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PS_OLD.Text)) & "'") & ", " & _
                                                   " @D_PLAT      = " & Common.FormatDateForSQL(tbD_PLAT.Text.Trim()) & ", " & _
                                                   " @N_PLAT      = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_PLAT.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PLAT.Text)) & "'") & ", " & _
                                                   " @D_REFER     = " & Common.FormatDateForSQL(tbD_REFER.Text.Trim()) & ", " & _
                                                   " @N_REFER     = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_REFER.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_REFER.Text)) & "'") & ", " & _
                                                   " @PRIZ_OUT    = " & IIf(chkPRIZ_OUT.Checked = False, "NULL", "'N'") & ", " & _
                                                   " @PRIM        = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") & ", " & _
                                                   " @UID		   = " & BCCAS.Current.User.UID.ToString() & "," & _
                                                   " @TYPE        = " & VID_SCHET & " , " & _
                                                   " @TYPE_99010  = " & VID_SCHET_99010 & " , " & _
                                                   " @KODS_IN_BANK = " & IIf((cmbKODS_IN_BANK.Enabled = False Or Len(cmbKODS_IN_BANK.Text.Trim) = 0), "NULL", "'" & Common.FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim) & "'") & ", " & _
                                                   " @ZARUBEZH_SCHET_ID = " & If(cmbZARUBEZH_SCHET.Enabled = False Or If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1, "NULL", cmbZARUBEZH_SCHET.SelectedValue) & ", " & _
                                                   " @PARTNER_ID  = " & If(If(cmbListInPartner.SelectedValue, -1) = -1, "NULL", cmbListInPartner.SelectedValue) & ", " & _
                                                   " @IN_PART_BANK_ID = " & If(If(cmbIN_PART_BANK.SelectedValue, -1) = -1, "NULL", cmbIN_PART_BANK.SelectedValue) & ", " & _
                                                   " @THIRD_PARTY_ID  = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                                                   " @D_VAL         = " & IIf(Len(tbD_VAL.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_VAL.Text.Trim) & "") & ", " & _
                                                   " @D_REFER_FIRST = " & IIf(Len(tbD_REFER_FIRST.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_REFER_FIRST.Text.Trim) & "") & ", " & _
                                                   " @DIRECTION_FIRST = " & IIf(Len(cmbVID_DIRECTION_FIRST.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_DIRECTION_FIRST.Text.Trim) & "'") & ", " & _
                                                   " @KODOP_FIRST   = " & IIf(Len(cmbKODOP_FIRST.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKODOP_FIRST.Text.Trim) & "'") & ", " & _
                                                   " @KOD_VAL       = " & IIf(Len(cmbKOD_VAL.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKOD_VAL.Text.Trim) & "'") & ", " & _
                                                   " @SUM_VAL       = " & IIf(Len(tbSUM_VAL.Text.Trim) = 0, "NULL", "" & Common.FormatSumForSQL(tbSUM_VAL.Text.Trim) & "") & ", " & _
                                                   " @VID_USLUG     = " & IIf(Len(cmbVID_USLUG.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @F402_KODOP    = " & IIf(Len(cmbF402_KODOP.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbF402_KODOP.Text.Trim) & "'") & ", " & _
                                                   " @VID_DIRECTION = " & IIf(Len(cmbVID_DIRECTION.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_DIRECTION.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_USLUG    = " & IIf(Len(Trim(tbPRIM_USL.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM_USL.Text)) & "'") & ", " & _
                                                   " @PRIM_BANK     = " & IIf(Len(Trim(tbPRIM_BANK.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM_BANK.Text)) & "'") & ", " & _
                                                   " @BIK_UPOLNOMB  = " & IIf(Len(Trim(tbBIK_UPOLNOMB.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbBIK_UPOLNOMB.Text)) & "'") & ", " & _
                                                   " @D_SPR_PRED    = " & IIf(Len(tbD_SPR_PRED.Text.Trim) = 0, "NULL", "" & Common.FormatDateForSQL(tbD_SPR_PRED.Text.Trim) & "") & ", " & _
                                                   " @BUILD_NAME_USLUG  = " & IIf(tbPRIM1.Text.Trim.Length > 0 And cmbF402_KODOP.Text.Trim <> "ПРЧ", "'" & Common.FormatApostropheForSQL(tbPRIM1.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @BUILD_PLACE_USLUG = " & IIf(tbPRIM2.Text.Trim.Length > 0 And Not IsVID_USLUG_USTUPKA(), "'" & Common.FormatApostropheForSQL(tbPRIM2.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @KOD_IO_USLUG      = " & IIf(CmbKOD_IO_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(CmbKOD_IO_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @N_KONTR       = " & IIf(Len(Common.FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text))) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_KONTR_OTHER.Text)) & "'") & ", " & _
                                                   " @D_KONTR       = " & IIf(Len(tbD_KONTR_OTHER.Text.Trim()) = 0, "NULL", Common.FormatDateForSQL(tbD_KONTR_OTHER.Text.Trim())) & ", " & _
                                                   " @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim) & "'").ToString & "," & _
                                                   " @DOG_ID        = " & new_ps_id & ", " & _
                                                   " @DOG_NPP       = " & new_ps_npp & ", " & _
                                                   " @PRIM_IN_PART_BANK_USLUG  = " & IIf(tbPRIM_IN_PART_BANK_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_IN_PART_BANK_USLUG.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_KODS     = " & IIf(cmbPRIM_KODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPRIM_KODS.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_GOAL     = " & IIf(tbPRIM1.Text.Trim.Length > 0 And cmbF402_KODOP.Text.Trim = "ПРЧ", "'" & Common.FormatApostropheForSQL(tbPRIM1.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim()) & "'") & "," & _
                                                   " @PLAT_GUID     = " & IIf(tbPLAT_GUID.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPLAT_GUID.Text.Trim()) & "'") & "," & _
                                                   " @D_AVANS       = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " & _
                                                   " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                                                   " @D_SPR_DR_BANK = " & IIf(tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim)) & ", " & _
                                                   " @PRIZ_138      = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "', " & _
                                                   " @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_KOR.Text.Trim.ToString) & "'") & "," & _
                                                   " @D_IZM_FOR_KOR = " & Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim) & ", " & _
                                                   " @PRIZ_FIX      = " & IIf(chkPRIZ_FIX.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @FIO_OPER      = " & IIf(Common.FormatApostropheForSQL(tbFIO_OPER.Text.Trim()).Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbFIO_OPER.Text.Trim()) & "'") & ", " & _
                                                   " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim())).ToString() & "," & _
                                                   " @PRIZ_BCARD    = " & IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @PRIM_NAME_DOLG = " & IIf(tbPRIM2.Text.Trim.Length > 0 And IsVID_USLUG_USTUPKA(), "'" & Common.FormatApostropheForSQL(tbPRIM2.Text.Trim) & "'", "NULL") & ", " & _
                                                   " @PRIM_KODS_DOLG = " & IIf(cmbPRIM_KODS_DOLG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPRIM_KODS_DOLG.Text.Trim) & "'") & ", " & _
                                                   " @PRIM_INN_DOLG  = " & IIf(tbPRIM_INN_DOLG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_INN_DOLG.Text.Trim) & "'") & ", " & _
                                                   " @PR_NO_DOCUMENTS = " & IIf(chkPR_NO_DOCUMENTS.Checked = False, "NULL", "'*'") & ", " & _
                                                   " @PR_PRED_DOC    = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " & _
                                                   " @PRIZ_REASON_KOR  = " & IIf(cmbPRIZ_REASON_KOR.Text.Trim().Length = 0, "NULL", cmbPRIZ_REASON_KOR.SelectedIndex) & ", " &
                                                   " @D_VAL_PROD    = " & IIf(tbD_VAL_PROD.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_VAL_PROD.Text.Trim())) & ", " & _
                                                   " @SUM_VAL_PROD  = " & IIf(Len(tbSUM_VAL_PROD.Text.Trim) = 0, "NULL", "" & Common.FormatSumForSQL(tbSUM_VAL_PROD.Text.Trim) & "") & ", " & _
                                                   " @COUNT_DAYS_VAL_PROD = " & IIf(tbCOUNT_DAYS_VAL_PROD.Text.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbCOUNT_DAYS_VAL_PROD.Text) & "'") & ", " & _
                                                   " @PERCENT_VAL_PROD = " & IIf(tbPERCENT_VAL_PROD.Text.Length = 0, "NULL", Common.FormatSumForSQL(tbPERCENT_VAL_PROD.Text)) & ", " & _
                                                   " @NOT_VAL_PROD = " & IIf(chkNOT_VAL_PROD.Checked = False, "NULL", "1") & ", " & _
                                                   " @PR_NOT_BANK_UK = " & If(chkPR_NOT_BANK_UK.Checked = False, "NULL", "'*'") & ", " & _
                                                    " @REGNB_NOT_BANK_UK = " & If(tbREGNB_NOT_BANK_UK1.Enabled = False Or String.IsNullOrWhiteSpace(tbREGNB_NOT_BANK_UK1.Text) = True, "NULL", String.Format("'{0}/{1}'", Common.FormatApostropheForSQL(tbREGNB_NOT_BANK_UK1.Text.Trim()), Common.FormatApostropheForSQL(tbREGNB_NOT_BANK_UK2.Text.Trim()))) & ", " & _
                                                    " @PR_CASH = " & If(cmbPR_CASH.Enabled = False Or cmbPR_CASH.Text.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbPR_CASH.Text.Substring(0, 2)) & "'") & ", " & _
                                                    " @D_CASH_SCHET_KASSA = " & If(tbD_CASH_SCHET_KASSA.Enabled = False Or tbD_CASH_SCHET_KASSA.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CASH_SCHET_KASSA.Text.Trim)) & "," & _
                                                    " @CASH_PRIZ_OUT = " & If(chkCASH_PRIZ_OUT.Enabled = False Or chkCASH_PRIZ_OUT.Checked = False, "NULL", "'*'") & ", " & _
                                                    " @D_CASH_IMPORT = " & If(tbD_CASH_IMPORT.Enabled = False Or tbD_CASH_IMPORT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CASH_IMPORT.Text.Trim)) & "," & _
                                                   " @RC            = 0", gConString)
                    ' Empties ds before filling, so the Rows(0) read below can only come from this
                    ' call.
                    ds.Clear()
                    adr.SelectCommand.CommandTimeout = gCommandTimeout
                    adr.Fill(ds)
                    'Определяем код возврата
                    RC = CInt(ds.Tables(0).Rows(0).Item("RC"))

                Catch ex As Exception
                    MsgError("Ошибка при коррекции информации о Платеже." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
                    Exit Sub
                Finally
                    gConString.Close()
                End Try

                ' Update return codes mostly share values and messages with the insert list. 15
                ' and 70 appear only here, and 20 is not handled.
                Select Case RC

                    Case 10

                        MsgError("Ошибка при коррекции Платежа.", Me.Text)
                        Exit Sub

                    ' The edited payment was not found; the message asks for a refresh of the list
                    ' form, and the form stays open.
                    Case 15

                        MsgError("Платёж не найден. Обновите списочную форму.", Me.Text)
                        Exit Sub

                    Case 40

                        MsgError("Код валюты платежа отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 41

                        MsgError("Код валюты счёта отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 45

                        MsgError("Код валюты цены контракта (договора) отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 46

                        MsgError("Код валюты корреспондентского счёта отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 47

                        MsgError("Код валюты цены контракта (договора) не соответсвует коду валюты, указанному в контракте (договоре).", Me.Text)
                        Exit Sub

                    Case 50

                        MsgError("Код вида валютной операции отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 55

                        MsgError("Договор не найден в базе данных, обновите информацию.", Me.Text)
                        Exit Sub

                    Case 59

                        MsgError("Дата принятия справки о валютных операциях Банком меньше Даты представления справки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_ACCEPT.Focus()
                        Exit Sub

                    ' Same instruction choice as on insert: cmbPRIZ_138 index above 0 gives 138-И,
                    ' anything else gives 117-И.
                    Case 60
                        MsgError("Код операции не входит в перечень валютных и иных операций резидентов и нерезидентов, определенных в инструкции " &
                                 IIf(cmbPRIZ_138.SelectedIndex > 0, "№ 138-И", "№ 117-И"), Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        cmbKODOP.Focus()
                        Exit Sub

                    Case 62 ' Ожидаемый срок превышает дату завершения исполнения обязательств
                        MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    ' The payment is closed to editing. No field is focused because the whole
                    ' record is locked, not one value.
                    Case 70

                        MsgError("Платёж закрыт для редактирования.", Me.Text)
                        Exit Sub

                    ' Codes 81 to 87 behave as on insert: each moves to the tab holding the date
                    ' or correction-number field named in its message.
                    Case 81

                        MsgError("Cрок возврата аванса указывается только для авансовых платежей по 138-И.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    Case 82

                        MsgError("Необходимо указать срок возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    Case 83

                        MsgError("Порядковый номер корректировки указывается только для платажей по 138-И с признаком корректировки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbN_KOR.Focus()
                        Exit Sub

                    Case 84

                        MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbN_KOR.Focus()
                        Exit Sub

                    Case 85

                        MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    Case 86

                        MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Exit Sub

                    Case 87

                        MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_AVANS.Focus()
                        Exit Sub

                    Case 90

                        MsgError("Код страны банка отправителя (получателя) платежа отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    ' cmbNumSchet is focused without switching tab, as on insert.
                    Case 91

                        MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                        cmbNumSchet.Focus()
                        Exit Sub
                    ' As on insert, these warnings highlight the combo text with SelectAll and
                    ' abandon the save.
                    Case 92
                        BCCAS.Message.Warning("Код страны банка - нерезидента несоответствует значению в сведениях о счёте в банке - нерезиденте.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 93
                        BCCAS.Message.Warning("Код страны банка - нерезидента заполняется только при указании признака Проведения расчётов через счета резидента в банках за пределами РФ.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 94
                        BCCAS.Message.Warning("Счёт в банке - нерезиденте заполняется только при указании признака Проведения расчётов через счета резидента в банках за пределами РФ.", Me.Text)
                        cmbZARUBEZH_SCHET.SelectAll()
                        Exit Sub

                    Case 95
                        BCCAS.Message.Warning("Код страны банка - нерезидента отсутствует в справочнике.", Me.Text)
                        cmbKODS_IN_BANK.SelectAll()
                        Exit Sub
                    Case 96
                        MsgError("Код страны, на территории которой осуществлялась покупка (продажа) товара (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 97
                        MsgError("Код операции (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 98
                        MsgError("Код вида работ, услуг ... (форма 402), отсутствует в справочнике.", Me.Text)
                        Exit Sub

                    Case 99
                        BCCAS.Message.Warning("Счёт в банке - нерезиденте отсутствует в справочнике.", Me.Text)
                        cmbZARUBEZH_SCHET.SelectAll()
                        Exit Sub

                    ' Code 100 ends the handler with its own message, as on insert.
                    Case 100

                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub

                    Case 130
                        MsgError("Дублирование номера платежа.", Me.Text)
                        Exit Sub

                    Case 141
                        MsgError("Некорректное значение Признака представления документов, связанных с проведением операций.", Me.Text)
                        Exit Sub

                    Case 142
                        MsgError("Причина корректировки указывается одновременно с Признаком корректировки.", Me.Text)
                        Exit Sub

                    Case 143
                        MsgError("Некорректное значение Причины корректировки.", Me.Text)
                        Exit Sub

                    Case 145
                        MsgError("Информация об обязательной продаже иностранной валюты не может быть заполнена для данного платежа.", Me.Text)
                        Exit Sub

                    Case 146
                        MsgError("Не указано значение одного из полей (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 147
                        MsgError("Дата продажи меньше даты платежа (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 148
                        MsgError("Сумма продажи превышает сумму в валюте платежа (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 149
                        MsgError("Некорректное значение иного срока (в рабочих днях) (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 150
                        MsgError("Некорректное значение иного размера (в процентах) (обязательная продажа иностранной валюты).", Me.Text)
                        Exit Sub

                    Case 151
                        MsgError("Информация об обязательной продаже иностранной валюты не заполняется при указании признака ""не подлежит продаже"".", Me.Text)
                        Exit Sub

                    ' Codes 154 to 158 switch to the main tab and focus the registration-number
                    ' box or the flag checkbox, as on insert.
                    Case 154
                        MsgError("Регистрационный номер банка, в котором проведены расчёты, может быть заполнен только при указании признака проведения расчётов в УБ, отличном от банка УК.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    Case 155
                        MsgError("Одновременное заполнение Номера счёта и Признака проведения расчётов в УБ, отличном от банка УК, недопустимо.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        chkPR_NOT_BANK_UK.Focus()
                        Exit Sub

                    Case 156
                        MsgError("Одновременное заполнение Признака проведения расчётов в УБ, отличном от банка УК, и Признака проведения расчётов в банках за пределами РФ недопустимо.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        chkPR_NOT_BANK_UK.Focus()
                        Exit Sub

                    Case 157
                        MsgError("Некорректное значение регистрационного номера банка, в котором проведены расчёты.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    Case 158
                        MsgError("Регистрационный номер банка, в котором проведены расчёты, совпадает с регистрационным номером банка УК.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbREGNB_NOT_BANK_UK1.Focus()
                        Exit Sub

                    ' The wording comes from ERR_MSG in the reply; focus moves to the cash combo
                    ' on the additional-info tab.
                    Case 160
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        cmbPR_CASH.Focus()
                        Exit Sub

                    Case 200
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        Exit Sub

                    Case 210
                        BCCAS.Message.Warning(ds.Tables(0).Rows(0).Item("ERR_MSG").ToString & ".", Me.Text)
                        Exit Sub

                    ' Successful edit. Only U_ISB_ID is taken from the reply, since _opl_id is
                    ' already known. ViolationAdd runs before SaveGrafVozvr here, the reverse of
                    ' the insert order.
                    Case 0

                        tbU_ISB_ID.Text = ds.Tables(0).Rows(0).Item("U_ISB_ID").ToString

                        ' Uses the same num_violations value from the pre-save check; the existing
                        ' payment id and the form's PS_ID are recorded.
                        If num_violations = 1 Then
                            Call ViolationAdd(_opl_id.ToString, PS_ID)
                        End If

                        Call SaveGrafVozvr()

                        ' Добавляем документ в список изменённых 
                        MDI.EditDocument(MDI.MDIForm.Oplata)

                        ' Unlike the insert path, no Exit Sub follows, so control falls through to
                        ' the tab and focus reset after the outer Select.
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)

                    ' A return code not listed is shown with its number, as on insert.
                    Case Else

                        MsgError("Необработанный код возврата : " & RC.ToString(), Me.Text)
                        Exit Sub

                End Select

        End Select


        ' Reached only after a successful edit, because every insert outcome and every error code
        ' exits earlier. The form stays open on the main tab with focus on the payment number.
        tabOPLATA_D.SelectedTab = tabOPLATA
        tbNPP.Focus()

    End Sub

End Class
