' Handles the add/save button of the confirming-document form. The flow runs through several
' steps: guards on the document code, then Check, CheckControlMsg, CheckControlDouble and
' CheckSPR_CONFIRMViolations, then one EXECUTE statement built from the form's fields. That
' statement calls either the insert or the update stored procedure and reads back one result row
' holding RC, ERR_MSG and generated identifiers. Any failing step ends the handler before the
' database is touched, and a nonzero RC ends it before any form state changes. The handler reads
' and updates form-level state (_userOperation, _pd_id, _spr_id, NPP_Saved), so an earlier save
' changes how the next one behaves.
#Region "Imports"

Imports System.Data.SqlClient

Imports BCCAS
Imports BCCAS.Data.Common

#End Region

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs both the insert path and the edit path, chosen by _userOperation. The result is a
    ''' stored-procedure call plus follow-up updates to the form, the MDI parent and the violation
    ''' records.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        ' Both flags start True, so the combined gate further down depends only on the checks that
        ' actually ran. When Check fails they are never reassigned, and b1 alone blocks the save.
        Dim bCheck As Boolean = True
        Dim bCheckPD As Boolean = True
        Dim tDs As DataSet = New DataSet
        ' Stays the SQL literal NULL and is spliced unchanged into both statements as @TYPE_DR_PS.
        Dim sDOM As String = "NULL"
        Dim iRC As Integer = 0
        ' Holds SQL text, not a number: the literal NULL for an insert, or the saved sequence
        ' number for an edit. It is handed to the violation check.
        Dim sNPP As String = "NULL"
        Dim PD As Integer
        ' When True, the violation check receives NULL in place of _pd_id.
        Dim sRES_Checked As Boolean = False
        Dim sPRIZ_POST As String
        Dim ViolationType As Integer


        ' A new record has no id yet, so on insert the violation check must be sent NULL rather
        ' than the current _pd_id.
        If _userOperation = BCCAS.Action.Insert Then sRES_Checked = True

        ' When the form was opened from SPR_CONFIRM with a positive PD_ID_GTD_ID, the click is
        ' forced into an edit of that record. The document-code guards below are then skipped, and
        ' the form closes after a successful update.
        If Me.PD_ID_GTD_ID > 0 And sFrom = "SPR_CONFIRM" Then
            _pd_id = PD_ID_GTD_ID
            _userOperation = Action.Edit
            sRES_Checked = False
        Else

            ' For codes 01_3 and 01_4 with an empty tbPRIM_VBK_GR12, manual entry is refused for
            ' declarations dated on or after a fixed cutoff. It is allowed when at least one of
            ' four flags is set.
            If cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4" Then
                If tbPRIM_VBK_GR12.Text.Trim.Length = 0 Then
                    Dim dD_GTD As String = ""

                    ' Only a 23-character number is parsed for its date. Any other length leaves
                    ' dD_GTD empty, so the cutoff test below is skipped and the save continues.
                    If tbN_GTD.Text.Length = 23 Then

                        Try
                            ' The date is cut from the trimmed number by 0-based position: day
                            ' from characters 9–10, month from 11–12, and year from "20" prefixed
                            ' to 13–14. For example, digits 05, 11 and 14 there give day 5, month
                            ' 11, year 2014, formatted as dd.MM.yyyy.
                            dD_GTD = Format(New Date(CInt("20" & tbN_GTD.Text.Trim.Substring(13, 2)), CInt(tbN_GTD.Text.Trim.Substring(11, 2)), CInt(tbN_GTD.Text.Trim.Substring(9, 2))), "dd.MM.yyyy")
                        Catch ex As Exception
                            ' Non-digit characters or an impossible day or month make CInt or the
                            ' Date constructor throw. The user is told the number holds an invalid
                            ' date and nothing is saved.
                            BCCAS.Message.Information("В номере ДТ содержатся некорректные сведения о дате.", Text)
                            Return
                        End Try

                    End If

                    ' Both sides pass through FormatDateForEqual before the >= test, so the
                    ' ordering relies on that helper's output being comparable. The dd.MM.yyyy
                    ' text itself is not compared.
                    If dD_GTD.Length > 0 AndAlso FormatDateForEqual(dD_GTD) >= FormatDateForEqual("01.10.2013") Then
                        ' Any one of PR_911, PR_134, PR_PDT or the FTS letter flag lets a
                        ' post-cutoff declaration be entered by hand. With none set, the user gets
                        ' the explanatory message and the save stops.
                        If chkPR_911.Checked = False AndAlso chkPR_134.Checked = False AndAlso chkPR_PDT.Checked = False AndAlso chkPR_FTS_LETTER.Checked = False Then
                            BCCAS.Message.Information("Ввод или коррекция информации о зарегистрированных таможенными органами декларациях на товары с 01.10.2013 г. осуществляется в автоматическом режиме.",
                                                      "В случае ввода СПД по ДТ, загруженной из ФТС России, воспользуйтесь соответствующим функционалом выбора ДТ из списка загруженных (для ввода корректирующей СПД сбросьте признак ""Не показывать ДТ, включенные в справку о подтверждающих документах"")." +
                                                      vbCrLf + vbCrLf +
                                                      "В случае ввода или корректировки ДТ по пунктам 8.1.1, 11.3 Инструкции 181-И Банка России, при предварительном декларировании товаров или на основании письма из ФТС России, установите соответствующий признак на вкладке ""Дополнительная информация"".", Text)
                            Exit Sub
                        End If
                    End If

                End If
            End If

            ' For codes 22_3 and 22_4, an empty tbPRIM_VBK_GR12 always blocks manual entry,
            ' whatever the date or flags.
            If cmbKODD.Text.Trim = "22_3" Or cmbKODD.Text.Trim = "22_4" Then
                If tbPRIM_VBK_GR12.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Ввод или коррекция информации о статистической форме учета перемещения товаров осуществляется в автоматическом режиме.", Text)
                    Exit Sub
                End If
            End If
        End If

        ' The checks run in a fixed order and each later one runs only if the earlier ones passed.
        ' The mode string "ADD" or "EDIT" follows the current operation.
        Dim b1 = Check()
        If b1 Then

            If _userOperation = Action.Insert Then
                bCheck = CheckControlMsg("ADD")
            Else
                bCheck = CheckControlMsg("EDIT")
            End If
            ' The duplicate check runs only after the message check accepted the input, so the
            ' user never sees a duplicate prompt for data already rejected.
            If bCheck Then
                If _userOperation = Action.Insert Then
                    bCheckPD = CheckControlDouble("ADD")
                Else
                    bCheckPD = CheckControlDouble("EDIT")
                End If
            End If
        End If

        ' All three flags must hold. A failure in any check simply falls through to the end of the
        ' handler, and any message comes from the check itself.
        If b1 = True And bCheck = True And bCheckPD = True Then
            ' On edit, the check is given the stored NPP_Saved value rather than the possibly
            ' edited text box. This identifies the row as it currently exists in the database.
            If _userOperation = Action.Insert Then sNPP = "NULL" Else sNPP = NPP_Saved.ToString

            ' Only the first character of the combo text is sent, apostrophe-escaped and quoted;
            ' for example, text starting with A becomes 'A'. Empty text becomes NULL.
            If cmbPRIZ_POST.Text.Trim.Length = 0 Then sPRIZ_POST = "NULL" Else sPRIZ_POST = "'" & FormatApostropheForSQL(cmbPRIZ_POST.Text.Trim.Substring(0, 1)) & "'"

            ' The returned kind decides the path. Violation skips the whole save here,
            ' CorrespondPassport saves and then records the case through ViolationAdd, and any
            ' other value saves normally.
            ViolationType = CheckSPR_CONFIRMViolations(sNPP, IIf(sRES_Checked, "NULL", _pd_id.ToString), sPRIZ_POST)

            If ViolationType <> CConfirmCheckPassport.Violation Then
                If _userOperation = Action.Insert Then

                    ' An insert needs a selected client, so _resident_id must be positive before
                    ' any SQL is built.
                    If _resident_id <= 0 Then
                        Common.MsgError("Выберите Клиента Банка.", Text)
                        Exit Sub
                    End If

                    Try

                        ' In the VBK and KOR launch modes, sVBK carries extra named parameters.
                        ' Each ends with a comma, so the fragment slots in just before @RC in the
                        ' insert statement.
                        Dim sVBK As String = "", cDovInfoNew As String
                        If sFrom = "SPR_CONFIRM_VBK" Or sFrom = "SPR_CONFIRM_KOR" Then
                            ' @PR_N_RAZDEL_VBK is '2' only when the section text is exactly
                            ' III.II, and '1' otherwise. pLAST_D_LOAD_GTD, pGTD_ID and pSTAT_ID
                            ' are spliced in as they stand, so they must already be SQL literals.
                            sVBK = " @PR_N_RAZDEL_VBK = '" & IIf(tbPR_N_RAZDEL_VBK.Text.Trim = "III.II", "2", "1") & "'," & _
                                    " @LAST_D_LOAD_GTD = " & pLAST_D_LOAD_GTD & "," & _
                                    " @PRIM_VBK_GR12   = " & IIf(tbPRIM_VBK_GR12.Text.Trim.Length > 0, "'" & FormatApostropheForSQL(tbPRIM_VBK_GR12.Text.Trim) & "'", "NULL") & "," & _
                                    " @GTD_ID          = " & pGTD_ID & "," & _
                                    " @KOR_GTD         = " & IIf(chkKOR_GTD.Checked = False, "NULL", "'*'").ToString & "," & _
                                    " @N_KOR_GTD       = " & If(tbN_KOR_GTD.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbN_KOR_GTD.Text.Trim)) & "," & _
                                    " @PR_DU           = " & IIf(tbPR_DU.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPR_DU.Text.Trim) & "'") & "," & _
                                    " @PR1_DU          = " & IIf(tbPR1_DU.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPR1_DU.Text.Trim) & "'") & "," & _
                                    " @PR_265FZ        = " & IIf(tbPR_265FZ.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPR_265FZ.Text.Trim) & "'") & "," & _
                                    " @SUM1_265FZ      = " & IIf(tbSUM1_265FZ.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUM1_265FZ.Text.Trim)) & "," & _
                                    " @SUM1_N_265FZ    = " & IIf(tbSUM1_N_265FZ.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUM1_N_265FZ.Text.Trim)) & "," & _
                                    " @SUM2_265FZ      = " & IIf(tbSUM2_265FZ.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUM2_265FZ.Text.Trim)) & "," & _
                                    " @SUM2_N_265FZ    = " & IIf(tbSUM2_N_265FZ.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUM2_N_265FZ.Text.Trim)) & "," & _
                                    " @STAT_ID         = " & pSTAT_ID & ","
                        End If

                        sNPP = tbNPP.Text.Trim()

                        ' Every field follows the same mapping. Empty text becomes NULL; other
                        ' text is apostrophe-escaped and quoted. Checkboxes become '*' or NULL,
                        ' dates go through FormatDateForSQL, sums through FormatSumForSQL, and
                        ' integers through ToSqlInteger. @PD_ID is 0 because the procedure assigns
                        ' the id. @FRAG_ADD_SPR is 1 only for an insert while _spr_id is still 0.
                        ' @THIRD_PARTY_ID is NULL when the combo's SelectedValue is Nothing or -1.
                        cDovInfoNew = "EXECUTE SPR_CONFIRM_INSERT @BANK_ID       = " & Current.Bank.ID.ToString & _
                                      ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                      ", @PS_ID         = " & _ps_id.ToString & _
                                      ", @SPR_ID        = " & ToSqlInteger(tbNumberSpravki.Text.Trim) & _
                                      ", @NPP           = " & ToSqlInteger(tbNPP.Text.Trim) & _
                                      ", @KODD          = '" & FormatApostropheForSQL(cmbKODD.Text.Trim) & "', @DIRECTION     = NULL" & _
                                      " ,  @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                      ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                                      ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & _
                                      ", @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                                      ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_GTD.Text)) & "'").ToString & _
                                      ", @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                      ", @VALP          = '" & FormatApostropheForSQL(cmbVALP.Text.Trim) & "'" & _
                                      ", @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'").ToString & _
                                      ",  @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                      ", @KOR           = " & IIf(chkKOR.Checked, "'*'", "NULL") & "," & _
                                      " @N_KOR         = " & If(tbN_KOR.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbN_KOR.Text.Trim)) & ", " & _
                                      " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & "," & _
                                      " @KKURS         = NULL, " & _
                                      " @UNI_ID        = NULL, " & _
                                      " @SPR_ID_SELNEZO	= NULL, " & _
                                      " @NPP_SELNEZO	    = NULL, " & _
                                      " @D_LOAD        = NULL, " & _
                                      " @D_AUTHORISE	= NULL, " & _
                                      " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & "," & _
                                      " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," & _
                                      " @KONTR_SROK    = NULL, " & _
                                      " @UID		    = " & BCCAS.Current.User.UID.ToString & _
                                      "," & _
                                      " @TYPE          = NULL" & _
                                      " , " & _
                                      " @TYPE_DR_PS    = " & sDOM & _
                                      " , " & _
                                      " @DOG_ID        = NULL, " & _
                                      " @DOG_NPP       = NULL, " & _
                                      " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Insert And _spr_id = 0, "1", "NULL") & ", " & _
                                      " @PRIZ_138      = '2'" & "," & _
                                      " @PRIZ_POST     = " & sPRIZ_POST & ", " & _
                                      " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                                      " @KODS          = " & IIf(cmbKODS.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & ", " & _
                                      " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                                      " @SUMP_OZHID    = " & IIf(tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                                      " @SUMK_OZHID    = " & IIf(tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                                      " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @D_VVOZ_TOV    = " & IIf(tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & ", " & _
                                      " @D_PRED_TAX    = " & IIf(tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & ", " & _
                                      " @D_TAX         = " & IIf(tbD_TAX.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_TAX.Text.Trim)) & ", " & _
                                      " @D_PRED_STAT   = NULL, " & _
                                      " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @D_SPR_PREV    = " & IIf(tbD_SPR_PREV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_SPR_PREV.Text.Trim)).ToString & "," & _
                                      " @PRIM_VBK      = " & IIf(tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                                      " @PR_PROC_PLAT  = " & IIf(chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_NEVOZVR    = " & IIf(chkPR_NEVOZVR.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @VEKSEL        = " & IIf(tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                                          " @FTS_LETTER_NUMBER = " & IIf(tbFTS_LETTER_NUMBER.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbFTS_LETTER_NUMBER.Text.Trim) & "'").ToString & _
                                          ", @FTS_LETTER_DATE = " & IIf(tbFTS_LETTER_DATE.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbFTS_LETTER_DATE.Text.Trim)) & _
                                          ", " & " @THIRD_PARTY_ID  = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & _
                                          ", " & " @PD_ID         = 0, " & _
                                          sVBK & _
                                     " @RC            = 0"

                        ' The procedure is run through an adapter's Fill so that its single result
                        ' row lands in tDs, where it can be read by column name.
                        Dim da As New SqlDataAdapter(cDovInfoNew, gConString)

                        ' The shared timeout setting is converted with CInt, so it must hold a
                        ' value that converts to an integer.
                        da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                        da.Fill(tDs)

                        ' The first table must hold at least one row with RC and PD_ID columns.
                        ' PD_ID is read before RC is tested, so a missing row or column throws and
                        ' lands in the Catch below.
                        iRC = Convert.ToInt32(tDs.Tables(0).Rows(0).Item("RC"))
                        PD = Convert.ToInt32(tDs.Tables(0).Rows(0).Item("PD_ID"))
                        ' A nonzero RC means the procedure refused the row. Its ERR_MSG is shown
                        ' as a warning, and no form field, MDI list or violation record is
                        ' touched.
                        If iRC <> 0 Then
                            BCCAS.Message.Warning(tDs.Tables(0).Rows(0).Item("ERR_MSG").ToString, Text)
                            Exit Sub
                        Else
                            ' The procedure's generated GUID and identifier are copied back into
                            ' the form, so a later edit of this record sends them in the update
                            ' statement.
                            tbSPR_GUID.Text = tDs.Tables(0).Rows(0).Item("SPR_GUID").ToString
                            tbU_ISB_ID.Text = tDs.Tables(0).Rows(0).Item("U_ISB_ID").ToString

                            ' A CorrespondPassport result is recorded only after the insert
                            ' succeeded, using the new PD id returned by the procedure.
                            If ViolationType = CConfirmCheckPassport.CorrespondPassport Then
                                ViolationAdd(PD.ToString, _ps_id.ToString)
                            End If

                            ' Tells the MDI parent about the new document. Resident, passport,
                            ' reference number and the new PD id are passed by position, and the
                            ' other optional arguments are left out.
                            MDI.AddDocument(MDI.MDIForm.SPD, , _
                                            , _
                                            _resident_id, _
                                            , _
                                            , _
                                            , _
                                            , _
                                            , _
                                            , _
                                            , _ps_id, _
                                            , _
                                            , _
                                            , _
                                            , tbNumberSpravki.Text.Trim, _
                                            PD, _
                                            )

                            ' On the first save for a reference (_spr_id still 0), the form is
                            ' cleared and _spr_id is taken from tbNumberSpravki, so later adds go
                            ' to that same reference. The authorized-persons tab is locked.
                            ' Because ClsFields runs first, _spr_id gets whatever that box holds
                            ' after clearing.
                            If _userOperation = Action.Insert And _spr_id = 0 Then
                                MsgBox("Справка добавлена.", MsgBoxStyle.Information, Text)
                                ClsFields()
                                _spr_id = CInt(tbNumberSpravki.Text.Trim)
                                TabUpolnom.Enabled = False
                            Else
                                MsgBox("Подтверждающий документ добавлен.", MsgBoxStyle.Information, Text)
                                ClsFields()
                            End If

                            ' Focus returns to the sequence-number box, ready for the next
                            ' document of the same reference.
                            tbNPP.Focus()
                        End If
                    Catch ex As Exception
                        ' Any exception is shown with its full text. That includes SQL errors,
                        ' missing result columns, and ToSqlInteger failing on an empty or
                        ' non-numeric reference number or NPP.
                        Common.MsgError("Ошибка при добавлении." & vbCrLf & ex.ToString, Text)
                        Exit Sub
                    Finally
                        ' The Finally block runs on every path, including each Exit Sub inside the
                        ' Try, so the shared connection is closed after every attempt.
                        gConString.Close()
                    End Try

                End If ' #08-09-2015# If _userOperation = Action.Insert Then

                ' This is a separate If rather than an ElseIf. The insert branch never changes
                ' _userOperation, so at most one of the two branches runs per click.
                If _userOperation = Action.Edit Then

                    Try

                        Dim cDovInfoNew As String

                        ' The update differs from the insert in a few ways. It names the record
                        ' with @PD_ID = _pd_id and always sends UNI_ID, the SELNEZO numbers,
                        ' KOR_GTD, N_KOR_GTD and PRIM_VBK_GR12 directly. It sends no @FRAG_ADD_SPR
                        ' and no sVBK fragment.
                        cDovInfoNew = "EXECUTE SPR_CONFIRM_UPDATE @BANK_ID       = " & Current.Bank.ID.ToString & _
                                      ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                      ", @PD_ID         = " & _pd_id.ToString & _
                                      ", @PS_ID         = " & _ps_id.ToString & _
                                      ", @SPR_ID        = " & ToSqlInteger(tbNumberSpravki.Text.Trim) & _
                                      ", @NPP           = " & ToSqlInteger(tbNPP.Text.Trim) & _
                                      ", @KODD          = '" & FormatApostropheForSQL(cmbKODD.Text.Trim) & "', @DIRECTION     = NULL" & _
                                      " ,  @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                      ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                                      ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & _
                                      ", @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                                      ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbN_GTD.Text.Trim) & "'").ToString & _
                                      ", @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                      ", @VALP          = '" & FormatApostropheForSQL(cmbVALP.Text.Trim) & "'" & _
                                      ", @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVALK.Text.Trim) & "'").ToString & _
                                      ",  @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                      ", @KOR           = " & IIf(chkKOR.Checked, "'*'", "NULL") & "," & _
                                      " @N_KOR         = " & If(tbN_KOR.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbN_KOR.Text.Trim)) & ", " & _
                                      " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @KKURS         = NULL, " & _
                                      " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & "," & _
                                      " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & "," & _
                                      " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & "," & _
                                      " @UNI_ID        = " & IIf(tbUNI_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbUNI_ID.Text.Trim) & "'").ToString & "," & _
                                      " @SPR_ID_SELNEZO	= " & If(tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbSPR_ID_SELNEZO.Text.Trim)) & "," & _
                                      " @NPP_SELNEZO		= " & If(tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbNPP_SELNEZO.Text.Trim)) & "," & _
                                      " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & "," & _
                                      " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," & _
                                      " @UID		    = " & BCCAS.Current.User.UID.ToString & _
                                      "," & _
                                      " @KONTR_SROK    = NULL, " & _
                                      " @TYPE          = NULL, " & _
                                      " @TYPE_DR_PS    = " & sDOM & _
                                      " , " & _
                                      " @DOG_ID        = NULL, " & _
                                      " @DOG_NPP       = NULL, " & _
                                      " @PRIZ_138      = '2'" & "," & _
                                      " @PRIZ_POST     = " & sPRIZ_POST & ", " & _
                                      " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                                      " @KODS          = " & IIf(cmbKODS.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & ", " & _
                                      " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                                      " @SUMP_OZHID    = " & IIf(tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                                      " @SUMK_OZHID    = " & IIf(tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                                      " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @KOR_GTD       = " & IIf(chkKOR_GTD.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @N_KOR_GTD     = " & If(tbN_KOR_GTD.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbN_KOR_GTD.Text.Trim)) & "," & _
                                      " @PRIM_VBK_GR12 = " & IIf(tbPRIM_VBK_GR12.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM_VBK_GR12.Text.Trim) & "'").ToString & "," & _
                                      " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @D_VVOZ_TOV    = " & IIf(tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & ", " & _
                                      " @D_PRED_TAX    = " & IIf(tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & ", " & _
                                      " @D_TAX         = " & IIf(tbD_TAX.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_TAX.Text.Trim)) & ", " & _
                                      " @D_PRED_STAT   = NULL, " & _
                                      " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @D_SPR_PREV    = " & IIf(tbD_SPR_PREV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_SPR_PREV.Text.Trim)).ToString & "," & _
                                      " @PRIM_VBK      = " & IIf(tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                                      " @PR_PROC_PLAT  = " & IIf(chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @PR_NEVOZVR    = " & IIf(chkPR_NEVOZVR.Checked = False, "NULL", "'*'").ToString & "," & _
                                      " @VEKSEL        = " & IIf(tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                                      " @FTS_LETTER_NUMBER = " & IIf(tbFTS_LETTER_NUMBER.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbFTS_LETTER_NUMBER.Text.Trim) & "'").ToString & _
                                          ", @FTS_LETTER_DATE = " & IIf(tbFTS_LETTER_DATE.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbFTS_LETTER_DATE.Text.Trim)) & _
                                          ", " & " @THIRD_PARTY_ID  = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & _
                                          ", " & _
                                     " @RC            = 0"

                        Dim da As New SqlDataAdapter(cDovInfoNew, gConString)
                        ' Fill adds rows to tables already in the dataset, so clearing first
                        ' guarantees that row 0 is this call's result.
                        tDs.Clear()

                        da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                        da.Fill(tDs)

                        ' Only RC is read here; the record's id is already known from _pd_id.
                        iRC = Convert.ToInt32(tDs.Tables(0).Rows(0).Item("RC"))
                        If iRC = 0 Then
                            tbSPR_GUID.Text = tDs.Tables(0).Rows(0).Item("SPR_GUID").ToString
                            tbU_ISB_ID.Text = tDs.Tables(0).Rows(0).Item("U_ISB_ID").ToString

                            If ViolationType = CConfirmCheckPassport.CorrespondPassport Then
                                ViolationAdd(_pd_id.ToString, _ps_id.ToString)
                            End If

                            ' NPP_Saved takes the newly saved number, so the next violation check
                            ' for this record sends the value now stored. Non-numeric text would
                            ' throw and be caught below.
                            NPP_Saved = CInt(tbNPP.Text.Trim)

                            MDI.EditDocument(MDI.MDIForm.SPD)

                            MsgBox("Подтверждающий документ изменён.", MsgBoxStyle.Information, Text)

                            ' In the forced-edit mode set up at the start of the handler, the form
                            ' closes once the update succeeds.
                            If PD_ID_GTD_ID > 0 And sFrom = "SPR_CONFIRM" Then Close()

                            tbNPP.Focus()
                        Else
                            ' A refused update shows ERR_MSG as an error, and the form, MDI list
                            ' and violation records stay unchanged.
                            BCCAS.Message.Error(tDs.Tables(0).Rows(0).Item("ERR_MSG").ToString, Text)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Common.MsgError("Ошибка при изменении подтверждающего документа." & vbCrLf & ex.ToString, Text)
                        Exit Sub
                    Finally
                        gConString.Close()
                    End Try

                End If ' If _userOperation = Action.Edit Then

            End If ' If ViolationType <> CConfirmCheckPassport.Violation Then
        End If 'If b1 = True And bCheck = True And bCheckPD = True Then

    End Sub

    ''' <summary>
    ''' Parses with only a leading sign allowed: no spaces, group separators or decimals, and the
    ''' invariant culture is used. For example, -042 returns -42. Empty text or 1 000 throws
    ''' FormatException, and values beyond the Long range throw OverflowException. The output holds
    ''' only digits and an optional minus sign. Optional fields are therefore checked for empty text
    ''' before calling, while required fields rely on the handler's Catch.
    ''' </summary>
    Private Shared Function ToSqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
