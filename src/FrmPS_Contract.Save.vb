' Saves the deal passport shown in this form by running one of two stored procedures: PS_INSERT
' when _userOperation is AddNew, and PS_UPDATE for any other value. Before either runs, the click
' handler needs a positive _resident_id and a True result from Check(). Each branch builds an
' EXECUTE text that splices in numeric ids and dates, and binds the text fields as named
' parameters through TextOrNull so that empty text becomes a database NULL. Both procedures report
' back through a row rather than output parameters. The RC column of the first row of the last
' result table chooses between the success path (journal entry, message, focus or close) and an
' error message for the code. Both branches close gConString in a Finally block.
Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in order: resident check, form validation, then the insert or update
    ''' branch. Every exit before the Try blocks leaves the database untouched. On a failing return
    ''' code the form stays open with the user's input, so they can correct it and click again.
    ''' </summary>
    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        ' Fill adds a table for each result set the procedure returns. The code reads the last
        ' table, so a procedure that returns extra result sets before its status row still works,
        ' as long as the status row comes last.
        Dim ds As DataSet = New DataSet()

        ' Если не выбрали Клиента Банка, то выходим
        If (_resident_id <= 0 Or _resident_id = 0) Then
            ' Uses the form caption as the message box title, as the other messages in this
            ' handler do.
            MsgBox("Выберите Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Validation in Check() runs before any SQL is built. When it returns False the handler
        ' exits without a message of its own, so Check() has to tell the user what is wrong.
        If Check() = False Then
            Exit Sub
        End If

        ' Insert path. Its success handling differs from the update path: it writes a journal
        ' entry through MDI.AddDocument and can reset the form for another passport.
        If (_userOperation = BCCAS.Common.UserOperations.AddNew) Then
            ' Everything from building the command to handling RC is inside this Try. An exception
            ' at any step, including a failed Fill or a missing RC column, ends up in the Catch
            ' below.
            Try

                ' HVal receives the journal operation code, ps_id receives the id of the new
                ' passport read from the result row, and rc receives the procedure's status code.
                Dim HVal, ps_id, rc As Integer

#Region "call PS_INSERT..."
                ' Ids, the user UID and dates are written into the text as literals, while free
                ' text goes through @-placeholders bound below. Optional dates use IIf: a blank
                ' tbD_PS gives the literal NULL, so the text reads "@D_PS = NULL". IIf evaluates
                ' both branches, so FormatDateForSQL still runs on the blank text and its result
                ' is discarded. tbD_CLOSE, the three signature dates and tbDGR are formatted
                ' without that blank check. @PS_ID, @N_PS_RC_85 and @RC are sent as 0, and their
                ' results are read back from the result row.
                Dim adapterPSINSERT As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("EXECUTE PS_INSERT " & _
                                                 "@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString & _
                                                 ", @RESIDENT_ID    = " & _resident_id.ToString & _
                                                 ", @DOG_ID         = " & _dog_id.ToString & _
                                                 ", @DOG_NPP        = " & _dog_npp.ToString & _
                                                 ", @N_PS           = @N_PS" & _
                                                 ", @D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS.Text.Trim)).ToString & _
                                                 ", @F1_R61_USL     = @F1_R61_USL" & _
                                                 ", @F1_R62_SROK    = @F1_R62_SROK" & _
                                                 ", @F1_R63_D_LIST2 = " & IIf(tbF1_R63_D_LIST2.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbF1_R63_D_LIST2.Text.Trim)).ToString & _
                                                 ", @N_PS_OLD       = @N_PS_OLD," & _
                                                 " @N_PS_DR        = @N_PS_DR," & _
                                                 " @D_CLOSE_DR     = " & IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)).ToString & "," & _
                                                 " @D_CLOSE        = " & Common.FormatDateForSQL(tbD_CLOSE.Text) & "," & _
                                                 " @O_CLOSE        = @O_CLOSE," & _
                                                 " @FIO_UPOLNOMR1  = @FIO_UPOLNOMR1," & _
                                                 " @DOL_UPOLNOMR1  = @DOL_UPOLNOMR1," & _
                                                 " @D_UPOLNOMR1    = " & Common.FormatDateForSQL(tbDatePodpisiR1.Text) & "," & _
                                                 " @FIO_UPOLNOMR2  = @FIO_UPOLNOMR2," & _
                                                 " @DOL_UPOLNOMR2  = @DOL_UPOLNOMR2," & _
                                                 " @D_UPOLNOMR2    = " & Common.FormatDateForSQL(tbDatePodpisiR2.Text) & "," & _
                                                 " @FIO_UPOLNOMB   = @FIO_UPOLNOMB," & _
                                                 " @DOL_UPOLNOMB   = @DOL_UPOLNOMB," & _
                                                 " @D_UPOLNOMB     = " & Common.FormatDateForSQL(tbDatePodpisiB.Text) & "," & _
                                                 " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & _
                                                 " @PRIM           = @PRIM," & _
                                                 " @VID_USLUG      = @VID_USLUG," & _
                                                 " @NAMER	        = @NAMER," & _
                                                 " @SUB	        = @SUB," & _
                                                 " @REGION        = @REGION," & _
                                                 " @CITY          = @CITY," & _
                                                 " @PUNKT         = @PUNKT," & _
                                                 " @STREET        = @STREET," & _
                                                 " @HOUSE         = @HOUSE," & _
                                                 " @KORPUS        = @KORPUS," & _
                                                 " @OFFICE        = @OFFICE," & _
                                                 " @OGRN          = @OGRN," & _
                                                 " @DGR           = " & Common.FormatDateForSQL(tbDGR.Text) & "," & _
                                                 " @INN	        = @INN," & _
                                                 " @KPP           = @KPP," & _
                                                 " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," & _
                                                 " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," & _
                                                 " @SALDO_SUMK_DR = " & IIf(tbSALDO_SUMK_DR.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSALDO_SUMK_DR.Text.Trim)).ToString & "," & _
                                                 " @SALDO_VALK_DR = @SALDO_VALK_DR," & _
                                                 " @PRIZ_138      = '0'," & _
                                                 " @PS_ID         = 0," & _
                                                 " @N_PS_RC_85    = 0," & _
                                                 " @RC            = 0", gConString)
                ' Uses the shared gCommandTimeout instead of the SqlCommand default of 30 seconds.
                ' A slow PS_INSERT then fails or succeeds on the same limit as other calls that
                ' use this setting.
                adapterPSINSERT.SelectCommand.CommandTimeout = gCommandTimeout
                ' Each placeholder in the command text needs a parameter of the same name here. A
                ' placeholder with no matching parameter makes the server reject the batch, and
                ' the Catch below reports that as an insert error.
                With adapterPSINSERT.SelectCommand.Parameters
                    ' The passport number is built from five boxes joined with "/". For example,
                    ' "A", "B", "C", "1" and "0" give "A/B/C/1/0". This value does not go through
                    ' TextOrNull, so five empty boxes send "////" rather than NULL.
                    .AddWithValue("@N_PS", tbN_PS.Text.Trim & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & tbKodContract.Text.Trim & "/" & tbRezerv.Text.Trim)
                    ' The text is trimmed, then DeleteCRLF runs, then TextOrNull turns an empty
                    ' result into DBNull. A multi-line entry is therefore sent with its line
                    ' breaks handled by DeleteCRLF.
                    .AddWithValue("@F1_R61_USL", TextOrNull(Common.DeleteCRLF(tbF1_R61_USL.Text.Trim)))
                    ' Combo box values are taken from the displayed Text, not from SelectedValue.
                    ' Typed text that is not in the list is sent as typed.
                    .AddWithValue("@F1_R62_SROK", TextOrNull(cmbF1_R62_SROK.Text.Trim))
                    ' Trim(x) from Microsoft.VisualBasic and x.Trim give the same result for the
                    ' non-Nothing text of a control. The mix of the two styles here does not
                    ' change what is sent.
                    .AddWithValue("@N_PS_OLD", TextOrNull(Trim(tbN_PS_OLD.Text)))
                    .AddWithValue("@N_PS_DR", TextOrNull(Trim(tbN_PS_DR.Text)))
                    .AddWithValue("@O_CLOSE", TextOrNull(Trim(cmbO_CLOSE.Text)))
                    ' The three signer blocks (client signer 1, client signer 2, bank signer) each
                    ' send a name from a combo box and a position from a text box. Their signature
                    ' dates are the literals spliced into the command text above.
                    .AddWithValue("@FIO_UPOLNOMR1", TextOrNull(cmbFIOUpolnomR1.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMR1", TextOrNull(tbDOLUpolnomR1.Text.Trim))
                    .AddWithValue("@FIO_UPOLNOMR2", TextOrNull(cmbFIOUpolnomR2.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMR2", TextOrNull(tbDOLUpolnomR2.Text.Trim))
                    .AddWithValue("@FIO_UPOLNOMB", TextOrNull(cmbFIOUpolnomB.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMB", TextOrNull(tbDOLUpolnomB.Text.Trim))
                    .AddWithValue("@PRIM", TextOrNull(tbPRIM.Text.Trim))
                    .AddWithValue("@VID_USLUG", TextOrNull(cmbVID_USLUG.Text.Trim))
                    ' The address and registration fields from here to @KPP are sent as entered
                    ' and trimmed, with empty values as NULL. The procedure receives no other form
                    ' of them.
                    .AddWithValue("@NAMER", TextOrNull(tbNameR.Text.Trim))
                    .AddWithValue("@SUB", TextOrNull(tbSub.Text.Trim))
                    .AddWithValue("@REGION", TextOrNull(tbRegion.Text.Trim))
                    .AddWithValue("@CITY", TextOrNull(tbCity.Text.Trim))
                    .AddWithValue("@PUNKT", TextOrNull(tbPunkt.Text.Trim))
                    .AddWithValue("@STREET", TextOrNull(tbStreet.Text.Trim))
                    .AddWithValue("@HOUSE", TextOrNull(tbHouse.Text.Trim))
                    .AddWithValue("@KORPUS", TextOrNull(tbKorpus.Text.Trim))
                    .AddWithValue("@OFFICE", TextOrNull(tbOffice.Text.Trim))
                    .AddWithValue("@OGRN", TextOrNull(tbOGRN.Text.Trim))
                    .AddWithValue("@INN", TextOrNull(tbINN.Text.Trim))
                    .AddWithValue("@KPP", TextOrNull(tbKPP.Text.Trim))
                    ' The currency for the starting balance comes from cmbSALDO_VALK. It pairs
                    ' with @SALDO_SUMK_DR, which is spliced into the text through FormatSumForSQL,
                    ' or NULL when blank.
                    .AddWithValue("@SALDO_VALK_DR", TextOrNull(cmbSALDO_VALK.Text.Trim))
                End With
                ' Fill opens the connection if it is closed, runs the procedure and stores its
                ' result sets in ds. If the procedure returns no result set, Tables.Count - 1
                ' below is -1, and that index throws into the Catch.
                adapterPSINSERT.Fill(ds)
#End Region
                ' Reads the status from the first row of the last table and converts it to Integer
                ' implicitly. A DBNull or non-numeric RC throws into the Catch. An RC of 30, for
                ' example, selects the duplicate-number message.
                rc = ds.Tables(ds.Tables.Count - 1).Rows(0).Item("RC")
                ' Status 0 is the only success value. A code missing from this list falls to Case
                ' Else, which still shows the number, so a new procedure code stays visible
                ' without a code change here.
                Select Case rc
                    Case 0
                        ' PS_ID is read from the same row as RC and only on success. The value is
                        ' used for the journal entry and is not stored in _ps_id.
                        ps_id = ds.Tables(ds.Tables.Count - 1).Rows(0).Item("PS_ID")

                        ' добавим в журнал запись
                        HVal = MDI.MDIForm.ADD_PS
                        ' Arguments are positional: 19 in all, with the resident id fourth, the
                        ' new passport id twelfth and Nothing elsewhere. Moving either value to
                        ' another slot of a compatible type would log the entry against the wrong
                        ' field, with no compile error.
                        MDI.AddDocument(HVal, Nothing, Nothing, _resident_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, ps_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                        ' Если пользователь решил продолжить, то после добавления одной записи готовим форму к добавлению новой записи
                        If (MsgBox("Паспорт сделки добавлен." & vbCrLf & "Продолжить оформление Паспортов сделок ?", MsgBoxStyle.YesNo, "Оформление Паспорта сделки") = _
                            MsgBoxResult.Yes) Then
                            ' The flag is set before the close or reset below, so it holds in both
                            ' sub-branches.
                            ABN_FLAG_ADD_NEXT_PS = True    ' теперь при повторном открытии формы для добавления, в резидентах будет выбранная строка
                            ' но если форма была вызвана из другой формы, то закроем текущую форму
                            If ABN_FLAG_ADD_PS Then
                                ' Closing from inside the Try still runs the Finally block, so
                                ' gConString is closed after the form closes.
                                Me.Close()
                            Else
                                ' Clearing the contract ids makes the next PS_INSERT from this
                                ' form send 0 for @DOG_ID and @DOG_NPP, instead of the ids of the
                                ' passport just saved.
                                _dog_id = 0
                                _dog_npp = 0
                                ' Returns the user to the resident details tab, where the next
                                ' passport starts.
                                TabPS_Contract.SelectedTab = TabResidentRekvizit
                                ' ВНИМАНИЕ! Не понятно, работает этот трюк или нет
                                cmbKodContract.SelectedIndex = 1
                                cmbKodContract.SelectedIndex = 0
                                ' Puts the cursor on the contract code combo box, ready for the
                                ' next entry.
                                cmbKodContract.Focus()
                            End If
                        Else
                            ' Cleared so that the next opening of the form for adding does not
                            ' preselect the resident row.
                            ABN_FLAG_ADD_NEXT_PS = False
                            Me.Close()
                        End If
                    ' Each error code below shows its message and leaves the form open with the
                    ' entered values, so the user can correct the field and save again.
                    Case 10
                        ' Codes 10 to 90 are passport-level failures, for example 30 for a
                        ' passport number that already exists and 40 for an unknown contract
                        ' currency code.
                        MsgError("Ошибка при добавлении Паспорта сделки.", Me.Text)
                    Case 30
                        MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                    Case 40
                        MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                    Case 50
                        MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                    Case 60
                        MsgError(" Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                    Case 70
                        MsgError("Код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    Case 75
                        MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует коду валюты цены договора.", Me.Text)
                    Case 80
                        MsgError("Код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    Case 85
                        ' The conflicting passport's number comes from the N_PS_RC_85 column of
                        ' the same result row and is appended to the message. The update branch
                        ' shows the same value, trimmed.
                        MsgError("Контракт с указанными номером и датой уже используется в другом открытом ПС : " & ds.Tables(ds.Tables.Count - 1).Rows(0).Item("N_PS_RC_85"), Me.Text)
                    Case 90
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)

                    ' Code 100 reports a failure to register the event, as the message says.
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    ' Codes 140 to 180 report a missing contract kind, foreign counterparty,
                    ' contract number, contract date or price currency code.
                    Case 140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    ' Codes 340 and 350 report a reference code that the procedure did not find in
                    ' its lookup tables.
                    Case 340
                        MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Me.Text)
                    Case 350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    ' Codes 500 to 560 are date checks made by the procedure against the current
                    ' date or against the contract date.
                    Case 500
                        MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 510
                        MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 520
                        MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                    Case 540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    Case 560
                        MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                    ' Codes 570 and 580 reject a re-issue date without a re-issue number, and the
                    ' reverse.
                    Case 570
                        MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                    Case 580
                        MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                    ' --------------------------------------------------------------------- ТАК КАК ИЗМЕНЕНИЯ В КОНТРАКТЕ ПЕРЕНОСЯТСЯ В ПС, ТО ТАКЖЕ ДОЛЖНЫ БЫТЬ И ВСЕ ЕГО КОДЫ ВОЗВРАТА ---------- КОНЕЦ --------
                    Case 2010
                        MsgError("Ошибка при добавлении Контракта.", Me.Text)
                    Case 2012
                        MsgError("Ошибка при изменении информации о Контракте в Паспорте сделки.", Me.Text)
                    Case 2023
                        MsgError("Ошибка при коррекции Контракта.", Me.Text)
                    Case 2030
                        ' Lists the four contract details that make a contract a duplicate for the
                        ' same client and foreign counterparty.
                        MsgError("Дублирование информации Контракта." & vbCrLf & vbCrLf _
                                   & "Для данного Клиента банка и Иностранного контрагента" & vbCrLf & _
                                      "уже существует Контракт с такими же реквизитами:" & vbCrLf & _
                                      "- Номер контракта;" & vbCrLf & _
                                      "- Дата контракта;" & vbCrLf & _
                                      "- Номер дополнительного соглашения;" & vbCrLf & _
                                      "- Дата дополнительного соглашения." & vbCrLf, Me.Text)
                    Case 2040
                        MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                    Case 2050
                        MsgError("Вид Контракта отсутствует в справочнике.", Me.Text)

                    Case 2090
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 2100
                        MsgError("Ошибка при регистрации события.", Me.Text)

                    Case 2140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 2150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 2160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 2170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 2180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Case 2350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    ' Codes 2400 to 2430 report an invalid character in specific columns of
                    ' section 3 of forms 1 and 2.
                    Case 2400
                        MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Me.Text)
                    Case 2410
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Me.Text)
                    Case 2420
                        MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Me.Text)
                    Case 2430
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Me.Text)
                    Case 2540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 2550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта.", Me.Text)
                    ' Codes 2610 and 2620 report that the contract, or a passport that refers to
                    ' it, is closed for editing.
                    Case 2610
                        MsgError("Контракт или дополнительные соглашения к Контракту закрыты для редактирования.", Me.Text)
                    Case 2620
                        MsgError("Паспорт сделки, ссылающийся на данный Контракт, закрыт для редактирования.", Me.Text)
                    ' Codes in the 3000s mirror the contract-change checks, with the same
                    ' last-digit pattern as the 2000 range.
                    Case 3010
                        MsgError("Ошибка при изменении информации Контракта.", Me.Text)
                    Case 3011
                        MsgError("Контракт не найден в базе данных.", Me.Text)
                    Case 3012
                        MsgError("Ошибка при изменении информации о Контракте в Паспорте сделки.", Me.Text)
                    Case 3030
                        MsgError("Дублирование информации Контракта." & vbCrLf & vbCrLf _
                                   & "Для данного Клиента банка и Иностранного контрагента" & vbCrLf & _
                                      "уже существует Контракт с такими же реквизитами:" & vbCrLf & _
                                      "- Номер контракта;" & vbCrLf & _
                                      "- Дата контракта;" & vbCrLf & _
                                      "- Номер дополнительного соглашения;" & vbCrLf & _
                                      "- Дата дополнительного соглашения." & vbCrLf, Me.Text)
                    Case 3040
                        MsgError("Код валюты цены контракта отсутствует в справочнике.", Me.Text)
                    Case 3050
                        MsgError("Вид Контракта отсутствует в справочнике.", Me.Text)
                    Case 3090
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 3100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 3140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 3150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 3160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 3170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 3180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Case 3350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    Case 3400
                        MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Me.Text)
                    Case 3410
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Me.Text)
                    Case 3420
                        MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Me.Text)
                    Case 3430
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Me.Text)
                    Case 3540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 3550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта.", Me.Text)
                    Case 3600
                        MsgError("Контракт закрыт для редактирования.", Me.Text)
                    Case 3610
                        MsgError("Контракт или дополнительные соглашения к Контракту закрыты для редактирования.", Me.Text)
                    Case 3620
                        MsgError("Паспорт сделки, ссылающийся на данный Контракт, закрыт для редактирования.", Me.Text)
                    ' Codes 3901 to 3914 refuse a change of the price currency because dependent
                    ' records that use the old currency already exist. Each code names one kind of
                    ' record.
                    Case 3901
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Me.Text)
                    Case 3902
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Me.Text)
                    Case 3903
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Me.Text)
                    Case 3904
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Me.Text)
                    Case 3905
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Me.Text)
                    Case 3906
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Me.Text)
                    Case 3907
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 3908
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Me.Text)
                    Case 3909
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 3910
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Me.Text)
                    Case 3911
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Me.Text)
                    Case 3912
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Me.Text)
                    Case 3913
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Me.Text)
                    Case 3914
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Me.Text)
                    ' Shows the raw number so that an unknown status is still reported to the
                    ' user.
                    Case Else
                        MsgError("Необработанный код возврата : " & rc.ToString, Me.Text)
                End Select
            Catch ex As Exception
                ' ex.ToString includes the exception type and stack trace as well as the message,
                ' so the user sees full details of the failure.
                MsgError("Ошибка при добавлении Паспорта сделки." & vbCrLf & ex.ToString, Me.Text)
            Finally
                ' Runs after success, after any error code and after an exception. Closing a
                ' SqlConnection that is already closed does nothing. Fill closes a connection it
                ' opened itself, so this call matters when the connection was already open.
                gConString.Close()
            End Try

            'PS_UPDATE
        Else
            'Если при открытии окна Паспорта сделки сохраняли код контракта, 
            'то при сохранении окна при редактировании Паспорта сделки сравниваем его с текущим кодом.
            'Если код изменился и пользователь не подтвердил изменение, то выходим.
            If strTypePS_BeforEdit <> tbKodContract.Text.Trim AndAlso (MsgBox("Тип Паспорта сделки был изменён с """ + strTypePS_BeforEdit + _
                                                                                          """ на """ + tbKodContract.Text.Trim + """." + vbCrLf + _
                                                                                          "Вы действительно хотите изменить тип Паспорта сделки?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, _
                                                                                          Me.Text)) <> MsgBoxResult.Ok Then Exit Sub

            ' This point is reached only when the contract code is unchanged, or the user
            ' confirmed the change with OK. DefaultButton2 makes Cancel the default button, so
            ' pressing Enter keeps the old type and leaves the save.
            Try
                ' Only the status code is needed here, because the passport id already exists in
                ' _ps_id.
                Dim rc As Integer

#Region "call PS_UPDATE..."

                ' Same layout as the insert call, with these differences: @PS_ID carries the
                ' existing _ps_id, @KVALK is added as a bound parameter, and @DOG_FLAG is fixed at
                ' the literal 2. No @PS_ID output is read back. Dates and the sum follow the same
                ' blank-to-NULL rules as the insert.
                Dim adapterUPDATE As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("EXECUTE PS_UPDATE " & _
                                                                                             "@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString & _
                                                                                             ", @RESIDENT_ID    = " & _resident_id.ToString & _
                                                                                             ", @PS_ID          = " & _ps_id.ToString & _
                                                                                             ", @DOG_ID         = " & _dog_id.ToString & _
                                                                                             ", @DOG_NPP        = " & _dog_npp.ToString & _
                                                                                             ", @KVALK	         = @KVALK" & _
                                                                                             ", @DOG_FLAG       = 2" & "," & _
                                                                                             " @N_PS           = @N_PS" & _
                                                                                             ", @D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS.Text.Trim)).ToString & _
                                                                                             ", @F1_R61_USL     = @F1_R61_USL" & _
                                                                                             ", @F1_R62_SROK    = @F1_R62_SROK" & _
                                                                                             ", @F1_R63_D_LIST2 = " & IIf(tbF1_R63_D_LIST2.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbF1_R63_D_LIST2.Text.Trim)).ToString & _
                                                                                             ", @N_PS_OLD       = @N_PS_OLD," & _
                                                                                             " @N_PS_DR        = @N_PS_DR," & _
                                                                                             " @D_CLOSE_DR     = " & IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)).ToString & "," & _
                                                                                             " @D_CLOSE        = " & Common.FormatDateForSQL(tbD_CLOSE.Text) & "," & _
                                                                                             " @O_CLOSE        = @O_CLOSE," & _
                                                                                             " @FIO_UPOLNOMR1  = @FIO_UPOLNOMR1," & _
                                                                                             " @DOL_UPOLNOMR1  = @DOL_UPOLNOMR1," & _
                                                                                             " @D_UPOLNOMR1    = " & Common.FormatDateForSQL(tbDatePodpisiR1.Text) & "," & _
                                                                                             " @FIO_UPOLNOMR2  = @FIO_UPOLNOMR2," & _
                                                                                             " @DOL_UPOLNOMR2  = @DOL_UPOLNOMR2," & _
                                                                                             " @D_UPOLNOMR2    = " & Common.FormatDateForSQL(tbDatePodpisiR2.Text) & "," & _
                                                                                             " @FIO_UPOLNOMB   = @FIO_UPOLNOMB," & _
                                                                                             " @DOL_UPOLNOMB   = @DOL_UPOLNOMB," & _
                                                                                             " @D_UPOLNOMB     = " & Common.FormatDateForSQL(tbDatePodpisiB.Text) & "," & _
                                                                                             " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & _
                                                                                             " @PRIM           = @PRIM," & _
                                                                                             " @VID_USLUG      = @VID_USLUG," & _
                                                                                             " @NAMER	        = @NAMER," & _
                                                                                             " @SUB	        = @SUB," & _
                                                                                             " @REGION        = @REGION," & _
                                                                                             " @CITY          = @CITY," & _
                                                                                             " @PUNKT         = @PUNKT," & _
                                                                                             " @STREET        = @STREET," & _
                                                                                             " @HOUSE         = @HOUSE," & _
                                                                                             " @KORPUS        = @KORPUS," & _
                                                                                             " @OFFICE        = @OFFICE," & _
                                                                                             " @OGRN          = @OGRN," & _
                                                                                             " @DGR           = " & Common.FormatDateForSQL(tbDGR.Text) & "," & _
                                                                                             " @INN	        = @INN," & _
                                                                                             " @KPP           = @KPP," & _
                                                                                             " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," & _
                                                                                             " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," & _
                                                                                             " @SALDO_SUMK_DR = " & IIf(tbSALDO_SUMK_DR.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSALDO_SUMK_DR.Text.Trim)).ToString & "," & _
                                                                                             " @SALDO_VALK_DR = @SALDO_VALK_DR," & _
                                                                                             " @PRIZ_138      = '0'," & _
                                                                                             " @N_PS_RC_85    = 0," & _
                                                                                             " @RC            = 0", gConString)

                ' Same shared timeout as the insert call.
                adapterUPDATE.SelectCommand.CommandTimeout = gCommandTimeout
                With adapterUPDATE.SelectCommand.Parameters
                    ' @KVALK does not go through TextOrNull, so an empty box sends an empty string
                    ' rather than NULL.
                    .AddWithValue("@KVALK", Trim(tbKVALK.Text))
                    ' The passport number is built exactly as for the insert. Its fourth part is
                    ' the same tbKodContract value that was compared with strTypePS_BeforEdit
                    ' before this call.
                    .AddWithValue("@N_PS", tbN_PS.Text.Trim & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & tbKodContract.Text.Trim & "/" & tbRezerv.Text.Trim)
                    .AddWithValue("@F1_R61_USL", TextOrNull(Common.DeleteCRLF(tbF1_R61_USL.Text.Trim)))
                    .AddWithValue("@F1_R62_SROK", TextOrNull(cmbF1_R62_SROK.Text.Trim))
                    .AddWithValue("@N_PS_OLD", TextOrNull(Trim(tbN_PS_OLD.Text)))
                    .AddWithValue("@N_PS_DR", TextOrNull(Trim(tbN_PS_DR.Text)))
                    .AddWithValue("@O_CLOSE", TextOrNull(Trim(cmbO_CLOSE.Text)))
                    .AddWithValue("@FIO_UPOLNOMR1", TextOrNull(cmbFIOUpolnomR1.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMR1", TextOrNull(tbDOLUpolnomR1.Text.Trim))
                    .AddWithValue("@FIO_UPOLNOMR2", TextOrNull(cmbFIOUpolnomR2.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMR2", TextOrNull(tbDOLUpolnomR2.Text.Trim))
                    .AddWithValue("@FIO_UPOLNOMB", TextOrNull(cmbFIOUpolnomB.Text.Trim))
                    .AddWithValue("@DOL_UPOLNOMB", TextOrNull(tbDOLUpolnomB.Text.Trim))
                    ' Trim(tbPRIM.Text) and tbPRIM.Text.Trim, as used by the insert branch, give
                    ' the same value here.
                    .AddWithValue("@PRIM", TextOrNull(Trim(tbPRIM.Text)))
                    .AddWithValue("@VID_USLUG", TextOrNull(cmbVID_USLUG.Text.Trim))
                    .AddWithValue("@NAMER", TextOrNull(tbNameR.Text.Trim))
                    .AddWithValue("@SUB", TextOrNull(tbSub.Text.Trim))
                    .AddWithValue("@REGION", TextOrNull(tbRegion.Text.Trim))
                    .AddWithValue("@CITY", TextOrNull(tbCity.Text.Trim))
                    .AddWithValue("@PUNKT", TextOrNull(tbPunkt.Text.Trim))
                    .AddWithValue("@STREET", TextOrNull(tbStreet.Text.Trim))
                    .AddWithValue("@HOUSE", TextOrNull(tbHouse.Text.Trim))
                    .AddWithValue("@KORPUS", TextOrNull(tbKorpus.Text.Trim))
                    .AddWithValue("@OFFICE", TextOrNull(tbOffice.Text.Trim))
                    .AddWithValue("@OGRN", TextOrNull(tbOGRN.Text.Trim))
                    .AddWithValue("@INN", TextOrNull(tbINN.Text.Trim))
                    .AddWithValue("@KPP", TextOrNull(tbKPP.Text.Trim))
                    ' The last bound parameter. Its name must match @SALDO_VALK_DR in the command
                    ' text, as every other name in this block must.
                    .AddWithValue("@SALDO_VALK_DR", TextOrNull(cmbSALDO_VALK.Text.Trim))
                End With
                ' Runs PS_UPDATE. The result handling below reads the same RC column from the last
                ' table as the insert branch does.
                adapterUPDATE.Fill(ds)
#End Region

                ' Any missing table, row or column here throws into the Catch, which reports an
                ' update error.
                rc = ds.Tables(ds.Tables.Count - 1).Rows(0).Item("RC")
                ' Case 0 is handled after the error codes. Case order does not matter for distinct
                ' constants. Codes 11, 32, 600 and 901 to 914 are handled here and not in the
                ' insert list.
                Select Case rc
                    Case 10
                        MsgError("Ошибка при изменении информации Паспорта сделки.", Me.Text)
                    Case 11
                        ' Code 11 means no passport with _ps_id was found for the update.
                        MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                    Case 30
                        MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                    Case 32
                        ' Code 32 reports a duplicate of the passport's unique identifier,
                        ' separate from the number duplicate reported by code 30.
                        MsgError("Дублирование уникального идентификатора Паспорта сделки.", Me.Text)
                    Case 40
                        MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                    Case 50
                        MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                    Case 60
                        MsgError("Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                    Case 70
                        MsgError("Код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    Case 75
                        MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует коду валюты цены договора.", Me.Text)
                    Case 80
                        MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Me.Text)
                    Case 85
                        ' The conflicting passport number comes from N_PS_RC_85 and is trimmed
                        ' before display. In the insert branch it is appended untrimmed.
                        MsgError("Контракт с указанными номером и датой уже используется в ПС № " & ds.Tables(ds.Tables.Count - 1).Rows(0).Item("N_PS_RC_85").ToString.Trim & vbCrLf & _
                                    "для данного Клиента Банка и Иностранного Контрагента.", Me.Text)
                    Case 90
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Case 340
                        MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Me.Text)
                    Case 350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    Case 500
                        MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 510
                        MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 520
                        MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                    Case 540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    Case 560
                        MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                    Case 570
                        MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                    Case 580
                        MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                    ' Code 600 means the passport itself is closed for editing.
                    Case 600
                        MsgError("Паспорт сделки закрыт для редактирования.", Me.Text)
                    ' Codes 901 to 914 match 3901 to 3914 in meaning, but arise from the
                    ' passport's own currency change rather than the contract's.
                    Case 901
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Me.Text)
                    Case 902
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Me.Text)
                    Case 903
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Me.Text)
                    Case 904
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Me.Text)
                    Case 905
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Me.Text)
                    Case 906
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Me.Text)
                    Case 907
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 908
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Me.Text)
                    Case 909
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 910
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Me.Text)
                    Case 911
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Me.Text)
                    Case 912
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Me.Text)
                    Case 913
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Me.Text)
                    Case 914
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Me.Text)


                    ' --------------------------------------------------------------------- ТАК КАК ИЗМЕНЕНИЯ В КОНТРАКТЕ ПЕРЕНОСЯТСЯ В ПС, ТО ТАКЖЕ ДОЛЖНЫ БЫТЬ И ВСЕ ЕГО КОДЫ ВОЗВРАТА ---------- НАЧАЛО --------
                    Case 2010
                        ' Contract-add codes that the update path can also return. They share
                        ' their messages with the insert branch, except for 2030.
                        MsgError("Ошибка при добавлении Контракта.", Me.Text)
                    Case 2012
                        MsgError("Ошибка при изменении информации о Контракте в Паспорте сделки.", Me.Text)
                    Case 2023
                        MsgError("Ошибка при коррекции Контракта.", Me.Text)
                    Case 2030
                        ' Unlike the insert branch, this message also tells the user how to record
                        ' a supplementary agreement: enter a new agreement number and date.
                        MsgError("Дублирование информации Контракта." & vbCrLf & vbCrLf _
                                  & "Для данного Клиента банка и Иностранного контрагента" & vbCrLf & _
                                     "уже существует Контракт с такими же реквизитами:" & vbCrLf & _
                                     "- Номер контракта;" & vbCrLf & _
                                     "- Дата контракта;" & vbCrLf & _
                                     "- Номер дополнительного соглашения;" & vbCrLf & _
                                     "- Дата дополнительного соглашения." & vbCrLf & vbCrLf & _
                                     "Если Вы хотите оформить дополнительное соглашение к Контракту," & vbCrLf & _
                                     "то укажите новые реквизиты дополнительного соглашения: " & vbCrLf & _
                                     "- Номер дополнительного соглашения;" & vbCrLf & _
                                     "- Дата дополнительного соглашения." & vbCrLf, Me.Text)
                        ' The tab is switched before the focus calls, because Focus has no effect
                        ' on a control that is not visible. GroupBox9 gets focus first, then
                        ' tbN_DOPSOGL, which keeps it.
                        TabPS_Contract.SelectedTab = TabContractRekvizit
                        GroupBox9.Focus()
                        tbN_DOPSOGL.Focus()
                    Case 2040
                        MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                    Case 2050
                        MsgError("Вид Контракта отсутствует в справочнике.", Me.Text)
                    Case 2090
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 2100
                        MsgError("Ошибка при регистрации события.", Me.Text)

                    Case 2140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 2150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 2160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 2170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 2180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Case 2350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    Case 2400
                        MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Me.Text)
                    Case 2410
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Me.Text)
                    Case 2420
                        MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Me.Text)
                    Case 2430
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Me.Text)
                    Case 2540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 2550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    Case 2610
                        MsgError("Контракт или дополнительные соглашения к Контракту закрыты для редактирования.", Me.Text)
                    Case 2620
                        MsgError("Паспорт сделки, ссылающийся на данный Контракт, закрыт для редактирования.", Me.Text)
                    Case 3010
                        MsgError("Ошибка при изменении информации Контракта.", Me.Text)
                    Case 3011
                        MsgError("Контракт не найден в базе данных.", Me.Text)
                    Case 3012
                        MsgError("Ошибка при изменении информации о Контракте в Паспорте сделки.", Me.Text)
                    Case 3030
                        ' Same extended duplicate message as for 2030, here for the
                        ' contract-change path.
                        MsgError("Дублирование информации Контракта." & vbCrLf & vbCrLf _
                                   & "Для данного Клиента банка и Иностранного контрагента" & vbCrLf & _
                                      "уже существует Контракт с такими же реквизитами:" & vbCrLf & _
                                      "- Номер контракта;" & vbCrLf & _
                                      "- Дата контракта;" & vbCrLf & _
                                      "- Номер дополнительного соглашения;" & vbCrLf & _
                                      "- Дата дополнительного соглашения." & vbCrLf & vbCrLf & _
                                      "Если Вы хотите оформить дополнительное соглашение к Контракту," & vbCrLf & _
                                      "то укажите новые реквизиты дополнительного соглашения: " & vbCrLf & _
                                      "- Номер дополнительного соглашения;" & vbCrLf & _
                                      "- Дата дополнительного соглашения." & vbCrLf, Me.Text)
                        ' Same tab switch and focus order as for code 2030, so the user lands on
                        ' the agreement number box.
                        TabPS_Contract.SelectedTab = TabContractRekvizit
                        GroupBox9.Focus()
                        tbN_DOPSOGL.Focus()
                    Case 3040
                        MsgError("Код валюты цены контракта отсутствует в справочнике.", Me.Text)
                    Case 3050
                        MsgError("Вид Контракта отсутствует в справочнике.", Me.Text)
                    Case 3090
                        MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 3100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 3140
                        MsgError("Не указан вид Контракта.", Me.Text)
                    Case 3150
                        MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 3160
                        MsgError("Не указан номер контракта.", Me.Text)
                    Case 3170
                        MsgError("Не указана дата контракта.", Me.Text)
                    Case 3180
                        MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Case 3350
                        MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    Case 3400
                        MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Me.Text)
                    Case 3410
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Me.Text)
                    Case 3420
                        MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Me.Text)
                    Case 3430
                        MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Me.Text)
                    Case 3540
                        MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 3550
                        MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта.", Me.Text)
                    Case 3600
                        MsgError("Контракт закрыт для редактирования.", Me.Text)
                    Case 3610
                        MsgError("Контракт или дополнительные соглашения к Контракту закрыты для редактирования.", Me.Text)
                    Case 3620
                        MsgError("Паспорт сделки, ссылающийся на данный Контракт, закрыт для редактирования.", Me.Text)
                    ' Codes 3901 to 3914 block the contract currency change for the same kinds of
                    ' dependent records as codes 901 to 914.
                    Case 3901
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Me.Text)
                    Case 3902
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Me.Text)
                    Case 3903
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Me.Text)
                    Case 3904
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Me.Text)
                    Case 3905
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Me.Text)
                    Case 3906
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Me.Text)
                    Case 3907
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 3908
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Me.Text)
                    Case 3909
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Case 3910
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Me.Text)
                    Case 3911
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Me.Text)
                    Case 3912
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Me.Text)
                    Case 3913
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Me.Text)
                    Case 3914
                        MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Me.Text)
                    ' Success: the stored code, the journal and the user are updated in that
                    ' order.
                    Case 0
                        ' Запоминаем новый код контракта для следующей проверки изменения типа Паспорта сделки
                        strTypePS_BeforEdit = tbKodContract.Text.Trim

                        ' Records the edit in the MDI journal with the MDIForm.UK code. No
                        ' passport or resident id is passed here, unlike AddDocument on insert.
                        MDI.EditDocument(MDI.MDIForm.UK)
                        ' The form stays open after an update, so the user can keep editing.
                        MsgBox("Паспорт сделки изменён.", MsgBoxStyle.Information, Me.Text)

                        ' Moves focus back to the contract code combo box, the field that the
                        ' type-change check watches.
                        Me.cmbKodContract.Focus()

                    Case Else
                        ' Unknown status codes from PS_UPDATE are shown by number, as in the
                        ' insert branch.
                        MsgError("Необработанный код возврата : " & rc.ToString, Me.Text)
                End Select

            Catch ex As Exception
                ' Mirrors the insert Catch, with the update wording. The full exception text is
                ' appended.
                MsgError("Ошибка при изменении Паспорта сделки." & vbCrLf & ex.ToString, Me.Text)
            Finally
                ' Closes the shared connection in every outcome of the update, as the insert
                ' branch does.
                gConString.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Turns a Nothing or empty string into DBNull.Value and returns any other string unchanged,
    ''' without trimming, so callers trim first. The result is typed Object so that AddWithValue
    ''' receives DBNull and sends SQL NULL. A parameter whose value is Nothing would instead be
    ''' treated as not supplied.
    ''' </summary>
    Private Shared Function TextOrNull(ByVal value As String) As Object
        ' OrElse short-circuits, so Length is never read on Nothing. With input "" the first test
        ' is False and the second is True, so DBNull is returned.
        If value Is Nothing OrElse value.Length = 0 Then
            Return DBNull.Value
        End If
        Return value
    End Function

End Class
