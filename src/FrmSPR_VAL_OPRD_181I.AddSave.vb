' Saves one currency-operation record, together with its certificate, by running the stored
' procedure SPR_VAL_OPR_INSERT or SPR_VAL_OPR_UPDATE from the form's add button. The handler first
' runs Check and the violation check CheckSPR_VAL_OPRViolations. It then picks the insert or
' update path from _userOperation and builds an EXECUTE statement from the form controls, with a
' few values bound as real SqlParameters. It reads the RC column from the first row of the result
' and turns each known code into a message and a focused control. The code relies on the
' form-level fields _userOperation, _resident_id, _vo_id, _spr_id and prevN_KOR, and on the shared
' gConString connection, which is closed after every attempt.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Current


Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

#Region "Переменные, методы и функции для работы с элементами формы"

    ''' <summary>
    ''' Each exit happens without any return value: success shows a MsgBox, a rejection shows an
    ''' error or warning and focuses the field involved, and a failed Check or a violation result of
    ''' 3 simply falls through to End Sub with nothing saved. The insert and update branches are
    ''' mutually exclusive because neither one changes _userOperation. If _userOperation is neither
    ''' Insert nor Edit, the handler does nothing after the checks.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'Добавление справки и валютной операции
        Dim ds As New DataSet
        Dim lngResult As Integer
        Dim strDirection As String
        Dim strPSID As String
        Dim strNumberSpravki As String
        ' Stays 0 unless CheckOK is True, so later tests of intResNumber = 1 only succeed after a
        ' real violation check has run.
        Dim intResNumber As Integer = 0

        'проверка реквизитов, обязательные для заполнения
        Dim CheckOK As Boolean = Check()

        ' Only the first character of the direction combo is sent, so an item whose text starts
        ' with "2" gives DIRECTION '2'. Empty text gives an empty string, because Mid returns ""
        ' when the source is shorter than the start position.
        strDirection = Mid(cmbDIRECTION.Text.Trim, 1, 1)
        ' An empty PS combo becomes the unquoted SQL literal NULL. That literal is spliced
        ' directly into both procedure calls and also passed to the violation check and to
        ' ViolationAdd.
        If cmbPS.Text.Trim.Length = 0 Then
            strPSID = "NULL"
        Else
            ' Relies on the rows of the first table in DS_PS being in the same order as the combo
            ' items. For example, SelectedIndex 2 reads row 2's PS_ID. The value is inserted
            ' unquoted, so it must be a numeric key.
            strPSID = DS_PS.Tables.Item(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString.Trim
        End If

        ' Captured before any field is cleared, so later steps can still use it after ClsFields
        ' runs. It becomes @SPR_ID on insert, the document number given to MDI.AddDocument, and
        ' the new _spr_id.
        strNumberSpravki = tbNumberSpravki.Text.Trim

        ' Every database step lives inside this block, so a failed Check means no violation check
        ' and no save.
        If CheckOK = True Then
            ' The VO id argument is the literal "NULL" on insert and the current _vo_id on edit.
            ' The account argument is "NULL" when the account combo is disabled or has no selected
            ' value, because If(SelectedValue, -1) maps Nothing to -1. Unlike the save calls, this
            ' call also treats a disabled combo as NULL.
            intResNumber = CheckSPR_VAL_OPRViolations(strDirection, strPSID,
                                                      IIf(_userOperation = Action.Insert, "NULL", _vo_id.ToString),
                                                      If(cmbNumSchet.Enabled = False Or If(cmbNumSchet.SelectedValue, -1) = -1,
                                                          "NULL",
                                                          cmbNumSchet.SelectedValue)) ' значения НПР-р118-И  0 - все ОК, 1- предупреждение, 3 - ошибка

            ' A result of 1 still saves the record and is recorded after a successful save through
            ' ViolationAdd. Only 3 blocks the save here.
            If intResNumber <> 3 Then
                If _userOperation = Action.Insert Then
                    ' The client check runs after the violation check, so that check has already
                    ' been called even when no client is chosen. The check applies only to
                    ' inserts; the edit path uses _resident_id as it stands.
                    If _resident_id <= 0 Then
                        Common.MsgError("Выберите Клиента Банка.", Me.Text)
                        Exit Sub
                    End If

                    ' The statement built here passes most values as SQL literals. Dates go
                    ' through FormatDateForSQL, sums through FormatSumForSQL, and text goes
                    ' through FormatApostropheForSQL inside single quotes. Empty fields become
                    ' NULL. IIf evaluates both arguments, so the formatting helpers also run on
                    ' empty text, and only the choice of string depends on the test. D_ZA, N_ZA,
                    ' KKURS, UNI_ID, the SELNEZO keys, D_LOAD and D_AUTHORISE are always NULL
                    ' here, and PRIZ_138 is always '2'.
                    Try
                        '============= Button OK ================
                        ' Кнопка [ОК] на форме имеет вид: [Добавление]
                        'Add
                        '------------------------------------------------
                        ' При совершении операции [Добавление]:
                        ' 1. процедура возвращает уникальный идентификатор добавленной ВО
                        ' 'VO_ID' целочисленное значение, определяемое из последовательности,
                        ' инициализированной 1 (единица), по ключу ['VO_ID', 'BANK_ID'];
                        '
                        ' 2. процедура создает СПРАВКУ.
                        '------------------------------------------------
                        Dim strQuery As String = "EXECUTE SPR_VAL_OPR_INSERT" &
                            " @BANK_ID       = " & Current.Bank.ID.ToString &
                            ", @RESIDENT_ID   = " & _resident_id.ToString &
                            ", @SPR_ID        = @SPR_ID" &
                            ", @NPP           = @NPP" &
                            ", @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) &
                            ", @D_PRED_BANK   = " & IIf(Len(Trim(tbD_PRED_BANK.Text)) = 0, "NULL",
                                                        Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString &
                            ", @PS_ID         = " & strPSID &
                            ", @N_UVED        = " & IIf(tbN_UVED.Text.Trim.Length = 0, "NULL",
                                                        "'" + Common.FormatApostropheForSQL(tbN_UVED.Text.Trim) +
                                                        "'").ToString &
                            ", @SCHET_ID      = " & If(If(cmbNumSchet.SelectedValue, -1) = -1, "NULL",
                                                        cmbNumSchet.SelectedValue) &
                            ", " &
                            " @D_SPR         = " & Common.FormatDateForSQL(tbD_SPR.Text.Trim) & "," &
                            " @DIRECTION     = '" & Common.FormatApostropheForSQL(strDirection.Trim) & "'," &
                            " @KODOP         = '" & Common.FormatApostropheForSQL(cmbKODOP.Text.Trim) & "'," &
                            " @VALK          = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbVALK.Text)) + "'").ToString & ", " &
                            " @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & "'," &
                            " @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & "," &
                            " @D_ZA          = NULL, " &
                            " @N_ZA          = NULL, " &
                            " @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & "," &
                            " @KKURS         = NULL, " &
                            " @PRIZ_138      = '2', " &
                            " @KODS_IN_BANK  = " & IIf(cmbKODS_IN_BANK.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim) + "'").ToString & ", " &
                            " @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & "," &
                            " @D_UVED        = " & IIf(tbD_UVED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_UVED.Text.Trim)).ToString & "," &
                            " @N_DOG         = " & IIf(tbN_DOG.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbN_DOG.Text.Trim) + "'").ToString & "," &
                            " @D_DOG         = " & IIf(tbD_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_DOG.Text.Trim)).ToString & "," &
                            " @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "@N_KOR") & "," &
                            " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)).ToString & "," &
                            " @D_AVANS       = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " &
                            " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," &
                            " @PRIZ_REASON_KOR  = " & IIf(cmbPRIZ_REASON_KOR.Text.Trim.Length = 0, "NULL", cmbPRIZ_REASON_KOR.SelectedIndex) & ", " &
                            " @D_SPR_DR_BANK = " & IIf(tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim)).ToString & "," &
                            " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & "," &
                            " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbPrim.Text.Trim) + "'").ToString & "," &
                            " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) + "'").ToString & "," &
                            " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) + "'").ToString & "," &
                            " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) + "'").ToString & "," &
                             " @UNI_ID        = NULL, " & ' Уникальный идентификатор операции
                             " @SPR_ID_SELNEZO	= NULL, " & ' PK SELNEZO
                             " @NPP_SELNEZO		= NULL, " & ' FK SELNEZO
                             " @D_LOAD        = NULL, " & ' Дата загрузки исторической информации
                             " @D_AUTHORISE	= NULL, " & ' Дата авторизации
                             " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) + "'") & "," &
                                    " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) + "'") & "," &
                                    " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Insert AndAlso _spr_id = 0, "1", "NULL") & ", " &
                                    " @UID		     = " & Current.User.UID.ToString & "," &
                                    " @PRIZ_BCARD    = " & IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'") & ", " &
                                    " @PR_PRED_DOC  = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " &
                                    " @VO_ID         = 0, " &
                                    " @RC            = 0"

                        ' Within the insert statement, FRAG_ADD_SPR is "1" only while _spr_id is
                        ' 0, which is the first save that also creates the certificate.
                        ' PRIZ_REASON_KOR sends the combo's SelectedIndex, not its text, so the
                        ' third item gives 2 and typed text with no selection gives -1.
                        ' PR_PRED_DOC sends the first character of the untrimmed combo text,
                        ' unquoted, so "3 …" gives 3. VO_ID and RC are passed as 0, and the real
                        ' values come back in the result set.
                        Dim da As New SqlDataAdapter(strQuery, gConString)
                        ' SPR_ID, NPP and N_KOR are the only values bound as SqlParameters on
                        ' insert. All three are sent as trimmed strings, and the server converts
                        ' them to the procedure's types.
                        da.SelectCommand.Parameters.AddWithValue("@SPR_ID", strNumberSpravki.Trim)
                        da.SelectCommand.Parameters.AddWithValue("@NPP", tbNPP.Text.Trim)
                        ' This parameter is always added. The statement references @N_KOR only
                        ' when the text is non-empty; otherwise the literal NULL is used and the
                        ' bound value goes unused.
                        da.SelectCommand.Parameters.AddWithValue("@N_KOR", tbN_KOR.Text.Trim)
                        ' gCommandTimeout applies to the whole procedure call, including the
                        ' server-side validations behind each RC code.
                        da.SelectCommand.CommandTimeout = gCommandTimeout

                        ' Fill opens gConString if it is closed. The procedure must return at
                        ' least one result set whose first row has RC, SPR_GUID, U_ISB_ID and
                        ' VO_ID. A missing table, row or column throws, and the Catch below
                        ' reports it.
                        da.Fill(ds)

                        '============= Обработка результатов =============
                        lngResult = Convert.ToInt32(ds.Tables(0).Rows.Item(0).Item("RC"))

                        ' Only case 0 falls through to the code after End Select; every other code
                        ' ends the handler with Exit Sub. Most error cases switch to TabOSNOV and
                        ' focus the control tied to the failed rule, so the user lands on the
                        ' field to correct.
                        Select Case lngResult
                            Case 0
                                ' The identifiers are read back from the server, so the form shows
                                ' whatever SPR_GUID and U_ISB_ID the procedure stored. These may
                                ' have been generated when the boxes were sent as NULL.
                                tbSPR_GUID.Text = ds.Tables(0).Rows(0).Item("SPR_GUID").ToString
                                tbU_ISB_ID.Text = ds.Tables(0).Rows(0).Item("U_ISB_ID").ToString
                                ' The VO id exists only in the result row. It feeds both
                                ' ViolationAdd and the MDI registration, and it is not kept in
                                ' _vo_id.
                                Dim intVO_ID As Integer = Convert.ToInt32(ds.Tables(0).Rows(0).Item("VO_ID"))

                                ' A warning-level result (1) from the earlier check is stored
                                ' against the newly created VO id. Results of 0 store nothing.
                                If intResNumber = 1 Then
                                    ViolationAdd(intVO_ID.ToString, strPSID)
                                End If

                                ' Registers the saved document with the MDI host, passing the
                                ' client id, the certificate number and the new VO id, with every
                                ' other argument set to Nothing. It runs before ClsFields, so it
                                ' uses values captured beforehand.
                                MDI.AddDocument(CType(32768, MDI.MDIForm), Nothing, Nothing, _resident_id, Nothing, Nothing,
                                                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, strNumberSpravki,
                                                intVO_ID, Nothing, Nothing, Nothing, Nothing)

                                ' Inside this branch _userOperation is always Insert, so the test
                                ' really depends on _spr_id. The first save with _spr_id = 0
                                ' creates the certificate. Later saves on the same form add
                                ' further operations to it.
                                If _userOperation = Action.Insert AndAlso _spr_id = 0 Then
                                    MsgBox("Справка добавлена.", MsgBoxStyle.Information, Me.Text)
                                    ' Clears the inputs for the next entry. strNumberSpravki was
                                    ' read earlier, so the assignment below still gets the saved
                                    ' number.
                                    ClsFields()

                                    ' From now on _spr_id is non-zero, so the next insert sends
                                    ' FRAG_ADD_SPR as NULL and shows the operation message instead
                                    ' of the certificate message.
                                    _spr_id = strNumberSpravki
                                    ' Locks the authorised-persons tab once the certificate
                                    ' exists. Those values are sent on every call, but only the
                                    ' first insert in this form creates the certificate.
                                    TabUpolnom.Enabled = False
                                Else
                                    MsgBox("Валютная операция добавлена.", MsgBoxStyle.Information, Me.Text)
                                    ClsFields()
                                End If
                            ' Insert-only codes here include 20. The update switch handles 11 and
                            ' 12 instead, and has no 20.
                            Case 10
                                Common.MsgError("Ошибка при добавлении.", Me.Text)
                                Exit Sub
                            Case 20
                                Common.MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                                Exit Sub
                            Case 40
                                Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbVALP.Focus()
                                Exit Sub
                            Case 50
                                Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbKODOP.Focus()
                                Exit Sub
                            Case 51
                                ' Code 51 shows a message but moves no focus, since no single
                                ' control is named as its cause.
                                Common.MsgError("Не определён признак Идентификации ВО (по 117-И или по 138-И или по форме АСВКБ).", Me.Text)
                                Exit Sub
                            Case 52
                                Common.MsgError("Код ВО не входит в перечень кодов, действующих на дату СВО.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbKODOP.Focus()
                                Exit Sub
                            Case 53
                                Common.MsgError("Несоответствие даты и признака идентификации ВО.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_SPR.Focus()
                                Exit Sub
                            Case 54
                                Common.MsgError("Необходимо указать Номер расчётного или иного документа.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbN_UVED.Focus()
                                Exit Sub
                            Case 55
                                Common.MsgError("Необходимо указать Дату расчётного или иного документа.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_UVED.Focus()
                                Exit Sub
                            Case 57
                                Common.MsgError("Указан номер, но не указана дата договора (контракта).", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_DOG.Focus()
                                Exit Sub
                            Case 58
                                Common.MsgError("Указана дата, но не указан номер договора (контракта). При отсутствии номера указывается БН.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbN_DOG.Focus()
                                Exit Sub
                            Case 59
                                ' Codes 59, 83 and 84 focus their control without switching tabs.
                                ' The user may not see the focused control if another tab is
                                ' active.
                                Common.MsgError("Дата принятия СВО меньше Даты СВО или Даты представления СВО.", Me.Text)
                                tbD_ACCEPT.Focus()
                                Exit Sub
                            Case 60
                                ' Codes 60 and 70 report failures from the procedure's
                                ' authorised-person step and focus nothing.
                                Common.MsgError("Ошибка добавления уполномоченного лица Клиента Банка.", Me.Text)
                                Exit Sub
                            Case 61
                                Common.MsgError("Не указан ожидаемый срок для ВО по УК с признаком платежа 2,9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 62
                                Common.MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 70
                                Common.MsgError("Ошибка добавления уполномоченного лица Банка.", Me.Text)
                                Exit Sub
                            Case 81
                                Common.MsgError("Cрок возврата аванса указывается только для авансовых платежей.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_AVANS.Focus()
                                Exit Sub
                            Case 83
                                Common.MsgError("Порядковый номер корректировки указывается только для платежей с признаком корректировки.", Me.Text)
                                tbN_KOR.Focus()
                                Exit Sub
                            Case 84
                                Common.MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                                tbN_KOR.Focus()
                                Exit Sub
                            Case 85
                                Common.MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 86
                                Common.MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 87
                                Common.MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_AVANS.Focus()
                                Exit Sub
                            Case 91
                                Common.MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbNumSchet.Focus()
                                Exit Sub
                            Case 92
                                Common.MsgError("Признак платежа 0 не может быть указан для платежей, связанных с расчетами по контракту (кредитному договору), проведенных через счета резидента в банках-нерезидентах.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbDIRECTION.Focus()
                                Exit Sub
                            Case 100
                                Common.MsgError("Ошибка при регистрации события.", Me.Text)
                                Exit Sub
                            Case 110
                                Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbNumSchet.Focus()
                                Exit Sub
                            Case 120
                                Common.MsgError("Отсутствует УК Клиента банка.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPS.Focus()
                                Exit Sub
                            Case 130
                                ' Insert reports 130 as a duplicate of both the certificate number
                                ' and the record number; update reports only a duplicate record
                                ' number.
                                Common.MsgError("Дублирование порядковых номеров справки и записи в справке.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbNPP.Focus()
                                Exit Sub
                            Case 142
                                Common.MsgError("Причина корректировки указывается одновременно с Признаком корректировки.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPRIZ_REASON_KOR.Focus()
                                Exit Sub
                            Case 143
                                Common.MsgError("Некорректное значение Причины корректировки.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPRIZ_REASON_KOR.Focus()
                                Exit Sub
                            ' Duplicate-identifier codes 200 and 210 are warnings rather than
                            ' errors. They move to TabDopInfo and select the text of the
                            ' identifier box so the user can overwrite it.
                            Case 200
                                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора ВО.", Me.Text)
                                VK.SelectTextInControl(tbU_ISB_ID)
                                Exit Sub
                            Case 210
                                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора СВО.", Me.Text)
                                VK.SelectTextInControl(tbSPR_GUID)
                                Exit Sub
                            ' Any code not listed, including a negative one, is shown with its
                            ' numeric value so the procedure's new codes are still visible.
                            Case Else
                                Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_INSERT: " & lngResult.ToString, Me.Text)
                                Exit Sub
                        End Select

                        ' Reached only after case 0. It returns the user to the main tab with the
                        ' record-number box focused, ready for the next entry.
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbNPP.Focus()

                    Catch ex As Exception
                        ' ex.ToString includes the exception type and stack trace, joined to the
                        ' message by a CR LF built from Chr(13) and Chr(10).
                        Common.MsgError("Ошибка при добавлении." & Chr(13) + Chr(10) + ex.ToString, Me.Text)
                        Exit Sub
                    Finally
                        ' Finally also runs after every Exit Sub inside the Try, so the shared
                        ' connection is closed on success, on each rejection code and on
                        ' exceptions.
                        gConString.Close()
                    End Try
                End If
                ' This is a separate If rather than an ElseIf; since the insert branch never
                ' changes _userOperation, at most one branch runs.
                If _userOperation = Action.Edit Then
                    '=========== Button OK =============
                    ' Кнопка [ОК] на форме имеет вид: [Обновление]
                    'Edit

                    '------------------------------------------------
                    ' При совершении операции [Обновление]:
                    ' 1. Запрос 'SPR_VAL_OPR_UPDATE' удаляет СВО, затем добавляет СВО.
                    ' В случае успешного добавления обновляется СПРАВКА.
                    Try
                        ' Unlike insert, this statement takes the bank from gBANK_ID, identifies
                        ' the record by _vo_id and takes the certificate from _spr_id instead of
                        ' the text box. It omits D_LOAD, D_AUTHORISE, FRAG_ADD_SPR and VO_ID
                        ' output. The SELNEZO keys are bound parameters when their boxes are
                        ' filled and NULL otherwise. The other fields follow the same NULL and
                        ' quoting rules as the insert statement.
                        Dim strQuery As String = "EXECUTE SPR_VAL_OPR_UPDATE" &
                            " @BANK_ID       = " & gBANK_ID.ToString &
                            ", @RESIDENT_ID   = " & _resident_id.ToString &
                            ", @VO_ID         = " & _vo_id.ToString &
                            ", @SPR_ID        = @SPR_ID" &
                            ", @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) &
                            ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString &
                            ", @NPP           = @NPP" &
                            ", @PS_ID         = " & strPSID &
                            ", @N_UVED        = " & IIf(tbN_UVED.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbN_UVED.Text.Trim) + "'").ToString &
                            ", @SCHET_ID      = " & If(If(cmbNumSchet.SelectedValue, -1) = -1, "NULL", cmbNumSchet.SelectedValue) & ", " &
                            " @D_SPR         = " & Common.FormatDateForSQL(tbD_SPR.Text.Trim) & "," &
                            " @DIRECTION     = '" & Common.FormatApostropheForSQL(strDirection.Trim) & "'," &
                            " @KODOP         = '" & Common.FormatApostropheForSQL(cmbKODOP.Text.Trim) & "'," &
                            " @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & "'," &
                            " @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(cmbVALK.Text.Trim) + "'").ToString & ", " &
                            " @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & "," &
                            " @D_ZA          = NULL, " &
                            " @N_ZA          = NULL, " &
                            " @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & "," &
                            " @KKURS         = NULL, " &
                            " @PRIZ_138      = '2', " &
                            " @KODS_IN_BANK  = " & IIf(cmbKODS_IN_BANK.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim) + "'").ToString & ", " &
                            " @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & "," &
                            " @D_UVED        = " & IIf(tbD_UVED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_UVED.Text.Trim)).ToString & "," &
                            " @N_DOG         = " & IIf(tbN_DOG.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbN_DOG.Text.Trim) + "'").ToString & "," &
                            " @D_DOG         = " & IIf(tbD_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_DOG.Text.Trim)).ToString & "," &
                            " @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "@N_KOR") & "," &
                            " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)).ToString & "," &
                            " @D_AVANS       = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " &
                            " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," &
                            " @PRIZ_REASON_KOR  = " & IIf(cmbPRIZ_REASON_KOR.Text.Trim.Length = 0, "NULL", cmbPRIZ_REASON_KOR.SelectedIndex) & ", " &
                            " @D_SPR_DR_BANK = " & IIf(tbD_SPR_DR_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_DR_BANK.Text.Trim)).ToString & "," &
                            " @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & "," &
                            " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbPrim.Text.Trim) + "'").ToString & "," &
                            " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) + "'").ToString & "," &
                            " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) + "'").ToString & "," &
                            " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) + "'").ToString & "," &
                            " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) + "'").ToString & "," &
                            " @UNI_ID        = NULL," &  ' Уникальный идентификатор операции
                            " @SPR_ID_SELNEZO	= " & IIf(tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", "@SPR_ID_SELNEZO") & "," &  ' PK SELNEZO
                            " @NPP_SELNEZO		= " & IIf(tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", "@NPP_SELNEZO") & "," &  ' FK SELNEZO
                            " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) + "'") & "," &
                                    " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" + Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) + "'") & "," &
                                    " @UID		     = " & Current.User.UID.ToString & "," &
                                    " @PRIZ_BCARD    = " & IIf(chkPRIZ_BCARD.Checked = False, "NULL", "'*'") & ", " &
                                    " @PR_PRED_DOC  = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " &
                                    " @RC            = 0"

                        Dim da As New SqlDataAdapter(strQuery, gConString)
                        ' The certificate number comes from the form state and not from
                        ' tbNumberSpravki, so editing that box does not move the record to another
                        ' certificate.
                        da.SelectCommand.Parameters.AddWithValue("@SPR_ID", _spr_id.ToString)
                        da.SelectCommand.Parameters.AddWithValue("@NPP", tbNPP.Text.Trim)
                        da.SelectCommand.Parameters.AddWithValue("@N_KOR", tbN_KOR.Text.Trim)
                        ' Like @N_KOR, both SELNEZO parameters are always added, but the statement
                        ' references them only when their text is non-empty.
                        da.SelectCommand.Parameters.AddWithValue("@SPR_ID_SELNEZO", tbSPR_ID_SELNEZO.Text.Trim())
                        da.SelectCommand.Parameters.AddWithValue("@NPP_SELNEZO", tbNPP_SELNEZO.Text.Trim())
                        ' Makes sure Fill writes into an empty DataSet, so Tables(0) is the result
                        ' of this call.
                        ds.Clear()

                        da.SelectCommand.CommandTimeout = gCommandTimeout

                        da.Fill(ds)

                        ' As on insert, RC must be in the first row of the first result table; a
                        ' missing row or column goes to the Catch.
                        lngResult = Convert.ToInt32(ds.Tables(0).Rows.Item(0).Item("RC"))

                        Select Case lngResult
                            Case 0
                                tbSPR_GUID.Text = ds.Tables(0).Rows(0).Item("SPR_GUID").ToString
                                tbU_ISB_ID.Text = ds.Tables(0).Rows(0).Item("U_ISB_ID").ToString
                                ' For an edit, the violation is recorded against the existing
                                ' _vo_id, since the update returns no new id.
                                If intResNumber = 1 Then
                                    ViolationAdd(_vo_id.ToString(), strPSID)
                                End If

                                ' prevN_KOR is updated only after a successful save, so it always
                                ' holds the last correction number that reached the database from
                                ' this form.
                                prevN_KOR = tbN_KOR.Text.Trim

                                ' Calls MDI.EditDocument with the SVO form kind before the
                                ' confirmation, so the MDI host is notified while the form still
                                ' holds the saved values. Unlike insert, no fields are cleared.
                                MDI.EditDocument(MDI.MDIForm.SVO)
                                MsgBox("Валютная операция изменена.", MsgBoxStyle.Information, Me.Text)
                            Case 10
                                Common.MsgError("Ошибка при редактировании валютной операции.", Me.Text)
                                Exit Sub
                            ' Codes 11 and 12 exist only on the update path and report failures in
                            ' the procedure's related-table step.
                            Case 11
                                Common.MsgError("Ошибка при изменении таблицы Нарушений.", Me.Text)
                                Exit Sub
                            Case 12
                                Common.MsgError("Ошибка при изменении таблицы ГОД.", Me.Text)
                                Exit Sub
                            Case 40
                                Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbVALP.Focus()
                                Exit Sub
                            Case 50
                                Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbKODOP.Focus()
                                Exit Sub
                            Case 51
                                Common.MsgError("Не определён признак Идентификации валютной операции (по 117-И или по 138-И или по форме АСВКБ).", Me.Text)
                                Exit Sub
                            Case 52
                                Common.MsgError("Код ВО не входит в перечень кодов, действующих дату СВО.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbKODOP.Focus()
                                Exit Sub
                            ' On update, code 53 focuses tbD_SPR without switching to TabOSNOV,
                            ' unlike the insert branch.
                            Case 53
                                Common.MsgError("Несоответствие даты и признака идентификации ВО.", Me.Text)
                                tbD_SPR.Focus()
                                Exit Sub
                            Case 54
                                Common.MsgError("Необходимо указать Номер расчётного или иного документа.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbN_UVED.Focus()
                                Exit Sub
                            Case 55
                                Common.MsgError("Необходимо указать Дату расчётного или иного документа.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_UVED.Focus()
                                Exit Sub
                            Case 57
                                Common.MsgError("Указан номер, но не указана дата договора (контракта).", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_DOG.Focus()
                                Exit Sub
                            Case 58
                                Common.MsgError("Указана дата, но не указан номер договора (контракта). При отсутствии номера указывается БН.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbN_DOG.Focus()
                                Exit Sub
                            Case 59
                                Common.MsgError("Дата принятия СВО меньше Даты СВО или Даты представления СВО.", Me.Text)
                                tbD_ACCEPT.Focus()
                                Exit Sub
                            Case 60
                                Common.MsgError("Ошибка при редактировании уполномоченного лица Клиента Банка.", Me.Text)
                                Exit Sub
                            Case 61
                                Common.MsgError("Не указан ожидаемый срок для ВО по УК с признаком платежа 2,9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 62
                                Common.MsgError("Ожидаемый срок превышает дату завершения исполнения обязательств.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 70
                                Common.MsgError("Ошибка при редактировании уполномоченного лица Банка.", Me.Text)
                                Exit Sub
                            Case 81
                                Common.MsgError("Cрок возврата аванса указывается только для авансовых платежей.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_AVANS.Focus()
                                Exit Sub
                            Case 83
                                Common.MsgError("Порядковый номер корректировки указывается только для платажей с признаком корректировки.", Me.Text)
                                tbN_KOR.Focus()
                                Exit Sub
                            Case 84
                                Common.MsgError("Необходимо указать порядковый номер корректировки.", Me.Text)
                                tbN_KOR.Focus()
                                Exit Sub
                            Case 85
                                Common.MsgError("Необходимо указать ожидаемый срок при указании срока возврата аванса.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 86
                                Common.MsgError("Ожидаемый срок превышает срок возврата аванса.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_OZHID.Focus()
                                Exit Sub
                            Case 87
                                Common.MsgError("Срок возврата аванса превышает дату завершения исполнения обязательств.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbD_AVANS.Focus()
                                Exit Sub
                            Case 91
                                Common.MsgError("Номер счёта может быть указан только для признаков платежа 1 или 2.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbNumSchet.Focus()
                                Exit Sub
                            Case 92
                                Common.MsgError("Признак платежа 0 не может быть указан для платежей, связанных с расчетами по контракту (кредитному договору), проведенных через счета резидента в банках-нерезидентах.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbDIRECTION.Focus()
                                Exit Sub
                            Case 100
                                Common.MsgError("Ошибка при регистрации события.", Me.Text)
                                Exit Sub
                            Case 110
                                Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbNumSchet.Focus()
                                Exit Sub
                            Case 120
                                Common.MsgError("Отсутствует УК Клиента банка.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPS.Focus()
                                Exit Sub
                            Case 130
                                Common.MsgError("Дублирование порядкового номера записи в справке.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                tbNPP.Focus()
                                Exit Sub
                            Case 142
                                Common.MsgError("Причина корректировки указывается одновременно с Признаком корректировки.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPRIZ_REASON_KOR.Focus()
                                Exit Sub
                            Case 143
                                Common.MsgError("Некорректное значение Причины корректировки.", Me.Text)
                                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                                cmbPRIZ_REASON_KOR.Focus()
                                Exit Sub
                            Case 200
                                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора ВО.", Me.Text)
                                VK.SelectTextInControl(tbU_ISB_ID)
                                Exit Sub
                            Case 210
                                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                                BCCAS.Message.Warning("Дублирование уникального идентификатора СВО.", Me.Text)
                                VK.SelectTextInControl(tbSPR_GUID)
                                Exit Sub
                            ' As on insert, any unlisted code is shown with its number and nothing
                            ' else changes on the form.
                            Case Else
                                Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_UPDATE: " & lngResult.ToString, Me.Text)
                                Exit Sub
                        End Select

                        ' Reached only after case 0, the same as on insert.
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbNPP.Focus()

                    Catch ex As Exception
                        ' Same reporting format as the insert catch, with the update-specific
                        ' message.
                        Common.MsgError("Ошибка при изменении валютной операции." & Chr(13) + Chr(10) + ex.ToString, Me.Text)
                        Exit Sub
                    Finally
                        ' Closes the shared connection after every update attempt, including the
                        ' early Exit Sub paths.
                        gConString.Close()
                    End Try
                End If
            End If
        End If
    End Sub
#End Region

End Class
