' Writes one XML report file for a passport number as a TRANSPORT document with a THEADER block
' and a TBODY split into sections R1 to R5. Steps run in a fixed order: number the payments first,
' then recreate the output file, then read and format every table, and only then write the header
' and body. Each Read…_138I_XML helper returns a status code that either aborts to one cleanup
' label with a stage-specific negative code, yields an empty table, or fills parallel string
' arrays that become Rec elements. The LowType value chosen from the creation date turns optional
' attributes, elements and whole tables on or off. After the text file is closed it is re-encoded
' to code page 1251 and stamped with the file date.
Imports BCCAS.Constant
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports BCCAS.Data
Imports System.IO


Imports CrystalDecisions.Shared

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource.ReportDocument
Imports Microsoft.VisualBasic.FileSystem
Partial Module VK

#Region "ФОРМИРОВАНИЕ ФАЙЛА ВБК - ТРЕБОВАНИЯ ЦБ РФ"

    ''' <summary>
    ''' Returns 0 on success or a negative code that names the failing stage: -2000 numbering, -4
    ''' opening, -8 closing or re-encoding, -10 a bad LowType or an exception while building, and
    ''' -1xx to -10xx for the table being read. The same -10 is used for two different failures, so
    ''' callers cannot tell them apart by the code alone. On a non-empty sD_CALC the readers get
    ''' that value, fixpl attributes are suppressed, and the saldo date can fall back to it.
    ''' </summary>
    Public Function Make_VBK_XML_KONTRAKT_138I(strN_PS As String, intRESIDENT_ID As Integer, intPS_ID As Integer,
                                            sPathToFile As String, sNameFile As String, dateCreate As Date,
                                            Optional low As LowType = LowType.None, Optional sD_CALC As String = "") As Integer
        ' Every exit path sets this before returning. Zero is assigned again explicitly on the
        ' success path.
        Dim nRetCode As Integer = 0
        ' LowType values are compared with >= further down, so the rules depend on the enum's
        ' declared order. A later act must sort above an earlier one for its features to switch
        ' on.
        If low = LowType.None Then low = GetVKLowType(dateCreate.Date)
        ' The check runs again after the lookup because GetVKLowType can also yield None. In that
        ' case nothing has been opened or written yet, so the function returns without cleanup.
        If low = LowType.None Then
            nRetCode = -10
            BCCAS.Message.Error("Ошибка создания файла" & vbNewLine & sPathToFile & "\" & sNameFile & vbNewLine & vbNewLine & "Недопустимый нормативный акт: " & CStr(low), "")
            Return nRetCode
        End If
        Dim intFile_num As Integer
        Dim sFullFile As String
        Dim nRet As Integer
        Dim sTHEADER As String
        Dim sTBODY As String

        Dim sTable1_Rec As String = ""
        Dim sTable2_Rec As String = ""
        Dim sTable2 As String = ""
        Dim sTable3 As String = ""
        Dim sTable4_Rec As String = ""
        Dim sTable4 As String = ""
        Dim sTable5_Rec As String = ""
        Dim sTable5 As String = ""
        Dim sTable5_0 As String = ""
        Dim sTable5_1 As String = ""
        Dim sTable5_2 As String = ""
        Dim sTable6_Rec As String = ""
        Dim sTable6 As String = ""
        Dim sTable7_Rec As String = ""
        Dim sTable7 As String = ""
        Dim sTable71_Rec As String = ""
        Dim sTable71 As String = ""
        Dim sTable8_Rec As String = ""
        Dim sTable8 As String = ""
        Dim sTable9_Rec As String = ""
        Dim sTable9 As String = ""
        Dim sTable10_Rec As String = ""
        Dim sTable10 As String = ""
        Dim sBankName As String = ""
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
        Dim sINN As String = ""
        Dim sMSG1 As String = ""
        ' These arrays start with a single slot and are handed to the readers. The loops below
        ' read only indices 0 to UBound-1 and use UBound as nRec. The last slot is therefore never
        ' written to the file. With UBound 3, RecID 1 to 3 come from indices 0 to 2.
        Dim sD101(0) As String
        Dim sD102(0) As String
        Dim sD103(0) As String
        Dim sDate As String = ""
        Dim sD104 As String = ""
        Dim sD105 As String = ""
        Dim sD106 As String = ""
        Dim sD107 As String = ""
        Dim sD108 As String = ""
        Dim sD109 As String = ""
        Dim sD110(0) As String
        Dim sD111(0) As String
        Dim sD112(0) As String
        Dim sD113(0) As String
        Dim sD114(0) As String
        Dim sD115(0) As String
        Dim sD116(0) As String
        Dim sD117(0) As String
        Dim sD118(0) As String
        Dim sD_MOD_TIP(0) As String

        ' These values come from the contract reader together with D104 to D109. They are used
        ' later for Pasport0, Table5, Prk95/PeriodPl and the THEADER Bank and Date, so they remain
        ' empty if that read does not return 0.
        Dim sPasport0 As String = ""
        Dim sPasport1 As String = ""
        Dim sPasport2 As String = ""
        Dim sPasport3 As String = ""
        Dim sPasport4 As String = ""
        Dim sD131 As String = ""
        Dim sD132 As String = ""
        Dim sD133 As String = ""
        Dim sD134 As String = ""
        Dim sPrk95 As String = ""
        Dim sPeriodPl As String = ""

        ' Parallel arrays for the payments table: index ii in each array belongs to the same
        ' payment. D2091 and D2111 are not written as their own elements; they are only folded
        ' into D209 and D211.
        Dim sD201(0) As String
        Dim sD202(0) As String
        Dim sD203(0) As String
        Dim sD204(0) As String
        Dim sD205(0) As String
        Dim sD206(0) As String
        Dim sD207(0) As String
        Dim sD208(0) As String
        Dim sD2091(0) As String
        Dim sD209(0) As String
        Dim sD210(0) As String
        Dim sD211(0) As String
        Dim sD2111(0) As String
        Dim sD212(0) As String
        Dim sD298(0) As String
        Dim sOPL_REGN0(0) As String
        Dim sOPL_DATE(0) As String
        Dim sOPL_FIXPL(0) As String

        Dim sD301(0) As String
        Dim sD302(0) As String
        Dim sD303(0) As String
        Dim sD304(0) As String
        Dim sD305(0) As String
        Dim sD306(0) As String
        Dim sD307(0) As String
        Dim sD308(0) As String
        Dim sD309(0) As String
        Dim sD310(0) As String
        Dim sD311(0) As String
        Dim sD312(0) As String
        Dim sD398(0) As String
        Dim sD3981(0) As String
        Dim sD3982(0) As String
        ' The REGN0, DATE and PD_TIP buffers are shared by the reads for Table7, Table71, Table8
        ' and Table9. Each read overwrites them, so every table must be formatted right after its
        ' own read and before the next one.
        Dim sD_REGN0(0) As String
        Dim sD_DATE(0) As String
        Dim sD_PD_TIP(0) As String
        Dim sD341(0) As String
        Dim sD342(0) As String
        Dim sD343(0) As String
        Dim sD344(0) As String
        Dim sD345(0) As String
        Dim sD346(0) As String
        Dim sD347(0) As String
        Dim sD348(0) As String
        Dim sD349(0) As String
        Dim sD350(0) As String
        Dim sD351(0) As String
        Dim sD352(0) As String
        Dim sD397(0) As String
        Dim sD401(0) As String
        Dim sD402(0) As String
        Dim sD403(0) As String
        Dim sD404(0) As String
        Dim sD405(0) As String
        Dim sD406(0) As String
        Dim sD407(0) As String
        Dim sD408(0) As String
        Dim sD421(0) As String
        Dim sD422(0) As String
        Dim sD423(0) As String
        Dim sD424(0) As String
        Dim sD425(0) As String
        Dim sD426(0) As String
        Dim sD427(0) As String
        Dim sD428(0) As String
        Dim sD429(0) As String
        ' Holds the D113 value of the last transfer record. Table10 uses it as its date when it is
        ' non-empty.
        Dim dPerevod_DATE As String = ""
        Dim sD502(0) As String
        Dim sD503(0) As String
        Dim sD504(0) As String
        Dim sD505(0) As String
        Dim sD506(0) As String
        Dim sD507(0) As String
        Dim sD508(0) As String
        Dim sD509(0) As String

        ' Payment numbering must succeed before the file is touched. A failure here returns before
        ' any file exists, so no cleanup is needed.
        If OPLATA_SET_NPP_VBK(intRESIDENT_ID, intPS_ID) = False Then
            nRetCode = -2000
            MsgBox("Ошибка при проставлении номеров по порядку в ВБК для Платежей.", vbExclamation, "Сообщение об ошибке")
            Return nRetCode
        End If

        ' Any existing file of the same name is deleted first. A failed delete, such as a missing
        ' file, is ignored, and a real problem surfaces when FileOpen runs.
        sFullFile = sPathToFile & "\" & sNameFile
        Try
            Kill(sFullFile)
        Catch ex As Exception
        End Try
        ' FreeFile supplies the handle used by every Print call below and by both cleanup paths.
        intFile_num = FreeFile()
        Try
            FileOpen(intFile_num, sFullFile, OpenMode.Output)
        Catch ex As Exception
            nRetCode = -4
            MsgBox("Ошибка создания и открытия файла" & vbNewLine & sFullFile & vbNewLine & vbNewLine & ex.Message, vbExclamation, "Сообщение об ошибке")
            Return nRetCode
        End Try
        Try
            ' The declaration names windows-1251, but the text is printed in the default encoding.
            ' The byte conversion after FileClose makes the file match this declaration.
            Print(intFile_num, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbNewLine)
            Print(intFile_num, "<?xml-stylesheet type=""text/xsl"" href=""vbk_ei3.xsl""?>" & vbNewLine)
            ' The root element is opened here and closed only after TBODY. Any exit in between
            ' leaves an unfinished document, which is why every error path goes through
            ' FileCloseKill.
            Print(intFile_num, "<TRANSPORT verspo=""" & gASVKB_FullName & """>" & vbNewLine)

            sTable1_Rec = ""
            'Таблица: General:
            nRet = ReadResidentInfoFromPS(intRESIDENT_ID, intPS_ID, sResident, sSubject, sRajon, sGorod, sNPunkt, sUlica, sDom, sKorpus, sOfis, sRegNum, sRegDate, sINN, sMSG1)
            ' Each reader's status maps to its own return code. A status other than -16, -4 or 0
            ' falls through and leaves this block empty without aborting.
            If nRet = -16 Then
                nRetCode = -110
                GoTo Err_
            ElseIf nRet = -4 Then
                'Ошибка чтения из базы
                nRetCode = -100
                GoTo Err_
            ElseIf nRet = 0 Then
                ' RegDate is added only from UKAZ_5034U_from_2023 onward. Without the Table or Rec
                ' wrapper, this block is the plain list of R1 elements at the head of the body.
                sTable1_Rec = "<Resident>" & sResident & "</Resident>" & vbNewLine &
                              "<Subject>" & sSubject & "</Subject>" & vbNewLine &
                              "<Rajon>" & sRajon & "</Rajon>" & vbNewLine &
                              "<Gorod>" & sGorod & "</Gorod>" & vbNewLine &
                              "<NPunkt>" & sNPunkt & "</NPunkt>" & vbNewLine &
                              "<Ulica>" & sUlica & "</Ulica>" & vbNewLine &
                              "<Dom>" & sDom & "</Dom>" & vbNewLine &
                              "<Korpus>" & sKorpus & "</Korpus>" & vbNewLine &
                              "<Ofis>" & sOfis & "</Ofis>" & vbNewLine &
                              "<RegNum>" & sRegNum & "</RegNum>" & vbNewLine &
                              If(low >= LowType.UKAZ_5034U_from_2023, "<RegDate>" & sRegDate & "</RegDate>" & vbNewLine, "") &
                              "<Inn>" & sINN & "</Inn>"
            End If

            'Таблица: Organization:
            sTable2_Rec = ""
            sTable2 = ""
            ' The organization data becomes the Table1 element of the file, one Rec for each
            ' partner.
            nRet = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD101, sD102, sD103, sMSG1)

            If nRet = -16 Then
                nRetCode = -210
                GoTo Err_
            ElseIf nRet = -4 Then
                nRetCode = -200
                GoTo Err_
            ElseIf nRet = 0 Then
                ' The loop ends at UBound-1, matching the nRec="UBound" written on the wrapper.
                ' With an array whose UBound is 0, the loop body is skipped and an empty Table1
                ' with nRec="0" is produced.
                For ii = 0 To UBound(sD101) - 1
                    sTable2_Rec = ""
                    sTable2_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"">" & vbNewLine _
                                  & "<D101>" & sD101(ii) & "</D101>" & vbNewLine _
                                  & "<D102>" & sD102(ii) & "</D102>" & vbNewLine _
                                  & "<D103>" & sD103(ii) & "</D103>" & vbNewLine _
                                  & "</Rec>"
                    ' Each record goes through InsertLenBlock_P364_PS_XML on its own, before it is
                    ' concatenated. The wrapper is passed afterwards, so every nesting level gets
                    ' a separate call for its own len="&&&" marker.
                    sTable2_Rec = InsertLenBlock_P364_PS_XML(sTable2_Rec) & vbNewLine
                    sTable2 = sTable2 & sTable2_Rec
                Next
                sTable2 = "<Table1 len=""&&&"" nRec=""" & UBound(sD101).ToString & """>" & vbNewLine _
                          & sTable2 _
                          & "</Table1>"
                ' The wrapper call comes only after the wrapper text has been assembled around the
                ' already-processed records.
                sTable2 = InsertLenBlock_P364_PS_XML(sTable2)
            End If

            'таблица  Business operations
            sTable3 = ""
            ' Besides D104 to D109, this one call fills the passport, bank, date, Table5 and
            ' Prk95/PeriodPl values used later. It has four failure codes instead of two.
            nRet = ReadKontraktInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD104, sD105, sD106, sD107, sD108, sD109, sPasport0, sPasport1, sPasport2, sPasport3, sPasport4, sDate, sBankName, sD131, sD132, sD133, sD134, sPrk95, sPeriodPl, sMSG1)

            If nRet = -8 Then
                nRetCode = -310
                GoTo Err_
            ElseIf nRet = -16 Then
                nRetCode = -320
                GoTo Err_
            ElseIf nRet = -32 Then
                nRetCode = -330
                GoTo Err_
            ElseIf nRet = -4 Then
                nRetCode = -300
                GoTo Err_
            ElseIf nRet = 0 Then
                ' The contract always produces exactly one record, so both RecID and nRec are
                ' fixed at 1.
                sTable3 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine _
                              & "<D104>" & sD104 & "</D104>" & vbNewLine _
                              & "<D105>" & sD105 & "</D105>" & vbNewLine _
                              & "<D106>" & sD106 & "</D106>" & vbNewLine _
                              & "<D107>" & sD107 & "</D107>" & vbNewLine _
                              & "<D108>" & sD108 & "</D108>" & vbNewLine _
                              & "<D109>" & sD109 & "</D109>" & vbNewLine _
                              & "</Rec>"
                sTable3 = InsertLenBlock_P364_PS_XML(sTable3) & vbNewLine
                sTable3 = "<Table2 len=""&&&"" nRec=""1"">" & vbNewLine &
                          sTable3 &
                          "</Table2>"
                sTable3 = InsertLenBlock_P364_PS_XML(sTable3)
            End If

            'таблица  Переводы
            sTable4_Rec = ""
            sTable4 = ""
            ' Transfers are written as Table3. sD_CALC is forwarded to the reader with the
            ' resident and passport ids.
            nRet = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD110, sD111, sD112, sD113, sD114, sMSG1)

            If nRet = -16 Then
                nRetCode = -410
                GoTo Err_
            ElseIf nRet = -4 Then
                nRetCode = -400
                GoTo Err_
            ElseIf nRet = 0 Then
                For ii = 0 To UBound(sD110) - 1
                    sTable4_Rec = ""
                    sTable4_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"">" & vbNewLine _
                                  & "<D110>" & sD110(ii) & "</D110>" & vbNewLine _
                                  & "<D111>" & sD111(ii) & "</D111>" & vbNewLine _
                                  & "<D112>" & sD112(ii) & "</D112>" & vbNewLine _
                                  & "<D113>" & sD113(ii) & "</D113>" & vbNewLine _
                                  & "<D114>" & sD114(ii) & "</D114>" & vbNewLine _
                                  & "</Rec>"
                    sTable4_Rec = InsertLenBlock_P364_PS_XML(sTable4_Rec) & vbNewLine
                    sTable4 = sTable4 & sTable4_Rec
                Next
                sTable4 = "<Table3 len=""&&&"" nRec=""" & UBound(sD110).ToString & """>" & vbNewLine _
                          & sTable4 _
                          & "</Table3>"
                sTable4 = InsertLenBlock_P364_PS_XML(sTable4)
                ' The value is taken from the last record actually written, at index UBound-1. If
                ' the array holds no records, the index is -1, and the exception goes to the outer
                ' Catch.
                dPerevod_DATE = sD113(UBound(sD113) - 1)
            End If

            'таблица  Доп-ия соглашения
            sTable5_Rec = ""
            sTable5 = ""

            ' From this table on, a -4 status does not abort the whole export. Instead it yields
            ' an empty table with nRec="0".
            nRet = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD115, sD116, sD117, sD118, sD_MOD_TIP, sMSG1)

            If nRet = -16 Then
                nRetCode = -500
                GoTo Err_
            ElseIf nRet = -4 Then
                ' The empty table still passes through InsertLenBlock_P364_PS_XML, so its
                ' structure matches the non-empty case.
                sTable5 = "<Table4 len=""&&&"" nRec=""0"">" & vbNewLine _
                          & "</Table4>"
                sTable5 = InsertLenBlock_P364_PS_XML(sTable5)
            ElseIf nRet = 0 Then

                For ii = 0 To UBound(sD115) - 1
                    'заполнить атрибут tip  = 1 – единовременное увеличение суммы Общих обязательств, 2 – увеличение в рамках невозобновляемой кредитной линии, 3 – увеличение в рамках возобновляемой кредитной линии, 0 – в остальных случаях
                    'заполнять с 01.10.2013г.
                    Dim LowAttribute As String = ""
                    ' The tip attribute needs two things: UKAZ_3260U_from_2014 or later, and a
                    ' D116 date on or after 01.10.2013. Both dates are compared in the form
                    ' returned by Common.FormatDateForEqual. Since And does not short-circuit,
                    ' D116 is formatted even when the law type already fails.
                    If low >= LowType.UKAZ_3260U_from_2014 And Common.FormatDateForEqual(sD116(ii)) >= Common.FormatDateForEqual("01.10.2013") Then
                        LowAttribute = String.Format(" tip=""{0}""", sD_MOD_TIP(ii))
                    End If
                    sTable5_Rec = ""
                    ' LowAttribute is either empty or starts with a space. It sits directly after
                    ' the len attribute and before the closing bracket.
                    sTable5_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&""" &
                      LowAttribute &
      ">" & vbNewLine _
      & "<D115>" & sD115(ii) & "</D115>" & vbNewLine _
      & "<D116>" & sD116(ii) & "</D116>" & vbNewLine _
      & "<D117>" & sD117(ii) & "</D117>" & vbNewLine _
      & "<D118>" & sD118(ii) & "</D118>" & vbNewLine _
      & "</Rec>"
                    sTable5_Rec = InsertLenBlock_P364_PS_XML(sTable5_Rec) & vbNewLine
                    sTable5 = sTable5 & sTable5_Rec
                Next
                sTable5 = "<Table4 len=""&&&"" nRec=""" & UBound(sD115).ToString & """>" & vbNewLine _
                          & sTable5 _
                          & "</Table4>"
                sTable5 = InsertLenBlock_P364_PS_XML(sTable5)
            End If

            'таблица Pasport0
            sTable5_0 = ""
            ' Pasport0 is written as a bare element with no len marker, unlike the tables.
            sTable5_0 = "<Pasport0>" & sPasport0 & "</Pasport0>"

            'таблица Table5
            sTable5_1 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine _
                          & "<D131>" & sD131 & "</D131>" & vbNewLine _
                          & "<D132>" & sD132 & "</D132>" & vbNewLine _
                          & "<D133>" & sD133 & "</D133>" & vbNewLine _
                          & "<D134>" & sD134 & "</D134>" & vbNewLine _
                          & "</Rec>"
            sTable5_1 = InsertLenBlock_P364_PS_XML(sTable5_1) & vbNewLine
            ' Table5 always has exactly one record, built from the D131 to D134 values filled by
            ' the contract reader.
            sTable5_1 = "<Table5 len=""&&&"" nRec=""1"">" & vbNewLine _
                      & sTable5_1 _
                      & "</Table5>"
            sTable5_1 = InsertLenBlock_P364_PS_XML(sTable5_1)
            ' Prk95 and PeriodPl follow Table5 as plain elements inside R1.
            sTable5_2 = "<Prk95>" & sPrk95 & "</Prk95>" & vbNewLine _
                      & "<PeriodPl>" & sPeriodPl & "</PeriodPl>"

            'Таблица  Обычные оплаты
            sTable6_Rec = ""
            sTable6 = ""
            ' Payments become Table6 in section R2. Each Rec also carries the date and regn0
            ' attributes from their own parallel arrays.
            nRet = ReadOplataInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD201, sD202, sD203, sD204, sD205, sD206, sD207, sD208, sD2091, sD209, sD210, sD211, sD2111, sD212, sD298, sOPL_REGN0, sOPL_DATE, sOPL_FIXPL, sMSG1)
            If nRet = -16 Then
                nRetCode = -600
                GoTo Err_
            ElseIf nRet = -4 Then
                sTable6 = "<Table6 len=""&&&"" nRec=""0"">" & vbNewLine _
                                  & "</Table6>"
                sTable6 = InsertLenBlock_P364_PS_XML(sTable6)
            ElseIf nRet = 0 Then
                For ii = 0 To UBound(sD201) - 1
                    Dim sFixpl As String = ""
                    ' fixpl is written only when no sD_CALC was given and the record has a value
                    ' for it.
                    If sD_CALC = "" And sOPL_FIXPL(ii) <> "" Then
                        sFixpl = String.Format(" fixpl=""{0}""", sOPL_FIXPL(ii))
                    End If
                    ' From UKAZ_5025U_from_2023 onward, a non-empty D2091 is placed before D209
                    ' with a semicolon. With D2091 "A" and D209 "B", the element holds "A;B".
                    Dim sTip As String = sD209(ii)
                    If low >= LowType.UKAZ_5025U_from_2023 Then
                        If sD2091(ii) <> "" Then sTip = sD2091(ii) & ";" & sTip
                    End If
                    ' Under the same law-type rule, a non-empty D2111 is appended in parentheses.
                    ' With D211 "C" and D2111 "D", the element holds "C(D)".
                    Dim sD211Text As String = sD211(ii)
                    If low >= LowType.UKAZ_5025U_from_2023 And sD2111(ii) <> "" Then
                        sD211Text = String.Format("{0}({1})", sD211(ii), sD2111(ii))
                    End If
                    sTable6_Rec = ""
                    sTable6_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & sOPL_DATE(ii) & """ regn0=""" & sOPL_REGN0(ii) & """" _
                                  & sFixpl & ">" & vbNewLine _
                                  & "<D201>" & sD201(ii) & "</D201>" & vbNewLine _
                                  & "<D202>" & sD202(ii) & "</D202>" & vbNewLine _
                                  & "<D203>" & sD203(ii) & "</D203>" & vbNewLine _
                                  & "<D204>" & sD204(ii) & "</D204>" & vbNewLine _
                                  & "<D205>" & sD205(ii) & "</D205>" & vbNewLine _
                                  & "<D206>" & sD206(ii) & "</D206>" & vbNewLine _
                                  & "<D207>" & sD207(ii) & "</D207>" & vbNewLine _
                                  & "<D208>" & sD208(ii) & "</D208>" & vbNewLine _
                                  & "<D209>" & sTip & "</D209>" & vbNewLine _
                                  & "<D210>" & sD210(ii) & "</D210>" & vbNewLine _
                                  & "<D211>" & sD211Text & "</D211>" & vbNewLine _
                                  & "<D212>" & sD212(ii) & "</D212>" & vbNewLine _
                                  & "<D298>" & sD298(ii) & "</D298>" & vbNewLine _
                                  & "</Rec>"
                    sTable6_Rec = InsertLenBlock_P364_PS_XML(sTable6_Rec) & vbNewLine
                    sTable6 = sTable6 & sTable6_Rec
                Next
                sTable6 = "<Table6 len=""&&&"" nRec=""" & UBound(sD201).ToString & """>" & vbNewLine _
                          & sTable6 _
                          & "</Table6>"
                sTable6 = InsertLenBlock_P364_PS_XML(sTable6)

            End If

            sTable7_Rec = ""
            sTable7 = ""

            ' The same reader is called with a type argument: the quoted text '1' from
            ' UKAZ_3260U_from_2014 onward, otherwise the text NULL. D3981 and D3982 are filled but
            ' not written.
            If low >= LowType.UKAZ_3260U_from_2014 Then
                nRet = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, "'1'", sD_CALC, sD301, sD302, sD303, sD304, sD305, sD306, sD307, sD308, sD309, sD310, sD311, sD312, sD398, sD3981, sD3982, sD_REGN0, sD_DATE, sD_PD_TIP, sMSG1)
            Else
                nRet = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, "NULL", sD_CALC, sD301, sD302, sD303, sD304, sD305, sD306, sD307, sD308, sD309, sD310, sD311, sD312, sD398, sD3981, sD3982, sD_REGN0, sD_DATE, sD_PD_TIP, sMSG1)
            End If
            ' A -4 status gives an empty Table7. Only -16 aborts, with code -700.
            If nRet = -16 Then
                nRetCode = -700
                GoTo Err_
            ElseIf nRet = -4 Then
                sTable7 = "<Table7 len=""&&&"" nRec=""0"">" & vbNewLine _
                                  & "</Table7>"
                sTable7 = InsertLenBlock_P364_PS_XML(sTable7)
            ElseIf nRet = 0 Then
                ' Table7 records carry a tip attribute from sD_PD_TIP. The Table71 records below
                ' do not.
                For ii = 0 To UBound(sD301) - 1
                    sTable7_Rec = ""
                    sTable7_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & sD_DATE(ii) & """ regn0=""" & sD_REGN0(ii) & """ tip=""" & sD_PD_TIP(ii) & """>" & vbNewLine _
                                  & "<D301>" & sD301(ii) & "</D301>" & vbNewLine _
                                  & "<D302>" & sD302(ii) & "</D302>" & vbNewLine _
                                  & "<D303>" & sD303(ii) & "</D303>" & vbNewLine _
                                  & "<D304>" & sD304(ii) & "</D304>" & vbNewLine _
                                  & "<D305>" & sD305(ii) & "</D305>" & vbNewLine _
                                  & "<D306>" & sD306(ii) & "</D306>" & vbNewLine _
                                  & "<D307>" & sD307(ii) & "</D307>" & vbNewLine _
                                  & "<D308>" & sD308(ii) & "</D308>" & vbNewLine _
                                  & "<D309>" & sD309(ii) & "</D309>" & vbNewLine _
                                  & "<D310>" & sD310(ii) & "</D310>" & vbNewLine _
                                  & "<D311>" & sD311(ii) & "</D311>" & vbNewLine _
                                  & "<D312>" & sD312(ii) & "</D312>" & vbNewLine _
                                  & "<D398>" & sD398(ii) & "</D398>" & vbNewLine _
                                  & "</Rec>"
                    sTable7_Rec = InsertLenBlock_P364_PS_XML(sTable7_Rec) & vbNewLine
                    sTable7 = sTable7 & sTable7_Rec
                Next
                sTable7 = "<Table7 len=""&&&"" nRec=""" & UBound(sD301).ToString & """>" & vbNewLine _
                          & sTable7 _
                          & "</Table7>"
                sTable7 = InsertLenBlock_P364_PS_XML(sTable7)
            End If

            'Таблица:  = Прямые инвестиции
            sTable71_Rec = ""
            sTable71 = ""
            ' Table71 exists only from UKAZ_3260U_from_2014 onward and uses type '2'. For earlier
            ' law types sTable71 stays empty and nothing is written inside R3 for it.
            If low >= LowType.UKAZ_3260U_from_2014 Then
                nRet = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, "'2'", sD_CALC, sD341, sD342, sD343, sD344, sD345, sD346, sD347, sD348, sD349, sD350, sD351, sD352, sD397, sD3981, sD3982, sD_REGN0, sD_DATE, sD_PD_TIP, sMSG1)
                If nRet = -16 Then
                    nRetCode = -701
                    GoTo Err_
                ElseIf nRet = -4 Then
                    sTable71 = "<Table71 len=""&&&"" nRec=""0"">" & vbNewLine _
                                  & "</Table71>"
                    sTable71 = InsertLenBlock_P364_PS_XML(sTable71)
                ElseIf nRet = 0 Then
                    For ii = 0 To UBound(sD341) - 1
                        sTable71_Rec = ""
                        ' sD_DATE and sD_REGN0 now hold the values from the '2' read, replacing
                        ' those used by Table7.
                        sTable71_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & sD_DATE(ii) & """ regn0=""" & sD_REGN0(ii) & """>" & vbNewLine _
                                      & "<D341>" & sD341(ii) & "</D341>" & vbNewLine _
                                      & "<D342>" & sD342(ii) & "</D342>" & vbNewLine _
                                      & "<D343>" & sD343(ii) & "</D343>" & vbNewLine _
                                      & "<D344>" & sD344(ii) & "</D344>" & vbNewLine _
                                      & "<D345>" & sD345(ii) & "</D345>" & vbNewLine _
                                      & "<D346>" & sD346(ii) & "</D346>" & vbNewLine _
                                      & "<D347>" & sD347(ii) & "</D347>" & vbNewLine _
                                      & "<D348>" & sD348(ii) & "</D348>" & vbNewLine _
                                      & "<D349>" & sD349(ii) & "</D349>" & vbNewLine _
                                      & "<D350>" & sD350(ii) & "</D350>" & vbNewLine _
                                      & "<D351>" & sD351(ii) & "</D351>" & vbNewLine _
                                      & "<D352>" & sD352(ii) & "</D352>" & vbNewLine _
                                      & "<D397>" & sD397(ii) & "</D397>" & vbNewLine _
                                      & "</Rec>"
                        sTable71_Rec = InsertLenBlock_P364_PS_XML(sTable71_Rec) & vbNewLine
                        sTable71 = sTable71 & sTable71_Rec
                    Next
                    sTable71 = "<Table71 len=""&&&"" nRec=""" & UBound(sD341).ToString & """>" & vbNewLine _
                          & sTable71 _
                          & "</Table71>"
                    sTable71 = InsertLenBlock_P364_PS_XML(sTable71)
                End If
            End If

            'Таблица:  = Эмиссионные ценные бумаги
            sTable8_Rec = ""
            sTable8 = ""
            ' Table8 is filled from the same shared date and regn0 buffers, so the read must come
            ' after Table71 is finished.
            nRet = ReadVBK_IV_I_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, sD401, sD402, sD403, sD404, sD405, sD406, sD407, sD408, sD_REGN0, sD_DATE, sMSG1)
            If nRet = -16 Then
                nRetCode = -800
                GoTo Err_
            ElseIf nRet = -4 Then
                sTable8 = "<Table8 len=""&&&"" nRec=""0"">" & vbNewLine _
                                  & "</Table8>"
                sTable8 = InsertLenBlock_P364_PS_XML(sTable8)
            ElseIf nRet = 0 Then
                For ii = 0 To UBound(sD401) - 1
                    sTable8_Rec = ""
                    sTable8_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & sD_DATE(ii) & """ regn0=""" & sD_REGN0(ii) & """>" & vbNewLine _
                                  & "<D401>" & sD401(ii) & "</D401>" & vbNewLine _
                                  & "<D402>" & sD402(ii) & "</D402>" & vbNewLine _
                                  & "<D403>" & sD403(ii) & "</D403>" & vbNewLine _
                                  & "<D404>" & sD404(ii) & "</D404>" & vbNewLine _
                                  & "<D405>" & sD405(ii) & "</D405>" & vbNewLine _
                                  & "<D406>" & sD406(ii) & "</D406>" & vbNewLine _
                                  & "<D407>" & sD407(ii) & "</D407>" & vbNewLine _
                                  & "<D408>" & sD408(ii) & "</D408>" & vbNewLine _
                                  & "</Rec>"
                    sTable8_Rec = InsertLenBlock_P364_PS_XML(sTable8_Rec) & vbNewLine
                    sTable8 = sTable8 & sTable8_Rec
                Next
                sTable8 = "<Table8 len=""&&&"" nRec=""" & UBound(sD401).ToString & """>" & vbNewLine _
                          & sTable8 _
                          & "</Table8>"
                sTable8 = InsertLenBlock_P364_PS_XML(sTable8)
            End If

            'Таблица: Долговые ценные бумаги
            sTable9_Rec = ""
            sTable9 = ""

            ' Table9 is the last table read into the shared date and regn0 buffers, and it
            ' completes section R4 together with Table8.
            nRet = ReadVBK_IV_II_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, sD421, sD422, sD423, sD424, sD425, sD426, sD427, sD428, sD429, sD_REGN0, sD_DATE, sMSG1)
            If nRet = -16 Then
                nRetCode = -900
                GoTo Err_
            ElseIf nRet = -4 Then
                sTable9 = "<Table9 len=""&&&"" nRec=""0"">" & vbNewLine _
                                  & "</Table9>"
                sTable9 = InsertLenBlock_P364_PS_XML(sTable9)
            ElseIf nRet = 0 Then
                For ii = 0 To UBound(sD421) - 1
                    sTable9_Rec = ""
                    sTable9_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & sD_DATE(ii) & """ regn0=""" & sD_REGN0(ii) & """>" & vbNewLine _
                                  & "<D421>" & sD421(ii) & "</D421>" & vbNewLine _
                                  & "<D422>" & sD422(ii) & "</D422>" & vbNewLine _
                                  & "<D423>" & sD423(ii) & "</D423>" & vbNewLine _
                                  & "<D424>" & sD424(ii) & "</D424>" & vbNewLine _
                                  & "<D425>" & sD425(ii) & "</D425>" & vbNewLine _
                                  & "<D426>" & sD426(ii) & "</D426>" & vbNewLine _
                                  & "<D427>" & sD427(ii) & "</D427>" & vbNewLine _
                                  & "<D428>" & sD428(ii) & "</D428>" & vbNewLine _
                                  & "<D429>" & sD429(ii) & "</D429>" & vbNewLine _
                                  & "</Rec>"
                    sTable9_Rec = InsertLenBlock_P364_PS_XML(sTable9_Rec) & vbNewLine
                    sTable9 = sTable9 & sTable9_Rec
                Next
                sTable9 = "<Table9 len=""&&&"" nRec=""" & UBound(sD421).ToString & """>" & vbNewLine _
                          & sTable9 _
                          & "</Table9>"
                sTable9 = InsertLenBlock_P364_PS_XML(sTable9)
            End If

            'Таблица:  = суммы сальдо
            sTable10_Rec = ""
            sTable10 = ""

            ' Unlike Tables 4 to 9, a -4 status here aborts the export with -1000 instead of
            ' writing an empty table.
            nRet = ReadSaldoInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, sD502, sD503, sD504, sD505, sD506, sD507, sD508, sD509, sMSG1)
            If nRet = -16 Then
                nRetCode = -1010
                GoTo Err_
            ElseIf nRet = -4 Then
                'Ошибка чтения из базы
                nRetCode = -1000
                GoTo Err_
            ElseIf nRet = 0 Then
                ' If no transfer date was taken from Table3, the date falls back to sD_CALC when
                ' given, else to dateCreate as dd.MM.yyyy. Either value then passes through
                ' Common.ChangeSepDate.
                If dPerevod_DATE.Length = 0 Then
                    dPerevod_DATE = Common.ChangeSepDate(CStr(IIf(sD_CALC.Length > 0, sD_CALC, Format(dateCreate, "dd.MM.yyyy"))))
                End If

                For ii = 0 To UBound(sD502) - 1
                    sTable10_Rec = ""
                    ' Every saldo record shares the same date, both in its attribute and in D501,
                    ' and uses the bank's own registration number as regn0.
                    sTable10_Rec = "<Rec RecID=""" & (ii + 1).ToString & """ len=""&&&"" date=""" & dPerevod_DATE & """ regn0=""" & gBankRegNumber & """>" & vbNewLine _
                                  & "<D501>" & dPerevod_DATE & "</D501>" & vbNewLine _
                                  & "<D502>" & sD502(ii) & "</D502>" & vbNewLine _
                                  & "<D503>" & sD503(ii) & "</D503>" & vbNewLine _
                                  & "<D504>" & sD504(ii) & "</D504>" & vbNewLine _
                                  & "<D505>" & sD505(ii) & "</D505>" & vbNewLine _
                                  & "<D506>" & sD506(ii) & "</D506>" & vbNewLine _
                                  & "<D507>" & sD507(ii) & "</D507>" & vbNewLine _
                                  & "<D508>" & sD508(ii) & "</D508>" & vbNewLine _
                                  & "<D509>" & sD509(ii) & "</D509>" & vbNewLine _
                                  & "</Rec>"
                    sTable10_Rec = InsertLenBlock_P364_PS_XML(sTable10_Rec) & vbNewLine
                    sTable10 = sTable10 & sTable10_Rec
                Next
                sTable10 = "<Table10 len=""&&&"" nRec=""" & UBound(sD502).ToString & """>" & vbNewLine _
                          & sTable10 _
                          & "</Table10>"
                sTable10 = InsertLenBlock_P364_PS_XML(sTable10)
            End If

            ' The file attribute is cut from fixed positions. strN_PS supplies characters 0–7,
            ' 9–12, 14–17, 19 and 21, and gBankRegNumber supplies 0–3 and 5–8, so the two strings
            ' need at least 22 and 9 characters. For "AAAAAAAA-BBBB-CCCC-D-E" the name begins
            ' "VBKAAAAAAAA_BBBB_CCCC_D_E_". Shorter strings throw into the Catch below, giving
            ' -10.
            sTHEADER = "<THEADER len=""&&&"" date=""" & Common.ChangeSepDate(Format$(dateCreate, "dd.MM.yyyy")) & """ time=""" & Format$(dateCreate, "HH:mm:ss") & """ regn=""" & gBankRegNumber & """ file=""VBK" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"">" & vbNewLine _
      & "<RepType>vbk_ei3</RepType>" & vbNewLine _
      & "<Bank>" & sBankName & "</Bank>" & vbNewLine _
      & "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine _
      & "<Date>" & sDate & "</Date>" & vbNewLine _
      & "</THEADER>"
            ' The header is printed before TBODY is built. A later failure therefore leaves a
            ' partial file, which the Catch removes through FileCloseKill.
            sTHEADER = InsertLenBlock_P364_PS_XML(sTHEADER) & vbNewLine
            Print(intFile_num, sTHEADER)
            ' sTable71 is the only table joined without a following vbNewLine. The line break is
            ' added here only when the table exists, so no blank line is left before </R3>
            ' otherwise.
            If low >= LowType.UKAZ_3260U_from_2014 Then sTable71 = sTable71 & vbNewLine
            ' nTabl is fixed at 10 whether or not Table71 is present.
            sTBODY = "<TBODY len=""&&&"" nTabl=""10"">" & vbNewLine _
      & "<R1>" & vbNewLine _
          & sTable1_Rec & vbNewLine _
          & sTable2 & vbNewLine _
          & sTable3 & vbNewLine _
          & sTable4 & vbNewLine _
          & sTable5 & vbNewLine _
          & sTable5_0 & vbNewLine _
          & sTable5_1 & vbNewLine _
          & sTable5_2 & vbNewLine _
      & "</R1>" & vbNewLine _
      & "<R2>" & vbNewLine _
          & sTable6 & vbNewLine _
      & "</R2>" & vbNewLine _
      & "<R3>" & vbNewLine _
          & sTable7 & vbNewLine _
          & sTable71 _
      & "</R3>" & vbNewLine _
      & "<R4>" & vbNewLine _
          & sTable8 & vbNewLine _
          & sTable9 & vbNewLine _
      & "</R4>" & vbNewLine _
      & "<R5>" & vbNewLine _
          & sTable10 & vbNewLine _
      & "</R5>" & vbNewLine _
      & "</TBODY>"

            ' The whole body gets one final InsertLenBlock_P364_PS_XML call for its own len
            ' marker, after all inner tables have already been processed.
            sTBODY = InsertLenBlock_P364_PS_XML(sTBODY) & vbNewLine
            Print(intFile_num, sTBODY)

            Print(intFile_num, "</TRANSPORT>" & vbNewLine)
        Catch ex As Exception
            ' Any exception thrown while building the file, including out-of-range indexes and
            ' Substring failures, ends up here. The handle and the path are then passed to
            ' FileCloseKill.
            nRetCode = -10
            MsgBox("Ошибка формирования файла" & vbNewLine & sFullFile & vbNewLine & vbNewLine & ex.Message, vbExclamation, "Сообщение об ошибке")
            FileCloseKill(sFullFile, intFile_num)
            Return nRetCode
        End Try
        Try
            ' The file must be closed before it is read back as bytes for re-encoding.
            FileClose(intFile_num)
            ' The whole file is read, converted from Encoding.Default to code page 1251 and
            ' written back over itself. This makes the bytes match the encoding named in the XML
            ' declaration.
            System.IO.File.WriteAllBytes(sFullFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sFullFile)))
            ' The creation time is set to dateCreate, the same moment written into the THEADER
            ' date and time.
            System.IO.File.SetCreationTime(sFullFile, dateCreate)
        Catch ex As Exception
            nRetCode = -8
            MsgBox("Ошибка закрытия файла" & vbNewLine & sFullFile & vbNewLine & vbNewLine & ex.Message, vbExclamation, "Сообщение об ошибке")
            Return nRetCode
        End Try

        nRetCode = 0
        Return nRetCode
' All GoTo Err_ jumps arrive here with nRetCode already set. FileCloseKill handles the open handle
' and the partly written file, then that code is returned.
Err_:
        FileCloseKill(sFullFile, intFile_num)
        Return nRetCode
    End Function

#End Region
End Module
