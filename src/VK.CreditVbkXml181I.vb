' Builds one XML exchange file for a credit-type transaction passport and returns 0 or a negative
' error code. Make_XML_VBK_KREDIT_181I first settles the normative act, which chooses the form tag
' and some optional elements. It then opens the output file and calls a series of reader
' functions, one per section, in a fixed order. Each reader's result code becomes either an XML
' fragment (a single block or a table of Rec rows) or an error code that jumps to PROCESS_EXIT,
' where the partial file is closed and deleted. Only after every reader succeeds are THEADER and
' TBODY assembled from the fragments and printed. The closed file is then re-encoded to code page
' 1251.
#Region " Imports "

Imports System.Text

Imports BCCAS
Imports Constants = BCCAS.Constants
Imports Message = BCCAS.Message

Imports BCCAS.BankVBK
Imports BCCAS.SprF020

#End Region

Partial Module VK

#Region "МЕТОДЫ СОЗДАНИЯ XML ФАЙЛОВ ДЛЯ ОБМЕНА С БАНКОМ ЦБ РФ"

#Region "ОБЩИЕ ДАННЫЕ ОБ ОТДЕЛЕНИИ БАНКА и ПАСПОРТЕ"

#Region "ОВ1 ОБЩИЕ ДАННЫЕ ОБ ОТДЕЛЕНИИ БАНКА и ПАСПОРТЕ версия от 01.03.2018"

    ''' <summary>
    ''' Сгенерировать XML файл ВБК по кредитному договору
    ''' </summary>
    ''' <param name="strN_PS">номер паспорта сделки</param>
    ''' <param name="intRESIDENT_ID">ID резидента</param>
    ''' <param name="intPS_ID">ID паспорта сделки</param>
    ''' <param name="sPathToFile">папка для файла</param>
    ''' <param name="sNameFile">имя файла</param>
    ''' <param name="dateCreate">дата создания файла</param>
    ''' <param name="low">нормативный акт</param>
    ''' <param name="sD_CALC">дата расчета</param>
    ''' <returns>код ошибки</returns>
    Public Function Make_XML_VBK_KREDIT_181I(ByVal strN_PS As String, ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByVal sPathToFile As String, ByVal sNameFile As String, ByVal dateCreate As Date, Optional low As LowType = Nothing, Optional sD_CALC As String = "") As Integer

        ' The function name doubles as the result variable. Every error path assigns a non-zero
        ' code to it before leaving, and each section checks it to decide whether to go on.
        Make_XML_VBK_KREDIT_181I = 0

        '*** 25.10.2018 ***
        If low = Nothing Then
            ' An omitted argument leaves low equal to the enum's default value. In that case the
            ' act is looked up from the date part of dateCreate alone, so the time of day has no
            ' effect on the choice.
            low = GetVKLowType(dateCreate.Date)
        End If
        '******************

        '*** 25.10.2018 ***
        If low = LowType.None Then
            ' An act of LowType.None stops the function before any file is touched, returning -10.
            ' The error text shows the intended path and the act value.
            Make_XML_VBK_KREDIT_181I = -10
            Message.Error("Ошибка создания файла" & vbNewLine & sPathToFile & "\" & sNameFile & vbNewLine & vbNewLine & _
                        "Недопустимый нормативный акт: " & low, "")
            Exit Function
        End If
        '******************

        Dim FileNumber As Integer
        Dim strFilePathName As String
        Dim iRead As Integer

        '*** 25.03.2018 ***
        Const sBaseDate As String = "01.03.2018"
        Dim sBaseDateEqual As String = FormatDateForEqual(sBaseDate)
        Const sBaseDate2 As String = "20.11.2018"
        FormatDateForEqual(sBaseDate2)

        ' isCanada and sCodeCanada are set together. isCanada turns on the extra R5 section
        ' (Table13 and Table14) and the type-4 tip marking, while sCodeCanada becomes the nTabl
        ' attribute of TBODY: 14 with R5 and 12 without.
        Dim isCanada As Boolean = False
        Dim sCodeCanada As String = "12"
        ' Both conditions are evaluated because the operator is And, not AndAlso, so strN_PS must
        ' have at least 20 characters after Trim. The global gBaseDate must be on or after the
        ' second constant date, and the passport character at index 19 must equal "5".
        If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual(sBaseDate2) And strN_PS.Trim.Substring(19, 1) = "5" Then

            isCanada = True
            sCodeCanada = "14"
        Else

            isCanada = False
            sCodeCanada = "12"
        End If
        '******************

        Dim sTHEADER As String
        Dim sTBODY As String

        Dim sT0 As String = ""
        Dim sT1 As String = ""
        Dim sT2 As String = ""
        Dim sT3 As String = ""
        Dim sT4 As String = ""
        Dim sT5 As String = ""
        Dim sT6 As String = ""
        Dim sT7 As String = ""
        Dim sT8 As String = ""
        Dim sT9 As String = ""

        Dim sИ8_0 As String = ""
        Dim sИ8_L As String = ""
        Dim sИ9 As String = ""
        Dim sNA1 As String = ""

        Dim sИ10 As String = ""
        Dim sИ11 As String = ""

        Dim sF41 As String = ""
        Dim sF42 As String = ""

        Dim sИ12 As String = ""
        Dim sИ13 As String = ""
        Dim sИ14 As String = ""
        Dim sИ15 As String = ""
        Dim sИ16 As String = ""
        Dim sИ17 As String = ""

        Dim sZ1 As String = ""
        Dim sZ1_N As String = ""

        Dim sF21 As String = ""
        Dim sF22 As String = ""
        Dim sF17 As String = ""
        Dim sF18 As String = ""

        Dim sS_NName As String = ""
        Dim sF91 As String = ""
        Dim sF_PS_ZaimObesp As String = ""

        Dim sResident As String = ""
        Dim sSubject As String = ""
        Dim sRajon As String = ""
        Dim sGorod As String = ""
        Dim sNPunkt As String = ""
        Dim sUlica As String = ""
        Dim sDom As String = ""
        Dim sKorpus As String = ""
        Dim sOfis As String = ""
        Dim sRegNum As String = ""
        Dim sRegDate As String = ""
        Dim sInn As String = ""

        '*** 09.07.2022 ***
        Dim sMsgUser As String = ""
        '******************

        Dim sF01 As New StringBuilder

        ' These one-slot arrays are handed to the reader functions and indexed only after a reader
        ' returns 0. Their length after the call decides how many Rec rows are written.
        Dim msD101(0) As String
        Dim msD102(0) As String
        Dim msD103(0) As String
        Dim msD146(0) As String

        ' Filled by ReadInfoFromUK and printed in the THEADER Date element.
        Dim sДатаПаспортаСделки As String = ""
        Dim sD104 As String = ""
        Dim sD105 As String = ""
        Dim sD106 As String = ""
        Dim sD107 As String = ""
        Dim sD108 As String = ""
        Dim sD109 As String = ""
        Dim sD110 As String = ""
        Dim sD111 As String = ""
        Dim sD112 As String = ""

        Dim msD113(0) As String
        Dim msD114(0) As String
        Dim msD115(0) As String
        Dim msD116(0) As String
        Dim msD117(0) As String

        Dim msD118(0) As String
        Dim msD119(0) As String
        Dim msD120(0) As String
        Dim msD121(0) As String
        Dim msD122(0) As String

        Dim msD123(0) As String
        Dim msD124(0) As String
        Dim msD125(0) As String
        Dim msD126(0) As String
        Dim msTip(0) As String

        Dim sF_Pasport0 As String = ""
        Dim sD127 As String = ""
        Dim sD128 As String = ""
        Dim sD129 As String = ""
        Dim sD130 As String = ""
        Dim sD131 As String = ""
        Dim sD132 As String = ""
        Dim sD133 As String = ""

        '*** 17.04.2019 ***
        Dim sGR11 As String = ""
        Dim sGR12 As String = ""

        Dim msD134(0) As String
        Dim msD135(0) As String
        Dim msD136(0) As String
        Dim msD137(0) As String
        Dim msD138(0) As String
        Dim msD139(0) As String
        Dim msD140(0) As String

        Dim sF_VID_VO As String = ""
        Dim sF_VO_In_Rub As String = ""

        Dim msD141(0) As String
        Dim msD142(0) As String
        Dim msD143(0) As String
        Dim msD144(0) As String
        Dim msD145(0) As String

        Dim sPriznak_L As String = ""
        Dim sD700_RESIDENT_N As String = ""
        Dim sD701_SUBJECT_N As String = ""
        Dim sD702_RAJON_REG_N As String = ""
        Dim sD703_GOROD_N As String = ""
        Dim sD704_NPUNKT_N As String = ""
        Dim sD705_ULICA_N As String = ""
        Dim sD706_DOM_N As String = ""
        Dim sD707_KORPUS_N As String = ""
        Dim sD708_OFIS_N As String = ""
        Dim sD709_NUM_REG_N As String = ""
        Dim sD710_DATA_REG_N As String = ""
        Dim sD711_INN_N As String = ""
        Dim sD712_NUM_DOC_N As String = ""
        Dim sD713_DAT_DOC_N As String = ""
        Dim sF_KBPR1 As String = ""
        Dim sF_DTDOC As String = ""

        Dim msD201(0) As String
        Dim msD202(0) As String
        Dim msD203(0) As String
        Dim msD204(0) As String
        Dim msD205(0) As String
        Dim msD206(0) As String
        Dim msD207(0) As String
        Dim msD208(0) As String
        Dim msD209(0) As String
        '*** 11.04.2019 ***
        Dim msF20(0) As String
        Dim msDop_F20(0) As String
        '******************
        Dim msD211(0) As String
        Dim msD213(0) As String
        Dim msNPL_NomCred(0) As String
        Dim msD298(0) As String
        Dim msRegn0_Opl(0) As String
        Dim msDate_Opl(0) As String

        Dim msD301(0) As String
        Dim msD302(0) As String
        Dim msD303(0) As String
        Dim msD304(0) As String
        Dim msD305(0) As String
        Dim msD306(0) As String
        Dim msD307(0) As String
        Dim msD308(0) As String
        Dim msD309(0) As String
        Dim msD398(0) As String
        Dim msRegn0_PD(0) As String
        Dim msDate_PD(0) As String

        Dim sF_DATA As String = ""

        Dim msZ2_0(0) As String
        Dim msZ2_1(0) As String
        Dim msZ2_2(0) As String
        Dim msZ2_3(0) As String
        Dim msZ2_4(0) As String
        Dim msZ2_5(0) As String

        Dim msD501(0) As String
        Dim msD502(0) As String
        Dim msD503(0) As String
        Dim msD504(0) As String
        Dim msD505(0) As String
        Dim msD506(0) As String
        Dim msD507(0) As String
        Dim msD508(0) As String
        Dim msRegn0_V1(0) As String
        Dim msDate_V1(0) As String

        Dim msD521(0) As String
        Dim msD522(0) As String
        Dim msD523(0) As String
        Dim msD524(0) As String
        Dim msD525(0) As String
        Dim msD526(0) As String
        Dim msD527(0) As String
        Dim msD528(0) As String
        Dim msRegn0_V2(0) As String
        Dim msDate_V2(0) As String

        Dim sR5 As String = ""

        ' The same tag is written both as the stylesheet file name in the xml-stylesheet line and
        ' as RepType in THEADER. Acts from low11 onward get vbk_kr5, and all earlier acts get
        ' vbk_kr4.
        Dim sКодФормы_TAG As String = ""
        If low >= LowType.low11 Then

            sКодФормы_TAG = "vbk_kr5"
        Else
            sКодФормы_TAG = "vbk_kr4"
        End If

        '*** Файл ***
        strFilePathName = sPathToFile & "\" & sNameFile

        ' Any existing file at the target path is removed first. The exception is swallowed, so a
        ' missing file or a failed delete does not stop the run; in the latter case FileOpen in
        ' Output mode gets the next chance to fail.
        Try
            Kill(strFilePathName)
        Catch ex As Exception

        End Try

        ' The number from FreeFile must be released by FileClose on success or FileCloseKill on a
        ' reader or build failure.
        FileNumber = FreeFile()


        Try
            ' Output mode creates or truncates the file. A failure here returns -4 and shows a
            ' message box; the header lines have not been written yet.
            FileOpen(FileNumber, strFilePathName, OpenMode.Output)
        Catch eg As Exception
            '***
            Make_XML_VBK_KREDIT_181I = -4

            MsgBox("Ошибка создания и открытия файла" & vbNewLine & strFilePathName & vbNewLine & vbNewLine & eg.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try


        Try
            ' The declared encoding must match the bytes on disk. The conversion after FileClose
            ' rewrites the whole file into code page 1251 so that it does.
            Print(FileNumber, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbNewLine)
            Print(FileNumber, "<?xml-stylesheet type=""text/xsl"" href=""" & sКодФормы_TAG & ".xsl""?>" & vbNewLine)
            ' The TRANSPORT opening tag is printed before any data is read. An early exit through
            ' PROCESS_EXIT therefore leaves an incomplete file, which FileCloseKill then removes.
            Print(FileNumber, "<TRANSPORT verspo=""" & gASVKB_FullName & """>" & vbNewLine)

            '*** !!! Чтение реквизитов
            iRead = ReadInfoFromUK(intRESIDENT_ID, intPS_ID, sMsgUser, sДатаПаспортаСделки, _
                                   sResident, sSubject, sRajon, sGorod, sNPunkt, sUlica, sDom, sKorpus, sOfis, sRegNum, sRegDate, sInn, _
                                   sD700_RESIDENT_N, sD701_SUBJECT_N, sD702_RAJON_REG_N, sD703_GOROD_N, sD704_NPUNKT_N, sD705_ULICA_N, sD706_DOM_N, _
                                   sD707_KORPUS_N, sD708_OFIS_N, sD709_NUM_REG_N, sD710_DATA_REG_N, sD711_INN_N, sD712_NUM_DOC_N, sD713_DAT_DOC_N, _
                                   sF_Pasport0, sS_NName, sD104, sD105, sD106, sD107, sD108, sD109, sD110, sD111, sD112, _
                                   sD127, sD128, sD129, sD130, sD131, sD132, sD133, sGR11, sGR12, sF_VID_VO, sF_VO_In_Rub, _
                                   "", "", sF_KBPR1, sF_DTDOC, sPriznak_L, "", "", "", "")

            ' Each negative reader code is mapped to a section-specific code (for example -16
            ' becomes -110), while any other non-zero value is returned unchanged. Only 0 builds
            ' the organisation block. The other values passed to ReadInfoFromUK are the strings
            ' that Table2, Table6, Table7, GR11/GR12, Invest/Sum, Razdel8, KBPr1 and THEADER print
            ' later.
            Select Case iRead
                Case -32 : Make_XML_VBK_KREDIT_181I = -330
                Case -16 : Make_XML_VBK_KREDIT_181I = -110
                Case -8 : Make_XML_VBK_KREDIT_181I = -310
                Case -4 : Make_XML_VBK_KREDIT_181I = -100
                Case 0

                    ' The twelve address and registration elements are written without a table or
                    ' Rec wrapper and without a len marker. They go directly into R1 as its first
                    ' content.
                    sT0 = ""

                    '*** 15.02.2022 ***
                    sT0 = "<Resident>" & sResident & "</Resident>" & vbNewLine & _
                          "<Subject>" & sSubject & "</Subject>" & vbNewLine & _
                          "<Rajon>" & sRajon & "</Rajon>" & vbNewLine & _
                          "<Gorod>" & sGorod & "</Gorod>" & vbNewLine & _
                          "<NPunkt>" & sNPunkt & "</NPunkt>" & vbNewLine & _
                          "<Ulica>" & sUlica & "</Ulica>" & vbNewLine & _
                          "<Dom>" & sDom & "</Dom>" & vbNewLine & _
                          "<Korpus>" & sKorpus & "</Korpus>" & vbNewLine & _
                          "<Ofis>" & sOfis & "</Ofis>" & vbNewLine & _
                          "<RegNum>" & sRegNum & "</RegNum>" & vbNewLine & _
                          "<RegDate>" & sRegDate & "</RegDate>" & vbNewLine & _
                          "<Inn>" & sInn & "</Inn>"
                    '******************

                    sT1 = ""
                    ' Clearing sT1 and sT2 here matters because the partner loop below appends to
                    ' sT2 with &=.
                    sT2 = ""

                Case Else : Make_XML_VBK_KREDIT_181I = iRead

            End Select
            ' From here on every failure jumps to PROCESS_EXIT, which closes and deletes the file
            ' instead of returning with it open.
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
            '*******************************************************************************************************************


            iRead = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, msD101, msD102, msD103, sMsgUser, msD146, Nothing)
            ' Unlike most later sections, a -4 from the partner reader is treated as an error
            ' (-200) and not as an empty table. A passport with no partner rows produces no file.
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -210
                Case -4 : Make_XML_VBK_KREDIT_181I = -200
                Case 0

                    ' Rows run from 0 to UBound-1, so the top slot of each array is never written.
                    ' With UBound(msD101) = 3, rows 0, 1 and 2 become RecID 1, 2 and 3, and nRec
                    ' is "3".
                    For I As Integer = 0 To UBound(msD101) - 1

                        sT1 = ""

                        '*** 11.04.2019 ***
                        If low >= LowType.low11 Then
                            ' Acts from low11 onward add the D146 element to each partner row.
                            ' Older acts write only D101 to D103.
                            sT1 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                             "<D101>" & msD101(I) & "</D101>" & vbNewLine & _
                             "<D102>" & msD102(I) & "</D102>" & vbNewLine & _
                             "<D103>" & msD103(I) & "</D103>" & vbNewLine & _
                             "<D146>" & msD146(I) & "</D146>" & vbNewLine & _
                             "</Rec>"

                        Else


                            sT1 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                             "<D101>" & msD101(I) & "</D101>" & vbNewLine & _
                             "<D102>" & msD102(I) & "</D102>" & vbNewLine & _
                             "<D103>" & msD103(I) & "</D103>" & vbNewLine & _
                             "</Rec>"
                        End If

                        '***
                        sT1 = InsertLenBlock_P364_PS_XML(sT1) & vbNewLine
                        ' Each Rec goes through InsertLenBlock_P364_PS_XML on its own, before it
                        ' is appended. The enclosing Table1 is passed through again after
                        ' wrapping, so inner len markers are handled before the outer one.
                        sT2 &= sT1
                    Next


                    ' nRec uses UBound itself, which equals the number of rows the loop wrote, not
                    ' the array length.
                    sT2 = "<Table1 len=""&&&"" nRec=""" & UBound(msD101).ToString & """>" & vbNewLine & _
                          sT2 & _
                          "</Table1>"
                    '*** InsertLenBlock_P364 ***
                    sT2 = InsertLenBlock_P364_PS_XML(sT2)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
            '*******************************************************************************************************************

            sT3 = ""

            '*** 31.01.2022
            sT3 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine & _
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
            '*** InsertLenBlock_P364 ***
            sT3 = InsertLenBlock_P364_PS_XML(sT3) & vbNewLine
            ' Table2 always holds exactly one Rec, taken from the scalar values D104 to D112
            ' returned by ReadInfoFromUK.
            sT3 = "<Table2 len=""&&&"" nRec=""1"">" & vbNewLine & _
                        sT3 & _
                  "</Table2>"
            sT3 = InsertLenBlock_P364_PS_XML(sT3)

            '*** Транши ***
            sT4 = ""
            sT5 = ""

            ' For tranches a -4 is not an error. It yields an empty Table3 with nRec="0", and only
            ' -16 aborts with -600. Any other non-zero code leaves sT5 empty and the run
            ' continues.
            iRead = ReadTranshInfo_138I_XML(intRESIDENT_ID, intPS_ID, msD113, msD114, msD115, msD116, msD117, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -600
                Case -4
                    sT5 = "<Table3 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table3>"
                    sT5 = InsertLenBlock_P364_PS_XML(sT5)
                Case 0
                    For I As Integer = 0 To UBound(msD113) - 1
                        sT4 = ""

                        sT4 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                            "<D113>" & msD113(I) & "</D113>" & vbNewLine & _
                            "<D114>" & msD114(I) & "</D114>" & vbNewLine & _
                            "<D115>" & msD115(I) & "</D115>" & vbNewLine & _
                            "<D116>" & msD116(I) & "</D116>" & vbNewLine & _
                            "<D117>" & msD117(I) & "</D117>" & vbNewLine & _
                            "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sT4 = InsertLenBlock_P364_PS_XML(sT4) & vbNewLine
                        sT5 &= sT4
                    Next
                    sT5 = "<Table3 len=""&&&"" nRec=""" & UBound(msD113).ToString & """>" & vbNewLine & _
                          sT5 & _
                          "</Table3>"
                    '*** InsertLenBlock_P364 ***
                    sT5 = InsertLenBlock_P364_PS_XML(sT5)
            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT

            '*** 31.01.2022
            '*** Переводы ***
            sT6 = ""
            sT7 = ""

            ' Transfers, like partners, are required: -4 aborts with -400 and -16 with -410.
            ' sD_CALC is passed so the reader can limit rows to the calculation date.
            iRead = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, msD118, msD119, msD120, msD121, msD122, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -410
                Case -4 : Make_XML_VBK_KREDIT_181I = -400
                Case 0
                    For I As Integer = 0 To UBound(msD118) - 1
                        sT6 = ""

                        sT6 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                            "<D118>" & msD118(I) & "</D118>" & vbNewLine & _
                            "<D119>" & msD119(I) & "</D119>" & vbNewLine & _
                            "<D120>" & msD120(I) & "</D120>" & vbNewLine & _
                            "<D121>" & msD121(I) & "</D121>" & vbNewLine & _
                            "<D122>" & msD122(I) & "</D122>" & vbNewLine & _
                            "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sT6 = InsertLenBlock_P364_PS_XML(sT6) & vbNewLine
                        sT7 &= sT6
                    Next
                    sT7 = "<Table4 len=""&&&"" nRec=""" & UBound(msD118).ToString & """>" & vbNewLine & _
                          sT7 & _
                          "</Table4>"
                    '*** InsertLenBlock_P364 ***
                    sT7 = InsertLenBlock_P364_PS_XML(sT7)

                    ' The D121 value of the last written transfer row becomes the default date for
                    ' the debt table. With UBound(msD121) = 4 it reads msD121(3), the fourth and
                    ' last row.
                    sF_DATA = msD121(UBound(msD121) - 1)
            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT


            sT8 = ""
            sT9 = ""

            ' In the modification reader, -4 yields an empty Table5 and -16 aborts with -500.
            ' msTip holds a per-row tip list that may be extended below.
            iRead = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, msD123, msD124, msD125, msD126, msTip, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -500
                Case -4
                    sT9 = "<Table5 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table5>"
                    sT9 = InsertLenBlock_P364_PS_XML(sT9)
                Case 0
                    For I As Integer = 0 To UBound(msD123) - 1

                        ' sTip stays empty unless the act is at least low4 and the row's D124 date
                        ' is on or after the fixed constant. In that case the Rec tag gets a tip
                        ' attribute, even when msTip(I) is blank.
                        Dim sTip As String = ""
                        '*** !!! Изменение проверяемой суммы F0D0 !!!
                        If low >= LowType.low4 And FormatDateForEqual(msD124(I)) >= FormatDateForEqual("01.10.2013") Then

                            '***
                            If isCanada AndAlso (msD126(I).Trim.Length > 0 And sD105.Trim.Length > 0) Then
                                ' Reorders a dd.MM.yyyy string into yyyyMMdd so that plain string
                                ' comparison follows calendar order. For example, 05.11.2018
                                ' becomes 20181105. Substring assumes the full ten-character form.
                                Dim sDReal As String = msD126(I).Substring(6, 4) & msD126(I).Substring(3, 2) & msD126(I).Substring(0, 2)
                                Dim sDPS As String = sD105.Substring(6, 4) & sD105.Substring(3, 2) & sD105.Substring(0, 2)
                                ' Type 4 is added only when the row's D126 date is after the
                                ' constant and the passport's D105 date is before it. Rows that
                                ' fall on the constant itself match neither comparison.
                                If sDReal > "20180414" And sDPS < "20180414" Then

                                    ' Keeps the list comma-separated. An empty tip becomes "4",
                                    ' and an existing tip such as "1,2" becomes "1,2,4".
                                    msTip(I) = msTip(I) & IIf(msTip(I).Trim.Length > 0, ",4", "4")
                                End If
                            End If
                            '********************

                            sTip = String.Format(" tip=""{0}""", msTip(I))
                        End If


                        sT8 = ""

                        ' The tip text is placed between the len marker and the closing bracket of
                        ' the Rec tag. It is therefore part of the opening tag when the Rec is
                        ' passed to InsertLenBlock_P364_PS_XML.
                        sT8 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&""" & sTip & ">" & vbNewLine & _
                        "<D123>" & msD123(I) & "</D123>" & vbNewLine & _
                        "<D124>" & msD124(I) & "</D124>" & vbNewLine & _
                        "<D125>" & msD125(I) & "</D125>" & vbNewLine & _
                        "<D126>" & msD126(I) & "</D126>" & vbNewLine & _
                        "</Rec>"

                        '*** InsertLenBlock_P364 ***
                        sT8 = InsertLenBlock_P364_PS_XML(sT8) & vbNewLine
                        sT9 &= sT8
                    Next

                    sT9 = "<Table5 len=""&&&"" nRec=""" & UBound(msD123).ToString & """>" & vbNewLine & _
                          sT9 & _
                          "</Table5>"
                    '*** InsertLenBlock_P364 ***
                    sT9 = InsertLenBlock_P364_PS_XML(sT9)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT


            sИ8_0 = ""
            ' Pasport0 is a single plain element with no len marker, so it is not passed through
            ' InsertLenBlock_P364_PS_XML.
            sИ8_0 = "<Pasport0>" & sF_Pasport0 & "</Pasport0>"

            sИ8_L = ""

            '*** 31.01.2022
            '*** Признаки ***
            sИ8_L = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine & _
                  "<D127>" & sD127 & "</D127>" & vbNewLine & _
                  "<D128>" & sD128 & "</D128>" & vbNewLine & _
                  "<D129>" & sD129 & "</D129>" & vbNewLine & _
                  "<D130>" & sD130 & "</D130>" & vbNewLine & _
                  "<D131>" & sD131 & "</D131>" & vbNewLine & _
                  "</Rec>"

            '*** InsertLenBlock_P364 ***
            sИ8_L = InsertLenBlock_P364_PS_XML(sИ8_L) & vbNewLine
            sИ8_L = "<Table6 len=""&&&"" nRec=""1"">" & vbNewLine & _
                        sИ8_L & _
                  "</Table6>"
            sИ8_L = InsertLenBlock_P364_PS_XML(sИ8_L)

            '*** 31.01.2022
            sИ9 = ""
            sИ9 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine & _
                          "<D132>" & sD132 & "</D132>" & vbNewLine & _
                          "<D133>" & sD133 & "</D133>" & vbNewLine & _
                   "</Rec>"

            '*** InsertLenBlock_P364 ***
            sИ9 = InsertLenBlock_P364_PS_XML(sИ9) & vbNewLine
            sИ9 = "<Table7 len=""&&&"" nRec=""1"">" & vbNewLine & _
                  sИ9 & _
                  "</Table7>"
            '*** InsertLenBlock_P364 ***
            sИ9 = InsertLenBlock_P364_PS_XML(sИ9)
            '******************


            '*** 31.01.2022
            sNA1 = ""
            ' GR11 and GR12 are written as plain elements, not rows, in R1 between Table7 and
            ' Table8.
            sNA1 = "<GR11>" & sGR11 & "</GR11>" & vbNewLine & _
                   "<GR12>" & sGR12 & "</GR12>"


            '*** Условия возврата средств ***
            sИ10 = ""
            sИ11 = ""

            ' Repayment-schedule rows: -4 gives an empty Table8 and -16 aborts with -700. Any
            ' other non-zero code leaves sИ11 empty and continues.
            iRead = ReadGrafVozvrInfo_138I_XML(intRESIDENT_ID, intPS_ID, msD134, msD135, msD136, msD137, msD138, msD139, msD140, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -700
                Case -4
                    sИ11 = "<Table8 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table8>"
                    sИ11 = InsertLenBlock_P364_PS_XML(sИ11)
                Case 0

                    For I As Integer = 0 To UBound(msD134) - 1

                        sИ10 = ""

                        sИ10 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                        "<D134>" & msD134(I) & "</D134>" & vbNewLine & _
                        "<D135>" & msD135(I) & "</D135>" & vbNewLine & _
                        "<D136>" & msD136(I) & "</D136>" & vbNewLine & _
                        "<D137>" & msD137(I) & "</D137>" & vbNewLine & _
                        "<D138>" & msD138(I) & "</D138>" & vbNewLine & _
                        "<D139>" & msD139(I) & "</D139>" & vbNewLine & _
                        "<D140>" & msD140(I) & "</D140>" & vbNewLine & _
                        "</Rec>"

                        ' Each Rec is processed before it is appended to sИ11. Table8 is processed
                        ' once more after wrapping, as for the other tables.
                        sИ10 = InsertLenBlock_P364_PS_XML(sИ10) & vbNewLine
                        sИ11 &= sИ10
                    Next

                    sИ11 = "<Table8 len=""&&&"" nRec=""" & UBound(msD134).ToString & """>" & vbNewLine & _
                          sИ11 & _
                          "</Table8>"
                    '*** InsertLenBlock_P364 ***
                    sИ11 = InsertLenBlock_P364_PS_XML(sИ11)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
            '*******************************************************************************************************************

            '*** 31.01.2022

            sF41 = "<Invest>" & sF_VID_VO & "</Invest>"
            ' Invest and Sum come straight from ReadInfoFromUK and are written as plain elements,
            ' not rows.
            sF42 = "<Sum>" & sF_VO_In_Rub & "</Sum>"


            '*************************
            sИ12 = ""
            sИ13 = ""

            ' Loan rows: -4 gives an empty Table9 and -16 aborts with -800.
            iRead = ReadZaimInfo_138I_XML(intRESIDENT_ID, intPS_ID, msD141, msD142, msD143, msD144, msD145, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -800
                Case -4
                    sИ13 = "<Table9 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table9>"
                    sИ13 = InsertLenBlock_P364_PS_XML(sИ13)
                Case 0
                    '***
                    For I As Integer = 0 To UBound(msD141) - 1
                        sИ12 = ""
                        sИ12 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"">" & vbNewLine & _
                        "<D141>" & msD141(I) & "</D141>" & vbNewLine & _
                        "<D142>" & msD142(I) & "</D142>" & vbNewLine & _
                        "<D143>" & msD143(I) & "</D143>" & vbNewLine & _
                        "<D144>" & msD144(I) & "</D144>" & vbNewLine & _
                        "<D145>" & msD145(I) & "</D145>" & vbNewLine & _
                        "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sИ12 = InsertLenBlock_P364_PS_XML(sИ12) & vbNewLine
                        sИ13 &= sИ12
                    Next
                    '*** InsertLenBlock_P364 ***
                    sИ13 = "<Table9 len=""&&&"" nRec=""" & UBound(msD141).ToString & """>" & vbNewLine & _
                          sИ13 & _
                          "</Table9>"
                    '*** InsertLenBlock_P364 ***
                    sИ13 = InsertLenBlock_P364_PS_XML(sИ13)
            End Select
            ' Razdel8 is written in one of two forms. When all fifteen values are blank after
            ' Trim, an empty Razdel8 is written. Otherwise one Rec with those values is written.
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
            '***

            sF91 = ""

            '*** 01.03.2018:   ***

            If sPriznak_L.Trim.Length = 0 And
                sD700_RESIDENT_N.Trim.Length = 0 And
                sD701_SUBJECT_N.Trim.Length = 0 And
                sD702_RAJON_REG_N.Trim.Length = 0 And
                sD703_GOROD_N.Trim.Length = 0 And
                sD704_NPUNKT_N.Trim.Length = 0 And
                sD705_ULICA_N.Trim.Length = 0 And
                sD706_DOM_N.Trim.Length = 0 And
                sD707_KORPUS_N.Trim.Length = 0 And
                sD708_OFIS_N.Trim.Length = 0 And
                sD709_NUM_REG_N.Trim.Length = 0 And
                sD710_DATA_REG_N.Trim.Length = 0 And
                sD711_INN_N.Trim.Length = 0 And
                sD712_NUM_DOC_N.Trim.Length = 0 And
                sD713_DAT_DOC_N.Trim.Length = 0 Then

                ' The blank test includes sPriznak_L even for acts before low11, whose Rec form
                ' omits it. For such acts a non-blank Priznak_L alone still produces a Rec full of
                ' empty elements.
                sF91 = "<Razdel8>" & vbNewLine & _
                       "</Razdel8>"

            Else


                '*** 31.01.2022
                If low >= LowType.low11 Then
                    ' From low11 onward the Razdel8 Rec starts with Priznak_L. The rest of the
                    ' element list and its order are the same in both forms.
                    sF91 = "<Rec len=""&&&"">" & vbNewLine & _
                           "<Priznak_L>" & sPriznak_L & "</Priznak_L>" & vbNewLine & _
                           "<ResidentN>" & sD700_RESIDENT_N & "</ResidentN>" & vbNewLine & _
                           "<SubjectN>" & sD701_SUBJECT_N & "</SubjectN>" & vbNewLine & _
                           "<RajonN>" & sD702_RAJON_REG_N & "</RajonN>" & vbNewLine & _
                           "<GorodN>" & sD703_GOROD_N & "</GorodN>" & vbNewLine & _
                           "<NPunktN>" & sD704_NPUNKT_N & "</NPunktN>" & vbNewLine & _
                           "<UlicaN>" & sD705_ULICA_N & "</UlicaN>" & vbNewLine & _
                           "<DomN>" & sD706_DOM_N & "</DomN>" & vbNewLine & _
                           "<KorpusN>" & sD707_KORPUS_N & "</KorpusN>" & vbNewLine & _
                           "<OfisN>" & sD708_OFIS_N & "</OfisN>" & vbNewLine & _
                           "<RegNumN>" & sD709_NUM_REG_N & "</RegNumN>" & vbNewLine & _
                           "<RegDateN>" & sD710_DATA_REG_N & "</RegDateN>" & vbNewLine & _
                           "<InnN>" & sD711_INN_N & "</InnN>" & vbNewLine & _
                           "<DocNum>" & sD712_NUM_DOC_N & "</DocNum>" & vbNewLine & _
                           "<DocDate>" & sD713_DAT_DOC_N & "</DocDate>" & vbNewLine & _
                           "</Rec>"
                Else
                    sF91 = "<Rec len=""&&&"">" & vbNewLine & _
                           "<ResidentN>" & sD700_RESIDENT_N & "</ResidentN>" & vbNewLine & _
                           "<SubjectN>" & sD701_SUBJECT_N & "</SubjectN>" & vbNewLine & _
                           "<RajonN>" & sD702_RAJON_REG_N & "</RajonN>" & vbNewLine & _
                           "<GorodN>" & sD703_GOROD_N & "</GorodN>" & vbNewLine & _
                           "<NPunktN>" & sD704_NPUNKT_N & "</NPunktN>" & vbNewLine & _
                           "<UlicaN>" & sD705_ULICA_N & "</UlicaN>" & vbNewLine & _
                           "<DomN>" & sD706_DOM_N & "</DomN>" & vbNewLine & _
                           "<KorpusN>" & sD707_KORPUS_N & "</KorpusN>" & vbNewLine & _
                           "<OfisN>" & sD708_OFIS_N & "</OfisN>" & vbNewLine & _
                           "<RegNumN>" & sD709_NUM_REG_N & "</RegNumN>" & vbNewLine & _
                           "<RegDateN>" & sD710_DATA_REG_N & "</RegDateN>" & vbNewLine & _
                           "<InnN>" & sD711_INN_N & "</InnN>" & vbNewLine & _
                           "<DocNum>" & sD712_NUM_DOC_N & "</DocNum>" & vbNewLine & _
                           "<DocDate>" & sD713_DAT_DOC_N & "</DocDate>" & vbNewLine & _
                           "</Rec>"
                End If
                '*** InsertLenBlock_P364 ***
                sF91 = InsertLenBlock_P364_PS_XML(sF91) & vbNewLine
                ' Only the non-empty form goes through InsertLenBlock_P364_PS_XML. The Razdel8
                ' wrapper itself carries no len marker and is not processed.
                sF91 = "<Razdel8>" & vbNewLine & _
                        sF91 & _
                       "</Razdel8>"
            End If

            '***  02.06.2022: ***
            sF_PS_ZaimObesp = "<KBPr1>" & sF_KBPR1 & "</KBPr1>" & vbNewLine & _
                              "<KBDate1>" & sF_DTDOC & "</KBDate1>"


            '*** 31.01.2022 !!! ADD ***
            sИ14 = ""
            sИ15 = ""
            ' Payment rows feed R2. Besides the D2xx columns, the reader returns per-row regn0 and
            ' date attributes, two values used to build D210, and a value compared with D205 for
            ' D214.
            iRead = ReadOplataKRInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, msD201, msD202, msD203, msD204, msD205, msD206, msD207, msD208, msD209, msF20, msDop_F20, msD211, msD298, msRegn0_Opl, msDate_Opl, sMsgUser, msD213, msNPL_NomCred)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -900
                Case -4
                    sИ15 = "<Table10 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table10>"
                    sИ15 = InsertLenBlock_P364_PS_XML(sИ15)

                Case 0

                    ' sF01 is shared by the payment and PD tables. It must be cleared before each
                    ' loop, or rows from the earlier table would leak into the later one.
                    sF01.Clear()

                    Dim sDat As String
                    Dim sF20_V As String   '*** 11.04.2019 ***
                    Dim sF_NPL_NomCred As String
                    For I As Integer = 0 To UBound(msD201) - 1
                        ' Same dd.MM.yyyy to yyyyMMdd reordering as above, applied to the payment
                        ' date D202. It is compared with sBaseDateEqual to choose the D210 format.
                        sDat = msD202(I).Substring(6, 4) & msD202(I).Substring(3, 2) & msD202(I).Substring(0, 2)


                        '*** 11.04.2019 ***
                        sF20_V = ""
                        ' D210 stays empty when msF20 is empty. Otherwise: if the payment date is
                        ' on or after the base date, only the extra value is used. If it is
                        ' earlier and the extra value is present, the result is "main(extra)". If
                        ' it is earlier and the extra value is absent, only the main value is
                        ' used. For example, "A" with "B" before the base date gives "A(B)".
                        If msF20(I) <> "" Then
                            If sDat >= sBaseDateEqual Then
                                sF20_V = msDop_F20(I)
                            ElseIf msDop_F20(I) <> "" Then  '*** 06.02.2012
                                sF20_V = msF20(I) & "(" & msDop_F20(I) & ")"
                            Else  '*** 17.09.2014 ***
                                sF20_V = msF20(I)
                            End If
                        End If


                        sF_NPL_NomCred = ""
                        ' D214 is filled only when the reader's value is non-empty and differs
                        ' from D205. An equal value is written as an empty D214 instead of
                        ' repeating D205.
                        If msNPL_NomCred(I) <> "" Then
                            If msNPL_NomCred(I) <> msD205(I) Then
                                sF_NPL_NomCred = msNPL_NomCred(I)
                            Else
                                sF_NPL_NomCred = ""
                            End If
                        End If
                        '****************

                        sИ14 = ""

                        ' Unlike the R1 tables, payment rows carry date and regn0 attributes taken
                        ' from the reader's per-row arrays.
                        sИ14 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"" date=""" & msDate_Opl(I) & """ regn0=""" & msRegn0_Opl(I) & """>" & vbNewLine & _
                                    "<D201>" & msD201(I) & "</D201>" & vbNewLine & _
                                    "<D202>" & msD202(I) & "</D202>" & vbNewLine & _
                                    "<D203>" & msD203(I) & "</D203>" & vbNewLine & _
                                    "<D204>" & msD204(I) & "</D204>" & vbNewLine & _
                                    "<D205>" & msD205(I) & "</D205>" & vbNewLine & _
                                    "<D206>" & msD206(I) & "</D206>" & vbNewLine & _
                                    "<D207>" & msD207(I) & "</D207>" & vbNewLine & _
                                    "<D208>" & msD208(I) & "</D208>" & vbNewLine & _
                                    "<D209>" & msD209(I) & "</D209>" & vbNewLine & _
                                    "<D210>" & sF20_V & "</D210>" & vbNewLine & _
                                    "<D211>" & msD211(I) & "</D211>" & vbNewLine & _
                                    "<D213>" & msD213(I) & "</D213>" & vbNewLine & _
                                    "<D214>" & sF_NPL_NomCred & "</D214>" & vbNewLine & _
                                    "<D298>" & msD298(I) & "</D298>" & vbNewLine & _
                               "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sИ14 = InsertLenBlock_P364_PS_XML(sИ14) & vbNewLine
                        sF01.Append(sИ14)
                    Next

                    ' nRec is UBound(msD201), matching the rows written from 0 to UBound-1.
                    sИ15 = "<Table10 len=""&&&"" nRec=""" & UBound(msD201).ToString & """>" & vbNewLine & _
                          sF01.ToString & _
                          "</Table10>"

                    '*** InsertLenBlock_P364 ***
                    sИ15 = InsertLenBlock_P364_PS_XML(sИ15)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT

            '*** 31.01.2022

            sИ16 = ""
            sИ17 = ""


            ' The PD reader also receives the passport number. -4 gives an empty Table11 and -16
            ' aborts with -1000.
            iRead = ReadPD_KR_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, msD301, msD302, msD303, msD304, msD305, msD306, msD307, msD308, msD309, msD398, msRegn0_PD, msDate_PD, sMsgUser, Nothing)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -1000
                Case -4
                    sИ17 = "<Table11 len=""&&&"" nRec=""0"">" & vbNewLine & _
                          "</Table11>"
                    sИ17 = InsertLenBlock_P364_PS_XML(sИ17)

                Case 0

                    ' Clears the rows left from Table10 before PD rows are appended to the same
                    ' builder.
                    sF01.Clear()

                    For I As Integer = 0 To UBound(msD301) - 1

                        sИ16 = ""


                        sИ16 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"" date=""" & msDate_PD(I) & """ regn0=""" & msRegn0_PD(I) & """>" & vbNewLine & _
                                    "<D301>" & msD301(I) & "</D301>" & vbNewLine & _
                                    "<D302>" & msD302(I) & "</D302>" & vbNewLine & _
                                    "<D303>" & msD303(I) & "</D303>" & vbNewLine & _
                                    "<D304>" & msD304(I) & "</D304>" & vbNewLine & _
                                    "<D305>" & msD305(I) & "</D305>" & vbNewLine & _
                                    "<D306>" & msD306(I) & "</D306>" & vbNewLine & _
                                    "<D307>" & msD307(I) & "</D307>" & vbNewLine & _
                                    "<D308>" & msD308(I) & "</D308>" & vbNewLine & _
                                    "<D309>" & msD309(I) & "</D309>" & vbNewLine & _
                                    "<D398>" & msD398(I) & "</D398>" & vbNewLine & _
                               "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sИ16 = InsertLenBlock_P364_PS_XML(sИ16) & vbNewLine
                        sF01.Append(sИ16)
                    Next

                    sИ17 = "<Table11 len=""&&&"" nRec=""" & UBound(msD301).ToString & """>" & vbNewLine & _
                          sF01.ToString & _
                          "</Table11>"

                    '*** InsertLenBlock_P364 ***
                    sИ17 = InsertLenBlock_P364_PS_XML(sИ17)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
            '******************


            '*** 31.01.2022
            '*** Задолженность ***
            sZ1 = ""
            sZ1_N = ""

            ' Debt rows are required: -4 aborts with -4000 and -16 with -4010.
            iRead = ReadZadolInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, msZ2_0, msZ2_1, msZ2_2, msZ2_3, msZ2_4, msZ2_5, sMsgUser)
            Select Case iRead
                Case -16 : Make_XML_VBK_KREDIT_181I = -4010
                Case -4 : Make_XML_VBK_KREDIT_181I = -4000

                Case 0

                    ' When no transfer row supplied a date, the debt date falls back to sD_CALC if
                    ' that is non-empty, or else to dateCreate in dd.MM.yyyy form. Either value is
                    ' passed through Common.ChangeSepDate.
                    If sF_DATA.Length = 0 Then

                        sF_DATA = Common.ChangeSepDate(CStr(IIf(sD_CALC.Length > 0, sD_CALC, Format(dateCreate, "dd.MM.yyyy"))))
                    End If

                    For I As Integer = 0 To UBound(msZ2_0) - 1

                        sZ1 = ""

                        ' Every debt row gets the same date, taken from sF_DATA, and the bank's
                        ' own registration number as regn0. sF_DATA is also written as D401, so
                        ' attribute and element always agree.
                        sZ1 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"" date=""" & sF_DATA & """ regn0=""" & gBankRegNumber & """>" & vbNewLine & _
                        "<D401>" & sF_DATA & "</D401>" & vbNewLine & _
                        "<D402>" & msZ2_0(I) & "</D402>" & vbNewLine & _
                        "<D403>" & msZ2_1(I) & "</D403>" & vbNewLine & _
                        "<D404>" & msZ2_2(I) & "</D404>" & vbNewLine & _
                        "<D405>" & msZ2_3(I) & "</D405>" & vbNewLine & _
                        "<D406>" & msZ2_4(I) & "</D406>" & vbNewLine & _
                        "<D407>" & msZ2_5(I) & "</D407>" & vbNewLine & _
                        "</Rec>"
                        '*** InsertLenBlock_P364 ***
                        sZ1 = InsertLenBlock_P364_PS_XML(sZ1) & vbNewLine
                        sZ1_N &= sZ1
                    Next

                    sZ1_N = "<Table12 len=""&&&"" nRec=""" & UBound(msZ2_0).ToString & """>" & vbNewLine & _
                          sZ1_N & _
                          "</Table12>"

                    '*** InsertLenBlock_P364 ***
                    sZ1_N = InsertLenBlock_P364_PS_XML(sZ1_N)

            End Select
            If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT


            ' The R5 section is built only for the isCanada case. It holds Table13 and Table14
            ' from the two V readers. When isCanada is false, sR5 stays empty and TBODY gets a
            ' blank line where R5 would go.
            If isCanada Then
                sF21 = ""
                sF22 = ""

                ' -4 gives an empty Table13 and -16 aborts with -5000. Rows carry their own date
                ' and regn0 like the payment rows.
                iRead = ReadVBK_V_I_Info_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, msD501, msD502, msD503, msD504, msD505, msD506, msD507, msD508, msRegn0_V1, msDate_V1, sMsgUser)
                Select Case iRead
                    Case -16 : Make_XML_VBK_KREDIT_181I = -5000
                    Case -4
                        sF22 = "<Table13 len=""&&&"" nRec=""0"">" & vbNewLine & _
                               "</Table13>"
                        sF22 = InsertLenBlock_P364_PS_XML(sF22)
                    Case 0

                        For I As Integer = 0 To UBound(msD501) - 1

                            sF21 = ""
                            sF21 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"" date=""" & msDate_V1(I) & """ regn0=""" & msRegn0_V1(I) & """>" & vbNewLine & _
                            "<D501>" & msD501(I) & "</D501>" & vbNewLine & _
                            "<D502>" & msD502(I) & "</D502>" & vbNewLine & _
                            "<D503>" & msD503(I) & "</D503>" & vbNewLine & _
                            "<D504>" & msD504(I) & "</D504>" & vbNewLine & _
                            "<D505>" & msD505(I) & "</D505>" & vbNewLine & _
                            "<D506>" & msD506(I) & "</D506>" & vbNewLine & _
                            "<D507>" & msD507(I) & "</D507>" & vbNewLine & _
                            "<D508>" & msD508(I) & "</D508>" & vbNewLine & _
                            "</Rec>"

                            '*** InsertLenBlock_P364 ***
                            sF21 = InsertLenBlock_P364_PS_XML(sF21) & vbNewLine
                            sF22 &= sF21
                        Next

                        sF22 = "<Table13 len=""&&&"" nRec=""" & UBound(msD501).ToString & """>" & vbNewLine & _
                          sF22 & _
                          "</Table13>"

                        '*** InsertLenBlock_P364 ***
                        sF22 = InsertLenBlock_P364_PS_XML(sF22)

                End Select
                If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT

                '*** II ***
                sF17 = ""
                sF18 = ""

                ' Second part of R5: -4 gives an empty Table14 and -16 aborts with -6000.
                iRead = ReadVBK_V_II_Info_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, msD521, msD522, msD523, msD524, msD525, msD526, msD527, msD528, msRegn0_V2, msDate_V2, sMsgUser)
                Select Case iRead
                    Case -16 : Make_XML_VBK_KREDIT_181I = -6000
                    Case -4
                        sF18 = "<Table14 len=""&&&"" nRec=""0"">" & vbNewLine & _
                               "</Table14>"
                        sF18 = InsertLenBlock_P364_PS_XML(sF18)
                    Case 0

                        For I As Integer = 0 To UBound(msD521) - 1
                            sF17 = ""
                            sF17 = "<Rec RecID=""" & (I + 1).ToString & """ len=""&&&"" date=""" & msDate_V2(I) & """ regn0=""" & msRegn0_V2(I) & """>" & vbNewLine & _
                             "<D521>" & msD521(I) & "</D521>" & vbNewLine & _
                             "<D522>" & msD522(I) & "</D522>" & vbNewLine & _
                             "<D523>" & msD523(I) & "</D523>" & vbNewLine & _
                             "<D524>" & msD524(I) & "</D524>" & vbNewLine & _
                             "<D525>" & msD525(I) & "</D525>" & vbNewLine & _
                             "<D526>" & msD526(I) & "</D526>" & vbNewLine & _
                             "<D527>" & msD527(I) & "</D527>" & vbNewLine & _
                             "<D528>" & msD528(I) & "</D528>" & vbNewLine & _
                             "</Rec>"
                            '*** InsertLenBlock_P364 ***
                            sF17 = InsertLenBlock_P364_PS_XML(sF17) & vbNewLine
                            sF18 &= sF17
                        Next
                        sF18 = "<Table14 len=""&&&"" nRec=""" & UBound(msD521).ToString & """>" & vbNewLine & _
                              sF18 & _
                              "</Table14>"
                        '*** InsertLenBlock_P364 ***
                        sF18 = InsertLenBlock_P364_PS_XML(sF18)

                End Select
                If Make_XML_VBK_KREDIT_181I <> 0 Then GoTo PROCESS_EXIT
                '*******************************************************************************************************************

                sR5 = "<R5>" & vbNewLine & _
                        sF22 & vbNewLine & _
                        sF18 & vbNewLine & _
                       "</R5>"
            End If

            '*** ЗАГОЛОВОК ФАЙЛА -  THEADER
            sTHEADER = "<THEADER len=""&&&"" date=""" & Common.ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) & """ time=""" & Format(dateCreate, "HH:mm:ss") & """ regn=""" & gBankRegNumber & _
                """ file=""VBK" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"">" & vbNewLine & _
                "<RepType>" & sКодФормы_TAG & "</RepType>" & vbNewLine & _
                "<Bank>" & sS_NName & "</Bank>" & vbNewLine & _
                "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine & _
                "<Date>" & sДатаПаспортаСделки & "</Date>" & vbNewLine & _
                "</THEADER>"

            ' THEADER is written only after every section has been read. Its file attribute is
            ' built by taking passport characters at indexes 0–7, 9–12, 14–17, 19 and 21, plus
            ' bank number characters at 0–3 and 5–8, and joining the pieces with underscores.
            ' strN_PS needs at least 22 characters and gBankRegNumber at least 9.
            sTHEADER = InsertLenBlock_P364_PS_XML(sTHEADER) & vbNewLine
            Print(FileNumber, sTHEADER)

            '*** ТЕЛО ФАЙЛА - TBODY  *****************************************************************************
            sTBODY = "<TBODY len=""&&&"" nTabl=""" & sCodeCanada & """>" & vbNewLine & _
                     "<R1>" & vbNewLine & _
                      sT0 & vbNewLine & _
                      sT2 & vbNewLine & _
                      sT3 & vbNewLine & _
                      sT5 & vbNewLine & _
                      sT7 & vbNewLine & _
                      sT9 & vbNewLine & _
                      sИ8_0 & vbNewLine & _
                      sИ8_L & vbNewLine & _
                      sИ9 & vbNewLine & _
                      sNA1 & vbNewLine & _
                      sИ11 & vbNewLine & _
                      sF41 & vbNewLine & _
                      sF42 & vbNewLine & _
                      sИ13 & vbNewLine & _
                      sF91 & vbNewLine & _
                      sF_PS_ZaimObesp & vbNewLine & _
                      "</R1>" & vbNewLine & _
                      "<R2>" & vbNewLine & _
                       sИ15 & vbNewLine & _
                      "</R2>" & vbNewLine & _
                      "<R3>" & vbNewLine & _
                       sИ17 & vbNewLine & _
                      "</R3>" & vbNewLine & _
                      "<R4>" & vbNewLine & _
                       sZ1_N & vbNewLine & _
                      "</R4>" & vbNewLine & _
                       sR5 & vbNewLine & _
                "</TBODY>"
            ' TBODY wraps R1 to R4 and the optional R5. It is processed last, after all its tables
            ' have already been through InsertLenBlock_P364_PS_XML.
            sTBODY = InsertLenBlock_P364_PS_XML(sTBODY) & vbNewLine
            Print(FileNumber, sTBODY)

            ' The closing TRANSPORT tag is printed without a len marker and without processing.
            Print(FileNumber, "</TRANSPORT>" & vbNewLine)

        Catch eg As Exception
            ' Any exception while reading or building returns -10, shows the message, and removes
            ' the partial file.
            Make_XML_VBK_KREDIT_181I = -10

            MsgBox("Ошибка формирования файла" & vbNewLine & strFilePathName & vbNewLine & vbNewLine & eg.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(strFilePathName, FileNumber)
            Exit Function

        End Try


        Try
            ' The file is closed first so that all printed text is flushed. It is then read back
            ' whole, converted from the system default code page to 1251, and rewritten in place.
            FileClose(FileNumber)
            System.IO.File.WriteAllBytes(strFilePathName, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(strFilePathName)))
        Catch eg As Exception
            '***
            Make_XML_VBK_KREDIT_181I = -8

            ' A failed close or conversion returns -8 and leaves the file on disk.
            MsgBox("Ошибка закрытия файла" & vbNewLine & strFilePathName & vbNewLine & vbNewLine & eg.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function

        End Try

        ' Reached only when every section and the re-encoding succeeded.
        Make_XML_VBK_KREDIT_181I = 0
        Exit Function


' Reached only through GoTo with a non-zero result already set. FileCloseKill releases FileNumber
' and deletes the incomplete file, and the function returns that code.
PROCESS_EXIT:       '*** 14.02.2018

        '*** FileCloseKill ***
        FileCloseKill(strFilePathName, FileNumber)


    End Function

#End Region

#End Region

#End Region


End Module
