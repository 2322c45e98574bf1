Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates
Imports BCCAS

Partial Module VK

    '-----------------------
    ' 4.02.2015 (Сведения о взаимозависимых ЮЛ)
    '-----------------------
    Public Function InsertLenBlock_P364_PS_XML(ByVal strBlock As String) As String

        ' Puts the block's own length in place of its first "&&&" placeholder. The block is
        ' trimmed first. An empty or all-space block returns "" because the loop never runs.
        Dim strRes As String = ""
        Dim intLen As Long = 0
        Dim i As Integer

        strBlock = Trim(strBlock)

        ' Subtracting 3 removes the "&&&" placeholder from the count. The count is taken after
        ' trimming, so outer spaces never count.
        intLen = Len(strBlock) - 3
        ' The number written in counts its own digits, so it gives the length of the finished
        ' block. Example: a 50-character trimmed block holding "&&&" has 47 other characters, and
        ' 47 plus 2 digits is 49. Putting "49" in place of "&&&" gives a 49-character result.
        intLen = intLen + Len(Trim(intLen + Len(Trim(intLen))))
        For i = 1 To Len(strBlock)
            ' Only the first "&&&" is replaced, and the rest of the block is copied in one piece,
            ' including any later "&&&". With no placeholder, every character is copied and the
            ' trimmed block comes back without a length. Near the end Mid returns fewer than 3
            ' characters, which never matches and does not fail.
            If Mid(strBlock, i, 3) = "&&&" Then
                strRes = strRes & Trim(intLen) & Mid(strBlock, i + 3)
                Exit For
            Else
                strRes = strRes & Mid(strBlock, i, 1)
            End If
        Next

        InsertLenBlock_P364_PS_XML = strRes

    End Function

    '-----------------------
    ' 4.02.2015 (Сведения о взаимозависимых ЮЛ)
    '-----------------------
    Public Function ReadKontraktInfo_P364_PS_XML(ByVal intRESIDENT_ID As Integer, _
                                                 ByVal intPS_ID As Integer, _
                                                 ByRef strP04 As String, _
                                                 ByRef strP05 As String, _
                                                 ByRef strP06 As String, _
                                                 ByRef strP07 As String, _
                                                 ByRef strP08 As String, _
                                                 ByRef strP09 As String, _
                                                 ByRef strP10 As String, _
                                                 ByRef strP11 As String, _
                                                 ByRef strP12 As String, _
                                                 ByRef strP13 As String, _
                                                 ByRef strPasport2 As String, _
                                                 ByRef strPasport3 As String, _
                                                 ByRef strNumReof As String, _
                                                 ByRef strDateReof As String, _
                                                 ByRef strP18 As String, _
                                                 ByRef strP19 As String, _
                                                 ByRef strDKOR As String, _
                                                 ByRef strD_PS As String, _
                                                 ByRef strTxtusl As String, _
                                                 ByRef strSrok As String, _
                                                 ByRef strDateof2 As String, _
                                                 ByRef strError As String _
                                                ) As Integer

        ' Fills the ByRef fields from one PS_SELECT_BY_ID row for the bank, resident and passport
        ' id. Returns 0 on success, -4 when no row is found, the ReadValutaName code when the
        ' currency lookup fails, and -16 on any exception. On a nonzero result, fields after the
        ' failing step keep the caller's values, so callers must check the result before using
        ' them. A null column gives "" unless a placeholder is set below.
        Dim i As Integer

        Dim tmpDS As New DataSet
        Dim tmpDA As SqlDataAdapter
        Dim res_val_code As Integer
        Dim strErr As String = ""
        Dim n_val_name, val_code As String
        Dim strDat As String

        Dim strStr1 As String

        strError = ""
        ReadKontraktInfo_P364_PS_XML = 0

        Try

            ' читаем информацию по контракту
            tmpDA = New SqlDataAdapter(
                   "EXECUTE PS_SELECT_BY_ID " & _
                   "   @BANK_ID = @BANK_ID, " & _
                   "   @RESIDENT_ID = @RESIDENT_ID , " & _
                   "   @PS_ID = @PS_ID", gConString)
            ' The ids travel as command parameters, not as text spliced into the EXECUTE string.
            tmpDA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            tmpDA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            tmpDA.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
    
            tmpDA.SelectCommand.CommandTimeout = gCommandTimeout
            tmpDA.Fill(tmpDS)

            ' Only the first row is read. No row returns -4 with strError empty, and every ByRef
            ' field keeps the value the caller passed in.
            If tmpDS.Tables(0).Rows.Count <= 0 Then
                ReadKontraktInfo_P364_PS_XML = -4 'tmpDS.Tables(0).Rows.Count - кол-во договоров по паспорту сделки
                Exit Try
            End If

            '№ Контракта	P04	if(presence(N-контракт), N-контракт, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_KONTR")) Then
                ' Only null gets the "б/н" placeholder. An all-space number comes out as "".
                strP04 = "б/н"
            Else
                strP04 = tmpDS.Tables(0).Rows(0)("N_KONTR").ToString.Trim
            End If

            '// Дата контракта (Таблица 3. Графа 6)	P05	if(presence(D-контракт), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_KONTR")) Then
                strP05 = ""
            Else
                ' Dates are formatted with the fixed pattern dd.MM.yyyy and then passed to
                ' ChangeSepDate, as for every date below. A column value that Format cannot treat
                ' as a date ends in the Catch.
                strP05 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy"))
            End If

            '-- Цифр. код валюты возврата основного долга (Таблица 3. Графы 8 и 15.6)	P06	справочник валют (Код_валюты), Е03:Справочное значение не найдено
            '-- Код валюты контракта	P07	if(presence(Код_валюты контракта), Код_валюты контракта, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("KVALK")) Then
                strP06 = ""
                strP07 = ""
            Else
                strP07 = tmpDS.Tables(0).Rows(0)("KVALK").ToString.Trim
                res_val_code = ReadValutaName(strP07, strP06, strErr)
                ' Any nonzero result from ReadValutaName becomes this function's result, with its
                ' message in strError. The fields after this point are then not set. strP07
                ' already holds the trimmed code at that stage.
                If res_val_code <> 0 Then
                    ReadKontraktInfo_P364_PS_XML = res_val_code
                    strError = strErr
                    Exit Try
                End If
            End If

            '// Сумма контракта	P08	if(presence(Сумма контракта), Сумма контракта, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("SUMK")) Then
                strP08 = ""
            ElseIf Convert.ToDecimal(tmpDS.Tables(0).Rows(0)("SUMK")) = 0 Then
                strP08 = ""
            Else
                strP08 = FormatSumForXML(tmpDS.Tables(0).Rows(0)("SUMK"))
            End If

            '// Дата окончания действия контракта	P09	if(presence(D-окончание), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_END")) Then
                strP09 = ""
            Else
                strP09 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_END"), "dd.MM.yyyy"))
            End If

            '// Сумма обязательств резидента по контракту (выраженная в единицах валюты контракта)	P10	if(presence(Сумма обязательств), Сумма обязательств, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("R3_G7")) Then
                strP10 = ""
            ElseIf Convert.ToDecimal(tmpDS.Tables(0).Rows(0)("R3_G7")) = 0 Then
                strP10 = ""
            Else
                strP10 = FormatSumForXML(tmpDS.Tables(0).Rows(0)("R3_G7"))
            End If

            '// Код страны, резидентом которой является юридическое лицо - контрагент	P11	if(presence(страна), справочник стран(Код страны), Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R3_G8")) Then
                strP11 = ""
            Else
                strP11 = tmpDS.Tables(0).Rows(0)("F1_R3_G8").ToString.Trim
            End If

            '// ОГРН юридического лица - контрагента	P12	Цифровая строка из 13 знаков или N-VK код	if(presence(ОГРН юридического лица - контрагента), ОГРН юридического лица - контрагента, N-VK код), если отсутствует ОГРН, Е02:Не соответствует формату
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R3_G9")) Then
                strP12 = ""
            Else
                strP12 = tmpDS.Tables(0).Rows(0)("F1_R3_G9").ToString.Trim
            End If

            '// ОКПО юридического лица - контрагента	P13	Цифровая строка из 8, 10 или 14 знаков или N-VK код	if(presence(ОКПО юридического лица - контрагента), ОКПО юридического лица - контрагента, N-VK код), если отсутствует ОКПО, то условие выполняется, Е02:Не соответствует формату
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R3_G10")) Then
                strP13 = ""
            Else
                strP13 = tmpDS.Tables(0).Rows(0)("F1_R3_G10").ToString.Trim
            End If

            '// Номер уведомления об открытии паспорта сделки по предыдущей форме	P18	if(presence(N-уведомления), Номер уведомления, Е03:Не установлен) ---- Заполняется в случае закрытия в рамках Температурного закона - Указ  №630
            '// Дата регистрации уведомления	P09	if(presence(D-уведомления), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату) ---- Заполняется в случае закрытия в рамках Температурного закона - Указ №630
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_PS_OLD")) Then
                strPasport2 = ""
            ElseIf tmpDS.Tables(0).Rows(0)("N_PS_OLD").ToString.Trim.Length > 25 Then
                ' Longer previous-form numbers are cut to their first 25 characters after
                ' trimming. Shorter ones pass through unchanged.
                strPasport2 = Mid(tmpDS.Tables(0).Rows(0)("N_PS_OLD").ToString.Trim, 1, 25)
            Else
                strPasport2 = tmpDS.Tables(0).Rows(0)("N_PS_OLD").ToString.Trim
            End If

            '// Номер дополнительного соглашения	P20	if(presence(Номер дополнительного соглашения), Номер дополнительного соглашения, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_PS_DR")) Then
                strPasport3 = ""
            Else
                strPasport3 = tmpDS.Tables(0).Rows(0)("N_PS_DR").ToString.Trim
            End If

            '// № актуального изменения	P21	if(presence(N-изменение), N-изменение, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_PS_MOD_LAST")) Then
                strNumReof = ""
            Else
                strNumReof = ConvertN_PS_MOD_To_Str(tmpDS.Tables(0).Rows(0)("N_PS_MOD_LAST"))
                ' A one-character change number is padded to two, so "5" becomes "05". Longer
                ' results are left as returned.
                If Len(Trim(strNumReof)) = 1 Then
                    strNumReof = "0" & Trim(strNumReof)
                End If
            End If

            '// Дата регистрации актуального изменения	P22	if(presence(D-изменение), Дата в форм. ДД.MM.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_PS_MOD_LAST")) Then
                strDateReof = ""
            Else
                strDateReof = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_PS_MOD_LAST"), "dd.MM.yyyy"))
            End If

            '// Дата закрытия паспорта сделки	P18	if(presence(D-закрытия), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_CLOSE")) Then
                strP18 = ""
            Else
                strP18 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_CLOSE"), "dd.MM.yyyy"))
            End If

            '// Признак закрытия платежа	P19	if(presence(Признак закрытия), справочник признаков закрытия, N-VK код), Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("O_CLOSE")) Then
                strP19 = ""
            Else
                strP19 = ""
                strStr1 = tmpDS.Tables(0).Rows(0)("O_CLOSE").ToString.Trim
                ' The checks run in this order and each match overwrites the one before it. When
                ' the text holds several codes, the last one listed wins: "2557-У" over "3.18.3"
                ' over "3.18.2" over "3.18.1". Text holding none of them gives "".
                If InStr(1, strStr1, "3.18.1") <> 0 Then
                    strP19 = "3.18.1"
                End If
                If InStr(1, strStr1, "3.18.2") <> 0 Then
                    strP19 = "3.18.2"
                End If
                If InStr(1, strStr1, "3.18.3") <> 0 Then
                    strP19 = "3.18.3"
                End If
                If InStr(1, strStr1, "2557-У") <> 0 Then
                    strP19 = "2557-У"
                End If
            End If

            '// Признак корректировки	P23	if(presence(Признак корректировки), справочник признаков корректировки, N-VK код), Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("DKOR")) Then
                strDKOR = ""
            Else
                strDKOR = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("DKOR"), "dd.MM.yyyy"))
            End If

            '// Дата формирования корректирующих сведений	P24	if(presence(D-корректировки), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_PS")) Then
                strD_PS = ""
            Else
                strD_PS = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_PS"), "dd.MM.yyyy"))
            End If

            'Таблица_61_Услуга
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R61_USL")) Then
                strTxtusl = ""
            Else
                strTxtusl = tmpDS.Tables(0).Rows(0)("F1_R61_USL").ToString.Trim
                ' DeleteCRLF is called only when the trimmed text is not empty.
                If strTxtusl.Length > 0 Then strTxtusl = DeleteCRLF(strTxtusl)
            End If

            'Таблица_62_Срок_выполнения_обязательст
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R62_SROK")) Then
                strSrok = ""
            Else
                strSrok = tmpDS.Tables(0).Rows(0)("F1_R62_SROK").ToString.Trim
            End If

            'Таблица_63_Дата_второй_части_контракта
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_R63_D_LIST2")) Then
                strDateof2 = ""
            Else
                strDateof2 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("F1_R63_D_LIST2"), "dd.MM.yyyy"))
            End If

            ' Reached only when every field above was filled. Each early exit leaves the result
            ' set before it.
            ReadKontraktInfo_P364_PS_XML = 0

        Catch ex As Exception
            ReadKontraktInfo_P364_PS_XML = -16
            ' ex.ToString carries the exception type, message and stack trace, not only the
            ' message.
            strError = ex.ToString 'error
        Finally
            ' Runs on every exit path, including Exit Try and exceptions, so the shared connection
            ' is closed after each call. Fill opens a closed connection by itself, so the next
            ' call still works.
            gConString.Close()
        End Try

    End Function

    '-----------------------
    ' 30.08.2015 Сведения о договорах (контрактах) по валютным счетам, открытым в уполномоченном банке
    '-----------------------
    Public Function ReadKontraktInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                              ByVal intPS_ID As Integer, _
                                              ByRef strD104 As String, _
                                              ByRef strD105 As String, _
                                              ByRef strD106 As String, _
                                              ByRef strD107 As String, _
                                              ByRef strD108 As String, _
                                              ByRef strD109 As String, _
                                              ByRef strPasport0 As String, _
                                              ByRef strKBPr1 As String, _
                                              ByRef strKBDate1 As String, _
                                              ByRef strKBPr2 As String, _
                                              ByRef strKBDate2 As String, _
                                              ByRef strD_PS As String, _
                                              ByRef strNAMEB_OFORM As String, _
                                              ByRef strD131 As String, _
                                              ByRef strD132 As String, _
                                              ByRef strD133 As String, _
                                              ByRef strD134 As String, _
                                              ByRef strPrk95 As String, _
                                              ByRef strPeriodPl As String, _
                                              ByRef strError As String _
                                             ) As Integer

        ' Same read as the P364 function, with the same return codes: 0, -4, the ReadValutaName
        ' code, or -16. On a nonzero result, fields after the failing step keep the caller's
        ' values. The contract number, the issuing bank name and the permit number pass through
        ' ReplaceXml. The empty-number and zero-sum placeholders differ from the P364 report.
        Dim i As Integer
        Dim tmpDS As New DataSet
        Dim tmpDA As SqlDataAdapter
        Dim res_val_code As Integer
        Dim strErr As String = ""
        Dim n_val_name, val_code As String
        Dim strDat As String

        strError = ""
        ReadKontraktInfo_138I_XML = 0

        Try

            ' читаем информацию по контракту
            tmpDA = New SqlDataAdapter( _
                   "EXECUTE PS_SELECT_BY_ID " & _
                   "         @BANK_ID     = @BANK_ID, " & _
                   "         @RESIDENT_ID = @RESIDENT_ID, " & _
                   "         @PS_ID       = @PS_ID", gConString)
            tmpDA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            tmpDA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            tmpDA.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            tmpDA.SelectCommand.CommandTimeout = gCommandTimeout
            tmpDA.Fill(tmpDS)

            If tmpDS.Tables(0).Rows.Count <= 0 Then
                ReadKontraktInfo_138I_XML = -4 'tmpDS.Tables(0).Rows.Count - кол-во договоров по паспорту сделки
                Exit Try
            End If

            '104 ---------------------------------------------------------------------------------------------
            '// N контракта	D104	if(presence(N-контракт), N-контракт, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_KONTR")) Then
                ' Both a null and an all-space contract number give "БН".
                strD104 = "БН"
            ElseIf tmpDS.Tables(0).Rows(0)("N_KONTR").ToString.Trim.Length = 0 Then
                strD104 = "БН"
            Else
                strD104 = ReplaceXml(tmpDS.Tables(0).Rows(0)("N_KONTR").ToString.Trim)
            End If

            '105 ---------------------------------------------------------------------------------------------
            '// Дата контракта (таблица 1, графа 6)	D105	if(presence(D-контракт), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            Dim strDS As String
            Dim dtDS1 As DateTime
            Dim dtDS2 As DateTime

            ' When both dates are present, the later of D_KONTR and D_BEGIN_FIRST is reported. If
            ' D_KONTR is null the field stays empty even when D_BEGIN_FIRST is set. If
            ' D_BEGIN_FIRST alone is null, D_KONTR is used.
            If (Not (Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_KONTR"))) And (Not (Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_BEGIN_FIRST"))))) Then
                dtDS1 = tmpDS.Tables(0).Rows(0)("D_KONTR")
                dtDS2 = tmpDS.Tables(0).Rows(0)("D_BEGIN_FIRST")
                ' On equal dates D_KONTR is taken, which gives the same text.
                If dtDS1 >= dtDS2 Then
                    strD105 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy"))
                Else
                    strD105 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_BEGIN_FIRST"), "dd.MM.yyyy"))
                End If
            ElseIf Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_KONTR")) Then
                strD105 = ""
            Else
                strD105 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy"))
            End If

            '106 ---------------------------------------------------------------------------------------------
            '// Код валюты возврата основного долга (Таблица 3. Графы 8 и 15.6)	D106	справочник валют (Код_валюты), Е03:Справочное значение не найдено
            '107 ---------------------------------------------------------------------------------------------
            '// Код валюты контракта	D107	if(presence(Код_валюты контракта), Код_валюты контракта, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("KVALK")) Then
                ' A null currency code leaves both currency fields empty and skips the lookup, so
                ' no lookup error can come from this step.
                strD106 = ""
                strD107 = ""
            Else
                strD107 = tmpDS.Tables(0).Rows(0)("KVALK").ToString.Trim
                res_val_code = ReadValutaName(strD107, strD106, strErr)
                If res_val_code <> 0 Then
                    ReadKontraktInfo_138I_XML = res_val_code
                    strError = strErr
                    Exit Try
                End If
            End If

            '108 ---------------------------------------------------------------------------------------------
            '// Сумма контракта	D108	if(presence(Сумма контракта), Сумма контракта, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("SUMK")) Then
                strD108 = ""
            ElseIf Convert.ToDecimal(tmpDS.Tables(0).Rows(0)("SUMK")) = 0 Then
                ' Here a zero contract sum is sent as "БС" rather than left empty, unlike the P364
                ' report. Only a null sum gives "".
                strD108 = "БС"
            Else
                strD108 = FormatSumForXML(Convert.ToDecimal(tmpDS.Tables(0).Rows(0)("SUMK")))
            End If

            '109 ---------------------------------------------------------------------------------------------
            '// Дата окончания действия контракта	D109	if(presence(D-окончание), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_END")) Then
                strD109 = ""
            Else
                strD109 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_END"), "dd.MM.yyyy"))
            End If
            '109 ---------------------------------------------------------------------------------------------
            '// Номер первого документа, составленного в рамках контракта *)	D109	N-строка из 46 знаков	if(presence(N-документа), N-документа, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_PS_DR")) Then
                strPasport0 = ""
            Else
                strPasport0 = tmpDS.Tables(0).Rows(0)("N_PS_DR").ToString.Trim
            End If
            '110 ---------------------------------------------------------------------------------------------
            '// Тип документа, подтверждающего поставку товаров (выполнение работ, оказание услуг), по предыдущей форме	D110	Справочник типов документов, подтверждающих передачу товаров, выполнение работ, оказание услуг	if(presence(Тип документа), справочник типов документов, подтверждающих передачу товаров, выполнение работ, оказание услуг, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("TYPE_DOC_PRED")) Then
                strKBPr1 = ""
            Else
                strKBPr1 = tmpDS.Tables(0).Rows(0)("TYPE_DOC_PRED").ToString.Trim
            End If
            '111 ---------------------------------------------------------------------------------------------
            '// Дата документа, подтверждающего поставку товаров (выполнение работ, оказание услуг), по предыдущей форме	D111	Дата в формате ДД.ММ.ГГГГ	if(presence(Дата документа), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("DATE_DOC_PRED")) Then
                strKBDate1 = ""
            Else
                strKBDate1 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("DATE_DOC_PRED"), "dd.MM.yyyy"))
            End If
            '112 ---------------------------------------------------------------------------------------------
            '// Тип документа, в котором не указана дата исполнения обязательств по предыдущей форме	D112	Справочник типов документов, в которых не указана дата исполнения обязательств	if(presence(Тип документа), справочник типов документов, в которых не указана дата исполнения обязательств, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("TYPE_PS_NAPRAV")) Then
                strKBPr2 = ""
            Else
                strKBPr2 = tmpDS.Tables(0).Rows(0)("TYPE_PS_NAPRAV").ToString.Trim
            End If
            '113 ---------------------------------------------------------------------------------------------
            '// Дата документа, в котором не указана дата исполнения обязательств по предыдущей форме	D113	Дата в формате ДД.ММ.ГГГГ	if(presence(Дата документа), Дата в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("DATE_PS_NAPRAV")) Then
                strKBDate2 = ""
            Else
                strKBDate2 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("DATE_PS_NAPRAV"), "dd.MM.yyyy"))
            End If
            '123 ---------------------------------------------------------------------------------------------
            '// Дата формирования сведений AccReceit_D123
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_PS")) Then
                strD_PS = ""
            Else
                strD_PS = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_PS"), "dd.MM.yyyy"))
            End If

            '131 ---------------------------------------------------------------------------------------------
            '// Наименование банка, сформировавшего последний полный паспорт сделки	D131	Текст, не более 120 знаков	if(presence(Наименование банка), Наименование банка, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("NAMEB_OFORM")) Then
                strNAMEB_OFORM = ""
            Else
                strNAMEB_OFORM = ReplaceXml(tmpDS.Tables(0).Rows(0)("NAMEB_OFORM").ToString.Trim)
            End If
            '132 ---------------------------------------------------------------------------------------------
            '// № последнего разрешения уполномоченного банка	P_VK 	N-строка из 20 знаков	if(presence(Номер_последнего_разрешения), Номер_последнего_разрешения, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("N_RAZR")) Then
                strD131 = ""
            Else
                strD131 = ReplaceXml(tmpDS.Tables(0).Rows(0)("N_RAZR").ToString.Trim)
            End If
            '133 ---------------------------------------------------------------------------------------------
            '// Дата выдачи последнего разрешения уполномоченного банка	D132	Дата в формате ДД.ММ.ГГГГ, не ранее даты регистрации контракта	if(presence(Дата_последнего_разрешения), Дата_последнего_разрешения в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_RAZR")) Then
                strD132 = ""
            Else
                strD132 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_RAZR"), "dd.MM.yyyy"))
            End If
            '134 ---------------------------------------------------------------------------------------------
            '// Сумма полученного авансового платежа по последнему разрешению уполномоченного банка	D133	Совокупность символов, в которой дробная часть, если она имеется, указывается через запятую (например 545789,25)	if(presence(Сумма_последнего_разрешения), Сумма_последнего_разрешения, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("SUMK_RAZR")) Then
                strD133 = ""
            Else
                ' Unlike the contract sum, a zero permit sum is not blanked or replaced but
                ' formatted like any other amount.
                strD133 = FormatSumForXML(Convert.ToDecimal(tmpDS.Tables(0).Rows(0)("SUMK_RAZR")))
            End If
            '135 ---------------------------------------------------------------------------------------------
            '// Срок выполнения обязательств по последнему разрешению уполномоченного банка	D134	Дата в формате ДД.ММ.ГГГГ, не ранее даты регистрации контракта	if(presence(Дата окончания), Дата окончания в форм. ДД.ММ.ГГГГ, Е02:Не соответствует формату)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("D_END_RAZR")) Then
                strD134 = ""
            Else
                strD134 = ChangeSepDate(Format(tmpDS.Tables(0).Rows(0)("D_END_RAZR"), "dd.MM.yyyy"))
            End If

            '135 ---------------------------------------------------------------------------------------------
            '// Признак отражения информации о поставке товаров (выполнении работ, оказании услуг) по дополнительному соглашению (контракту)	F1_VBK_R7_2_1_PRIZ	N-строка из 46 знаков.	if(presence(ПРИЗНАК), Д104:N-строка из 46 знаков, Е03:Не установлен)

            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_VBK_R7_2_1_PRIZ")) Then
                strPrk95 = ""
            Else
                strPrk95 = tmpDS.Tables(0).Rows(0)("F1_VBK_R7_2_1_PRIZ").ToString.Trim
            End If
            '136 ---------------------------------------------------------------------------------------------
            '// Количество календарных дней окончания сроков исполнения обязательств по ДС	F1_VBK_R7_2_2_DAYS	Д104 символы	if(presence(Количество_календарных_дней_окончания_сроков_исполнени
            '  я_обязательст), Д104 символы, Е03:Не установлен)
            If Convert.IsDBNull(tmpDS.Tables(0).Rows(0)("F1_VBK_R7_2_2_DAYS")) Then
                strPeriodPl = ""
            Else
                strPeriodPl = tmpDS.Tables(0).Rows(0)("F1_VBK_R7_2_2_DAYS").ToString.Trim
            End If

            ' Reached only when every field above was filled. Each early exit leaves the result
            ' set before it.
            ReadKontraktInfo_138I_XML = 0

        Catch ex As Exception
            ReadKontraktInfo_138I_XML = -16
            ' ex.ToString carries the exception type, message and stack trace, not only the
            ' message.
            strError = ex.ToString 'error
        Finally
            ' Runs on every exit path, including Exit Try and exceptions, so the shared connection
            ' is closed after each call. Fill opens a closed connection by itself, so the next
            ' call still works.
            gConString.Close()
        End Try

    End Function

End Module
