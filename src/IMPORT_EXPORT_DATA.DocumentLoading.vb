' Loads one imported document into the database by walking a fixed chain of entities: bank client,
' account, account in a foreign bank, foreign counterparty and its bank, third party, payment,
' accounting contract (УК), and finally at most one kind of certificate. Each stage inserts when
' its incoming ID is 0 and updates when the ID is positive. The resulting ID is passed on to later
' stages, so the order of the stages cannot change. The result code 2 means failure, 1 means
' updated, 3 means kept unchanged, and 0 means new. Each stage that sets the code overwrites the
' earlier one, and most failures end the function at once. All protocol text goes to the shared
' StreamWriter, and Common.gblnOnlyErrorToProt decides whether success lines and the document
' header are written.
Imports System.IO

Partial Module IMPORT_EXPORT_DATA

#Region "Загрузка документов"

    '''' <summary>
    '''' Загрузка документа: Клиент Банка, счета, Иностранный Контрагент, Платёж, УК, справки
    '''' </summary>
    '''' <returns></returns>
    Private Function Load_Documents(ByVal arLoad_DOC() As strLoad_Document, ByVal NPP_DOC As String, ByVal sw As StreamWriter, ByVal sTypeDoc As String, ByVal iTypeLoad As Integer, ByVal intRESIDENT_ID As Integer, ByVal intSCHET_ID As Integer, ByVal intZARUBEZH_SCHET_ID As Integer, ByVal intPARTNER_ID As Integer, ByVal intIN_PART_BANK_ID As Integer, ByVal intOPL_ID As Integer, ByVal intPS_ID As Integer, ByVal sN_PS As String, ByVal sDOG_FLAG As String, ByVal intOPL_NPP As Integer, ByVal intDOG_ID As Integer, ByVal intDOG_NPP As Integer, ByVal intSPR_ID As Integer, ByVal intSPR_NPP As Integer, ByVal intTHIRD_PARTY_ID As Integer, ByVal blnTransh As Boolean, ByVal blnZaim As Boolean, ByVal blnGraf_Vozvr As Boolean, ByVal blnSPR_CONFIRM As Boolean, ByVal blnSPR_VAL_OPR As Boolean, ByVal blnSPR_RUB As Boolean, ByVal blnPS_MOD As Boolean, ByVal blnPS_PEREVOD As Boolean, ByVal blnTHIRD_PARTY As Boolean) As Integer

        ' Receives the text returned by UNAUTORIZATE after a payment or contract is changed; a
        ' non-blank value is written to the protocol, but it never changes the result code.
        Dim strUnAuth As String = ""
        ' Collects counterparty IDs from IN_PART_INSERT_UPDATE or InPartInsert. At the end of the
        ' function, its upper bound decides whether the contract-to-counterparty links are
        ' rewritten.
        Dim arIN_PART_ID() As IN_PART_ID_FOR_DOGOVOR
        ' Passed to ResidentInsert and ResidentUpdate and checked after they return; True makes
        ' the function lock the client with ResidentsLockUnlock.
        Dim blnLock As Boolean = False
        Dim strMsgLock As String = ""

        ' ReDim to -1 gives a real zero-length array, so UBound at the end returns -1 instead of
        ' failing on Nothing.
        ReDim arIN_PART_ID(-1)

        ' In full protocol mode the header is written up front. In errors-only mode it is written
        ' inside each failure branch instead, so a document that loads cleanly leaves no trace in
        ' the protocol.
        If Not Common.gblnOnlyErrorToProt Then
            WriteEnter(sw)
            WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
        End If

        'Клиент Банка
        If intRESIDENT_ID = 0 Then

            ' A client ID of 0 means the client is not in the database yet. A positive return is
            ' the new ID, and anything else is treated as a failure.
            intRESIDENT_ID = ResidentInsert(arLoad_DOC, NPP_DOC, sw, blnLock)

            If intRESIDENT_ID > 0 Then

                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Добавлен Клиент Банка: """ & VK.Read_ResidentsName_by_ID(intRESIDENT_ID) & """")
                End If

                ' Registers the new client with the MDI under the Residents form; every other
                ' argument is Nothing.
                MDI.AddDocument(MDI.MDIForm.Residents, Nothing, Nothing, intRESIDENT_ID, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                If blnLock Then
                    ' The lock result text is written whenever it is non-blank, even in
                    ' errors-only mode.
                    strMsgLock = VK.ResidentsLockUnlock(intRESIDENT_ID.ToString, True)
                    If strMsgLock.Trim.Length > 0 Then
                        WriteTab(sw)
                        WriteRow(sw, "* " & strMsgLock)
                    End If
                End If

            Else

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                ' Every later stage needs a valid client ID, so a failed insert stops the whole
                ' document with code 2.
                Load_Documents = 2
                Exit Function

            End If

        ElseIf intRESIDENT_ID > 0 And arLoad_DOC(0).LoadDoc = "RESIDENTS" Then

            ' A setting value of 2 leaves the stored client untouched and reports code 3.
            If XMLLoadTunerDefResidents <> 2 Then

                intRESIDENT_ID = ResidentUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, blnLock)

                If intRESIDENT_ID > 0 Then

                    Dim strValue As String = ""
                    ' If the TUNER_DATA setting cannot be read, the value falls back to "0" (no
                    ' copying) and a modal message box is shown. "1" and "2" call
                    ' MoveRekvResidentToPS with 0 and 1 respectively. Any other non-zero value
                    ' copies nothing.
                    If VK.TUNER_DATA_GetValue("LOAD_RESIDENTS_AUTO_FILL_INFO_IN_PS", strValue) <> 0 Then
                        strValue = "0"
                        MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                    End If

                    If strValue <> "0" Then
                        If strValue = "1" Then
                            strMsgLock = VK.MoveRekvResidentToPS(0, intRESIDENT_ID.ToString)
                        ElseIf strValue = "2" Then
                            strMsgLock = VK.MoveRekvResidentToPS(1, intRESIDENT_ID.ToString)
                        End If
                        If strMsgLock.Trim.Length > 0 Then
                            WriteTab(sw)
                            WriteRow(sw, "* " & strMsgLock)
                        End If
                    End If

                    If blnLock Then
                        strMsgLock = VK.ResidentsLockUnlock(intRESIDENT_ID.ToString, True)
                        If strMsgLock.Trim.Length > 0 Then
                            WriteTab(sw)
                            WriteRow(sw, "* " & strMsgLock)
                        End If
                    End If

                    ' Code 1 holds only if no later stage sets its own code. For example, a
                    ' payment update (1) or a new contract (0) replaces it.
                    Load_Documents = 1

                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Изменен Клиент Банка: """ & VK.Read_ResidentsName_by_ID(intRESIDENT_ID) & """")
                    End If

                Else

                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = 2
                    Exit Function

                End If

            Else

                ' Code 3 marks a client that was kept as stored. Processing continues with the
                ' account stages.
                Load_Documents = 3
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Клиент Банка обработан успешно")
                End If

            End If

        End If

        'Счёт
        If intSCHET_ID = 0 Then

            intSCHET_ID = SchetInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID)

            If intSCHET_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Добавлен счёт")
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        ElseIf intSCHET_ID > 0 And Not (XMLLoadTunerDefSchet = 2) Then

            intSCHET_ID = SchetUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intSCHET_ID)

            If intSCHET_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Изменен счёт")
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        End If

        'Счёт, открытый в Банке за пределами территории РФ
        If intZARUBEZH_SCHET_ID = 0 Then

            intZARUBEZH_SCHET_ID = ZARUBEZH_SCHETInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID)

            If intZARUBEZH_SCHET_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Добавлен счёт, открытый в Банке за пределами территории РФ")
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        ElseIf intZARUBEZH_SCHET_ID > 0 And Not (XMLLoadTunerDefSchet = 2) Then

            intZARUBEZH_SCHET_ID = ZARUBEZH_SCHETUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intZARUBEZH_SCHET_ID)

            If intZARUBEZH_SCHET_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Изменен счёт, открытый в Банке за пределами территории РФ")
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        End If

        'Иностранный Контрагент и его Банк
        If arLoad_DOC(0).LoadDoc = "PS" And intPARTNER_ID >= 0 Then

            If IN_PART_INSERT_UPDATE(arLoad_DOC, sN_PS, sw, intRESIDENT_ID, NPP_DOC, arIN_PART_ID, intPARTNER_ID) = 2 Then
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                WriteTab(sw)
                WriteRow(sw, "Произошёл сбой в процессе загрузки нерезидентов. В форме коррекции ПС проверьте и, в случае необходимости, измените загруженную информацию.")
                Load_Documents = 2
                Exit Function
            End If

        Else

            ' For every other case a single counterparty is handled. An update happens only for a
            ' sequential load (iTypeLoad 0) and only when XMLLoadTunerDefInPart is not 2.
            If intPARTNER_ID = 0 Then

                intPARTNER_ID = InPartInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, arIN_PART_ID)

                If intPARTNER_ID > 0 Then
                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Добавлен Иностранный Контрагент")
                    End If
                Else
                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = 2
                    Exit Function
                End If

            ElseIf intPARTNER_ID > 0 And Not (XMLLoadTunerDefInPart = 2) And iTypeLoad = 0 Then

                intPARTNER_ID = InPartUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPARTNER_ID)

                If intPARTNER_ID > 0 Then
                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Изменены реквизиты Иностранного Контрагента")
                    End If
                Else
                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = 2
                    Exit Function
                End If

            End If

            ' The counterparty's bank is handled only once a positive partner ID exists. A
            ' negative partner ID skips the bank entirely, even when intIN_PART_BANK_ID is 0.
            If intPARTNER_ID > 0 Then

                If intIN_PART_BANK_ID = 0 Then

                    intIN_PART_BANK_ID = InPartBankInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPARTNER_ID)

                    If intIN_PART_BANK_ID > 0 Then
                        If Not Common.gblnOnlyErrorToProt Then
                            WriteTab(sw)
                            WriteRow(sw, "* Добавлен Банк Иностранного Контрагента")
                        End If
                    Else
                        If Common.gblnOnlyErrorToProt Then
                            WriteEnter(sw)
                            WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                        End If
                        Load_Documents = 2
                        Exit Function
                    End If

                ElseIf intIN_PART_BANK_ID > 0 And Not (XMLLoadTunerDefInPartBank = 2) Then

                    intIN_PART_BANK_ID = InPartBankUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPARTNER_ID, intIN_PART_BANK_ID)

                    If intIN_PART_BANK_ID > 0 Then
                        If Not Common.gblnOnlyErrorToProt Then
                            WriteTab(sw)
                            WriteRow(sw, "* Изменены реквизиты Банка Иностранного Контрагента")
                        End If
                    Else
                        If Common.gblnOnlyErrorToProt Then
                            WriteEnter(sw)
                            WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                        End If
                        Load_Documents = 2
                        Exit Function
                    End If

                End If

            End If

        End If

        'Третье лицо
        If arLoad_DOC(0).LoadDoc <> "PS" And intTHIRD_PARTY_ID = 0 Then

            intTHIRD_PARTY_ID = THIRD_PARTYInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID)

            If intTHIRD_PARTY_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Добавлено третье лицо, которым осуществлен (в пользу которого осуществлен) платеж")
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        End If

        'Платёж
        If intOPL_ID = 0 Then

            ' The payment insert receives every ID gathered above. A zero or negative result
            ' aborts with code 2.
            intOPL_ID = OplataInsert(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPS_ID, intSCHET_ID, intZARUBEZH_SCHET_ID, intPARTNER_ID, intIN_PART_BANK_ID, intOPL_NPP, intDOG_ID, intDOG_NPP, intTHIRD_PARTY_ID)

            If intOPL_ID > 0 Then
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Добавлен Платёж №" & intOPL_NPP & " Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                End If
            Else
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function
            End If

        ElseIf intOPL_ID > 0 Then

            ' With XMLLoadTunerDefOplata set to 2, an existing payment is left alone and reported
            ' with code 3.
            If XMLLoadTunerDefOplata <> 2 Then

                intOPL_ID = OplataUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPS_ID, intSCHET_ID, intZARUBEZH_SCHET_ID, intPARTNER_ID, intIN_PART_BANK_ID, intOPL_ID, intOPL_NPP, intDOG_ID, intDOG_NPP, intTHIRD_PARTY_ID)

                If intOPL_ID > 0 Then

                    Load_Documents = 1

                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Изменен Платёж №" & intOPL_NPP & " Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                    End If

                    ' After an update, UNAUTORIZATE is called with the procedure name and the
                    ' @OPL_ID and @AUTHORISE parameters, with @AUTHORISE set to 0. Returned text
                    ' is logged with the payment number, and in errors-only mode the header is
                    ' written first.
                    strUnAuth = UNAUTORIZATE("OPLATA_AUTHORISE_UNAUTHORISE", intRESIDENT_ID, "@OPL_ID", intOPL_ID, "@AUTHORISE", 0)

                    If strUnAuth.Trim.Length > 0 Then
                        If Common.gblnOnlyErrorToProt Then
                            WriteEnter(sw)
                            WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "* Платёж №" & intOPL_NPP & " : " & strUnAuth)
                    End If

                Else

                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = 2
                    Exit Function

                End If

            Else

                ' Code 3 here overwrites any code from the client stage. For example, updating the
                ' client (1) and then skipping the payment leaves 3.
                Load_Documents = 3
                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* Платеж обработан успешно")
                End If

            End If

        End If

        'Учётный контракт
        If arLoad_DOC(0).LoadDoc = "PS" Then

            ' The new/existing decision is captured before UKInsertUpdate replaces intPS_ID, so
            ' the log text and result code reflect the state before the call.
            Dim blnNew As Boolean = IIf(intPS_ID = 0, True, False)

            intPS_ID = UKInsertUpdate(arLoad_DOC, NPP_DOC, sw, intRESIDENT_ID, intPS_ID, intPARTNER_ID, arIN_PART_ID, iTypeLoad, sDOG_FLAG, intDOG_ID, intDOG_NPP, sN_PS, blnTransh, blnPS_PEREVOD, blnPS_MOD, blnGraf_Vozvr, blnZaim, blnTHIRD_PARTY)

            If intPS_ID > 0 Then

                If Not Common.gblnOnlyErrorToProt Then
                    WriteTab(sw)
                    WriteRow(sw, "* " & IIf(blnNew, "Добавлен УК №", "Изменен УК №") & sN_PS & " Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                End If
                ' A new contract returns 0 and an updated one returns 1. This replaces every
                ' earlier code, so a PS load that updated the client (1) but created the contract
                ' still reports 0.
                Load_Documents = IIf(blnNew, 0, 1)

                If Not blnNew Then
                    ' Only an existing, changed contract goes through UNAUTORIZATE with @PS_ID and
                    ' @AUTHORISE 0. A freshly inserted one is not.
                    strUnAuth = UNAUTORIZATE("UK_AUTHORISE_UNAUTHORISE", intRESIDENT_ID, "@PS_ID", intPS_ID, "@AUTHORISE", 0)
                    If strUnAuth.Trim.Length > 0 Then
                        If Common.gblnOnlyErrorToProt Then
                            WriteEnter(sw)
                            WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "* УК №" & sN_PS & " : " & strUnAuth)
                    End If
                End If

            Else

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                Exit Function

            End If

        End If

        'Справки
        If (intPS_ID > 0 Or intDOG_ID > 0 And intDOG_NPP > 0) And blnSPR_CONFIRM Then

            ' With DELETE_BEFORE_LOAD_SPR_CONFIRM at 0, a certificate that already has both an ID
            ' and a number is rejected as a duplicate with code 2. No Exit Function is needed
            ' because nothing follows the chain.
            If intSPR_ID > 0 And intSPR_NPP > 0 And DELETE_BEFORE_LOAD_SPR_CONFIRM = 0 Then

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                WriteTab(sw)
                WriteRow(sw, "* Загружаемая СПД уже существует в базе данных у  Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))

            Else

                ' The certificate routine's own return value becomes the function result. On 2,
                ' when a certificate ID is known, Spr_Confirm_Delete_Befor_Load is called for that
                ' ID.
                Dim intResult_Confirm As Integer = SPR_CONFIRM_INSERT_UPDATE(arLoad_DOC, sw, intRESIDENT_ID, intPS_ID, intSPR_ID, intSPR_NPP, intDOG_ID, intDOG_NPP, iTypeLoad)

                If intResult_Confirm = 2 Then
                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = intResult_Confirm
                    If intSPR_ID > 0 Then
                        Spr_Confirm_Delete_Befor_Load(sw, intRESIDENT_ID, intPS_ID, intSPR_ID)
                    End If
                Else
                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "! Загружен СПД (ПД) Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                    End If
                    Load_Documents = intResult_Confirm
                End If

            End If

        ElseIf blnSPR_VAL_OPR Then

            ' VB evaluates And and AndAlso left to right, so the delete is attempted only when the
            ' certificate ID is positive and the setting is 1. If the delete fails, the result is
            ' 2. If it succeeds, the next test fails because the setting is not 0, and the Else
            ' branch reloads under the same ID.
            If intSPR_ID > 0 And DELETE_BEFORE_LOAD_SPR_VAL_OPR = 1 AndAlso Not Spr_Val_Opr_Delete_Befor_Load(sw, intRESIDENT_ID, intSPR_ID) Then

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2

            ElseIf intSPR_ID > 0 And intSPR_NPP > 0 And DELETE_BEFORE_LOAD_SPR_VAL_OPR = 0 Then

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                WriteTab(sw)
                WriteRow(sw, "! Загружаемая СВО (ВО) уже существует в базе данных у  Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))

            Else

                ' This certificate kind needs no contract; it receives the domestic account ID,
                ' which may still be negative if the account stage was skipped.
                Dim intResult_ValOpr As Integer = SPR_VAL_OPR_INSERT_UPDATE(arLoad_DOC, sw, intRESIDENT_ID, intSPR_ID, intSPR_NPP, iTypeLoad, intSCHET_ID)

                If intResult_ValOpr = 2 Then
                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = intResult_ValOpr
                    ' A failed load with a known ID calls Spr_Val_Opr_Delete_Befor_Load, and that
                    ' call's own result is ignored.
                    If intSPR_ID > 0 Then
                        Spr_Val_Opr_Delete_Befor_Load(sw, intRESIDENT_ID, intSPR_ID)
                    End If
                Else
                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Загружена СВО (ВО) Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                    End If
                    Load_Documents = intResult_ValOpr
                End If

            End If

        ElseIf blnSPR_RUB And intSCHET_ID > 0 Then

            ' Same delete-then-reload order as the previous certificate kind, controlled by
            ' DELETE_BEFORE_LOAD_SPR_RUB.
            If intSPR_ID > 0 And DELETE_BEFORE_LOAD_SPR_RUB = 1 AndAlso Not Spr_Rub_Delete_Befor_Load(sw, intRESIDENT_ID, intSPR_ID) Then

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2

            ElseIf intSPR_ID > 0 And intSPR_NPP > 0 And DELETE_BEFORE_LOAD_SPR_RUB = 0 Then

                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
                WriteTab(sw)
                WriteRow(sw, "! Загружаемая СПВРФ (ПВРФ) уже существует в базе данных у  Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))

            Else

                ' The returned code becomes the function result. On 2, Spr_Rub_Delete_Befor_Load
                ' runs for a known ID.
                Dim intResult_Rub As Integer = SPR_RUB_INSERT_UPDATE(arLoad_DOC, sw, intRESIDENT_ID, intSCHET_ID, intSPR_ID, intSPR_NPP, iTypeLoad)

                If intResult_Rub = 2 Then
                    If Common.gblnOnlyErrorToProt Then
                        WriteEnter(sw)
                        WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                    End If
                    Load_Documents = intResult_Rub
                    If intSPR_ID > 0 Then
                        Spr_Rub_Delete_Befor_Load(sw, intRESIDENT_ID, intSPR_ID)
                    End If
                Else
                    If Not Common.gblnOnlyErrorToProt Then
                        WriteTab(sw)
                        WriteRow(sw, "* Загружена СПВРФ (ПВРФ) Клиента Банка - " & VK.Read_ResidentsName_by_ID(intRESIDENT_ID))
                    End If
                    Load_Documents = intResult_Rub
                End If

            End If

        ElseIf UBound(arIN_PART_ID, 1) > 0 Then

            ' The contract-to-counterparty links are deleted first and inserted afterwards. A
            ' failed delete skips the insert and writes the header in errors-only mode. A failed
            ' insert sets code 2 without writing the header.
            If Not DOGOVOR_IN_PART_DELETE_BEFOR_LOAD(sw, intRESIDENT_ID, arIN_PART_ID) Then
                If Common.gblnOnlyErrorToProt Then
                    WriteEnter(sw)
                    WriteRow(sw, "Процесс загрузки " & sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & NPP_DOC & ":")
                End If
                Load_Documents = 2
            ElseIf Not DOGOVOR_IN_PART_INSERT(sw, intRESIDENT_ID, arIN_PART_ID) Then
                Load_Documents = 2
            End If

        End If

    End Function

#End Region

End Module
