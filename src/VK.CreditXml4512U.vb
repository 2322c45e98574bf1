' Writes one XML upload file for a single passport record. It reads resident and deal data through
' ReadInfoFromUK and five table readers, turns each result into tagged text, and prints a THEADER
' block and a TBODY block inside a TRANSPORT root. Each record and table block is built with a
' len="&&&" placeholder and passed through InsertLenBlock_P364_PS_XML, inner records before their
' enclosing table and the header and body last. Failures while reading or building jump to
' make_error, which hands the open file to FileCloseKill. On success the file is closed,
' re-encoded to code page 1251 and stamped with dateCreate as its creation time.
Partial Module VK

    ''' <summary>
    ''' Returns 0 on success and a negative code otherwise. -10 means no usable normative act or an
    ''' exception while building, -4 means the file could not be opened, and -8 means closing or
    ''' re-encoding failed. The remaining codes are reader results, either remapped per table below
    ''' or passed through unchanged.
    ''' </summary>
    Public Function Make_XML_ES_KREDIT_4512U(ByVal strN_PS As String, _
                                            ByVal intRESIDENT_ID As Integer, _
                                            ByVal intPS_ID As Integer, _
                                            ByVal sPathToFile As String, ByVal sNameFile As String, _
                                            ByVal dateCreate As Date, _
                                            Optional ByVal low As constant.LowType = constant.LowType.None, _
                                            Optional ByVal sD_CALC As String = "") As Integer
        'создание файла выгрузки !

        Dim iRet As Integer = 0

        ' In VB, comparing an enum with Nothing compares it with the enum's zero value, so the
        ' date-based lookup runs only when low was passed as zero. An explicit nonzero argument is
        ' kept as given.
        If low = Nothing Then low = constant.GetVKLowType(dateCreate.Date)

        ' A second zero test catches a lookup that found no act for the date. The function then
        ' stops with -10 before the old file is deleted or a new one opened, so nothing on disk
        ' changes.
        If low = Nothing Then
            iRet = -10
            ' low is concatenated into the message, so its numeric value appears in the text.
            BCCAS.Message.Error("Ошибка создания файла" & vbCrLf & sPathToFile & "\" & sNameFile & vbCrLf & vbCrLf & _
                                        "Недопустимый нормативный акт: " & low, "")
            Return iRet
        End If

        Dim iFile As Integer
        Dim sFileName As String
        Dim iR_low As Integer
        Dim i As Integer

        Dim strTHEADER As String
        Dim strTBODY As String

        Dim sSTAMP As String = ""

        Dim str1 As String = ""
        Dim strTable1 As String = ""
        Dim strTable2 As String = ""
        Dim str3 As String = ""
        Dim strTable3 As String = ""
        Dim str4 As String = ""
        Dim strTable4 As String = ""
        Dim str5 As String = ""
        Dim strTable5 As String = ""
        Dim strPasport As String = ""
        Dim strTable6 As String = ""
        Dim strTable7 As String = ""
        Dim strGR As String = ""
        Dim str8 As String = ""
        Dim strTable8 As String = ""
        Dim strInvest As String = ""
        Dim strSum As String = ""
        Dim str9 As String = ""
        Dim strTable9 As String = ""
        Dim sBANK As String = ""
        Dim strRazdel8 As String = ""

        'Типовые переменные
        Dim sRESIDENT As String = ""
        Dim sSUBJECT As String = ""
        Dim sRAJON As String = ""
        Dim sGOROD As String = ""
        Dim sNPUNKT As String = ""
        Dim sULICA As String = ""
        Dim sDOM As String = ""
        Dim sKORPUS As String = ""
        Dim sOFIS As String = ""
        Dim sREGNUM As String = ""
        Dim sREGDATE As String = ""
        Dim sINN As String = ""
        Dim strPS_RESIDENTN As String = ""

        'Переменные таблицы 1
        Dim aD101(0) As String
        Dim aD102(0) As String
        Dim aD103(0) As String

        Dim sD101 As String = ""

        'Переменные таблицы 2
        Dim sD104 As String = ""
        Dim sD105 As String = ""
        Dim sD106 As String = ""
        Dim sD107 As String = ""
        Dim sD108 As String = ""
        Dim sD109 As String = ""
        Dim sD110 As String = ""
        Dim sD111 As String = ""
        Dim sD112 As String = ""

        'Переменные таблиц 3-5
        Dim aD113(0) As String
        Dim aD114(0) As String
        Dim aD115(0) As String
        Dim aD116(0) As String
        Dim aD117(0) As String
        Dim aD118(0) As String
        Dim aD119(0) As String
        Dim aD120(0) As String
        Dim aD121(0) As String
        Dim aD122(0) As String
        Dim aD123(0) As String
        Dim aD124(0) As String
        Dim aD125(0) As String
        Dim aD126(0) As String
        Dim aTIP(0) As String

        Dim sPASPORT0 As String = ""

        'Переменные таблиц 6-7
        Dim sD127 As String = ""
        Dim sD128 As String = ""
        Dim sD129 As String = ""
        Dim sD130 As String = ""
        Dim sD131 As String = ""
        Dim sD132 As String = ""
        Dim sD133 As String = ""

        Dim sGR11 As String = ""
        Dim sGR12 As String = ""

        'Переменные таблицы 8
        Dim aD134(0) As String
        Dim aD135(0) As String
        Dim aD136(0) As String
        Dim aD137(0) As String
        Dim aD138(0) As String
        Dim aD139(0) As String
        Dim aD140(0) As String

        Dim sINVEST As String = ""
        Dim sSUM As String = ""

        'Переменные таблицы 9
        Dim aD141(0) As String
        Dim aD142(0) As String
        Dim aD143(0) As String
        Dim aD144(0) As String
        Dim aD145(0) As String

        'Переменные раздела 8
        Dim sRazdel8 As String = ""
        Dim sR8_RESIDENTN As String = ""
        Dim sR8_SUBJECTN As String = ""
        Dim sR8_RAJONN As String = ""
        Dim sR8_GORODN As String = ""
        Dim sR8_NPUNKTN As String = ""
        Dim sR8_ULICAN As String = ""
        Dim sR8_DOMN As String = ""
        Dim sR8_KORPUSN As String = ""
        Dim sR8_OFISN As String = ""
        Dim sR8_REGNUMN As String = ""
        Dim sR8_REGDATEN As String = ""
        Dim sR8_INNN As String = ""
        Dim sR8_DOCNUM As String = ""
        Dim sR8_DOCDATE As String = ""

        ' One builder is shared by Tables 1, 3, 4, 5, 8 and 9. Each table clears it before its
        ' loop, so records never carry over from the previous table.
        Dim strBuilder As New System.Text.StringBuilder()

        'Переменные, необходимые для безошибочной работы с файлами
        sFileName = sPathToFile & "\" & sNameFile

        'Удаляем файл, если он существует
        Try
            ' Kill throws when the file does not exist; the empty Catch makes a missing file a
            ' normal case rather than an error.
            Kill(sFileName)
        Catch ex As Exception

        End Try

        'Создаем и открываем файл
        iFile = FreeFile()
        Try
            ' Output mode creates the file or truncates it. A failure here returns -4 at once,
            ' because there is no open file to clean up.
            FileOpen(iFile, sFileName, OpenMode.Output)
        Catch ex As Exception
            iRet = -4
            MsgBox("Ошибка создания и открытия файла" & vbCrLf & sFileName _
                     & vbCrLf & vbCrLf & ex.Message, _
                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return iRet
        End Try

        Try
            ' Print adds no line ending, so each call appends vbNewLine itself. The windows-1251
            ' declaration is made true only by the byte conversion done after the file is closed.
            Print(iFile, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbNewLine)
            Print(iFile, "<?xml-stylesheet type=" & Chr(34) & "text/xsl" & Chr(34) & " href=" & Chr(34) & "ps_kr4.xsl" & Chr(34) & "?>" & vbNewLine)
            ' The verspo attribute carries constant.gASVKB_FullName as it stands.
            Print(iFile, "<TRANSPORT verspo=""" & constant.gASVKB_FullName & """>" & vbNewLine)

            Dim strPS_ISP_FAMILY As String = ""
            Dim strPS_GARANTIYA As String = ""
            Dim strPS_NOTARIUS As String = ""
            Dim strPS_OTCENKA As String = ""
            Dim strPS_LAW As String = ""
            Dim strCLIENTS_ID As String = ""
            Dim strPS_ENSH_RESIDENT As String = ""
            Dim strPS_ENSH_PEREV As String = ""

            ' Читаем данные заголовка и таблиц
            iR_low = ReadInfoFromUK(intRESIDENT_ID, intPS_ID, strPS_RESIDENTN, sD101 _
                                    , sRESIDENT _
                                    , sSUBJECT _
                                    , sRAJON _
                                    , sGOROD _
                                    , sNPUNKT _
                                    , sULICA _
                                    , sDOM _
                                    , sKORPUS _
                                    , sOFIS _
                                    , sREGNUM _
                                    , sREGDATE _
                                    , sINN _
                                    , sR8_RESIDENTN _
                                    , sR8_SUBJECTN _
                                    , sR8_RAJONN _
                                    , sR8_GORODN _
                                    , sR8_NPUNKTN _
                                    , sR8_ULICAN _
                                    , sR8_DOMN _
                                    , sR8_KORPUSN _
                                    , sR8_OFISN _
                                    , sR8_REGNUMN _
                                    , sR8_REGDATEN _
                                    , sR8_INNN _
                                    , sR8_DOCNUM _
                                    , sR8_DOCDATE _
                                    , sPASPORT0 _
                                    , sBANK _
                                    , sD104 _
                                    , sD105 _
                                    , sD106 _
                                    , sD107 _
                                    , sD108 _
                                    , sD109 _
                                    , sD110 _
                                    , sD111 _
                                    , sD112 _
                                    , sD127 _
                                    , sD128 _
                                    , sD129 _
                                    , sD130 _
                                    , sD131 _
                                    , sD132 _
                                    , sD133 _
                                    , sGR11 _
                                    , sGR12 _
                                    , sINVEST _
                                    , sSUM _
                                    , strPS_ISP_FAMILY _
                                    , strPS_GARANTIYA _
                                    , strPS_NOTARIUS _
                                    , strPS_OTCENKA _
                                    , sRazdel8 _
                                    , strPS_LAW _
                                    , strCLIENTS_ID _
                                    , strPS_ENSH_RESIDENT _
                                    , strPS_ENSH_PEREV)

            ' Four reader codes are translated into codes specific to this file, and any other
            ' nonzero code is returned unchanged. For example, -8 becomes -310 while -2 would be
            ' returned as -2; either way the partly written file is discarded through make_error.
            If iR_low <> 0 Then
                Select Case iR_low
                    Case -4
                        iRet = -100
                    Case -8
                        iRet = -310
                    Case -16
                        iRet = -110
                    Case -32
                        iRet = -330
                    Case Else
                        iRet = iR_low
                End Select
                GoTo make_error
            End If

            ' блок 1 - основной
            sSTAMP = ""
            ' The stamp is a flat run of elements with no wrapper and no len placeholder. It goes
            ' into TBODY as is.
            sSTAMP = "<Resident>" & sRESIDENT & "</Resident>" & vbNewLine & _
                        "<Subject>" & sSUBJECT & "</Subject>" & vbNewLine & _
                        "<Rajon>" & sRAJON & "</Rajon>" & vbNewLine & _
                        "<Gorod>" & sGOROD & "</Gorod>" & vbNewLine & _
                        "<NPunkt>" & sNPUNKT & "</NPunkt>" & vbNewLine & _
                        "<Ulica>" & sULICA & "</Ulica>" & vbNewLine & _
                        "<Dom>" & sDOM & "</Dom>" & vbNewLine & _
                        "<Korpus>" & sKORPUS & "</Korpus>" & vbNewLine & _
                        "<Ofis>" & sOFIS & "</Ofis>" & vbNewLine & _
                        "<RegNum>" & sREGNUM & "</RegNum>" & vbNewLine & _
                        "<RegDate>" & sREGDATE & "</RegDate>" & vbNewLine & _
                        "<Inn>" & sINN & "</Inn>"

            'Таблица 1
            str1 = ""
            strTable1 = ""
            ' In Table 1, -4 and -16 are both errors. Any other nonzero code leaves strTable1
            ' empty and the build continues.
            iR_low = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, aD101, aD102, aD103, strPS_RESIDENTN, Nothing, Nothing)
            Select Case iR_low
                Case -16
                    iRet = -210
                    GoTo make_error
                Case 0
                    strBuilder.Clear()
                    ' The arrays hold UBound entries in slots 0 to UBound-1, and the last slot is
                    ' not written out. For example, UBound(aD101) = 3 gives records with RecID 1,
                    ' 2 and 3 from indices 0 to 2, and nRec="3". With UBound 0 the loop does not
                    ' run and the table has nRec="0".
                    For i = 0 To UBound(aD101) - 1
                        str1 = ""

                        str1 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                "<D101>" & aD101(i) & "</D101>" & vbNewLine & _
                                "<D102>" & aD102(i) & "</D102>" & vbNewLine & _
                                "<D103>" & aD103(i) & "</D103>" & vbNewLine & _
                                "</Rec>"
                        ' Each record goes through InsertLenBlock_P364_PS_XML before it is
                        ' appended. Its text is therefore final before the enclosing table is
                        ' built and processed in turn.
                        str1 = InsertLenBlock_P364_PS_XML(str1) & vbNewLine
                        strBuilder.Append(str1)
                    Next

                    strTable1 = "<Table1 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD101).ToString & Chr(34) & ">" & vbNewLine & strBuilder.ToString() & "</Table1>"
                    strTable1 = InsertLenBlock_P364_PS_XML(strTable1)
                Case -4
                    iRet = -200
                    GoTo make_error
            End Select

            'Таблица 2
            strTable2 = ""
            ' Table 2 is always a single record with RecID 1, built from values ReadInfoFromUK
            ' returned, so it needs no reader call or error branch.
            strTable2 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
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
            strTable2 = InsertLenBlock_P364_PS_XML(strTable2) & vbNewLine
            strTable2 = "<Table2 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & strTable2 & "</Table2>"
            strTable2 = InsertLenBlock_P364_PS_XML(strTable2)

            'Таблица 3
            str3 = ""
            strTable3 = ""
            ' Unlike Tables 1 and 4, a -4 from this reader is not an error and produces an empty
            ' Table3 with nRec="0". Only -16 aborts, with -600.
            iR_low = ReadTranshInfo_138I_XML(intRESIDENT_ID, intPS_ID, aD113, aD114, aD115, aD116, aD117, strPS_RESIDENTN)
            Select Case iR_low
                Case -16
                    iRet = -600
                    GoTo make_error
                Case -4
                    strTable3 = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table3>"
                    strTable3 = InsertLenBlock_P364_PS_XML(strTable3)
                Case 0
                    strBuilder.Clear()
                    For i = 0 To UBound(aD113) - 1
                        str3 = ""
                        str3 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                    "<D113>" & aD113(i) & "</D113>" & vbNewLine & _
                                    "<D114>" & aD114(i) & "</D114>" & vbNewLine & _
                                    "<D115>" & aD115(i) & "</D115>" & vbNewLine & _
                                    "<D116>" & aD116(i) & "</D116>" & vbNewLine & _
                                    "<D117>" & aD117(i) & "</D117>" & vbNewLine & _
                                    "</Rec>"
                        str3 = InsertLenBlock_P364_PS_XML(str3) & vbNewLine
                        strBuilder.Append(str3)
                    Next
                    strTable3 = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD113).ToString & Chr(34) & ">" & vbNewLine & _
                                    strBuilder.ToString() & _
                                    "</Table3>"
                    strTable3 = InsertLenBlock_P364_PS_XML(strTable3)
            End Select

            'Таблица 4
            str4 = ""
            strTable4 = ""
            ' sD_CALC is passed to this reader and to the Table 5 reader, and to no other. Here -4
            ' aborts with -400, while in Tables 3, 5, 8 and 9 it yields an empty table.
            iR_low = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, aD118, aD119, aD120, aD121, aD122, strPS_RESIDENTN)
            Select Case iR_low
                Case -16
                    iRet = -410
                    GoTo make_error
                Case 0
                    strBuilder.Clear()
                    For i = 0 To UBound(aD118) - 1
                        str4 = ""

                        str4 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                    "<D118>" & aD118(i) & "</D118>" & vbNewLine & _
                                    "<D119>" & aD119(i) & "</D119>" & vbNewLine & _
                                    "<D120>" & aD120(i) & "</D120>" & vbNewLine & _
                                    "<D121>" & aD121(i) & "</D121>" & vbNewLine & _
                                    "<D122>" & aD122(i) & "</D122>" & vbNewLine & _
                                    "</Rec>"
                        str4 = InsertLenBlock_P364_PS_XML(str4) & vbNewLine
                        strBuilder.Append(str4)
                    Next

                    strTable4 = "<Table4 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD118).ToString & Chr(34) & ">" & vbNewLine & strBuilder.ToString() & "</Table4>"
                    strTable4 = InsertLenBlock_P364_PS_XML(strTable4)
                Case -4
                    iRet = -400
                    GoTo make_error
            End Select

            'Таблица 5
            str5 = ""
            strTable5 = ""
            ' aTIP is filled alongside the four data arrays and is read only for the optional tip
            ' attribute below.
            iR_low = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, aD123, aD124, aD125, aD126, aTIP, strPS_RESIDENTN)
            Select Case iR_low
                Case -16
                    iRet = -500
                    GoTo make_error
                Case -4
                    ' The empty form keeps the Table5 element present, so TBODY always has the
                    ' same sequence of elements.
                    strTable5 = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table5>"
                    strTable5 = InsertLenBlock_P364_PS_XML(strTable5)
                Case 0
                    strBuilder.Clear()
                    For i = 0 To UBound(aD123) - 1
                        ' This variable is declared inside the loop, so it starts empty for each
                        ' record and a tip attribute never carries over to the next record.
                        Dim Attrib_tr_type As String = ""
                        ' The tip attribute is added only when low's numeric value is at least 4
                        ' and the record's D124 is on or after the fixed cutoff, both compared
                        ' through Common.FormatDateForEqual. Because And does not short-circuit,
                        ' aD124(i) is formatted even when low is below 4.
                        If low >= 4 And Common.FormatDateForEqual(aD124(i)) >= Common.FormatDateForEqual("01.10.2013") Then
                            Attrib_tr_type = String.Format(" tip=""{0}""", aTIP(i))
                        End If
                        str5 = ""
                        ' The optional attribute is placed after the len placeholder inside the
                        ' Rec start tag, so it is part of the text InsertLenBlock_P364_PS_XML
                        ' receives.
                        str5 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & Attrib_tr_type & ">" & vbNewLine & _
                                    "<D123>" & aD123(i) & "</D123>" & vbNewLine & _
                                    "<D124>" & aD124(i) & "</D124>" & vbNewLine & _
                                    "<D125>" & aD125(i) & "</D125>" & vbNewLine & _
                                    "<D126>" & aD126(i) & "</D126>" & vbNewLine & _
                                    "</Rec>"
                        str5 = InsertLenBlock_P364_PS_XML(str5) & vbNewLine
                        strBuilder.Append(str5)
                    Next

                    strTable5 = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD123).ToString & Chr(34) & ">" & vbNewLine & strBuilder.ToString() & "</Table5>"
                    strTable5 = InsertLenBlock_P364_PS_XML(strTable5)
            End Select

            'Паспорт
            strPasport = ""
            ' Pasport0 is a bare element between Table5 and Table6, with no len placeholder.
            strPasport = "<Pasport0>" & sPASPORT0 & "</Pasport0>"

            'Таблица 6
            strTable6 = ""
            ' Table 6 follows the same single-record, nRec="1" pattern as Table 2, here with D127
            ' to D131.
            strTable6 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                        "<D127>" & sD127 & "</D127>" & vbNewLine & _
                        "<D128>" & sD128 & "</D128>" & vbNewLine & _
                        "<D129>" & sD129 & "</D129>" & vbNewLine & _
                        "<D130>" & sD130 & "</D130>" & vbNewLine & _
                        "<D131>" & sD131 & "</D131>" & vbNewLine & _
                        "</Rec>"
            strTable6 = InsertLenBlock_P364_PS_XML(strTable6) & vbNewLine
            strTable6 = "<Table6 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & strTable6 & "</Table6>"
            strTable6 = InsertLenBlock_P364_PS_XML(strTable6)

            'Таблица 7
            strTable7 = ""
            ' Table 7 is a single record holding only D132 and D133, wrapped the same way as
            ' Tables 2 and 6.
            strTable7 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                        "<D132>" & sD132 & "</D132>" & vbNewLine & _
                        "<D133>" & sD133 & "</D133>" & vbNewLine & _
                        "</Rec>"
            strTable7 = InsertLenBlock_P364_PS_XML(strTable7) & vbNewLine
            strTable7 = "<Table7 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbNewLine & strTable7 & "</Table7>"
            strTable7 = InsertLenBlock_P364_PS_XML(strTable7)

            strGR = ""
            ' GR11 and GR12 are bare elements placed between Table7 and Table8.
            strGR = "<GR11>" & sGR11 & "</GR11>" & vbNewLine & _
                    "<GR12>" & sGR12 & "</GR12>"

            'Таблица 8
            str8 = ""
            strTable8 = ""
            ' For Table 8, -16 aborts with -700 and -4 gives an empty table. Any other nonzero
            ' code leaves strTable8 empty.
            iR_low = ReadGrafVozvrInfo_138I_XML(intRESIDENT_ID, intPS_ID, aD134, aD135, aD136, aD137, aD138, aD139, aD140, strPS_RESIDENTN)
            Select Case iR_low
                Case -16
                    iRet = -700
                    GoTo make_error
                Case -4
                    strTable8 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table8>"
                    strTable8 = InsertLenBlock_P364_PS_XML(strTable8)

                Case 0
                    strBuilder.Clear()
                    For i = 0 To UBound(aD134) - 1
                        str8 = ""

                        str8 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                    "<D134>" & aD134(i) & "</D134>" & vbNewLine & _
                                    "<D135>" & aD135(i) & "</D135>" & vbNewLine & _
                                    "<D136>" & aD136(i) & "</D136>" & vbNewLine & _
                                    "<D137>" & aD137(i) & "</D137>" & vbNewLine & _
                                    "<D138>" & aD138(i) & "</D138>" & vbNewLine & _
                                    "<D139>" & aD139(i) & "</D139>" & vbNewLine & _
                                    "<D140>" & aD140(i) & "</D140>" & vbNewLine & _
                                    "</Rec>"
                        str8 = InsertLenBlock_P364_PS_XML(str8) & vbNewLine
                        strBuilder.Append(str8)
                    Next

                    strTable8 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD134).ToString & Chr(34) & ">" & vbNewLine & strBuilder.ToString() & "</Table8>"
                    strTable8 = InsertLenBlock_P364_PS_XML(strTable8)
            End Select

            ' Invest and Sum are bare elements placed between Table8 and Table9.
            strInvest = "<Invest>" & sINVEST & "</Invest>"

            strSum = "<Sum>" & sSUM & "</Sum>"

            'Таблица 9
            str9 = ""
            strTable9 = ""
            ' Table 9 follows the same pattern as Table 8, with -16 aborting as -800 and -4 giving
            ' nRec="0".
            iR_low = ReadZaimInfo_138I_XML(intRESIDENT_ID, intPS_ID, aD141, aD142, aD143, aD144, aD145, strPS_RESIDENTN)
            Select Case iR_low
                Case -16
                    iRet = -800
                    GoTo make_error
                Case -4
                    strTable9 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbNewLine & "</Table9>"
                    strTable9 = InsertLenBlock_P364_PS_XML(strTable9)
                Case 0
                    strBuilder.Clear()
                    For i = 0 To UBound(aD141) - 1
                        str9 = ""
                        str9 = "<Rec RecID=" & Chr(34) & (i + 1).ToString & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                                            "<D141>" & aD141(i) & "</D141>" & vbNewLine & _
                                            "<D142>" & aD142(i) & "</D142>" & vbNewLine & _
                                            "<D143>" & aD143(i) & "</D143>" & vbNewLine & _
                                            "<D144>" & aD144(i) & "</D144>" & vbNewLine & _
                                            "<D145>" & aD145(i) & "</D145>" & vbNewLine & _
                                            "</Rec>"
                        str9 = InsertLenBlock_P364_PS_XML(str9) & vbNewLine
                        strBuilder.Append(str9)
                    Next
                    strTable9 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & UBound(aD141).ToString & Chr(34) & ">" & vbNewLine & _
                                    strBuilder.ToString & _
                                    "</Table9>"
                    strTable9 = InsertLenBlock_P364_PS_XML(strTable9)
            End Select

            'Раздел 8
            strRazdel8 = ""
            ' If all fourteen section-8 values are blank after trimming, Razdel8 is written as an
            ' empty element. The flag in sRazdel8 is checked only when at least one of them has
            ' text.
            If sR8_RESIDENTN.Trim.Length = 0 And sR8_SUBJECTN.Trim.Length = 0 And sR8_RAJONN.Trim.Length = 0 And _
            sR8_GORODN.Trim.Length = 0 And sR8_NPUNKTN.Trim.Length = 0 And sR8_ULICAN.Trim.Length = 0 And _
            sR8_DOMN.Trim.Length = 0 And sR8_KORPUSN.Trim.Length = 0 And sR8_OFISN.Trim.Length = 0 And _
            sR8_REGNUMN.Trim.Length = 0 And sR8_REGDATEN.Trim.Length = 0 And sR8_INNN.Trim.Length = 0 And _
            sR8_DOCNUM.Trim.Length = 0 And sR8_DOCDATE.Trim.Length = 0 Then
                strRazdel8 = "<Razdel8>" & vbNewLine & _
                            "</Razdel8>"
            Else
                ' A flag value of "1" also yields an empty Razdel8, even when section-8 values are
                ' present.
                If sRazdel8 = "1" Then
                    strRazdel8 = "<Razdel8>" & vbNewLine & _
                            "</Razdel8>"
                Else
                    ' This Rec has no RecID attribute. Only the Rec goes through
                    ' InsertLenBlock_P364_PS_XML; the Razdel8 wrapper gets no len placeholder.
                    strRazdel8 = "<Rec len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbNewLine & _
                            "<ResidentN>" & sR8_RESIDENTN & "</ResidentN>" & vbNewLine & _
                            "<SubjectN>" & sR8_SUBJECTN & "</SubjectN>" & vbNewLine & _
                            "<RajonN>" & sR8_RAJONN & "</RajonN>" & vbNewLine & _
                            "<GorodN>" & sR8_GORODN & "</GorodN>" & vbNewLine & _
                            "<NPunktN>" & sR8_NPUNKTN & "</NPunktN>" & vbNewLine & _
                            "<UlicaN>" & sR8_ULICAN & "</UlicaN>" & vbNewLine & _
                            "<DomN>" & sR8_DOMN & "</DomN>" & vbNewLine & _
                            "<KorpusN>" & sR8_KORPUSN & "</KorpusN>" & vbNewLine & _
                            "<OfisN>" & sR8_OFISN & "</OfisN>" & vbNewLine & _
                            "<RegNumN>" & sR8_REGNUMN & "</RegNumN>" & vbNewLine & _
                            "<RegDateN>" & sR8_REGDATEN & "</RegDateN>" & vbNewLine & _
                            "<InnN>" & sR8_INNN & "</InnN>" & vbNewLine & _
                            "<DocNum>" & sR8_DOCNUM & "</DocNum>" & vbNewLine & _
                            "<DocDate>" & sR8_DOCDATE & "</DocDate>" & vbNewLine & _
                            "</Rec>"
                    strRazdel8 = InsertLenBlock_P364_PS_XML(strRazdel8) & vbNewLine
                    strRazdel8 = "<Razdel8>" & vbNewLine & strRazdel8 & "</Razdel8>"
                End If
            End If

            'Заголовок
            strTHEADER = "<THEADER len=" & Chr(34) & "&&&" & Chr(34) & " date=" & Chr(34) & Common.ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) & Chr(34) & _
                        " time=" & Chr(34) & Format(dateCreate, "HH:mm:ss") & Chr(34) & _
                        " regn=" & Chr(34) & Common.gBankRegNumber & Chr(34) & _
                        " file=" & Chr(34) & "PS" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & Common.gBankRegNumber.Substring(0, 4) & "_" & Common.gBankRegNumber.Substring(5, 4) & ".xml" & Chr(34) & ">" & vbNewLine & _
                        "<RepType>ps_kr4</RepType>" & vbNewLine & _
                        "<Bank>" & sBANK & "</Bank>" & vbNewLine & _
                        "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine & _
                        "<Date>" & sD101 & "</Date>" & vbNewLine & _
                        "</THEADER>"

            ' The header is built only after every table has been read, so a reader failure aborts
            ' before anything beyond the XML declaration and TRANSPORT start tag has been written.
            strTHEADER = InsertLenBlock_P364_PS_XML(strTHEADER) & vbNewLine

            Print(iFile, strTHEADER)

            ' nTabl is fixed at 9 whatever the tables contain. The element order here is the
            ' output order, so moving a line changes the document structure.
            strTBODY = "<TBODY len=" & Chr(34) & "&&&" & Chr(34) & " nTabl=" & Chr(34) & "9" & Chr(34) & ">" & vbNewLine & _
                            sSTAMP & vbNewLine & _
                            strTable1 & vbNewLine & _
                            strTable2 & vbNewLine & _
                            strTable3 & vbNewLine & _
                            strTable4 & vbNewLine & _
                            strTable5 & vbNewLine & _
                            strPasport & vbNewLine & _
                            strTable6 & vbNewLine & _
                            strTable7 & vbNewLine & _
                            strGR & vbNewLine & _
                            strTable8 & vbNewLine & _
                            strInvest & vbNewLine & _
                            strSum & vbNewLine & _
                            strTable9 & vbNewLine & _
                            strRazdel8 & vbNewLine & _
                            "</TBODY>"
            strTBODY = InsertLenBlock_P364_PS_XML(strTBODY) & vbNewLine

            Print(iFile, strTBODY)
            Print(iFile, "</TRANSPORT>" & vbNewLine)
        Catch ex As Exception
            iRet = -10
            MsgBox("Ошибка формирования файла" & vbCrLf & sFileName _
                    & vbCrLf & vbCrLf & ex.Message, _
                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            GoTo make_error
        End Try

        Try
            'Закрыть файл
            FileClose(iFile)
            ' Whatever bytes the file now holds are decoded with Encoding.Default and re-encoded
            ' as code page 1251, matching the encoding named in the XML declaration. Characters
            ' with no 1251 form are replaced during the conversion.
            System.IO.File.WriteAllBytes(sFileName, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sFileName)))

            'Присвоение даты создания файла
            System.IO.File.SetCreationTime(sFileName, dateCreate)
        Catch ex As Exception
            ' A close or conversion failure returns -8 through make_end, which skips
            ' FileCloseKill, so whatever is on disk at that point is left there.
            iRet = -8
            MsgBox("Ошибка закрытия файла" & vbCrLf & sFileName _
                    & vbCrLf & vbCrLf & ex.Message, _
                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            GoTo make_end
        End Try

        ' Success is reported only after the file has been closed, converted and stamped.
        iRet = 0

        Return iRet
' Reached from reader failures and from exceptions while reading or building. At that point the
' file is still open. The path and file number are handed to
' FileCloseKill.
make_error:
        FileCloseKill(sFileName, iFile)
make_end:
        ' Both labels end here, returning whichever code was set before the jump.
        Return iRet
    End Function

End Module
