' Saves one currency-operation record from this form through one of two stored procedures:
' SPR_VAL_OPR_INSERT when the form is in insert mode and SPR_VAL_OPR_UPDATE when it is in edit
' mode. A single click handler runs the form's own Check validation first, then asks
' CheckSPR_VAL_OPRViolations whether the record breaks a rule. It builds an EXECUTE statement from
' the controls, some values inlined and some passed as SqlParameters, and runs it through a
' SqlDataAdapter. It then reads the procedure's single result row. Its RC code either finishes the
' save or shows an error and moves focus to the control to correct. Shared form state
' (_userOperation, _resident_id, _spr_id, _vo_id) picks the branch and carries the certificate
' number from one insert to the next.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits Form

    ''' <summary>
    ''' Does nothing unless Check passes and the violations check returns something other than 3.
    ''' Insert and edit are two separate If blocks keyed on _userOperation, and nothing in this
    ''' handler changes that field, so one click runs only one of them. Any SqlException or other
    ''' exception in either block is caught and shown as an error. The shared connection is closed
    ''' afterwards.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim conVO_ID As Integer
        Dim conSPR_ID As String
        Dim conDIRECTION As String
        Dim conPS_ID As String
        ' Result of CheckSPR_VAL_OPRViolations: 3 stops the save, 1 makes a successful save also
        ' record violations via ViolationAdd, and any other value saves with no further action.
        Dim ResCheckViolations As Integer = 0

        ' One dataset receives the procedure's result set; its first table's first row must hold
        ' RC, and on success also SPR_GUID, U_ISB_ID and (for insert) VO_ID.
        Dim dsReturnValues As New DataSet
        Dim adpInsertTable As SqlDataAdapter

        Dim sbSQL As String


        Dim be As Boolean

        ' Operation key sent to the violations check: the text NULL for a new record, or the
        ' current _vo_id as text when editing.
        Dim fe As String

        ' Form-level validation runs before anything else; when it returns False the handler falls
        ' through every block and saves nothing, with no message from this method.
        be = Me.Check

        ' Only the first character of the trimmed direction combo text is kept and later sent as
        ' DIRECTION; an empty combo yields an empty string, which becomes '' in the SQL.
        conDIRECTION = Mid(Me.cmbDIRECTION.Text.Trim(), 1, 1)
        ' PS_ID is inlined into the SQL, so it is either the bare word NULL or the PS_ID text from
        ' DS_PS. The combo's SelectedIndex is used as a row index into DS_PS.Tables(0), so the
        ' combo items must be in the same order as that table's rows. A nonblank combo text also
        ' needs an item actually selected.
        If (cmbPS.Text.Trim.Length = 0) Then conPS_ID = "NULL" Else conPS_ID = Me.DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex).Item("PS_ID").ToString.Trim
        ' The certificate number is kept as text. It goes to the insert procedure as a parameter,
        ' and on a successful insert it is converted to Integer? for MDI.AddDocument and stored in
        ' _spr_id.
        conSPR_ID = Me.tbNumberSpravki.Text.Trim

        If (be = True) Then
            ' IIf evaluates both branches, so _vo_id.ToString runs even in insert mode; only the
            ' chosen string is kept.
            fe = CStr(IIf(_userOperation = Action.Insert, "NULL", _vo_id.ToString))
            ' The account argument is NULL when cmbNumSchet is disabled or has no value (If(...,
            ' -1) turns Nothing into -1); otherwise it is the selected value. Or is not
            ' short-circuiting, so both tests are evaluated. Example: enabled combo with
            ' SelectedValue 57 gives "57"; a disabled combo gives "NULL" whatever is selected.
            ResCheckViolations = CheckSPR_VAL_OPRViolations(conDIRECTION, conPS_ID, fe, CStr(If(cmbNumSchet.Enabled = False Or If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue)))
            ' A result of 3 from the violations check blocks both insert and update; every other
            ' value lets the save continue.
            If (ResCheckViolations <> 3) Then
                If (_userOperation = Action.Insert) Then
                    ' A new record must belong to a bank client; with no resident chosen (id 0 or
                    ' below) the user is told to pick one and nothing is sent to the database.
                    If (_resident_id <= 0) Then
                        Common.MsgError("Выберите Клиента Банка.", Me.Text)
                        Exit Sub
                    End If
                    Try

                        ' Builds one EXECUTE call. Blank text fields become the bare word NULL,
                        ' dates go through FormatDateForSQL and sums through FormatSumForSQL.
                        ' Other text fields have apostrophes handled by FormatApostropheForSQL and
                        ' are wrapped in quotes. Codes such as KODOP, VALP, VALK, KODS_IN_BANK and
                        ' N_KOR are sent as @-parameters instead; optional ones emit the parameter
                        ' name only when nonblank. FRAG_ADD_SPR is 1 only while inserting with
                        ' _spr_id = 0, which marks the first record of a new certificate. SCHET_ID
                        ' here reads cmbNumSchet.SelectedValue without the Enabled test used for
                        ' the violations check.
                        sbSQL = "EXECUTE SPR_VAL_OPR_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString() & ", " & " @RESIDENT_ID   = " & _resident_id.ToString() & ", " & " @SPR_ID        = @SPR_ID, " & " @NPP           = @NPP, " & " @D_PRED        = " & Common.FormatDateForSQL(Me.tbD_PRED.Text.Trim()) & ", " & " @D_PRED_BANK   = " & IIf(Len(Trim(Me.tbD_PRED_BANK.Text)) = 0, "NULL", Common.FormatDateForSQL(Me.tbD_PRED_BANK.Text.Trim())).ToString() & ", " & " @PS_ID         = " & conPS_ID & ", " & " @N_UVED        = " & IIf(Me.tbN_UVED.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_UVED.Text.Trim()) & "'").ToString() & ", " & " @SCHET_ID      = " & CStr(If(If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue)) & ", " & " @D_SPR         = " & Common.FormatDateForSQL(Me.tbD_SPR.Text.Trim()) & "," & " @DIRECTION     = '" & conDIRECTION.Trim() & "'," & " @KODOP         = @KODOP," & " @VALK          = " & IIf(Len(Trim(Me.cmbVALK.Text)) = 0, "NULL", "@VALK").ToString() & ", " & " @VALP          = @VALP," & " @SUMP          = " & Common.FormatSumForSQL(Me.tbSUMP.Text.Trim()) & "," & " @D_ZA          = NULL, " & " @N_ZA          = NULL, " & " @SUMK          = " & Common.FormatSumForSQL(Me.tbSUMK.Text.Trim()) & "," & " @KKURS         = NULL, " & " @PRIZ_138      = '1', " & " @KODS_IN_BANK  = " & IIf(Me.cmbKODS_IN_BANK.Text.Trim.Length = 0, "NULL", "@KODS_IN_BANK").ToString() & ", " & " @KOR           = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString() & "," & " @D_UVED        = " & IIf(Me.tbD_UVED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_UVED.Text.Trim())).ToString() & "," & " @N_DOG         = " & IIf(Me.tbN_DOG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_DOG.Text.Trim()) & "'").ToString() & "," & " @D_DOG         = " & IIf(Me.tbD_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_DOG.Text.Trim())).ToString() & "," & " @N_KOR         = " & IIf(Me.tbN_KOR.Text.Trim.Length = 0, "NULL", "@N_KOR") & "," & " @D_AVANS       = " & IIf(Me.tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_AVANS.Text.Trim())) & ", " & " @D_OZHID       = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_OZHID.Text.Trim())).ToString() & "," & " @D_IZM_FOR_KOR = " & IIf(Me.tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_IZM_FOR_KOR.Text.Trim())).ToString() & "," & " @D_SPR_DR_BANK = " & IIf(Me.tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_SPR_DR_BANK.Text.Trim())).ToString() & "," & " @D_ACCEPT      = " & IIf(Me.tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_ACCEPT.Text.Trim())).ToString() & "," & " @PRIM          = " & IIf(Me.tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbPrim.Text.Trim()) & "'").ToString() & "," & " @FIO_UPOLNOMR1 = " & IIf(Me.cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomR1.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMR1 = " & IIf(Me.tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomR1.Text)) & "'").ToString() & "," & " @FIO_UPOLNOMR2 = " & IIf(Me.cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomR2.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMR2 = " & IIf(Me.tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomR2.Text)) & "'").ToString() & "," & " @FIO_UPOLNOMB  = " & IIf(Me.cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomB.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMB  = " & IIf(Me.tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomB.Text)) & "'").ToString() & "," & " @UNI_ID        = NULL, " & " @SPR_ID_SELNEZO	= NULL, " & " @NPP_SELNEZO		= NULL, " & " @D_LOAD        = NULL, " & " @D_AUTHORISE	= NULL, " & " @SPR_GUID      = " & IIf(Me.tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbSPR_GUID.Text.Trim) & "'").ToString() & "," & " @U_ISB_ID      = " & IIf(Me.tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbU_ISB_ID.Text.Trim) & "'").ToString() & "," & " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Insert And _spr_id = 0, "1", "NULL").ToString() & ", " & " @UID		     = " & BCCAS.Current.User.UID.ToString() & "," & " @PRIZ_BCARD    = " & IIf(Me.chkPRIZ_BCARD.Checked = False, "NULL", "'*'").ToString() & ", " & " @VO_ID         = 0, " & " @RC            = 0"

                        ' The EXECUTE text becomes the adapter's SelectCommand, so Fill both runs
                        ' the procedure and collects its returned row into dsReturnValues.
                        adpInsertTable = New SqlDataAdapter(sbSQL, Common.gConString)
                        ' These parameters fill the @-placeholders written into the SQL text; each
                        ' is passed as a trimmed string and AddWithValue infers its type from that
                        ' string.
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@SPR_ID", conSPR_ID.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@NPP", Me.tbNPP.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@KODOP", Me.cmbKODOP.Text.Trim())
                        ' VALK, KODS_IN_BANK and N_KOR are always added as parameters, even when
                        ' their field is blank and the SQL text inlines NULL instead of the
                        ' placeholder; the unused parameter is simply not referenced.
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@VALK", Trim(Me.cmbVALK.Text))
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@VALP", Me.cmbVALP.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@KODS_IN_BANK", Me.cmbKODS_IN_BANK.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@N_KOR", Me.tbN_KOR.Text.Trim())
                        ' A shared timeout from Common is used instead of the SqlCommand default
                        ' so long-running procedure calls behave the same across the application.
                        adpInsertTable.SelectCommand.CommandTimeout = Common.gCommandTimeout
                        ' After Fill, the code expects at least one row in Tables(0); if the
                        ' procedure returns no result set or no rows, the indexing below throws
                        ' and the generic Catch reports it as an insert error.
                        adpInsertTable.Fill(dsReturnValues)

                        ' Обработка кодов возврата хранимой процедуры
                        '   0 = операция прошла успешно
                        '  10 = ошибка при добавлении (отладка)
                        '  20 = ошибка при получении идентификатора записи
                        '  40 = код валюты отсутствует в справочнике
                        '  50 = код операции отсутствует в справочнике
                        '  70 = не определён признак Идентификации по 117-И
                        '  71 = код ВО не входит в перечень кодов, действующих дату СВО
                        '  72 = ВО идентифицирована по 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И
                        '  80 = Для СВО по Инструкции № 138-И не указан номер расчётного или иного документа
                        '  90 = Для СВО по Инструкции № 138-И не указана дата расчётного или иного документа
                        ' 100 = Для СВО по Инструкции № 138-И указан номер договора (контракта), но не указана дата договора (контракта)
                        ' 110 = Для СВО по Инструкции № 138-И указана дата договора (контракта), но не указан номер договора (контракта). 
                        '       При отсутствии номера указывается БН
                        ' 115 = Дата принятия СВО меньше Даты СВО или Даты представления СВО

                        ' 130 = Дублирование порядкового номера справки и записи в справке
                        ' 200 = Дублирование уникального идентификатора ВО
                        ' 210 = Дублирование уникального идентификатора СВО

                        Select Case System.Convert.ToInt32(dsReturnValues.Tables(0).Rows(0)("RC"))
                            ' RC 0 means the record was stored; the server-assigned identifiers in
                            ' the same row are then copied back to the form before the fields are
                            ' cleared.
                            Case 0  ' успешное добавление

                                ' SPR_GUID and U_ISB_ID may have been generated by the procedure
                                ' when the fields were blank, so they are written back to the text
                                ' boxes from the result row.
                                Me.tbSPR_GUID.Text = dsReturnValues.Tables(0).Rows(0)("SPR_GUID").ToString()
                                Me.tbU_ISB_ID.Text = dsReturnValues.Tables(0).Rows(0)("U_ISB_ID").ToString()

                                ' VO_ID is the key of the newly created operation; it is needed
                                ' both for recording violations and for registering the document
                                ' with the MDI window.
                                conVO_ID = System.Convert.ToInt32(dsReturnValues.Tables(0).Rows(0)("VO_ID"))
                                ' Violations are only recorded after a successful insert, and only
                                ' when the earlier check reported 1, so a failed save never leaves
                                ' violation rows for a non-existent record.
                                If (ResCheckViolations = 1) Then ViolationAdd(conVO_ID.ToString)

                                ' Registers the new record with the main MDI window as an SVO
                                ' document for this resident, certificate and operation. CType to
                                ' Integer? throws when the certificate number text is not numeric,
                                ' and that exception lands in the generic Catch after the record
                                ' is already saved.
                                MDI.AddDocument(MDI.MDIForm.SVO, Nothing, Nothing, _resident_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, CType(conSPR_ID, Integer?), conVO_ID, Nothing, Nothing, Nothing, Nothing)
                                ' First record of a new certificate (_spr_id still 0): after
                                ' saving, the certificate number is remembered in _spr_id and the
                                ' authorised-persons tab is locked. Later clicks then add
                                ' operations to the same certificate. Example: first save with
                                ' number 15 sends FRAG_ADD_SPR = 1 and sets _spr_id to 15; the
                                ' next save sends FRAG_ADD_SPR = NULL and takes the Else branch.
                                If (_userOperation = Action.Insert And _spr_id = 0) Then
                                    MsgBox("Справка добавлена.", MsgBoxStyle.Information, Me.Text)
                                    ' ClsFields runs before _spr_id is set and before the tab is
                                    ' disabled, which leaves the form ready for the next operation
                                    ' of the same certificate.
                                    ClsFields()
                                    _spr_id = conSPR_ID
                                    ' The authorised-person fields stay as entered for the first
                                    ' record and are no longer editable while further operations
                                    ' are added to this certificate.
                                    Me.TabUpolnom.Enabled = False
                                Else
                                    ' Adding a further operation to an existing certificate only
                                    ' clears the fields; _spr_id and the authorised-persons tab
                                    ' stay as they are.
                                    MsgBox("Валютная операция добавлена.", MsgBoxStyle.Information, Me.Text)
                                    ClsFields()
                                End If
                                ' Returning to the main tab and focusing the sequence number field
                                ' lets the user type the next record straight away.
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbNPP.Focus()

                            ' RC 10 and 20 are internal procedure failures; no control can be
                            ' corrected, so only the message is shown.
                            Case 10  ' ошибка при добавлении (отладка)
                                Common.MsgError("Ошибка при добавлении.", Me.Text)
                            Case 20  ' ошибка при вычислении идентификатора
                                Common.MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                            ' For codes tied to a field the pattern is the same: show the error,
                            ' switch to the main tab so the control is visible, then move focus to
                            ' the field the user must change.
                            Case 40  ' код валюты отсутствует в справочнике
                                Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbVALP.Focus()
                            Case 50  ' код операции отсутствует в справочнике
                                Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbKODOP.Focus()
                            ' RC 70 has no matching field, so only the message appears and focus
                            ' stays where it was.
                            Case 70  ' не определён признак Идентификации ВО (по 117-И или по 138-И)
                                Common.MsgError("Не определён признак Идентификации ВО (по 117-И или по 138-И).", Me.Text)
                            Case 71
                                Common.MsgError("Код ВО не входит в перечень кодов, действующих дату СВО.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbKODOP.Focus()
                            ' A 117-I operation dated on or after the 138-I effective date is
                            ' corrected through the certificate date field, so focus goes to
                            ' tbD_SPR.
                            Case 72
                                Common.MsgError("ВО идентифицирована по Инструкции № 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_SPR.Focus()
                            Case 80
                                Common.MsgError("Для СВО по Инструкции № 138-И необходимо указать Номер расчётного или иного документа.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbN_UVED.Focus()
                            Case 90
                                Common.MsgError("Для СВО по Инструкции № 138-И необходимо указать Дату расчётного или иного документа.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_UVED.Focus()
                            Case 100
                                Common.MsgError("Для СВО по Инструкции № 138-И указан Номер, но не указана дата договора (контракта).", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_DOG.Focus()
                            Case 110
                                Common.MsgError("Для СВО по Инструкции № 138-И указана Дата, но не указан номер договора (контракта). При отсутствии номера указывается БН.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbN_DOG.Focus()
                            ' Unlike most codes, 115 moves focus to the acceptance date without
                            ' switching tabs, so it relies on that field being on the tab already
                            ' shown.
                            Case 115
                                Common.MsgError("Дата принятия СВО меньше Даты СВО или Даты представления СВО.", Me.Text)
                                Me.tbD_ACCEPT.Focus()
                            ' RC 120 reports a failure to store the client's authorised person; as
                            ' with 10 and 20, no field receives focus.
                            Case 120  ' ошибка добавления уполномоченного лица Клиента Банка
                                Common.MsgError("Ошибка добавления уполномоченного лица Клиента Банка.", Me.Text)
                            ' RC 130 is handled as a missing expected term and sends the user to
                            ' tbD_OZHID; the expected term is also checked by codes 140, 85 and
                            ' 86.
                            Case 130
                                Common.MsgError("Не указан ожидаемый срок для ВО по ПС с признаком платежа 2,9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 140
                                Common.MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 70  ' ошибка добавления уполномоченного лица Банка
                                Common.MsgError("Ошибка добавления уполномоченного лица Банка.", Me.Text)
                            ' Codes 81, 82 and 87 concern the advance-return date, so each sends
                            ' focus to tbD_AVANS after switching to the main tab.
                            Case 81
                                Common.MsgError("Cрок возврата аванса указывается только для авансовых платежей по 138-И.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            Case 82
                                Common.MsgError("Необходимо указать срок возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            ' Codes 83 and 84 focus the correction number field without switching
                            ' tabs, like code 115.
                            Case 83
                                Common.MsgError("Порядковый номер корректировки указывается только для платажей по 138-И с признаком корректировки.", Me.Text)
                                Me.tbN_KOR.Focus()
                            Case 84
                                Common.MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                                Me.tbN_KOR.Focus()
                            Case 85
                                Common.MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 86
                                Common.MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 87
                                Common.MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            ' Code 91 ties the account number to payment signs 1 or 2, so focus
                            ' goes to the account combo; code 92 rejects payment sign 0 and
                            ' focuses the direction combo instead.
                            Case 91
                                Common.MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbNumSchet.Focus()
                            Case 92
                                Common.MsgError("Признак платежа 0 не может быть указан для платежей, связанных с расчетами по контракту (кредитному договору), проведенных через счета резидента в банках-нерезидентах.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbDIRECTION.Focus()
                            Case 100  ' ошибка при регистрации события
                                Common.MsgError("Ошибка при регистрации события.", Me.Text)
                            Case 110
                                Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbNumSchet.Focus()
                            Case 120
                                Common.MsgError("Отсутствует Паспорт сделки Клиента банка.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbPS.Focus()
                            Case 130  ' дублирование порядкового номера справки и записи в справке
                                Common.MsgError("Дублирование порядковых номеров справки и записи в справке.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbNPP.Focus()
                            ' Duplicate identifiers are shown as warnings, not errors: the
                            ' additional-info tab is opened and the conflicting identifier's text
                            ' is selected so the user can overwrite it.
                            Case 200
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора ВО.", Me.Text)
                                VK.SelectTextInControl(Me.tbU_ISB_ID)
                            Case 210
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора СВО.", Me.Text)
                                VK.SelectTextInControl(Me.tbSPR_GUID)
                            ' Any RC with no Case of its own is shown with its number and the
                            ' procedure name, which keeps a new server-side code visible to the
                            ' user.
                            Case Else  ' неопределённая ошибка при добавлении
                                Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_INSERT: " & dsReturnValues.Tables(0).Rows(0)("RC").ToString(), Me.Text)
                        End Select

                    Catch SQLex As SqlException
                        ' A database exception shows a fixed message without its details, while
                        ' any other exception includes the full exception text.
                        Common.MsgError("Ошибка при добавлении.", Me.Text)
                    Catch ex As Exception
                        Common.MsgError("Ошибка при добавлении." & ControlChars.NewLine & ex.ToString, Me.Text)
                    Finally
                        ' Runs after success, a handled RC and an exception alike, so the shared
                        ' connection object is closed after every insert attempt.
                        Common.gConString.Close()
                    End Try

                End If

                ' Edit mode updates the existing operation identified by _vo_id within certificate
                ' _spr_id; the resident check done for inserts is not repeated here.
                If (_userOperation = Action.Edit) Then

                    Try
                        ' Same construction rules as the insert statement, with these differences.
                        ' VO_ID and SPR_ID come from form state and are inlined. BANK_ID comes
                        ' from Common.gBANK_ID. The SELNEZO fields become parameters when filled
                        ' in. There is no FRAG_ADD_SPR, D_LOAD or D_AUTHORISE, and the operation
                        ' key is an input value rather than a 0 placeholder.
                        sbSQL = "EXECUTE SPR_VAL_OPR_UPDATE @BANK_ID       = " & Common.gBANK_ID.ToString() & ", " & " @RESIDENT_ID   = " & _resident_id.ToString() & ", " & " @VO_ID         = " & _vo_id.ToString() & ", " & " @SPR_ID        = " & _spr_id.ToString() & ", " & " @D_PRED        = " & Common.FormatDateForSQL(Me.tbD_PRED.Text.Trim()) & ", " & " @D_PRED_BANK   = " & IIf(Me.tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_PRED_BANK.Text.Trim())).ToString() & ", " & " @NPP           = @NPP, " & " @PS_ID         = " & conPS_ID & ", " & " @N_UVED        = " & IIf(Me.tbN_UVED.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_UVED.Text.Trim()) & "'").ToString() & ", " & " @SCHET_ID      = " & CStr(If(If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue)) & ", " & " @D_SPR         = " & Common.FormatDateForSQL(Me.tbD_SPR.Text.Trim()) & "," & " @DIRECTION     = '" & conDIRECTION.Trim() & "'," & " @KODOP         = @KODOP," & " @VALP          = @VALP," & " @VALK          = " & IIf(Me.cmbVALK.Text.Trim.Length = 0, "NULL", "@VALK").ToString() & ", " & " @SUMP          = " & Common.FormatSumForSQL(Me.tbSUMP.Text.Trim()) & "," & " @D_ZA          = NULL, " & " @N_ZA          = NULL, " & " @SUMK          = " & Common.FormatSumForSQL(Me.tbSUMK.Text.Trim()) & "," & " @KKURS         = NULL, " & " @PRIZ_138      = '1', " & " @KODS_IN_BANK  = " & IIf(Me.cmbKODS_IN_BANK.Text.Trim.Length = 0, "NULL", "@KODS_IN_BANK").ToString() & ", " & " @KOR           = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString() & "," & " @D_UVED        = " & IIf(Me.tbD_UVED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_UVED.Text.Trim())).ToString() & "," & " @N_DOG         = " & IIf(Me.tbN_DOG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_DOG.Text.Trim()) & "'").ToString() & "," & " @D_DOG         = " & IIf(Me.tbD_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_DOG.Text.Trim())).ToString() & "," & " @N_KOR         = " & IIf(Me.tbN_KOR.Text.Trim.Length = 0, "NULL", "@N_KOR") & "," & " @D_AVANS       = " & IIf(Me.tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_AVANS.Text.Trim())) & ", " & " @D_OZHID       = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_OZHID.Text.Trim())).ToString() & "," & " @D_IZM_FOR_KOR = " & IIf(Me.tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_IZM_FOR_KOR.Text.Trim())).ToString() & "," & " @D_SPR_DR_BANK = " & IIf(Me.tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_SPR_DR_BANK.Text.Trim())).ToString() & "," & " @D_ACCEPT      = " & IIf(Me.tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_ACCEPT.Text.Trim())).ToString() & "," & " @PRIM          = " & IIf(Me.tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbPrim.Text.Trim()) & "'").ToString() & "," & " @FIO_UPOLNOMR1 = " & IIf(Me.cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomR1.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMR1 = " & IIf(Me.tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomR1.Text)) & "'").ToString() & "," & " @FIO_UPOLNOMR2 = " & IIf(Me.cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomR2.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMR2 = " & IIf(Me.tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomR2.Text)) & "'").ToString() & "," & " @FIO_UPOLNOMB  = " & IIf(Me.cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbFIOUpolnomB.Text)) & "'").ToString() & "," & " @DOL_UPOLNOMB  = " & IIf(Me.tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.tbDOLUpolnomB.Text)) & "'").ToString() & "," & " @UNI_ID        = NULL," & " @SPR_ID_SELNEZO	= " & IIf(Me.tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", "@SPR_ID_SELNEZO") & "," & " @NPP_SELNEZO		= " & IIf(Me.tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", "@NPP_SELNEZO") & "," & " @SPR_GUID      = " & IIf(Me.tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbSPR_GUID.Text.Trim) & "'").ToString() & "," & " @U_ISB_ID      = " & IIf(Me.tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbU_ISB_ID.Text.Trim) & "'").ToString() & "," & " @UID		     = " & BCCAS.Current.User.UID.ToString() & "," & " @PRIZ_BCARD    = " & IIf(Me.chkPRIZ_BCARD.Checked = False, "NULL", "'*'").ToString() & ", " & " @RC            = 0"
                        adpInsertTable = New SqlDataAdapter(sbSQL, Common.gConString)
                        ' Only the fields written as @-placeholders get parameters; every other
                        ' value was already inlined into sbSQL.
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@NPP", Me.tbNPP.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@KODOP", Me.cmbKODOP.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@VALP", Me.cmbVALP.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@VALK", Me.cmbVALK.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@KODS_IN_BANK", Me.cmbKODS_IN_BANK.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@N_KOR", Me.tbN_KOR.Text.Trim())
                        ' The SELNEZO values are only sent in edit mode; each placeholder appears
                        ' in the SQL text only when its box is nonblank, although both parameters
                        ' are always added.
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@SPR_ID_SELNEZO", Me.tbSPR_ID_SELNEZO.Text.Trim())
                        adpInsertTable.SelectCommand.Parameters.AddWithValue("@NPP_SELNEZO", Me.tbNPP_SELNEZO.Text.Trim())
                        ' Clearing the dataset before Fill makes Tables(0).Rows(0) refer to the
                        ' row this update returns rather than any earlier one.
                        dsReturnValues.Clear()

                        adpInsertTable.SelectCommand.CommandTimeout = Common.gCommandTimeout
                        ' Fill runs the update procedure; as with insert, the code requires at
                        ' least one returned row, or the generic Catch reports the failure.
                        adpInsertTable.Fill(dsReturnValues)

                        ' SPR_VAL_OPR_UPDATE
                        ' 0 - изменения успешно произведены
                        ' 10 - ошибка при редактировании валютной операции
                        ' 20 - ошибка при изменении таблицы Нарушений
                        ' 30 - ошибка при изменении таблицы ГОД
                        ' 40 - код валюты отсутствует в справочнике
                        ' 50 - код операции отсутствует в справочнике
                        ' 70 - не определён признак Идентификации по 117-И
                        ' 71 - код ВО не входит в перечень кодов, действующих дату СВО
                        ' 72 - ВО идентифицирована по 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И
                        ' 80 = Для СВО по Инструкции № 138-И не указан номер расчётного или иного документа
                        ' 90 = Для СВО по Инструкции № 138-И не указана дата расчётного или иного документа
                        ' 100 = Для СВО по Инструкции № 138-И указан номер договора (контракта), но не указана дата договора (контракта)
                        ' 110 = Для СВО по Инструкции № 138-И указана дата договора (контракта), но не указан номер договора (контракта). 
                        '       При отсутствии номера указывается БН
                        ' 115 = Дата принятия СВО меньше Даты СВО или Даты представления СВО
                        ' 120 - ошибка при редактировании уполномоченного лица Клиента Банка
                        ' 130 = Не указан ожидаемый срок для ВО по ПС с признаком платежа 2,9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110
                        ' 140 = Ожидаемый срок превышает дату завершения исполнения обязательств
                        ' 70 - ошибка при редактировании уполномоченного лица Банка
                        ' 81 = Cрок возврата аванса указывается только для авансовых платежей
                        ' 82 = Необходимо указать срок возврата аванса обычного платежа
                        ' 83 = Порядковый номер корректировки указывается только для платажей с признаком корректировки
                        ' 84 = Необходимо указать порядковый номер корректировки
                        ' 85 = Необходимо указать ожидаемый срок при указании срока возврата аванса
                        ' 86 = Ожидаемый срок превышает срок возврата аванса
                        ' 87 = Срок возврата аванса превышает дату завершения исполнения обязательств
                        ' 91 = Номер счета может быть указан только для признаков платежа 1 или 2
                        ' 92 = Признак платежа 0 не может быть указан для платежей, связанных с расчетами по контракту (кредитному договору), проведенных через счета резидента в банках-нерезидентах
                        '100 = Ошибка при регистрации события
                        '110 = Отсутствует счёт Клиента банка
                        '120 = Отсутствует Паспорт сделки Клиента банка
                        '130 - дублирование порядкового номера записи в справке
                        '200 - дублирование уникального идентификатора ВО
                        '210 - дублирование уникального идентификатора СВО

                        Select Case System.Convert.ToInt32(dsReturnValues.Tables(0).Rows(0)("RC"))
                            ' RC 0 means the update was applied; the form keeps its field values,
                            ' and only the server-side identifiers and the correction-number
                            ' baseline are refreshed.
                            Case 0  ' успешное изменение

                                Me.tbSPR_GUID.Text = dsReturnValues.Tables(0).Rows(0)("SPR_GUID").ToString()
                                Me.tbU_ISB_ID.Text = dsReturnValues.Tables(0).Rows(0)("U_ISB_ID").ToString()
                                ' The correction number just saved becomes prevN_KOR, so later
                                ' comparisons on this form use the value now stored in the
                                ' database.
                                Me.prevN_KOR = Me.tbN_KOR.Text.Trim
                                ' The existing _vo_id is the key here because an update creates no
                                ' new operation; violations are recorded only when the earlier
                                ' check returned 1.
                                If (ResCheckViolations = 1) Then ViolationAdd(_vo_id.ToString)
                                ' Notifies the MDI window that an SVO document changed, unlike
                                ' insert, which registers a new document with all its keys.
                                MDI.EditDocument(MDI.MDIForm.SVO)
                                MsgBox("Валютная операция изменена.", MsgBoxStyle.Information, Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbNPP.Focus()

                            ' Codes 10, 20 and 30 report failures while updating the operation and
                            ' its related tables, so only a message is shown.
                            Case 10  ' ошибка при редактировании валютной операции
                                Common.MsgError("Ошибка при редактировании валютной операции.", Me.Text)
                            Case 20  ' ошибка при изменении таблицы Нарушений
                                Common.MsgError("Ошибка при изменении таблицы Нарушений.", Me.Text)
                            Case 30  ' ошибка при изменении таблицы ГОД
                                Common.MsgError("Ошибка при изменении таблицы ГОД.", Me.Text)
                            Case 40 ' код валюты отсутствует в справочнике
                                Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbVALP.Focus()
                            Case 50  ' код операции отсутствует в справочнике
                                Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbKODOP.Focus()
                            Case 70  ' не определён признак Идентификации ВО (по 117-И или по 138-И)
                                Common.MsgError("Не определён признак Идентификации валютной операции (по 117-И или по 138-И).", Me.Text)
                            Case 71
                                Common.MsgError("Код ВО не входит в перечень кодов, действующих дату СВО.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbKODOP.Focus()
                            ' In edit mode code 72 focuses tbD_SPR without switching tabs, unlike
                            ' the insert branch, which opens the main tab first.
                            Case 72
                                Common.MsgError("ВО идентифицирована по Инструкции № 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И.", Me.Text)
                                Me.tbD_SPR.Focus()
                            Case 80
                                Common.MsgError("Для СВО по Инструкции № 138-И необходимо указать Номер расчётного или иного документа.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbN_UVED.Focus()
                            Case 90
                                Common.MsgError("Для СВО по Инструкции № 138-И необходимо указать Дату расчётного или иного документа.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_UVED.Focus()
                            Case 100
                                Common.MsgError("Для СВО по Инструкции № 138-И указан Номер, но не указана дата договора (контракта).", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_DOG.Focus()
                            Case 110
                                Common.MsgError("Для СВО по Инструкции № 138-И указана Дата, но не указан номер договора (контракта). При отсутствии номера указывается БН.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbN_DOG.Focus()
                            Case 115
                                Common.MsgError("Дата принятия СВО меньше Даты СВО или Даты представления СВО.", Me.Text)
                                Me.tbD_ACCEPT.Focus()
                            Case 120  ' ошибка при редактировании уполномоченного лица Клиента Банка
                                Common.MsgError("Ошибка при редактировании уполномоченного лица Клиента Банка.", Me.Text)
                            Case 130
                                Common.MsgError("Не указан ожидаемый срок для ВО по ПС с признаком платежа 2,9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 140
                                Common.MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 70  ' ошибка при редактировании уполномоченного лица Банка
                                Common.MsgError("Ошибка при редактировании уполномоченного лица Банка.", Me.Text)
                            Case 81
                                Common.MsgError("Cрок возврата аванса указывается только для авансовых платежей по 138-И.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            Case 82
                                Common.MsgError("Необходимо указать срок возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            Case 83
                                Common.MsgError("Порядковый номер корректировки указывается только для платажей по 138-И с признаком корректировки.", Me.Text)
                                Me.tbN_KOR.Focus()
                            Case 84
                                Common.MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                                Me.tbN_KOR.Focus()
                            Case 85
                                Common.MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 86
                                Common.MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_OZHID.Focus()
                            Case 87
                                Common.MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbD_AVANS.Focus()
                            ' Account and payment-sign codes 91 and 92 are handled the same way as
                            ' on insert, pointing to the account combo and the direction combo
                            ' respectively.
                            Case 91
                                Common.MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbNumSchet.Focus()
                            Case 92
                                Common.MsgError("Признак платежа 0 не может быть указан для платежей, связанных с расчетами по контракту (кредитному договору), проведенных через счета резидента в банках-нерезидентах.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbDIRECTION.Focus()
                            Case 100  ' ошибка при регистрации события
                                Common.MsgError("Ошибка при регистрации события.", Me.Text)
                            Case 110
                                Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbNumSchet.Focus()
                            Case 120
                                Common.MsgError("Отсутствует Паспорт сделки Клиента банка.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.cmbPS.Focus()
                            Case 130  ' дублирование порядкового номера записи в справке
                                Common.MsgError("Дублирование порядкового номера записи в справке.", Me.Text)
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV
                                Me.tbNPP.Focus()
                            ' Duplicate identifiers during an update are handled as on insert:
                            ' warning, additional-info tab, and the conflicting text selected for
                            ' editing.
                            Case 200
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора ВО.", Me.Text)
                                VK.SelectTextInControl(Me.tbU_ISB_ID)
                            Case 210
                                Me.TabSPR_VAL_OPR.SelectedTab = Me.TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора СВО.", Me.Text)
                                VK.SelectTextInControl(Me.tbSPR_GUID)
                            ' Unknown RC values from the update are shown with the procedure name
                            ' so they can be told apart from insert failures.
                            Case Else  ' неопределённая ошибка
                                Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_UPDATE: " & dsReturnValues.Tables(0).Rows(0)("RC").ToString(), Me.Text)
                        End Select

                    Catch SQLex As SqlException
                        ' Database errors from the update show a fixed message; other exceptions
                        ' add the full exception text.
                        Common.MsgError("Ошибка при изменении валютной операции.", Me.Text)
                    Catch ex As Exception
                        Common.MsgError("Ошибка при изменении валютной операции." & ControlChars.NewLine & ex.ToString, Me.Text)
                    Finally
                        ' Closes the shared connection after every update attempt, whatever the
                        ' outcome.
                        Common.gConString.Close()
                    End Try

                End If
            End If
        End If
    End Sub

End Class
