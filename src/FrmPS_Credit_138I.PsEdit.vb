' Saves edits to an existing record through the PS_UPDATE stored procedure. PS_EDIT first asks for
' confirmation when the contract type text differs from strTypePS_BeforEdit. It then runs Check
' and CheckViolations and builds one EXECUTE statement from the form controls, keyed by
' _resident_id, _ps_id, _dog_id and _dog_npp. The RC column of the last returned table selects the
' outcome. On 0 it saves the transfer grid, records a flagged violation, refreshes the remembered
' type and closing basis, reloads the currency combo and notifies the MDI. Any other code shows a
' message, some also moving focus to the tab holding the field at fault, and gConString is closed
' in Finally on every path.
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmPS_Credit_138I
    Inherits Form
    'Реквизиты ПС и Договора

#Region "Редактирование Реквизитов Паспорта сделки"
    ' Функция изменения Реквизитов Паспорта сделки в БД
    Private Function PS_EDIT() As Boolean
        ' Returns True only when RC is 0 and every follow-up step completes. Every Exit Function
        ' below, including the user's Cancel, leaves this False.
        PS_EDIT = False

        ' Receives one table per result set returned by PS_UPDATE; only the last one is read.
        Dim dsE As New DataSet            ' DataSet для получения данных
        Dim ret As Integer                ' Код возврата процедуры сохранения данных Паспорта сделки в БД
        ' Holds the result of CheckViolations, with the same meaning as in PS_ADD. 3 cancels the
        ' save, and 1 makes a successful update call ViolationAdd.
        Dim iNarushenie As Integer = 0
        'Сохранение отредактированных полей 
        If strTypePS_BeforEdit = tbKodContract.Text.Trim Then
        Else
            ' strTypePS_BeforEdit holds the type as last saved; it is updated after RC 0 below.
            ' Any difference from the current text asks for confirmation with Cancel as the
            ' default button, and Cancel stops before validation. The question is therefore asked
            ' once per change.
            If MsgBox("Тип Паспорта сделки был изменён с """ + strTypePS_BeforEdit + """ на """ + tbKodContract.Text.Trim + """." + Chr(13) + Chr(10) + _
            "Вы действительно хотите изменить тип Паспорта сделки?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then Exit Function
        End If

        ' Validation runs only after the type question, so a cancelled type change never reaches
        ' Check or CheckViolations.
        If Check() = False Then Exit Function
        iNarushenie = CheckViolations()
        If iNarushenie = 3 Then Exit Function

        Try
            Dim serv_f2_r3_g10 As String
            Dim serv_f2_r61_g2 As String
            Dim serv_Type_PS_Napr As String
            Dim serv_Type_Doc_Pred As String

            If (tbF2_R3_G10.Text.Trim.Length = 0) Then
                serv_f2_r3_g10 = "NULL"
            Else
                serv_f2_r3_g10 = "'" & FormatApostropheForSQL(Mid(tbF2_R3_G10.Text, 1, 1)) & "'"
            End If
            If (cmbF2_R61_G2.Text.Trim.Length = 0) Then
                serv_f2_r61_g2 = "NULL"
            Else
                ' As in PS_ADD, sends the first six characters of the untrimmed text.
                ' Whitespace-only text becomes NULL.
                serv_f2_r61_g2 = "'" & FormatApostropheForSQL(Mid(cmbF2_R61_G2.Text, 1, 6)) & "'"
            End If

            ' Both start as NULL and become the quoted first character of the combo text when an
            ' item is chosen; for example "1 - ..." gives '1'.
            serv_Type_Doc_Pred = "NULL"
            serv_Type_PS_Napr = "NULL"

            If (cmbTYPE_DOC_PRED.Text.Trim.Length > 0) Then _
               serv_Type_Doc_Pred = "'" & FormatApostropheForSQL(cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)) & "'"
            If (cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0) Then _
               serv_Type_PS_Napr = "'" & FormatApostropheForSQL(cmbTYPE_PS_NAPRAV.Text.Trim.Substring(0, 1)) & "'"
            ' All three values come from the first selected grid row; PS_ADD instead takes the
            ' first non-empty value per column. If no row is selected, First throws and the Catch
            ' reports it, so nothing is sent.
            Dim strDateDosKO As String = GridPerevod.Rows.Cast(Of DataGridViewRow).First(Function(rw) rw.Selected).Cells("D_CLOSE").FormattedValue
            Dim strO_CLOSE As String = GridPerevod.Rows.Cast(Of DataGridViewRow).First(Function(rw) rw.Selected).Cells("O_CLOSE").FormattedValue
            Dim strDateK As String = GridPerevod.Rows.Cast(Of DataGridViewRow).First(Function(rw) rw.Selected).Cells("D_OFORM_PEREVOD").FormattedValue

            ' Built with the same literal rules as PS_ADD, with these differences. @PS_ID carries
            ' _ps_id, @DOG_FLAG is fixed at 2, and @KVALK is always quoted, even when blank. @N_PS
            ' is joined with slashes before FormatApostropheForSQL runs once on the whole string.
            ' @F2_R62_G2 is sent whenever an amount is entered, while @F2_R62_G1 still needs both
            ' currency and amount. @F2_R64_USL is sent here but not on insert. @RC and @N_PS_RC_85
            ' go in as 0 and come back in the result row.
            Dim str As String = _
                   "EXECUTE PS_UPDATE " +
                   "@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString + ", " +
                   "@RESIDENT_ID    = " & _resident_id.ToString & ", " +
                   "@PS_ID          = " & _ps_id.ToString & ", " + _
                   "@DOG_ID         = " & _dog_id.ToString & ", " + _
                   "@DOG_NPP        = " & _dog_npp.ToString & ", " + _
                   "@KVALK	         = '" & FormatApostropheForSQL(Trim(tbKVALK.Text)) & "', " + _
                   "@DOG_FLAG       = 2, " + _
                   "@N_PS           = '" & FormatApostropheForSQL(tbN_PS.Text.Trim + "/" & tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + tbKodContract.Text.Trim + "/" + cmbRezerv.Text.Trim) & "', " + _
                   "@D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)).ToString & ", " + _
                   "@N_PS_DR        = " & IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") & "," + _
                       " @D_CLOSE        = " & FormatDateForSQL(strDateDosKO) & "," + _
                       " @O_CLOSE        = " & IIf(strO_CLOSE.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(strO_CLOSE.Trim()) & "'") & "," + _
                       " @D_OFORM_PEREVOD = " & FormatDateForSQL(strDateK) & "," + _
                       " @F2_R61_G1      = " & IIf(Len(Trim(tbF2_R61_G1.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G1.Text)) & "'") & "," + _
                       " @F2_R61_G2      = " & serv_f2_r61_g2 & "," + _
                       " @F2_R61_G3      = " & IIf(Len(Trim(tbF2_R61_G3.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G3.Text)) & "'") & "," + _
                       " @F2_R61_G4      = " & IIf(Len(Trim(tbF2_R61_G4.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G4.Text)) & "'") & "," + _
                       " @F2_R62_G1      = " & IIf(cmbF2_R62_G1.Text.Trim.Length > 0 And tbF2_R62_G2.Text.Trim.Length > 0, "'" & FormatApostropheForSQL(Trim(cmbF2_R62_G1.Text)) & "'", "NULL") & "," + _
                       " @F2_R62_G2      = " & IIf(tbF2_R62_G2.Text.Trim.Length > 0, FormatSumForSQL(tbF2_R62_G2.Text.Trim), "NULL") & "," + _
                       " @F2_R62_G3_DATE = " & IIf(tbF2_R62_G3_DATE.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbF2_R62_G3_DATE.Text.Trim)).ToString & ", " + _
                       " @F2_R64_USL     = " & IIf(tbF2_R64_USL.Text.Trim.Length > 0, "'" & FormatApostropheForSQL(Trim(tbF2_R64_USL.Text)) & "'", "NULL") & "," + _
                       " @F2_R66_INVEST  = " & IIf(chkF2_R66_INVEST.Checked = False, "NULL", "'X'") & "," + _
                       " @F2_R67_SUM     = " & FormatSumForSQL(tbF2_R67_SUM.Text.Trim) & "," + _
                       " @FIO_UPOLNOMR1  = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & "," + _
                       " @DOL_UPOLNOMR1  = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & "," + _
                       " @D_UPOLNOMR1    = " & FormatDateForSQL(tbDatePodpisiR1.Text) & "," + _
                       " @FIO_UPOLNOMR2  = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & "," + _
                       " @DOL_UPOLNOMR2  = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & "," + _
                       " @D_UPOLNOMR2    = " & FormatDateForSQL(tbDatePodpisiR2.Text) & "," + _
                       " @FIO_UPOLNOMB   = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & "," + _
                       " @DOL_UPOLNOMB   = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & "," + _
                       " @D_UPOLNOMB     = " & FormatDateForSQL(tbDatePodpisiB.Text) & "," + _
                       " @UID		     = " & BCCAS.Current.User.UID.ToString & "," + _
                       " @PRIM           = " & IIf(tbPRIM.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM.Text.Trim) & "'") & "," + _
                       " @VID_USLUG      = " & IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & "," + _
                       " @NAMER	        = " & IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & "," + _
                       " @SUB	        = " & IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSub.Text.Trim) & "'") & "," + _
                       " @REGION        = " & IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & "," + _
                       " @CITY          = " & IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbCity.Text.Trim) & "'") & "," + _
                       " @PUNKT         = " & IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & "," + _
                       " @STREET        = " & IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & "," + _
                       " @HOUSE         = " & IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & "," + _
                       " @KORPUS        = " & IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & "," + _
                       " @OFFICE        = " & IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & "," + _
                       " @OGRN          = " & IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & "," + _
                       " @INN	        = " & IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbINN.Text.Trim) & "'") & "," + _
                       " @DGR           = " & IIf(tbDGR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDGR.Text.Trim)).ToString & "," + _
                       " @KPP           = " & IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & "," + _
                       " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," + _
                       " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," + _
                       " @TYPE_DOC_PRED = " & serv_Type_Doc_Pred & "," + _
                       " @DATE_DOC_PRED = " & IIf(tbDATE_DOC_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_DOC_PRED.Text.Trim)).ToString & "," + _
                       " @TYPE_PS_NAPRAV = " & serv_Type_PS_Napr & "," + _
                       " @DATE_PS_NAPRAV = " & IIf(tbDATE_PS_NAPRAV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_PS_NAPRAV.Text.Trim)).ToString & "," + _
                       " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," + _
                       " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," + _
                       " @NAMEB_OFORM        = '" & FormatApostropheForSQL(tbNAMEB_OFORM.Text.Trim()) & "'," +
                       " @F2_R8_2        = " & IIf(tbF2_R8_2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbF2_R8_2.Text.Trim) & "'") & "," + _
                       " @F2_R9_1_1      = " & IIf(chkF2_R9_1_1.Checked = False, "NULL", "'*'") & "," + _
                       " @F2_R9_1_2      = " & IIf(chkF2_R9_1_2.Checked = False, "NULL", "'*'") & "," + _
                       " @PRIZ_138       = '1'," + _
                       " @N_PS_RC_85     = 0," + _
                       " @PRIZ_NOT_USE   = " & IIf(chkPRIZ_NOT_USE.Checked = False, "NULL", "'*'") & "," +
                       " @U_ISB_ID       = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," +
                       " @RC             = 0"

            ' Fill opens gConString itself if it is closed and runs the statement under
            ' gCommandTimeout.
            Dim sqlComm As New SqlDataAdapter(str, gConString)
            sqlComm.SelectCommand.CommandTimeout = gCommandTimeout

            sqlComm.Fill(dsE)

            ' Only the first row of the last table is read. If that row or its RC column is
            ' missing, the exception goes to the Catch.
            ret = dsE.Tables(dsE.Tables.Count - 1).Rows(0).Item("RC")

            Select Case ret
                Case 0
                    ' The follow-up steps run only on RC 0, in this order: grid save, violation
                    ' record, remembered type, contract snapshot, currency reload, MDI refresh,
                    ' then the message.
                    PS_PEREVOD_SAVE_DB()
                    If iNarushenie = 1 Then
                        ' ViolationAdd receives the existing _ps_id as text here, whereas PS_ADD
                        ' passes the newly returned integer id.
                        ViolationAdd(_ps_id.ToString())
                    End If
                    ' Updating the remembered type now stops the confirmation at the top from
                    ' repeating on the next save with the same type.
                    strTypePS_BeforEdit = tbKodContract.Text.Trim
                    ' SaveValueFieldsDogovor runs only after the database has accepted the edit.
                    SaveValueFieldsDogovor()
                    ' The typed currency is kept in strSetVal while the list is cleared and
                    ' refilled by PSVALWReadForCmb for this resident and record. The text is then
                    ' put back, so the user's entry survives the reload.
                    Dim strSetVal As String = cmbF2_R62_G1.Text
                    cmbF2_R62_G1.Items.Clear()
                    PSVALWReadForCmb(_resident_id, _ps_id, cmbF2_R62_G1)
                    cmbF2_R62_G1.Text = strSetVal

                    ' Notifies the MDI parent with the UK document kind after every successful
                    ' edit.
                    MDI.EditDocument(MDI.MDIForm.UK)

                    Dim strTmp As String = "Паспорт сделки изменён."
                    ' Adds the extra warning only on a transition. The basis remembered in
                    ' sO_CLOSE_BEFORE must be neither 7.1.1 nor 7.1.3, and the selected grid row
                    ' must now hold one of them. For example, "7.1.2" to "7.1.1" adds the warning;
                    ' saving again with "7.1.1" does not.
                    If (sO_CLOSE_BEFORE.Trim <> "7.1.1" And sO_CLOSE_BEFORE.Trim <> "7.1.3" And (strO_CLOSE = "7.1.1" Or strO_CLOSE = "7.1.3")) Then
                        strTmp = strTmp & Chr(13) + Chr(10) & Chr(13) + Chr(10) & _
                        "Внимание!" & Chr(13) + Chr(10) & Chr(13) + Chr(10) & _
                        "На основании Указания Банка России от 24.11.2016 №4212-У (строка 102)" & _
                        " по ПС, закрытым уполномоченным Банком по основаниям, указанным в подпунктах 7.1.1, 7.1.3 пункта 7.1" & _
                        " Инструкции Банка России №138-И, необходимо сформировать ВБК и отправить в ЦБ России не позднее рабочего дня," & _
                        " следующего за днём закрытия ПС."
                    End If
                    ' Stored after the check, so the warning appears once per change of closing
                    ' basis.
                    sO_CLOSE_BEFORE = strO_CLOSE

                    MsgBox(strTmp, MsgBoxStyle.Information, Me.Text)

                ' Each nonzero code shows its message and exits with False. The focus move and the
                ' True result after End Select are reached only from Case 0.
                Case 10
                    Common.MsgError("Ошибка при изменении информации Паспорта сделки.", Me.Text)
                    Exit Function
                ' Code 11 appears only on edit: the procedure reports the record as not found in
                ' the database.
                Case 11
                    Common.MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                    Exit Function
                Case 30
                    Common.MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                    Exit Function
                ' Code 32 also appears only on edit and reports a duplicate unique identifier.
                Case 32
                    Common.MsgError("Дублирование уникального идентификатора Паспорта сделки.", Me.Text)
                    Exit Function
                Case 40
                    Common.MsgError("Код валюты договора отсутствует в справочнике.", Me.Text)
                    Exit Function
                Case 50
                    Common.MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                    Exit Function
                Case 60
                    Common.MsgError("Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                    Exit Function
                Case 70
                    Common.MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    Exit Function
                Case 75
                    Common.MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует валюте цены кредитного договора.", Me.Text)
                    Exit Function
                Case 80
                    Common.MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Me.Text)
                    Exit Function
                ' The conflicting number comes from N_PS_RC_85 in the result row and is trimmed
                ' before display.
                Case 85
                    Common.MsgError("Договор с указанными номером и датой уже используется в ПС № " & dsE.Tables(dsE.Tables.Count - 1).Rows(0).Item("N_PS_RC_85").ToString.Trim & vbNewLine & "для данного Клиента Банка и Иностранного Контрагента.", Me.Text)
                    Exit Function
                Case 90
                    Common.MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
                        "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Exit Function
                Case 100
                    Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Function
                Case 140
                    Common.MsgError("Не указан вид Договора.", Me.Text)
                    Exit Function
                Case 150
                    Common.MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Exit Function
                Case 160
                    Common.MsgError("Не указан номер контракта.", Me.Text)
                    Exit Function
                Case 170
                    Common.MsgError("Не указана дата контракта.", Me.Text)
                    Exit Function
                Case 180
                    Common.MsgError("Не указан код валюты цены контракта.", Me.Text)
                    Exit Function
                Case 340
                    Common.MsgError("Код валюты цены кредитного договора (пункт 8.3 графа 1) отсутствует в справочнике.", Me.Text)
                    Exit Function
                ' Besides the message, switches to TabZadolgnost and focuses cmbF2_R62_G1 so the
                ' currency can be corrected there.
                Case 345
                    Common.MsgError("Код валюты цены кредитного договора (пункт 8.3 графа 1) не соответствует" & vbNewLine & _
                                    "коду валюты, указанному в Паспорте сделки и не найден среди" & vbNewLine & _
                                    "кодов валюты в предыдущих условиях кредитного договора.", Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost
                    cmbF2_R62_G1.Focus()
                    Exit Function
                Case 350
                    Common.MsgError("Код срока привлечения (предоставления) (раздел 3.1 графа 9) отсутствует в справочнике .", Me.Text)
                    Exit Function
                Case 500
                    Common.MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Exit Function
                Case 510
                    Common.MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Exit Function
                Case 520
                    Common.MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                    Exit Function
                Case 540
                    Common.MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Exit Function
                Case 550
                    Common.MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    Exit Function
                Case 560
                    Common.MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                    Exit Function
                Case 570
                    Common.MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                    Exit Function
                Case 580
                    Common.MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                    Exit Function
                ' Code 600 rejects the edit because the record is closed for editing; like the
                ' others, it only informs the user.
                Case 600
                    Common.MsgError("Паспорт сделки закрыт для редактирования.", Me.Text)
                    Exit Function
                ' Codes 901 to 914, except 905, refuse a change of the price currency because
                ' records of the named kind already use it. They show the message and move no
                ' focus.
                Case 901
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 902
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 903
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 904
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Me.Text)
                    Exit Function
                ' Code 905 asks for loan amounts to be recalculated in the new currency, then
                ' opens TabZAIM with focus on tbVALKZaim.
                Case 905
                    Common.MsgError("Необходимо пересчитать суммы займов в новую валюту цены кредитного договора на дату (по курсу) документа, на основании которого внесены изменения в паспорт сделки.", Me.Text)
                    TabPS_Credit.SelectedTab = TabZAIM
                    tbVALKZaim.Focus()
                    Exit Function
                Case 906
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 907
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 908
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 909
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 910
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 911
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 912
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 913
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Me.Text)
                    Exit Function
                Case 914
                    Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Me.Text)
                    Exit Function
                ' Code 915 concerns a tranche repayment-term code and opens TabContractRekvizit
                ' with focus on btnTransh.
                Case 915
                    Common.MsgError("Код срока погашения одного или более транша отсутствует в справочнике.", Me.Text)
                    TabPS_Credit.SelectedTab = TabContractRekvizit
                    btnTransh.Focus()
                    Exit Function

                ' An unknown code is reported by its number and, unlike PS_ADD, moves no focus.
                Case Else
                    MsgBox("Необработанный код возврата : " + ret.ToString, MsgBoxStyle.Information, Me.Text)
                    Exit Function
            End Select
            ' Reached only from Case 0, because every other case has already exited.
            cmbKodContract.Focus()
            PS_EDIT = True
        Catch ex As Exception
            ' Any exception is shown in full and the result stays False, including a missing
            ' selected grid row or result row.
            Common.MsgError("Ошибка при изменении Паспорта сделки." + vbNewLine + ex.ToString, Me.Text)
        Finally
            ' Runs after every exit, including the Exit Function calls inside the Select, so
            ' gConString is closed whatever the outcome.
            gConString.Close()
        End Try

    End Function

#End Region

End Class
