' Builds the form 138I credit deal-passport XML file for one resident and passport. The single
' function calls the Read…_138I_XML helpers for resident, partner, contract, tranche, transfer,
' modernization, repayment-schedule and loan data, and turns each result into a tagged fragment.
' It then writes a prolog, a THEADER block and a TBODY block with nine tables inside a TRANSPORT
' root. Every fragment with a len="&&&" attribute goes through InsertLenBlock_P364_PS_XML from the
' inside out: record, then table, then body. The finished file is re-encoded to code page 1251 and
' stamped with dateCreate; the result is 0 or a negative code naming the failed step.
Imports BCCAS.Constant
Imports System.IO
Imports BCCAS.Data
Imports BCCAS

Partial Module VK

#Region "Функции по созданию/обработке и загрузке xml-файлов"

    'Рабочая процедура создания xml-файла по ПС ф.138И с учетом наименования
    'Параметры:
    '   strN_PS = номер ПС
    '   intRESIDENT_ID, intPS_ID = идентификаторы записей
    '   sPathToFile, sNameFile = полный путь к файлу
    '   dateCreate = дата/время создания xml-файла
    '   low = тип нормативного акта
    '   Возвращаемое значение:
    '0 - успешное завершение 
    '-XXX - ошибка
    'Алгоритм:
    '   Открыть файл для записи
    '   Записать заголовок
    '   Организовать цикл по таблицам
    Public Function Make_PS_XML_KREDIT_138I(ByVal strN_PS As String, _
                                     ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, _
                                     ByVal sPathToFile As String, ByVal sNameFile As String, _
                                     ByVal dateCreate As Date, _
                                     Optional ByVal low As LowType = LowType.None, _
                                     Optional ByVal sD_CALC As String = "") As Integer
        ' A caller that passes no act type gets one derived from the date part of dateCreate. If
        ' GetVKLowType also yields None, the function stops with -10 before any file is touched,
        ' so nothing needs cleanup on this path.
        If low = LowType.None Then low = GetVKLowType(dateCreate.Date)
        If low = LowType.None Then
            Make_PS_XML_KREDIT_138I = -10
            BCCAS.Message.Error(
                    "Ошибка создания файла" & vbNewLine &
                    sPathToFile & "\" & sNameFile & vbNewLine & vbNewLine &
                    "Недопустимый нормативный акт: " & CStr(low), "")
            Exit Function
        End If

        Dim intFile As Integer
        Dim strPath As String
        ' j receives each reader's result code in turn and is overwritten by the next call; i is
        ' the record index shared by every table loop.
        Dim j, i As Integer
        Dim sTextStart, sTBODY As String

        'Построчные переменные
        'Заголовок файла
        Dim sPSRekv As String = ""

        'Таблица 1
        Dim sPartner As String = "", sPartnerItog As String = ""
        'Таблица 2
        Dim sD004 As String = ""
        'Таблица 3
        Dim sTransh As String = "", sTranshItog As String = ""
        'Таблица 4
        Dim sPS_Perevod As String = "", sPS_PerevodItog As String = ""
        'Таблица 5
        Dim sD012 As String = "", sPS_ModItog As String = ""
        'Реквизиты паспорта сделки
        Dim sD048 As String = ""
        'Таблица 6
        Dim sD049 As String = ""
        'Таблица 7
        Dim sD050 As String = ""
        'Гарантия
        Dim sD051 As String = ""
        'Таблица 8
        Dim sD053 As String = "", sD052 As String = ""
        'Инвестиции и сумма
        Dim sD054 As String = "", sD055 As String = ""
        'Таблица 9
        Dim sD059 As String = "", sD058 As String = ""
        'Банк
        Dim sCodeNumBank As String = ""

        'Идентификационные данные резидента
        Dim sResident As String = "", sSubject As String = "", sRajon As String = "", sGorod As String = ""
        Dim sNPunkt As String = "", sUlica As String = "", sDom As String = "", sKorpus As String = ""
        Dim sOfis As String = "", sRegNum As String = "", sRegDate As String = "", sINN As String = ""
        Dim sMsg As String = ""
        'Идентификационные данные партнера
        Dim sD101(0), sD102(0), sD103(0) As String
        'Дата
        Dim sD002 As String = ""
        'Инвестиционный договор
        Dim sD104 As String = "", sD105 As String = "", sD106 As String = "", sD107 As String = "", sD108 As String = ""
        Dim sD109 As String = "", sD110 As String = "", sD111 As String = "", sD112 As String = ""
        ' These one-element arrays go to the readers, which size and fill them. The loops below
        ' take their record count from UBound, so the arrays must hold whatever the readers leave
        ' in them.
        Dim sD113(0), sD114(0), sD115(0), sD116(0), sD117(0) As String
        'ПС Перевод, ПС Модернизация
        Dim sD118(0), sD119(0), sD120(0), sD121(0), sD122(0) As String
        Dim sD123(0), sD124(0), sD125(0), sD126(0), sF3(0) As String
        'Реквизиты паспорта и соглашений
        Dim sPasport As String = "", sKBPr1 As String = "", sKBDate1 As String = "", sKBPr2 As String = "", sKBDate2 As String = ""
        Dim sD127 As String = "", sD128 As String = "", sD129 As String = "", sD130 As String = "", sD131 As String = ""
        Dim sD132 As String = "", sD133 As String = ""
        Dim sGR11 As String = "", sGR12 As String = ""
        Dim sD137(0), sD138(0), sD139(0), sD140(0), sD141(0), sD142(0), sD143(0) As String
        Dim sInvest As String = "", sSum As String = ""
        Dim sGK11(0), sGK12(0), sGK13(0), sGK14(0), sGK15(0) As String

        ' The path is joined with a backslash, so sPathToFile is expected without a trailing
        ' separator.
        strPath = sPathToFile & "\" & sNameFile
        'Если файл уже существует, удаляем его
        Try
            ' Kill raises an exception when the file does not exist. The empty Catch swallows that
            ' and any other deletion error, so a fresh export never fails at this step.
            Kill(strPath)
        Catch ex As Exception
        End Try
        'Открываем файл на запись
        intFile = FreeFile()
        Try
            ' Output mode creates or truncates the file. If opening fails, nothing has been
            ' written and no handle is held, so the function returns -4 without going through
            ' CLEANUP.
            FileOpen(intFile, strPath, OpenMode.Output)
        Catch ex As Exception
            Make_PS_XML_KREDIT_138I = -4
            MsgBox("Ошибка создания и открытия файла" & vbNewLine & _
                    strPath & vbNewLine & vbNewLine & _
                    ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try
        'Записываем в файл XML текст
        Try
            'Первая строка -заголовок XML-файла
            Print(intFile, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbNewLine)
            'Объявление стиля
            Print(intFile, "<?xml-stylesheet type=" & Chr(34) & "text/xsl" & Chr(34) & " href=" & Chr(34) & "ps_kr3.xsl" & Chr(34) & "?>" & vbNewLine)
            'Запись корневого элемента и его атрибутов
            Print(intFile, "<TRANSPORT verspo=" & Chr(34) & gASVKB_FullName & Chr(34) & ">" & vbNewLine)
            'Сам файл XML - по таблицам

            'Реквизиты резидента
            sPSRekv = ""
            j = ReadResidentInfoFromPS(intRESIDENT_ID, intPS_ID, _
                                       sResident, sSubject, sRajon, sGorod, sNPunkt, sUlica, sDom, sKorpus, _
                                       sOfis, sRegNum, sRegDate, sINN, sMsg)
            ' Result codes -16 and -4 abort with -110 and -100. Code 0 builds the resident block.
            ' Any other code matches no Case, leaves sPSRekv empty and lets the export continue.
            Select Case j
                Case -16         'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -110
                    ' GoTo leaves the Try block with the return value already set. The CLEANUP
                    ' label at the end closes the handle and calls FileCloseKill on the partly
                    ' written file.
                    GoTo CLEANUP

                Case -4         'НЕ получили инфо о резидентах
                    Make_PS_XML_KREDIT_138I = -100
                    GoTo CLEANUP
                Case 0
                    ' The resident block has no len attribute and is not passed through
                    ' InsertLenBlock_P364_PS_XML. RegDate is emitted only when the LowType value
                    ' is 5 or higher; lower act types omit the element entirely rather than
                    ' writing it empty.
                    sPSRekv = "<Resident>" & sResident & "</Resident>" & vbNewLine & _
                      "<Subject>" & sSubject & "</Subject>" & vbNewLine & _
                      "<Rajon>" & sRajon & "</Rajon>" & vbNewLine & _
                      "<Gorod>" & sGorod & "</Gorod>" & vbNewLine & _
                      "<NPunkt>" & sNPunkt & "</NPunkt>" & vbNewLine & _
                      "<Ulica>" & sUlica & "</Ulica>" & vbNewLine & _
                      "<Dom>" & sDom & "</Dom>" & vbNewLine & _
                      "<Korpus>" & sKorpus & "</Korpus>" & vbNewLine & _
                      "<Ofis>" & sOfis & "</Ofis>" & vbNewLine & _
                      "<RegNum>" & sRegNum & "</RegNum>" & vbNewLine & _
                      If(low >= 5, "<RegDate>" & sRegDate & "</RegDate>" & vbNewLine, "") & _
                      "<Inn>" & sINN & "</Inn>"
            End Select

            'Таблица 1 - Идентификационные данные партнера
            sPartner = ""
            sPartnerItog = ""
            ' For partners, -4 is fatal (-200). Tables 3, 5, 8 and 9 treat the same code as "no
            ' rows" and still emit an empty table.
            j = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD101, sD102, sD103, sMsg)
            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -210
                    GoTo CLEANUP

                Case -4         'НЕ получили инфо о партнерах Резидента
                    Make_PS_XML_KREDIT_138I = -200
                    GoTo CLEANUP
                Case 0              'Получили с БД данные по партнерам Резидента - построчное формирование XML-файла
                    ' The loop stops one short of UBound. If the reader leaves UBound(sD101) = 3,
                    ' elements 0, 1 and 2 become RecID 1, 2 and 3, element 3 is not emitted, and
                    ' nRec is written as "3".
                    For i = 0 To UBound(sD101) - 1
                        sPartner = ""
                        sPartner = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                        "<D101>" & sD101(i) & "</D101>" & vbNewLine & _
                        "<D102>" & sD102(i) & "</D102>" & vbNewLine & _
                        "<D103>" & sD103(i) & "</D103>" & vbNewLine & _
                        "</Rec>"
                        ' Each record is passed through InsertLenBlock_P364_PS_XML on its own
                        ' before it is appended. The table wrapper is processed only after all of
                        ' its records are final.
                        sPartner = InsertLenBlock_P364_PS_XML(sPartner) & vbNewLine
                        sPartnerItog &= sPartner
                    Next
                    ' nRec comes from the same UBound that bounds the loop, so it always equals
                    ' the number of Rec elements written.
                    sPartnerItog = "<Table1 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sD101)).ToString() & Chr(34) & ">" & vbNewLine & sPartnerItog & "</Table1>"
                    sPartnerItog = InsertLenBlock_P364_PS_XML(sPartnerItog)
            End Select

            'Таблица 2 - Реквизиты Инвестиционного договора
            sD004 = ""
            ' Besides Table2, this call supplies the header Bank and Date, the passport
            ' requisites, Tables 6 and 7, the guarantee, Invest and Sum. If it returns a code not
            ' listed below, all of those stay empty strings and the file is still written.
            j = ReadDogovorInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD104, sD105, sD106, sD107, sD108, sD109, sD110, sD111, sD112, _
         sPasport, sKBPr1, sKBDate1, sKBPr2, sKBDate2, sD002, sCodeNumBank, sD127, sD128, sD129, sD130, sD131, sD132, sD133, _
         sGR11, sGR12, sInvest, sSum, sMsg)

            ' Contract reader codes -4, -8, -16 and -32 map one-to-one to -300, -310, -320 and
            ' -330, each aborting through CLEANUP.
            Select Case j
                Case -4
                    Make_PS_XML_KREDIT_138I = -300
                    GoTo CLEANUP

                Case -8
                    Make_PS_XML_KREDIT_138I = -310
                    GoTo CLEANUP

                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -320
                    GoTo CLEANUP

                Case -32
                    Make_PS_XML_KREDIT_138I = -330
                    GoTo CLEANUP
                Case 0
                    ' Table2 always holds exactly one record, so RecID and nRec are fixed at "1".
                    sD004 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                    "<D104>" & sD104 & "</D104>" & vbNewLine & _
                    "<D105>" & sD105 & "</D105>" & vbNewLine & _
                    "<D106>" & sD106 & "</D106>" & vbNewLine & _
                    "<D107>" & sD107 & "</D107>" & vbNewLine & _
                    "<D108>" & sD108 & "</D108>" & vbNewLine & _
                    "<D109>" & sD109 & "</D109>" & vbNewLine & _
                    "<D110>" & sD110 & "</D110>" & vbNewLine & _
                    "<D111>" & sD111 & "</D111>" & vbNewLine & _
                    "<D112>" & sD112 & "</D112>" & vbNewLine & _
                    "</Rec>"
                    sD004 = InsertLenBlock_P364_PS_XML(sD004) & vbNewLine
                    sD004 = "<Table2 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & sD004 & "</Table2>"
                    sD004 = InsertLenBlock_P364_PS_XML(sD004)
            End Select

            'Таблица 3 - Транши
            sTransh = ""
            sTranshItog = ""
            j = ReadTranshInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD113, sD114, sD115, sD116, sD117, sMsg)
            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -600
                    GoTo CLEANUP

                ' With no tranches, Table3 is still written with nRec="0" and no Rec elements, so
                ' the body keeps all nine tables.
                Case -4 'нет данных по траншам
                    sTranshItog = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table3>"
                    sTranshItog = InsertLenBlock_P364_PS_XML(sTranshItog)
                Case 0
                    For i = 0 To UBound(sD113) - 1
                        sTransh = ""
                        sTransh = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                         "<D113>" & sD113(i) & "</D113>" & vbNewLine & _
                         "<D114>" & sD114(i) & "</D114>" & vbNewLine & _
                         "<D115>" & sD115(i) & "</D115>" & vbNewLine & _
                         "<D116>" & sD116(i) & "</D116>" & vbNewLine & _
                         "<D117>" & sD117(i) & "</D117>" & vbNewLine & _
                         "</Rec>"
                        sTransh = InsertLenBlock_P364_PS_XML(sTransh) & vbNewLine
                        sTranshItog &= sTransh
                    Next
                    sTranshItog = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sD113)).ToString() & Chr(34) & ">" & vbNewLine & sTranshItog & "</Table3>"
                    sTranshItog = InsertLenBlock_P364_PS_XML(sTranshItog)
            End Select

            'Таблица 4 - ПС Перевод
            sPS_Perevod = ""
            sPS_PerevodItog = ""
            ' Only the transfer and modernization readers receive sD_CALC. Here -4 is fatal
            ' (-400), unlike Table5's reader, which treats -4 as an empty table.
            j = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD118, sD119, sD120, sD121, sD122, sMsg)
            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -410
                    GoTo CLEANUP

                Case -4
                    Make_PS_XML_KREDIT_138I = -400
                    GoTo CLEANUP
                Case 0
                    For i = 0 To UBound(sD118) - 1
                        sPS_Perevod = ""
                        sPS_Perevod = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                         "<D118>" & sD118(i) & "</D118>" & vbNewLine & _
                         "<D119>" & sD119(i) & "</D119>" & vbNewLine & _
                         "<D120>" & sD120(i) & "</D120>" & vbNewLine & _
                         "<D121>" & sD121(i) & "</D121>" & vbNewLine & _
                         "<D122>" & sD122(i) & "</D122>" & vbNewLine & _
                         "</Rec>"
                        sPS_Perevod = InsertLenBlock_P364_PS_XML(sPS_Perevod) & vbNewLine
                        sPS_PerevodItog &= sPS_Perevod
                    Next
                    sPS_PerevodItog = "<Table4 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sD118)).ToString() & Chr(34) & ">" & vbNewLine & sPS_PerevodItog & "</Table4>"
                    sPS_PerevodItog = InsertLenBlock_P364_PS_XML(sPS_PerevodItog)
            End Select

            'Таблица 5 - ПС Модернизация
            sD012 = ""
            sPS_ModItog = ""
            Dim strTmp As String
            j = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD123, sD124, sD125, sD126, sF3, sMsg)
            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -500
                    GoTo CLEANUP

                Case -4 'нет данных
                    sPS_ModItog = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table5>"
                    sPS_ModItog = InsertLenBlock_P364_PS_XML(sPS_ModItog)
                Case 0
                    For i = 0 To UBound(sD123) - 1
                        strTmp = ""
                        ' The tip attribute is added only when the act type is 4 or higher and the
                        ' record's D124 date, compared through Common.FormatDateForEqual, is on or
                        ' after the cutoff. And does not short-circuit, so both conversions run
                        ' even when low is below 4.
                        If low >= 4 And Common.FormatDateForEqual(sD124(i)) >= Common.FormatDateForEqual("01.10.2013") Then strTmp = String.Format(" tip=" & Chr(34) & "{0}" & Chr(34), sF3(i))
                        sD012 = ""
                        ' strTmp, either empty or " tip=" followed by the quoted sF3 value, is
                        ' spliced in after the len attribute inside the opening Rec tag.
                        sD012 = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & strTmp & ">" & vbNewLine & _
                         "<D123>" & sD123(i) & "</D123>" & vbNewLine & _
                         "<D124>" & sD124(i) & "</D124>" & vbNewLine & _
                         "<D125>" & sD125(i) & "</D125>" & vbNewLine & _
                         "<D126>" & sD126(i) & "</D126>" & vbNewLine & _
                         "</Rec>"
                        sD012 = InsertLenBlock_P364_PS_XML(sD012) & vbNewLine
                        sPS_ModItog &= sD012
                    Next
                    sPS_ModItog = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sD123)).ToString() & Chr(34) & ">" & vbNewLine & sPS_ModItog & "</Table5>"
                    sPS_ModItog = InsertLenBlock_P364_PS_XML(sPS_ModItog)
            End Select

            'Реквизиты паспорта сделки
            sD048 = ""
            ' Passport requisites are plain elements taken from the contract reader, with no len
            ' attribute or wrapper.
            sD048 = "<Pasport0>" & sPasport & "</Pasport0>" & vbNewLine & _
            "<KBPr1>" & sKBPr1 & "</KBPr1>" & vbNewLine & _
            "<KBDate1>" & sKBDate1 & "</KBDate1>" & vbNewLine & _
            "<KBPr2>" & sKBPr2 & "</KBPr2>" & vbNewLine & _
            "<KBDate2>" & sKBDate2 & "</KBDate2>"

            'Таблица 6
            sD049 = ""
            ' Table6 reuses D127–D131 from the contract reader and is always a single record with
            ' RecID and nRec fixed at "1".
            sD049 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
            "<D127>" & sD127 & "</D127>" & vbNewLine & _
            "<D128>" & sD128 & "</D128>" & vbNewLine & _
            "<D129>" & sD129 & "</D129>" & vbNewLine & _
            "<D130>" & sD130 & "</D130>" & vbNewLine & _
            "<D131>" & sD131 & "</D131>" & vbNewLine & _
            "</Rec>"
            sD049 = InsertLenBlock_P364_PS_XML(sD049) & vbNewLine
            sD049 = "<Table6 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & sD049 & "</Table6>"
            sD049 = InsertLenBlock_P364_PS_XML(sD049)

            'Таблица 7
            sD050 = ""
            ' Table7 likewise holds one fixed record built from D132 and D133, which also come
            ' from the contract reader.
            sD050 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
            "<D132>" & sD132 & "</D132>" & vbNewLine & _
            "<D133>" & sD133 & "</D133>" & vbNewLine & _
            "</Rec>"
            sD050 = InsertLenBlock_P364_PS_XML(sD050) & vbNewLine
            sD050 = "<Table7 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & sD050 & "</Table7>"
            sD050 = InsertLenBlock_P364_PS_XML(sD050)

            'Гарантия
            sD051 = ""
            ' The guarantee elements are plain, unwrapped text from the contract reader.
            sD051 = "<GR11>" & sGR11 & "</GR11>" & vbNewLine & _
            "<GR12>" & sGR12 & "</GR12>"

            'Таблица 8 - Графики возврата средств
            sD053 = ""              'Строки с записями графика возврата средств
            sD052 = ""              'Итоговая строка
            ' Schedule reader code -16 aborts with -700; -4 produces an empty Table8 with
            ' nRec="0".
            j = ReadGrafVozvrInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD137, sD138, sD139, sD140, sD141, sD142, sD143, sMsg)

            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -700
                    GoTo CLEANUP

                Case -4 'нет данных по графику возврата
                    sD052 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table8>"
                    sD052 = InsertLenBlock_P364_PS_XML(sD052)
                Case 0
                    For i = 0 To UBound(sD137) - 1
                        sD053 = ""
                        ' Tag names lag the array names by three: sD137 is written as D134, and so
                        ' on through sD143 as D140. Keep this mapping when adding columns.
                        sD053 = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                         "<D134>" & sD137(i) & "</D134>" & vbNewLine & _
                         "<D135>" & sD138(i) & "</D135>" & vbNewLine & _
                         "<D136>" & sD139(i) & "</D136>" & vbNewLine & _
                         "<D137>" & sD140(i) & "</D137>" & vbNewLine & _
                         "<D138>" & sD141(i) & "</D138>" & vbNewLine & _
                         "<D139>" & sD142(i) & "</D139>" & vbNewLine & _
                         "<D140>" & sD143(i) & "</D140>" & vbNewLine & _
                         "</Rec>"
                        sD053 = InsertLenBlock_P364_PS_XML(sD053) & vbNewLine
                        sD052 &= sD053
                    Next
                    sD052 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sD137)).ToString() & Chr(34) & ">" & vbNewLine & sD052 & "</Table8>"
                    sD052 = InsertLenBlock_P364_PS_XML(sD052)
            End Select

            'Инвестиции
            sD054 = "<Invest>" & sInvest & "</Invest>"

            'Сумма
            sD055 = "<Sum>" & sSum & "</Sum>"

            'Таблица 9 - договоры займа
            sD059 = ""             'Строки с записями
            sD058 = ""             'Итоговая строка
            ' Loan reader code -16 aborts with -800; -4 gives an empty Table9. Arrays sGK11–sGK15
            ' are written as tags D141–D145.
            j = ReadZaimInfo_138I_XML(intRESIDENT_ID, intPS_ID, sGK11, sGK12, sGK13, sGK14, sGK15, sMsg)
            Select Case j
                Case -16     'Отсутствует КОД_КЛИЕНТА в ХД
                    Make_PS_XML_KREDIT_138I = -800
                    GoTo CLEANUP

                Case -4 'нет данных
                    sD058 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table9>"
                    sD058 = InsertLenBlock_P364_PS_XML(sD058)
                Case 0
                    For i = 0 To UBound(sGK11) - 1
                        sD059 = ""
                        sD059 = "<Rec RecID=" & Chr(34) & (i + 1).ToString() & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                 "<D141>" & sGK11(i) & "</D141>" & vbNewLine & _
                                 "<D142>" & sGK12(i) & "</D142>" & vbNewLine & _
                                 "<D143>" & sGK13(i) & "</D143>" & vbNewLine & _
                                 "<D144>" & sGK14(i) & "</D144>" & vbNewLine & _
                                 "<D145>" & sGK15(i) & "</D145>" & vbNewLine & _
                                 "</Rec>"
                        sD059 = InsertLenBlock_P364_PS_XML(sD059) & vbNewLine
                        sD058 &= sD059
                    Next
                    sD058 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & (UBound(sGK11)).ToString() & Chr(34) & ">" & vbNewLine & sD058 & "</Table9>"
                    sD058 = InsertLenBlock_P364_PS_XML(sD058)
            End Select

            'Записываем XML-текст в файл
            'Подзаголовок XML-файла
            sTextStart = "<THEADER len=" & Chr(34) & "&&&" & Chr(34) & " date=" & Chr(34) & ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) & _
            Chr(34) & " time=" & Chr(34) & Format(dateCreate, "HH:mm:ss") & _
            Chr(34) & " regn=" & Chr(34) & gBankRegNumber & _
            Chr(34) & " file=" & Chr(34) & "PS" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & _
            "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml" & Chr(34) & ">" & vbNewLine & _
            "<RepType>ps_kr3</RepType>" & vbNewLine & _
            "<Bank>" & sCodeNumBank & "</Bank>" & vbNewLine & _
            "<Pasport>" & strN_PS.Trim() & "</Pasport>" & vbNewLine & _
            "<Date>" & sD002 & "</Date>" & vbNewLine & _
            "</THEADER>"
            ' The file attribute built above slices strN_PS at indices 0–7, 9–12, 14–17, 19 and
            ' 21, skipping the characters at 8, 13, 18 and 20, and slices gBankRegNumber at 0–3
            ' and 5–8. Example: "AAAAAAAA-BBBB-CCCC-D-E" yields "PSAAAAAAAA_BBBB_CCCC_D_E_"
            ' followed by the bank parts. Shorter strings make Substring throw, which ends in the
            ' -10 handler.
            sTextStart = InsertLenBlock_P364_PS_XML(sTextStart) & vbNewLine
            Print(intFile, sTextStart)

            ' The body order is fixed: resident block, Tables 1–5, passport requisites, Tables
            ' 6–7, guarantee, Table8, Invest, Sum, Table9. nTabl is always "9", and an empty
            ' section still leaves its blank line.
            sTBODY = "<TBODY len=" & Chr(34) & "&&&" & Chr(34) & " nTabl=" & Chr(34) & "9" & Chr(34) & ">" & vbNewLine & _
            sPSRekv & vbNewLine & _
            sPartnerItog & vbNewLine & _
            sD004 & vbNewLine & _
            sTranshItog & vbNewLine & _
            sPS_PerevodItog & vbNewLine & _
            sPS_ModItog & vbNewLine & _
            sD048 & vbNewLine & _
            sD049 & vbNewLine & _
            sD050 & vbNewLine & _
            sD051 & vbNewLine & _
            sD052 & vbNewLine & _
            sD054 & vbNewLine & _
            sD055 & vbNewLine & _
            sD058 & vbNewLine & "</TBODY>"
            ' The body is processed last, after every table inside it has reached its final text.
            sTBODY = InsertLenBlock_P364_PS_XML(sTBODY) & vbNewLine
            Print(intFile, sTBODY)

            ' Closing the root element completes the text before the file is closed and re-encoded
            ' below.
            Print(intFile, "</TRANSPORT>" & vbNewLine)
        Catch ex As Exception
            ' Any exception while building or printing, including a Substring out of range in the
            ' header, returns -10 and calls FileCloseKill on the partial file.
            Make_PS_XML_KREDIT_138I = -10
            MsgBox("Ошибка формирования файла" & vbNewLine & _
                    strPath & vbNewLine & vbNewLine & _
                    ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(strPath, intFile)
            Exit Function
        End Try

        '----------- end create xml-file ----------------------
        Try
            ' The handle must be closed before the file can be read back for conversion.
            FileClose(intFile)
            ' The whole file is read back and converted from Encoding.Default to code page 1251,
            ' so its bytes match the windows-1251 encoding declared in the prolog; if the default
            ' is already 1251, the bytes are unchanged.
            System.IO.File.WriteAllBytes(strPath, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(strPath)))
            ' The creation time is set to dateCreate, the same moment written in the THEADER date
            ' and time attributes.
            System.IO.File.SetCreationTime(strPath, dateCreate)
        Catch ex As Exception
            ' A failure here returns -8 with no FileCloseKill call, so the file stays on disk in
            ' whatever state it reached.
            Make_PS_XML_KREDIT_138I = -8
            MsgBox("Ошибка закрытия файла" & vbNewLine & _
                    strPath & vbNewLine & vbNewLine & _
                    ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try
        ' Reaching this line means every reader, the write and the conversion all succeeded, so
        ' the result is 0.
        Make_PS_XML_KREDIT_138I = 0
        Exit Function
CLEANUP:
        ' Only reader failures jump here, and each sets its own negative result before the GoTo.
        FileCloseKill(strPath, intFile)
    End Function

#End Region

End Module
