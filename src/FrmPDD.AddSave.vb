' Saves the confirming document entered in this form to the database, either as a new record or as
' an update of the current one, depending on _userOperation. cmdAdd_Click validates the input and
' turns each control into a SQL literal: quoted text, NULL for blanks, '*' for ticked flags. It
' may then ask CheckSPR_CONFIRMViolations whether saving may go ahead, runs SPR_CONFIRM_INSERT or
' SPR_CONFIRM_UPDATE through a SqlDataAdapter, and reads the outcome from the first returned row.
' A nonzero RC shows the returned message and stops; success copies server-assigned values back,
' may record a violation through ViolationAdd and notifies the MDI parent. The handler relies on
' form state set elsewhere (_resident_id, _pd_id, _dog_id, _dog_npp, gCurID_PS_ID_Saved) and on
' Common.gConString, which is closed after every call.
Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in a fixed order: field check, confirmation, building literals,
    ''' violation check, stored procedure, then the UI follow-up. Leaving early at any step writes
    ''' nothing more, but a failure inside the procedure call still runs its Finally block.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Receives the answer of CheckControlMsg for Insert and Edit; for any other operation it
        ' stays True, but neither save branch below runs, so nothing is written.
        Dim blnDoUpdate As Boolean = True
        ' Never changed in this method, so only blnDoUpdate decides the test that guards the save.
        Dim blnDoInsert As Boolean = True
        ' Holds the result set of the stored procedure; its first table's first row carries RC,
        ' ERR_MSG, SPR_GUID, U_ISB_ID and, for inserts, PD_ID.
        Dim drSPR_CONFIRM As DataSet = New DataSet()

        Dim sTYPE As String

        Dim sDIRECTION As String

        ' These locals hold ready-made SQL fragments, and the text "NULL" marks an absent value;
        ' SqlNumberOrNull recognises that same text, so it must not be replaced by an empty string
        ' without changing that function.
        Dim sTYPE_DR_PS As String = "NULL"
        ' Stays 0 when no PRIZ_138 option is chosen, which lets the save proceed without a
        ' violation record.
        Dim iCanViolation As Integer = 0
        Dim sNumberSpravki As String = "NULL"
        Dim sNPP As String = "NULL"
        Dim sPS_ID As String = "NULL"
        Dim sDOG_ID As String = "NULL"
        Dim sDOG_NPP As String = "NULL"

        ' A False result leaves before any confirmation is asked or any SQL is built.
        If Not Check() Then Exit Sub 'проверяем на незаполненные поля
        If _userOperation = Action.Insert Then
            ' The answer decides whether the save continues; a False result skips everything below
            ' without a further message from this method.
            blnDoUpdate = CheckControlMsg("ADD")
        ElseIf _userOperation = Action.Edit Then
            blnDoUpdate = CheckControlMsg("EDIT")
        End If

        If blnDoUpdate And blnDoInsert Then

            ' Only the first character of the combo text is sent, quoted; for example "  X
            ' something" trims to "X something" and becomes 'X', while blank text becomes NULL.
            If cmbTYPE.Text.Trim.Length = 0 Then
                sTYPE = "NULL"
            Else
                sTYPE = "'" & cmbTYPE.Text.Trim.Substring(0, 1) & "'"
            End If

            If cmbDIRECTION.Text.Trim.Length = 0 Then
                sDIRECTION = "NULL"
            Else
                sDIRECTION = "'" & cmbDIRECTION.Text.Trim.Substring(0, 1) & "'"
            End If

            ' Index 0 of the combo has no matching data row, so rows are offset by one:
            ' SelectedIndex 3 reads row 2 of DS_TYPES_CONFIRM_DOC; a disabled combo or index 0
            ' leaves NULL.
            If cmbTYPES_CONFIRM.Enabled And cmbTYPES_CONFIRM.SelectedIndex > 0 Then
                sTYPE_DR_PS = "'" & DS_TYPES_CONFIRM_DOC.Tables(0).Rows(cmbTYPES_CONFIRM.SelectedIndex - 1).Item("TYPE_DR_PS").ToString() & "'"
            End If

            If _userOperation <> Action.Insert Then
                sNPP.ToString()
            End If

            Dim iPD_ID As Int32 'УНП документа
            Dim sPriz_post As String
            ' Same first-character rule as type and direction; the quoted value is also passed to
            ' the violation check, so both see the same code.
            If cmbPRIZ_POST.Text.Trim.Length = 0 Then
                sPriz_post = "NULL"
            Else
                sPriz_post = "'" & cmbPRIZ_POST.Text.Trim.Substring(0, 1) & "'"
            End If

            ' The document is linked either to a PS or to a contract, never both: with no saved PS
            ' id the contract id and number are sent and @PS_ID is NULL; otherwise the PS id is
            ' sent and both contract values are NULL.
            If gCurID_PS_ID_Saved = 0 Then
                sPS_ID = "NULL"
                sDOG_ID = _dog_id.ToString()
                sDOG_NPP = _dog_npp.ToString()
            Else
                sPS_ID = gCurID_PS_ID_Saved.ToString()
                sDOG_ID = "NULL"
                sDOG_NPP = "NULL"
            End If

            ' Kept as raw text or the "NULL" marker; quoting happens later in SqlNumberOrNull.
            If cmbNumberSpravki.Text.Trim.Length = 0 Then
                sNumberSpravki = "NULL"
            Else
                sNumberSpravki = cmbNumberSpravki.Text.Trim
            End If

            ' NPP is read after the violation-check inputs above but before the call below,
            ' because CheckSPR_CONFIRMViolations receives this value.
            If tbNPP.Text.Trim.Length = 0 Then
                sNPP = "NULL"
            Else
                sNPP = tbNPP.Text.Trim
            End If

            'нормальные коды операции при вставке новой записи и присвоение номера нпп остается программе(не пользователю)
            'проверка на аннулируемые , исключаемые и отозваные коды

            If cmbPRIZ_138.SelectedIndex > 0 Then
                ' On insert the document id argument is the text NULL because no record exists
                ' yet; IIf still evaluates _pd_id.ToString in both cases, it just discards it on
                ' insert.
                iCanViolation = CheckSPR_CONFIRMViolations(sNPP, IIf(Action.Insert = _userOperation, "NULL", _pd_id.ToString), sPriz_post)
            End If
            ' Only a result of 3 blocks the save, silently from this method's side; 0 (no check
            ' made) and any other value save normally, and 1 additionally records a violation
            ' after a successful save.
            If iCanViolation <> 3 Then ' добавить нарушение или привязка к платежному дню

                If _userOperation = Action.Insert Then
                    ' Any exception while building, running or reading the procedure result is
                    ' shown with its full text, and the connection is closed in Finally.
                    Try

                        tbNPP.Text.Trim()
                        ' Every text value is wrapped in quotes after FormatApostropheForSQL,
                        ' dates go through FormatDateForSQL and sums through FormatSumForSQL;
                        ' blank optional fields become NULL. KKURS, UNI_ID, the SELNEZO pair,
                        ' D_LOAD and D_AUTHORISE are fixed to NULL on insert. @PD_ID and @RC are
                        ' passed as plain zeros, so the new id and return code come back in the
                        ' result set rather than as output parameters. This string and the update
                        ' string are built separately, so a new form field must be added to each
                        ' where it applies.
                        Dim objComm As SqlClient.SqlDataAdapter = _
                            New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString() & _
                            ", @RESIDENT_ID   = " & _resident_id.ToString() & _
                            ", @PS_ID         = " & sPS_ID & _
                            ", @SPR_ID        = " & SqlNumberOrNull(sNumberSpravki) & _
                            ", @NPP           = " & SqlNumberOrNull(sNPP) & _
                            ", @KODD          = '" & Common.FormatApostropheForSQL(cmbKODD.Text.Trim) & "', @DIRECTION     = " & sDIRECTION & _
                            " , " & _
                             " @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) & _
                            ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString() & _
                            ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString() & _
                            ", @D_DOC         = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) & _
                            ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_GTD.Text.Trim) & "'").ToString() & _
                            ", @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & _
                            ", @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & "', @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVALK.Text.Trim()) & "'").ToString() & _
                            ",  @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & _
                            ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString() & _
                            ", @N_KOR         = " & SqlNumberOrNull(tbN_KOR.Text.Trim()) & _
                            ", " & _
                            " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString() & _
                            "," & _
                            " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPrim.Text.Trim()) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMR1 = " & IIf(Me.cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMR1 = " & IIf(Me.tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMR2 = " & IIf(Me.cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMR2 = " & IIf(Me.tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMB  = " & IIf(Me.cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMB  = " & IIf(Me.tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @KKURS         = NULL, " & _
                            " @UNI_ID        = NULL, " & _
                            " @SPR_ID_SELNEZO" & vbTab & "= NULL, " & _
                            " @NPP_SELNEZO" & vbTab & "    = NULL, " & _
                            " @D_LOAD        = NULL, " & _
                            " @D_AUTHORISE" & vbTab & "= NULL, " & _
                            " @SPR_GUID      = " & IIf(Me.tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & _
                            "," & _
                            " @U_ISB_ID      = " & IIf(Me.tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & _
                            ", @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim.ToUpper()) & "'") & ", " & _
                            " @UID" & vbTab & vbTab & "    = " & BCCAS.Current.User.UID.ToString & _
                            ", @TYPE          = " & sTYPE & " , " & _
                            " @TYPE_DR_PS    = " & sTYPE_DR_PS & " , " & _
                            " @DOG_ID        = " & sDOG_ID & ", " & _
                            " @DOG_NPP       = " & sDOG_NPP & ", " & _
                            " @PRIZ_138      = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "'," & _
                            " @PRIZ_POST     = " & sPriz_post & " , " & _
                            " @D_OZHID       = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                            " @KODS          = " & IIf(Me.cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & ", " & _
                            " @D_IZM_FOR_KOR = " & IIf(Me.tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                            " @SUMP_OZHID    = " & IIf(Me.tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                            " @SUMK_OZHID    = " & IIf(Me.tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                            " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @D_VVOZ_TOV    = " & IIf(Me.tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & ", " & _
                            " @D_PRED_TAX    = " & IIf(Me.tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & ", " & _
                            " @D_TAX         = " & IIf(Me.tbD_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_TAX.Text.Trim)) & ", " & _
                            " @D_PRED_STAT   = " & IIf(Me.tbD_PRED_STAT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_STAT.Text.Trim)) & ", " & _
                            " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @D_SPR_PREV    = " & IIf(tbD_SPR_PREV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_PREV.Text.Trim)) & "," & _
                            " @PRIM_VBK      = " & IIf(Me.tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & _
                            "," & _
                            " @PR_PROC_PLAT  = " & IIf(chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_NEVOZVR    = " & IIf(chkPR_NEVOZVR.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @VEKSEL        = " & IIf(Me.tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                            " @FTS_LETTER_NUMBER = " & IIf(Me.tbFTS_LETTER_NUMBER.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbFTS_LETTER_NUMBER.Text.Trim) & "'").ToString & _
                            "," & _
                            " @FTS_LETTER_DATE = " & IIf(Me.tbFTS_LETTER_DATE.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbFTS_LETTER_DATE.Text.Trim)) & ", " & _
                            " @THIRD_PARTY_ID    = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                            " @PD_ID         = 0, " & _
                            " @RC            = 0", Common.gConString)
                        ' Uses the program-wide timeout rather than the provider default, since
                        ' Fill runs the whole procedure.
                        objComm.SelectCommand.CommandTimeout = Common.gCommandTimeout

                        ' Fill opens the connection if it is closed and runs the procedure.
                        objComm.Fill(drSPR_CONFIRM)

                        ' Assumes the procedure returns at least one row with RC and PD_ID; if no
                        ' row comes back, Rows(0) throws and the Catch block reports it.
                        Dim iRC As Int32 = Convert.ToInt32(drSPR_CONFIRM.Tables(0).Rows(0).Item("RC"))
                        iPD_ID = Convert.ToInt32(drSPR_CONFIRM.Tables(0).Rows(0).Item("PD_ID"))

                        ' A nonzero code means the server rejected the save: its ERR_MSG is shown
                        ' and the form keeps the user's input; Finally still closes the
                        ' connection.
                        If iRC <> 0 Then
                            BCCAS.Message.Error(drSPR_CONFIRM.Tables(0).Rows(0).Item("ERR_MSG").ToString(), Me.Text)
                            Exit Sub
                        Else
                            ' Remembers the number field text only after the server confirms the
                            ' save.
                            SaveNumberSpravki = cmbNumberSpravki.Text.Trim()

                            'номер и гуид поля которые пойдут по клиент-банку
                            Me.tbSPR_GUID.Text = drSPR_CONFIRM.Tables(0).Rows(0).Item("SPR_GUID").ToString()
                            ' Shows the server-assigned GUID and U_ISB_ID; in edit mode these
                            ' boxes are sent back as @SPR_GUID and @U_ISB_ID.
                            Me.tbU_ISB_ID.Text = drSPR_CONFIRM.Tables(0).Rows(0).Item("U_ISB_ID").ToString()

                            ' Uses the new iPD_ID because _pd_id does not identify this record on
                            ' insert.
                            If iCanViolation = 1 Then
                                ViolationAdd(iPD_ID.ToString, sPS_ID)
                            End If

                            ' Passes the resident id and the new document id in their positional
                            ' slots, with Nothing in all the others.
                            MDI.AddDocument(MDI.MDIForm.PDD, Nothing, Nothing, _resident_id, _
                                Nothing, Nothing, Nothing, Nothing, Nothing, _
                                Nothing, Nothing, Nothing, Nothing, Nothing, _
                                Nothing, iPD_ID, Nothing, Nothing, Nothing)

                            MsgBox("Подтверждающий документ добавлен.", MsgBoxStyle.Information, Me.Text)
                            ' When ticked, the form stays open for the next document: fields are
                            ' cleared, the main tab is shown and focus goes to the document date;
                            ' otherwise the form closes.
                            If chkStream.Checked Then
                                ClearFields()
                                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                                tbD_DOC.Focus()
                            Else
                                Me.Close()
                            End If

                        End If
                    Catch ex As Exception
                        ' The CR LF pair puts the exception text, including its stack trace, on a
                        ' new line under the fixed message.
                        Dim e1 As Exception
                        e1 = ex
                        Common.MsgError("Ошибка при выполнении хранимой процедуры SPR_CONFIRM_INSERT." & _
                        Chr(13) & Chr(10) & e1.ToString(), Me.Text)
                        Exit Sub
                    Finally
                        ' Runs on success, on the RC error exit and on exceptions, so the shared
                        ' connection is left closed in every case.
                        Common.gConString.Close()
                    End Try
                End If

                ' This is a separate If, not an ElseIf, but _userOperation does not change inside
                ' this method, so at most one of the two branches runs.
                If _userOperation = Action.Edit Then
                    Try
                        ' Differs from the insert call: it passes the existing _pd_id and takes
                        ' UNI_ID, the SELNEZO pair, KOR_GTD, N_KOR_GTD and PRIM_VBK_GR12 from the
                        ' form, and it has no D_LOAD, D_AUTHORISE or output @PD_ID. For
                        ' @THIRD_PARTY_ID, a SelectedValue of Nothing is coalesced to -1 and sent
                        ' as NULL; any other value is inserted unquoted.
                        Dim objComm As SqlClient.SqlDataAdapter = _
                            New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString() & _
                            ", @RESIDENT_ID   = " & _resident_id.ToString() & _
                            ", @PD_ID         = " & _pd_id.ToString() & _
                            ", @PS_ID         = " & sPS_ID & _
                            ", @SPR_ID        = " & SqlNumberOrNull(sNumberSpravki) & _
                            ", @NPP           = " & SqlNumberOrNull(sNPP) & _
                            ", @KODD          = '" & Common.FormatApostropheForSQL(cmbKODD.Text.Trim) & "', @DIRECTION     = " & sDIRECTION & _
                            " , " & _
                             " @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) & _
                            ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString() & _
                            ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString() & _
                            ", @D_DOC         = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) & _
                            ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_GTD.Text.Trim) & "'").ToString() & _
                            ", @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & _
                            ", @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & "', @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVALK.Text.Trim()) & "'").ToString() & _
                            ",  @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & _
                            ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString() & _
                            ", @N_KOR         = " & SqlNumberOrNull(tbN_KOR.Text.Trim()) & _
                            ", " & _
                            " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString() & _
                            "," & _
                            " @KKURS         = NULL, " & _
                            " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPrim.Text.Trim()) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMR1 = " & IIf(Me.cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMR1 = " & IIf(Me.tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMR2 = " & IIf(Me.cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMR2 = " & IIf(Me.tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString() & _
                            "," & _
                            " @FIO_UPOLNOMB  = " & IIf(Me.cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString() & _
                            "," & _
                            " @DOL_UPOLNOMB  = " & IIf(Me.tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString() & _
                            "," & _
                            " @UNI_ID        = " & IIf(Me.tbUNI_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbUNI_ID.Text.Trim) & "'").ToString() & _
                            "," & _
                            " @SPR_ID_SELNEZO" & vbTab & "= " & SqlNumberOrNull(Me.tbSPR_ID_SELNEZO.Text.Trim) & _
                            "," & _
                            " @NPP_SELNEZO" & vbTab & "    = " & SqlNumberOrNull(Me.tbNPP_SELNEZO.Text.Trim) & _
                            "," & _
                            " @SPR_GUID      = " & IIf(Me.tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & _
                            "," & _
                            " @U_ISB_ID      = " & IIf(Me.tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & _
                            ", @UID" & vbTab & vbTab & "    = " & BCCAS.Current.User.UID.ToString & _
                            ", @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim.ToUpper()) & "'") & ", " & _
                            " @TYPE          = " & sTYPE & " , " & _
                            " @TYPE_DR_PS    = " & sTYPE_DR_PS & " , " & _
                            " @DOG_ID        = " & sDOG_ID & ", " & _
                            " @DOG_NPP       = " & sDOG_NPP & ", " & _
                            " @PRIZ_138      = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "'," & _
                            " @PRIZ_POST     = " & sPriz_post & " , " & _
                            " @D_OZHID       = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                            " @KODS          = " & IIf(Me.cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & ", " & _
                            " @D_IZM_FOR_KOR = " & IIf(Me.tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                            " @SUMP_OZHID    = " & IIf(Me.tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                            " @SUMK_OZHID    = " & IIf(Me.tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                            " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @KOR_GTD       = " & IIf(chkKOR_GTD.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @N_KOR_GTD     = " & SqlNumberOrNull(Me.tbN_KOR_GTD.Text.Trim) & ", " & _
                            " @PRIM_VBK_GR12 = " & IIf(Me.tbPRIM_VBK_GR12.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK_GR12.Text.Trim) & "'").ToString & _
                            "," & _
                            " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @D_VVOZ_TOV    = " & IIf(Me.tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & ", " & _
                            " @D_PRED_TAX    = " & IIf(Me.tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & ", " & _
                            " @D_TAX         = " & IIf(Me.tbD_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_TAX.Text.Trim)) & ", " & _
                            " @D_PRED_STAT   = " & IIf(Me.tbD_PRED_STAT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_STAT.Text.Trim)) & ", " & _
                            " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @D_SPR_PREV    = " & IIf(tbD_SPR_PREV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_PREV.Text.Trim)) & "," & _
                            " @PRIM_VBK      = " & IIf(Me.tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & _
                            "," & _
                            " @PR_PROC_PLAT  = " & IIf(chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @PR_NEVOZVR    = " & IIf(chkPR_NEVOZVR.Checked = False, "NULL", "'*'").ToString & "," & _
                            " @VEKSEL        = " & IIf(Me.tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                            " @FTS_LETTER_NUMBER = " & IIf(Me.tbFTS_LETTER_NUMBER.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbFTS_LETTER_NUMBER.Text.Trim) & "'").ToString & _
                            "," & _
                            " @FTS_LETTER_DATE = " & IIf(Me.tbFTS_LETTER_DATE.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbFTS_LETTER_DATE.Text.Trim)) & ", " & _
                            " @THIRD_PARTY_ID  = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                            " @RC            = 0", Common.gConString)

                        ' Empties any tables already held so that Rows(0) below comes from this
                        ' update's result.
                        drSPR_CONFIRM.Clear()

                        objComm.SelectCommand.CommandTimeout = Common.gCommandTimeout
                        objComm.Fill(drSPR_CONFIRM)

                        ' Same contract as the insert: RC 0 means success, and any other value
                        ' comes with an ERR_MSG that is shown before leaving, with the form left
                        ' as it is.
                        If Convert.ToInt32(drSPR_CONFIRM.Tables(0).Rows(0).Item("RC")) <> 0 Then
                            BCCAS.Message.Error(drSPR_CONFIRM.Tables(0).Rows(0).Item("ERR_MSG").ToString(), Me.Text)
                            Exit Sub
                        Else

                            ' Same bookkeeping as after an insert, so both save paths leave
                            ' SaveNumberSpravki, SPR_GUID and U_ISB_ID in the same state.
                            SaveNumberSpravki = cmbNumberSpravki.Text.Trim()

                            Me.tbSPR_GUID.Text = drSPR_CONFIRM.Tables(0).Rows(0).Item("SPR_GUID").ToString()
                            Me.tbU_ISB_ID.Text = drSPR_CONFIRM.Tables(0).Rows(0).Item("U_ISB_ID").ToString()

                            ' The document id already exists, so _pd_id is passed to ViolationAdd
                            ' together with the PS id literal chosen above.
                            If iCanViolation = 1 Then
                                ViolationAdd(_pd_id.ToString, sPS_ID)
                            End If

                            ' Tells the MDI parent that a document was edited; unlike the insert
                            ' path, no document id is passed.
                            MDI.EditDocument(MDI.MDIForm.PD)

                            MsgBox("Подтверждающий документ изменён.", MsgBoxStyle.Information, Me.Text)
                            ' After an edit the form stays open whatever chkStream holds, and
                            ' focus returns to the document date.
                            tbD_DOC.Focus()

                        End If
                    Catch ex As Exception
                        Dim e1 As Exception
                        e1 = ex
                        ' Reports with an edit-specific heading followed by the full exception
                        ' text; no retry is attempted.
                        Common.MsgError("Ошибка при изменении подтверждающего документа." & Chr(13) & Chr(10) & e1.ToString(), Me.Text)
                        Exit Sub
                    Finally
                        ' Closes the shared connection on every outcome of the update, matching
                        ' the insert path.
                        Common.gConString.Close()
                    End Try
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns a numeric-field string into a SQL literal: an empty string or the "NULL" marker
    ''' becomes NULL, anything else is quoted, so "15" becomes '15' and "" becomes NULL.
    ''' </summary>
    Private Function SqlNumberOrNull(ByVal value As String) As String
        ' Matching "NULL" lets callers pass the marker built earlier in cmdAdd_Click without
        ' producing the quoted text 'NULL'.
        If value.Length = 0 OrElse value = "NULL" Then
            Return "NULL"
        End If
        ' Apostrophes are handled by FormatApostropheForSQL before quoting, so the value cannot
        ' end the literal early; the quoted number leaves conversion to SQL Server.
        Return "'" & Common.FormatApostropheForSQL(value) & "'"
    End Function

End Class
