' Builds one XML transport file for the record given by intRESIDENT_ID and intPS_ID, writes it to
' sPathToFile\sNameFile, and returns 0 on success or a negative code on failure.
' Make_XML_VBK_KONTRAKT_181I_6663U calls a chain of reader functions in a fixed order. It turns
' each result set into Rec elements wrapped in a Table or Razdel element, and passes each finished
' fragment through InsertLenBlock_P364_PS_XML while its len="&&&" placeholder is still in it.
' THEADER and TBODY are printed only after the readers are done. A failing reader sets the return
' code and jumps to a label that closes and deletes the partial file. After a normal close, the
' file's bytes are converted to code page 1251.
Imports ELSANOR.constant
Imports ELSANOR.Common
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.IO
Imports ClosedXML.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Reflection

Partial Module VK

    ''' <summary>
    ''' The optional parameters change the output. When low is None, it is derived from dateCreate.
    ''' sD_CALC is handed to most readers, and when it is non-empty it also supplies the Table10
    ''' date. intNPP greater than zero switches the report type and adds the U172 info elements to
    ''' the header.
    ''' </summary>
    Public Function Make_XML_VBK_KONTRAKT_181I_6663U(ByVal strN_PS As String, _
                                         ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, _
                                         ByVal sPathToFile As String, ByVal sNameFile As String, _
                                         ByVal dateCreate As Date, _
                                         Optional low As LowType = LowType.None, _
                                         Optional ByVal sD_CALC As String = "", Optional intNPP As Integer = 0) As Integer

        ' When the caller gives no LowType, constant.GetVKLowType chooses one from the calendar
        ' date of dateCreate, with the time part dropped.
        If low = LowType.None Then
            low = constant.GetVKLowType(dateCreate.Date)
        End If

        ' This check runs before any file is deleted or opened. If no LowType can be found, the
        ' function returns -10 and the target path is left as it was.
        If low = LowType.None Then
            Make_XML_VBK_KONTRAKT_181I_6663U = -10
            BCCAS.Message.Error("Ошибка создания файла" & vbCrLf & sPathToFile & "\" & sNameFile & vbCrLf & vbCrLf & "Недопустимый нормативный акт: " & low, "")
            Exit Function
        End If

        Dim iFF As Integer
        Dim strFile As String
        Dim resERR As Integer, i As Integer
        ' These yyyyMMdd strings are compared with ordinary string comparison. That ordering is
        ' correct only when the other side of the comparison is also an 8-digit yyyyMMdd string.
        Dim dData_20180301 As String = "20180301"
        Dim dData_20200101 As String = "20200101"
        Dim strTHeader As String, strTbody8 As String
        Dim strT0 As String = ""
        Dim strTBody1 As String = ""
        Dim strTbodyT1 As String = ""
        Dim t1 As String = ""
        Dim t2 As String = ""
        Dim t3 As String = ""
        Dim t4 As String = ""
        Dim t5 As String = ""
        Dim t6 As String = ""
        Dim t7 As String = ""
        Dim t11 As String = ""
        Dim t55 As String = ""
        Dim t66 As String = ""
        Dim t99 As String = ""
        Dim t999 As String = ""
        Dim tZZ As String = ""
        Dim tyy As String = ""
        Dim strTbody61 As String = ""
        Dim strTbody6666 As String = ""
        Dim strTbodyK62 As String = ""
        Dim strTbody6K6K As String = ""
        Dim t001 As String = ""
        Dim t002 As String = ""
        Dim d593 As String = ""
        Dim t102 As String = ""
        Dim t201 As String = ""
        Dim t8 As String = ""
        Dim t9 As String = ""
        Dim resident As String = "", subject As String = "", rajon As String = ""
        Dim gorod As String = ""
        Dim nas_punkt As String = ""
        Dim ulica As String = "", dom As String = "", korpus As String = "", ofis As String = "", reg_num As String = ""
        Dim reg_date As String = ""
        Dim inn As String = ""
        Dim ver As String = ""
        ' This one StringBuilder collects the records for Table6, Table7 and Table71 in turn. It
        ' is cleared before each of those loops, so the order of the three sections must stay as
        ' it is.
        Dim Razdel1 As New Text.StringBuilder
        ' These arrays, and the other (0) arrays below, start with one slot. The loops further
        ' down get their record counts from each array's upper bound after the matching reader
        ' call.
        Dim d101(0) As String, d102(0) As String, d103(0) As String, f103(0) As String
        Dim d592 As String = ""
        Dim d104_ As String = ""
        Dim d105_ As String = ""
        Dim d106_ As String = ""
        Dim d107 As String = ""
        Dim d108 As String = ""
        Dim d109 As String = ""
        Dim d110(0) As String, d111(0) As String, d112(0) As String, d113(0) As String, d114(0) As String
        Dim d115(0) As String, d116(0) As String, d117(0) As String, d118(0) As String, d_tip(0) As String
        Dim d591 As String = ""
        Dim priznak As String = "", resident_s As String = "", subject_s As String = "", rajon_s As String = ""
        Dim gorod_s As String = ""
        Dim nas_punkt_s As String = ""
        Dim ulica_s As String = "", dom_s As String = "", korpus_s As String = "", ofis_s As String = "", reg_num_s As String = ""
        Dim reg_date_s As String = ""
        Dim inn_s As String = "", doc_num As String = "", doc_date As String = "", code_country As String = "", prk_95 As String = ""
        Dim period As String = ""
        Dim d119(0) As String, d120(0) As String, d121(0) As String, d122(0) As String
        Dim kb_pr1 As String = "", kb_date1 As String = ""
        Dim d201(0) As String, d202(0) As String, d203(0) As String, f203(0) As String
        Dim d204(0) As String, f204(0) As String, d205(0) As String, d206(0) As String
        Dim d207(0) As String, d208(0) As String, d209_1(0) As String, d209_2(0) As String
        Dim d210(0) As String, d211_1(0) As String, d211_2(0) As String, d212(0) As String
        Dim f212(0) As String, f213(0) As String, f214(0) As String, d213(0) As String
        Dim F04088(0) As String, d298(0) As String, regn0_R2(0) As String, date_R2(0) As String
        Dim fixpl_R2(0) As String
        Dim d301_(0) As String, d302_(0) As String, d303_(0) As String, d304_(0) As String
        Dim f304_(0) As String, d305_(0) As String, d306_(0) As String, d307_(0) As String
        Dim d308_(0) As String, d309_(0) As String, d310_(0) As String, d311_(0) As String
        Dim d312_(0) As String, d398_(0) As String, pd_dop1(0) As String, pd_dop2(0) As String
        Dim regn0_(0) As String, date_(0) As String, pd_dop3(0) As String
        Dim d341_(0) As String, d342_(0) As String, d343_(0) As String, d344_(0) As String
        Dim d345_(0) As String, d346_(0) As String, d347_(0) As String, d348_(0) As String
        Dim d349_(0) As String, d350_(0) As String, d351_(0) As String, d352_(0) As String
        Dim d397_(0) As String
        Dim pr_265(0) As String, sum1_265(0) As String, sum1_n_265(0) As String, sum2_265(0) As String
        Dim sum2_n_265(0) As String
        Dim d401_(0) As String, d402_(0) As String, d403_(0) As String, d404_(0) As String
        Dim d405_(0) As String, d406_(0) As String, d407_(0) As String, d408_(0) As String
        Dim d499_(0) As String
        Dim d421_(0) As String, d422_(0) As String, d423_(0) As String, d424_(0) As String
        Dim d425_(0) As String, d426_(0) As String, d427_(0) As String, d428_(0) As String
        Dim d429_(0) As String
        Dim sDateD501 As String = ""
        Dim d502_(0) As String, d503_(0) As String, d504_(0) As String, d505_(0) As String
        Dim d506_(0) As String, d507_(0) As String, d508_(0) As String, d509_(0) As String
        Dim resIDPS As String = ""

        ' resIDPS does two jobs: it names the XSL stylesheet in the prolog and it fills the
        ' RepType element of THEADER. A positive intNPP selects the second value, and the same
        ' condition adds the U172 block later.
        resIDPS = "vbk_ei7"
        If intNPP > 0 Then resIDPS = "ufts_vbk2"

        strFile = sPathToFile & "\" & sNameFile

        ' Any existing file is removed first, and errors are ignored, for example when the file
        ' does not exist yet. FileOpen in Output mode below then starts from an empty file.
        Try
            Kill(strFile)
        Catch ex As Exception
        End Try

        ' FileFree returns an unused legacy file number. It is shared by every Print call, by
        ' FileClose and by FileCloseKill on the error label.
        iFF = FreeFile()

        ' If opening fails, the function returns -4 after showing a message box. Nothing has been
        ' written, so there is nothing to clean up.
        Try
            FileOpen(iFF, strFile, OpenMode.Output)
        Catch ex As Exception
            Make_XML_VBK_KONTRAKT_181I_6663U = -4
            VB.MsgBox("Ошибка создания и открытия файла" & vbCrLf & strFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try


        Try

            ' The prolog declares windows-1251. The conversion after FileClose at the end makes
            ' the bytes on disk match that declaration.
            Print(iFF, "<?xml version=""1.0"" encoding=""windows-1251""?>" + vbCrLf)
            Print(iFF, "<?xml-stylesheet type=""text/xsl"" href=""" + resIDPS + ".xsl""?>" + vbCrLf)


            Print(iFF, "<TRANSPORT verspo=""" & constant.gASVKB_FullName & """>" + vbCrLf)

            ' ReadInfoFromUK fills the resident address, the second-party block (the _s fields
            ' together with priznak, doc_num, doc_date and code_country), the D104–D109 values,
            ' d591–d593, prk_95, period and the KB fields in one call. The empty string literals
            ' fill parameters this report does not use.
            resERR = ReadInfoFromUK(intRESIDENT_ID, intPS_ID, ver, d592, resident, subject, rajon, _
                                        gorod, nas_punkt, ulica, dom, korpus, ofis, _
                                        reg_num, reg_date, inn, _
                                        resident_s, subject_s, rajon_s, gorod_s, nas_punkt_s, ulica_s, _
                                        dom_s, korpus_s, ofis_s, reg_num_s, reg_date_s, inn_s, _
                                        doc_num, doc_date, d591, d593, _
                                        d104_, d105_, d106_, d107, d108, d109, _
                                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                        prk_95, period, kb_pr1, kb_date1, priznak, code_country, _
                                        "", "", "")


            ' Any non-zero result from ReadInfoFromUK stops the build. The four known codes are
            ' translated, for example -8 becomes -310 and -32 becomes -330. Any other non-zero
            ' code is returned unchanged.
            Select Case resERR
                Case 0
                Case -4
                    Make_XML_VBK_KONTRAKT_181I_6663U = -100
                    GoTo Make_VBK_OWN_278I_452P_Err
                Case -8
                    Make_XML_VBK_KONTRAKT_181I_6663U = -310
                    GoTo Make_VBK_OWN_278I_452P_Err
                Case -16
                    Make_XML_VBK_KONTRAKT_181I_6663U = -110
                    GoTo Make_VBK_OWN_278I_452P_Err
                Case -32
                    Make_XML_VBK_KONTRAKT_181I_6663U = -330
                    GoTo Make_VBK_OWN_278I_452P_Err
                Case Else
                    Make_XML_VBK_KONTRAKT_181I_6663U = resERR
                    GoTo Make_VBK_OWN_278I_452P_Err
            End Select

            strT0 = ""

            ' This resident block is written into R1 as plain elements. It has no Rec wrapper and
            ' no len placeholder.
            strT0 = "<Resident>" & resident & "</Resident>" & vbCrLf
            strT0 += "<Subject>" & subject & "</Subject>" & vbCrLf
            strT0 = strT0 & "<Rajon>" & rajon & "</Rajon>" & vbCrLf
            strT0 += "<Gorod>" & gorod & "</Gorod>" & vbCrLf
            strT0 += "<NPunkt>" & nas_punkt & "</NPunkt>" & vbCrLf
            strT0 = strT0 & "<Ulica>" & ulica & "</Ulica>" & vbCrLf
            strT0 = strT0 & "<Dom>" & dom & "</Dom>" & vbCrLf
            strT0 += "<Korpus>" & korpus & "</Korpus>" & vbCrLf
            strT0 += "<Ofis>" & ofis & "</Ofis>" & vbCrLf
            strT0 = strT0 & "<RegNum>" & reg_num & "</RegNum>" & vbCrLf
            strT0 = strT0 & "<RegDate>" & reg_date & "</RegDate>" & vbCrLf
            strT0 = strT0 & "<Inn>" & inn & "</Inn>"


            strTbodyT1 = ""
            strTbody1 = ""

            ' Table1 is built from the partner arrays. A -4 or -16 result aborts with -200 or
            ' -210. Any other non-zero code skips both branches, so strTbodyT1 stays empty and the
            ' build continues.
            resERR = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, d101, d102, d103, ver, Nothing, f103)

            If resERR = 0 Then

                ' Records run from 0 to UBound-1, and nRec is UBound. For example, an upper bound
                ' of 3 produces RecIDs 1, 2 and 3 and nRec="3". Each Rec goes through the length
                ' step before it is added, and the table wrapper goes through it afterwards.
                For i = 0 To UBound(d101) - 1

                    strTBody1 = ""
                    strTBody1 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbCrLf & _
                    "<D101>" & d101(i) & "</D101>" & vbCrLf & _
                    "<D102>" & d102(i) & "</D102>" & vbCrLf & _
                    "<D103>" & d103(i) & "</D103>" & vbCrLf & _
                    "<F103>" & f103(i) & "</F103>" & vbCrLf & _
                    "</Rec>"

                    strTBody1 = InsertLenBlock_P364_PS_XML(strTBody1) & vbCrLf

                    strTbodyT1 = strTbodyT1 & strTBody1

                Next

                strTbodyT1 = "<Table1 len=""&&&"" nRec=""" & _
                                (UBound(d101)).ToString & """>" & vbCrLf & strTbodyT1 & _
                                "</Table1>"

                strTbodyT1 = InsertLenBlock_P364_PS_XML(strTbodyT1)

            ElseIf resERR = -4 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -200
                GoTo Make_VBK_OWN_278I_452P_Err
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -210
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            t1 = ""
            ' Table2 holds exactly one record, taken from the scalar D104–D109 values returned by
            ' ReadInfoFromUK, so nRec is fixed at 1.
            t1 = "<Rec RecID=""1"" len=""&&&"">" & vbCrLf & _
                    "<D104>" & d104_ & "</D104>" & vbCrLf & _
                    "<D105>" & d105_ & "</D105>" & vbCrLf & _
                    "<D106>" & d106_ & "</D106>" & vbCrLf & _
                    "<D107>" & d107 & "</D107>" & vbCrLf & _
                    "<D108>" & d108 & "</D108>" & vbCrLf & _
                    "<D109>" & d109 & "</D109>" & vbCrLf & _
                    "</Rec>"

            t1 = InsertLenBlock_P364_PS_XML(t1) & vbCrLf


            t1 = "<Table2 len=""&&&"" nRec=""1"">" & vbCrLf & t1 & "</Table2>"
            t1 = InsertLenBlock_P364_PS_XML(t1)

            t2 = ""
            t3 = ""

            ' As with Table1, a -4 (no rows) result is fatal here and returns -400, while -16
            ' returns -410.
            resERR = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, d110, d111, d112, d113, d114, ver)
            If resERR = 0 Then

                For i = 0 To UBound(d110) - 1

                    t2 = ""
                    t2 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbCrLf & _
                    "<D110>" & d110(i) & "</D110>" & vbCrLf & _
                    "<D111>" & d111(i) & "</D111>" & vbCrLf & _
                    "<D112>" & d112(i) & "</D112>" & vbCrLf & _
                    "<D113>" & d113(i) & "</D113>" & vbCrLf & _
                    "<D114>" & d114(i) & "</D114>" & vbCrLf & _
                    "</Rec>"

                    t2 = InsertLenBlock_P364_PS_XML(t2) & vbCrLf

                    t3 = t3 & t2

                Next

                t3 = "<Table3 len=""&&&"" nRec=""" & _
                                (UBound(d110)).ToString & """>" & vbCrLf & t3 & "</Table3>"

                t3 = InsertLenBlock_P364_PS_XML(t3)

                ' The date of the last emitted Table3 record is kept as the D501 value for
                ' Table10. Table10 falls back to another date only when this is still empty.
                sDateD501 = d113(UBound(d113) - 1)

            ElseIf resERR = -4 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -400
                GoTo Make_VBK_OWN_278I_452P_Err
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -410
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            t4 = ""
            t5 = ""


            Dim strDopLow As String

            ' Unlike Table1 and Table3, a -4 result for Table4 is not an error. It produces an
            ' empty Table4 with nRec="0", and only -16 aborts, with -500.
            resERR = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, d115, d116, d117, d118, d_tip, ver)
            If resERR = 0 Then

                For i = 0 To UBound(d115) - 1

                    strDopLow = ""
                    ' The tip attribute is added only when both conditions hold. The LowType must
                    ' be at least VK_20131007, and the record's D116 must not be earlier than the
                    ' literal cutoff, with both dates normalised by FormatDateForEqual. Otherwise
                    ' the Rec tag carries no tip.
                    If low >= LowType.VK_20131007 And FormatDateForEqual(d116(i)) >= FormatDateForEqual("01.10.2013") Then
                        strDopLow = String.Format(" tip=""{0}""", d_tip(i))
                    End If

                    t4 = ""
                    t4 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&""" & strDopLow & ">" & vbCrLf & _
                    "<D115>" & d115(i) & "</D115>" & vbCrLf & _
                    "<D116>" & d116(i) & "</D116>" & vbCrLf & _
                    "<D117>" & d117(i) & "</D117>" & vbCrLf & _
                    "<D118>" & d118(i) & "</D118>" & vbCrLf & _
                    "</Rec>"

                    t4 = InsertLenBlock_P364_PS_XML(t4) & vbCrLf

                    t5 = t5 & t4

                Next

                t5 = "<Table4 len=""&&&"" nRec=""" & _
                                (UBound(d115)).ToString & """>" & vbCrLf & t5 & "</Table4>"

                t5 = InsertLenBlock_P364_PS_XML(t5)

            ElseIf resERR = -4 Then
                t5 = "<Table4 len=""&&&"" nRec=""0"">" & vbCrLf & "</Table4>"
                t5 = InsertLenBlock_P364_PS_XML(t5)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -500
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            t6 = ""
            ' Pasport0 is a single element holding d591 from ReadInfoFromUK. It has no len
            ' placeholder.
            t6 = "<Pasport0>" & d591 & "</Pasport0>"


            t102 = ""
            ' If every second-party field is blank after Trim, Razdel8 is written as an empty
            ' element. A single non-blank field is enough to emit the full record.
            If _
                priznak.Trim.Length = 0 And _
                    resident_s.Trim.Length = 0 And _
                    subject_s.Trim.Length = 0 And _
                    rajon_s.Trim.Length = 0 And _
                    gorod_s.Trim.Length = 0 And _
                    nas_punkt_s.Trim.Length = 0 And _
                    ulica_s.Trim.Length = 0 And _
                    dom_s.Trim.Length = 0 And _
                    korpus_s.Trim.Length = 0 And _
                    ofis_s.Trim.Length = 0 And _
                    reg_num_s.Trim.Length = 0 And _
                    reg_date_s.Trim.Length = 0 And _
                    inn_s.Trim.Length = 0 And _
                    doc_num.Trim.Length = 0 And _
                    doc_date.Trim.Length = 0 And _
                    code_country.Trim.Length = 0 Then


                t102 = "<Razdel8>" & vbCrLf & _
                         "</Razdel8>"
            Else
                ' This record has a len placeholder but no RecID. The enclosing Razdel8 has
                ' neither len nor nRec and is not passed through InsertLenBlock_P364_PS_XML.
                t102 = "<Rec len=""&&&"">" & vbCrLf & _
                "<Priznak_L>" & priznak & "</Priznak_L>" & vbCrLf & _
                "<ResidentN>" & resident_s & "</ResidentN>" & vbCrLf & _
                "<SubjectN>" & subject_s & "</SubjectN>" & vbCrLf & _
                "<RajonN>" & rajon_s & "</RajonN>" & vbCrLf & _
                "<GorodN>" & gorod_s & "</GorodN>" & vbCrLf & _
                "<NPunktN>" & nas_punkt_s & "</NPunktN>" & vbCrLf & _
                "<UlicaN>" & ulica_s & "</UlicaN>" & vbCrLf & _
                "<DomN>" & dom_s & "</DomN>" & vbCrLf & _
                "<KorpusN>" & korpus_s & "</KorpusN>" & vbCrLf & _
                "<OfisN>" & ofis_s & "</OfisN>" & vbCrLf & _
                "<RegNumN>" & reg_num_s & "</RegNumN>" & vbCrLf & _
                "<RegDateN>" & reg_date_s & "</RegDateN>" & vbCrLf & _
                "<InnN>" & inn_s & "</InnN>" & vbCrLf & _
                "<DocNum>" & doc_num & "</DocNum>" & vbCrLf & _
                "<DocDate>" & doc_date & "</DocDate>" & vbCrLf & _
                "<Code_Country>" & code_country & "</Code_Country>" & vbCrLf & _
                "</Rec>"

                t102 = InsertLenBlock_P364_PS_XML(t102) & vbCrLf

                t102 = "<Razdel8>" & vbCrLf & _
                        t102 & _
                       "</Razdel8>"
            End If


            t7 = "<Prk95>" & prk_95 & "</Prk95>" & vbCrLf & _
            "<PeriodPl>" & period & "</PeriodPl>"


            t8 = ""
            t9 = ""

            ' For the Razdel9 records, a -4 result gives an empty section with nRec="0", and -16
            ' aborts with -550.
            resERR = Read_PS_THIRD_PARTY(intRESIDENT_ID, intPS_ID, d119, d120, d121, d122, ver)

            If resERR = 0 Then

                For i = 0 To UBound(d119) - 1

                    t8 = ""
                    t8 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbCrLf & _
                    "<D119>" & d119(i) & "</D119>" & vbCrLf & _
                    "<D120>" & d120(i) & "</D120>" & vbCrLf & _
                    "<D121>" & d121(i) & "</D121>" & vbCrLf & _
                    "<D122>" & d122(i) & "</D122>" & vbCrLf & _
                    "</Rec>"

                    t8 = InsertLenBlock_P364_PS_XML(t8) & vbCrLf

                    t9 = t9 & t8

                Next

                t9 = "<Razdel9 len=""&&&"" nRec=""" & _
                                (UBound(d119)).ToString & """>" & vbCrLf & t9 & "</Razdel9>"

                t9 = InsertLenBlock_P364_PS_XML(t9)

            ElseIf resERR = -4 Then
                t9 = "<Razdel9 len=""&&&"" nRec=""0"">" & vbCrLf & "</Razdel9>"
                t9 = InsertLenBlock_P364_PS_XML(t9)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -550
                GoTo Make_VBK_OWN_278I_452P_Err

            End If


            t11 = "<KBPr1>" & kb_pr1 & "</KBPr1>" & vbCrLf & _
            "<KBDate1>" & kb_date1 & "</KBDate1>"

            t55 = ""
            t66 = ""

            ' Read_OplataInfo_181I_6663U_XML fills the payment arrays by index. Each index i
            ' across d201…d298, F04088, regn0_R2, date_R2 and fixpl_R2 describes the same Table6
            ' record. A -4 result yields an empty Table6, and -16 aborts with -600.
            resERR = Read_OplataInfo_181I_6663U_XML(intRESIDENT_ID, intPS_ID, sD_CALC, d201, d202, _
                                                    d203, f203, d204, f204, d205, d206, _
                                                    d207, d208, d209_1, d209_2, d210, d211_1, _
                                                    d211_2, d212, f212, f213, f214, d213, _
                                                    F04088, d298, regn0_R2, date_R2, fixpl_R2, _
                                                    ver)

            If resERR = 0 Then

                Razdel1.Clear()
                Dim ddd As String

                For i = 0 To UBound(d201) - 1

                    ' d202 must be at least 10 characters long and laid out as dd.MM.yyyy.
                    ' Characters 6–9, 3–4 and 0–1 are joined into yyyyMMdd so that the value can
                    ' be compared with dData_20180301 as a string. A shorter value throws, which
                    ' ends in the -10 handler.
                    ddd = d202(i).Substring(6, 4) + d202(i).Substring(3, 2) + d202(i).Substring(0, 2)
                    Dim fixpl As String
                    fixpl = ""
                    ' The fixpl attribute is emitted only when prk_95 from ReadInfoFromUK is not
                    ' blank. The attribute value is the trimmed fixpl_R2 entry for the same
                    ' record.
                    If prk_95.Trim.Length > 0 Then
                        fixpl = " fixpl=""" & fixpl_R2(i).Trim & """"
                    End If


                    Dim f209 As String
                    f209 = ""
                    ' Rule for D209, for example with d209_1="A" and d209_2="B". On or after the
                    ' dData_20180301 cutoff, the first non-empty value wins, giving "A". Before
                    ' the cutoff, both are joined as "A;B". If only d209_2 is set, the result is
                    ' "B" either way.
                    If d209_1(i) <> "" Or d209_2(i) <> "" Then
                        If ddd >= dData_20180301 Then
                            If d209_1(i) <> "" Then
                                f209 = d209_1(i)
                            ElseIf d209_2(i) <> "" Then
                                f209 = d209_2(i)
                            End If
                        Else
                            If d209_1(i) <> "" Then
                                f209 = d209_1(i) & ";" & d209_2(i)
                            ElseIf d209_2(i) <> "" Then
                                f209 = d209_2(i)
                            End If
                        End If

                    End If

                    Dim f211 As String
                    f211 = ""
                    ' D211 is filled only when d211_1 is non-empty. On or after the cutoff it
                    ' takes d211_2 alone, which may be empty. Before the cutoff, d211_1="X" and
                    ' d211_2="Y" give "X(Y)", and an empty d211_2 gives just "X".
                    If d211_1(i) <> "" Then
                        If ddd >= dData_20180301 Then
                            f211 = d211_2(i)
                        Else
                            If d211_2(i) <> "" Then
                                f211 = d211_1(i) & "(" & d211_2(i) & ")"
                            Else
                                f211 = d211_1(i)
                            End If
                        End If
                    End If

                    Dim s214 As String
                    s214 = ""
                    ' D214 shows F04088 only when it is set and differs from the record's D205.
                    ' When the two are equal, D214 is written empty.
                    If F04088(i) <> "" Then
                        If F04088(i) <> d205(i) Then
                            s214 = F04088(i)
                        Else
                            s214 = ""
                        End If
                    End If



                    t55 = ""
                    t55 = "<Rec RecID=""" & _
                    (i + 1).ToString & """ len=""&&&"" date=""" & _
                    date_R2(i) & """ regn0=""" & regn0_R2(i) & """" & fixpl & ">" & vbCrLf & _
                    "<D201>" & d201(i) & "</D201>" & vbCrLf & _
                    "<D202>" & d202(i) & "</D202>" & vbCrLf & _
                    "<D203>" & d203(i) & "</D203>" & vbCrLf & _
                    "<F203>" & f203(i) & "</F203>" & vbCrLf & _
                    "<D204>" & d204(i) & "</D204>" & vbCrLf & _
                    "<F204>" & f204(i) & "</F204>" & vbCrLf & _
                    "<D205>" & d205(i) & "</D205>" & vbCrLf & _
                    "<D206>" & d206(i) & "</D206>" & vbCrLf & _
                    "<D207>" & d207(i) & "</D207>" & vbCrLf & _
                    "<D208>" & d208(i) & "</D208>" & vbCrLf & _
                    "<D209>" & f209 & "</D209>" & vbCrLf & _
                    "<D210>" & d210(i) & "</D210>" & vbCrLf & _
                    "<D211>" & f211 & "</D211>" & vbCrLf & _
                    "<D212>" & d212(i) & "</D212>" & vbCrLf & _
                    "<F212>" & f212(i) & "</F212>" & vbCrLf & _
                    "<F213>" & f213(i) & "</F213>" & vbCrLf & _
                    "<F214>" & f214(i) & "</F214>" & vbCrLf & _
                    "<D213>" & d213(i) & "</D213>" & vbCrLf & _
                    "<D214>" & s214 & "</D214>" & vbCrLf & _
                    "<D298>" & d298(i) & "</D298>" & vbCrLf & _
                    "</Rec>"

                    t55 = InsertLenBlock_P364_PS_XML(t55) & vbCrLf

                    Razdel1.Append(t55)

                Next


                t66 = "<Table6 len=""&&&"" nRec=""" & _
                                (UBound(d201)).ToString & """>" & vbCrLf & _
                                    Razdel1.ToString & _
                                    "</Table6>"

                t66 = InsertLenBlock_P364_PS_XML(t66)


            ElseIf resERR = -4 Then
                t66 = "<Table6 len=""&&&"" nRec=""0"">" & vbCrLf & "</Table6>"
                t66 = InsertLenBlock_P364_PS_XML(t66)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -600
                GoTo Make_VBK_OWN_278I_452P_Err

            End If


            t99 = ""
            t999 = ""
            ' The literal "'1'" selects the Table7 rows. f304_ is passed in the last slot so that
            ' each record can carry an F304 element. A -4 result gives an empty Table7, and -16
            ' aborts with -700.
            resERR = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, _
                                 "'1'", sD_CALC, _
                                               d301_, d302_, d303_, d304_, _
                                               d305_, d306_, d307_, d308_, _
                                               d309_, d310_, d311_, d312_, d398_, _
                                               pd_dop1, pd_dop2, regn0_, date_, pd_dop3, _
                                               ver, pr_265, sum1_265, sum1_n_265, sum2_265, sum2_n_265, f304_)

            If resERR = 0 Then

                Razdel1.Clear()

                For i = 0 To UBound(d301_) - 1

                    t99 = ""
                    t99 = "<Rec RecID=""" & _
                    (i + 1).ToString & """ len=""&&&"" date=""" & _
                    date_(i) & """ regn0=""" & regn0_(i) & """>" & vbCrLf & _
                    "<D301>" & d301_(i) & "</D301>" & vbCrLf & _
                    "<D302>" & d302_(i) & "</D302>" & vbCrLf & _
                    "<D303>" & d303_(i) & "</D303>" & vbCrLf & _
                    "<D304>" & d304_(i) & "</D304>" & vbCrLf & _
                    "<F304>" & f304_(i) & "</F304>" & vbCrLf & _
                    "<D305>" & d305_(i) & "</D305>" & vbCrLf & _
                    "<D306>" & d306_(i) & "</D306>" & vbCrLf & _
                    "<D307>" & d307_(i) & "</D307>" & vbCrLf & _
                    "<D308>" & d308_(i) & "</D308>" & vbCrLf & _
                    "<D309>" & d309_(i) & "</D309>" & vbCrLf & _
                    "<D310>" & d310_(i) & "</D310>" & vbCrLf & _
                    "<D311>" & d311_(i) & "</D311>" & vbCrLf & _
                    "<D312>" & d312_(i) & "</D312>" & vbCrLf & _
                    "<D398>" & d398_(i) & "</D398>" & vbCrLf

                    ' The five 265FZ elements carry values only when all three conditions hold:
                    ' D304 equals "01_3", D303 is not earlier than dData_20200101 after
                    ' FormatDateForEqual, and D307 equals "643". Otherwise the elements are
                    ' written empty, so every record has the same set of elements.
                    If d304_(i) = "01_3" And FormatDateForEqual(d303_(i)) >= dData_20200101 And d307_(i) = "643" Then
                        t99 = t99 + _
                            "<PR_265FZ>" + pr_265(i) + "</PR_265FZ>" + vbCrLf + _
                            "<SUM1_265FZ>" + sum1_265(i) + "</SUM1_265FZ>" + vbCrLf + _
                            "<SUM1_N_265FZ>" + sum1_n_265(i) + "</SUM1_N_265FZ>" + vbCrLf + _
                            "<SUM2_265FZ>" + sum2_265(i) + "</SUM2_265FZ>" + vbCrLf + _
                            "<SUM2_N_265FZ>" + sum2_n_265(i) + "</SUM2_N_265FZ>" + vbCrLf
                    Else
                        t99 = t99 + _
                        "<PR_265FZ></PR_265FZ>" + vbCrLf + _
                        "<SUM1_265FZ></SUM1_265FZ>" + vbCrLf + _
                        "<SUM1_N_265FZ></SUM1_N_265FZ>" + vbCrLf + _
                        "<SUM2_265FZ></SUM2_265FZ>" + vbCrLf + _
                        "<SUM2_N_265FZ></SUM2_N_265FZ>" + vbCrLf
                    End If

                    t99 = t99 + "</Rec>"

                    t99 = InsertLenBlock_P364_PS_XML(t99) & vbCrLf

                    Razdel1.Append(t99)

                Next

                t999 = "<Table7 len=""&&&"" nRec=""" & _
                                (UBound(d301_)).ToString & """>" & vbCrLf & _
                                Razdel1.ToString & _
                                               "</Table7>"

                t999 = InsertLenBlock_P364_PS_XML(t999)

            ElseIf resERR = -4 Then
                t999 = "<Table7 len=""&&&"" nRec=""0"">" & vbCrLf & _
                       "</Table7>"
                t999 = InsertLenBlock_P364_PS_XML(t999)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -700
                GoTo Make_VBK_OWN_278I_452P_Err
            End If


            tZZ = ""
            tyy = ""

            ' The same reader is called again with "'2'" for Table71. It overwrites pd_dop1–3,
            ' regn0_, date_ and the 265FZ arrays left by the Table7 call. Nothing is passed for
            ' the F304 slot, so Table71 records have no F304 element.
            resERR = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, _
                                 "'2'", sD_CALC, _
                                               d341_, d342_, d343_, d344_, _
                                               d345_, d346_, d347_, d348_, _
                                               d349_, d350_, d351_, d352_, d397_, _
                                               pd_dop1, pd_dop2, regn0_, date_, pd_dop3, _
                                               ver, pr_265, sum1_265, sum1_n_265, sum2_265, sum2_n_265, Nothing)

            If resERR = 0 Then

                Razdel1.Clear()

                For i = 0 To UBound(d341_) - 1

                    tZZ = ""
                    tZZ = "<Rec RecID=""" & _
                    (i + 1).ToString & """ len=""&&&"" date=""" & _
                    date_(i) & """ regn0=""" & regn0_(i) & """>" & vbCrLf & _
                    "<D341>" & d341_(i) & "</D341>" & vbCrLf & _
                    "<D342>" & d342_(i) & "</D342>" & vbCrLf & _
                    "<D343>" & d343_(i) & "</D343>" & vbCrLf & _
                    "<D344>" & d344_(i) & "</D344>" & vbCrLf & _
                    "<D345>" & d345_(i) & "</D345>" & vbCrLf & _
                    "<D346>" & d346_(i) & "</D346>" & vbCrLf & _
                    "<D347>" & d347_(i) & "</D347>" & vbCrLf & _
                    "<D348>" & d348_(i) & "</D348>" & vbCrLf & _
                    "<D349>" & d349_(i) & "</D349>" & vbCrLf & _
                    "<D350>" & d350_(i) & "</D350>" & vbCrLf & _
                    "<D351>" & d351_(i) & "</D351>" & vbCrLf & _
                    "<D352>" & d352_(i) & "</D352>" & vbCrLf & _
                    "<D397>" & d397_(i) & "</D397>" & vbCrLf
                    If d344_(i) = "01_3" And FormatDateForEqual(d343_(i)) >= dData_20200101 And d347_(i) = "643" Then
                        tZZ = tZZ + _
                            "<PR_265FZ>" + pr_265(i) + "</PR_265FZ>" + vbCrLf + _
                            "<SUM1_265FZ>" + sum1_265(i) + "</SUM1_265FZ>" + vbCrLf + _
                            "<SUM1_N_265FZ>" + sum1_n_265(i) + "</SUM1_N_265FZ>" + vbCrLf + _
                            "<SUM2_265FZ>" + sum2_265(i) + "</SUM2_265FZ>" + vbCrLf + _
                            "<SUM2_N_265FZ>" + sum2_n_265(i) + "</SUM2_N_265FZ>" + vbCrLf
                    Else
                        tZZ = tZZ + _
                        "<PR_265FZ></PR_265FZ>" + vbCrLf + _
                        "<SUM1_265FZ></SUM1_265FZ>" + vbCrLf + _
                        "<SUM1_N_265FZ></SUM1_N_265FZ>" + vbCrLf + _
                        "<SUM2_265FZ></SUM2_265FZ>" + vbCrLf + _
                        "<SUM2_N_265FZ></SUM2_N_265FZ>" + vbCrLf
                    End If
                    tZZ = tZZ + "</Rec>"

                    tZZ = InsertLenBlock_P364_PS_XML(tZZ) & vbCrLf

                    Razdel1.Append(tZZ)

                Next

                tyy = "<Table71 len=""&&&"" nRec=""" & _
                                (UBound(d341_)).ToString & """>" & vbCrLf & _
                                   Razdel1.ToString & _
                                                  "</Table71>"

                tyy = InsertLenBlock_P364_PS_XML(tyy)

            ElseIf resERR = -4 Then
                tyy = "<Table71 len=""&&&"" nRec=""0"">" & vbCrLf & _
                       "</Table71>"
                tyy = InsertLenBlock_P364_PS_XML(tyy)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -701
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            strTbody61 = ""
            strTbody6666 = ""


            ' regn0_ and date_ are reused once more. They are read only inside the loop that
            ' directly follows the reader that filled them, so each table gets the attributes of
            ' its own rows. A -4 result gives an empty Table8, and -16 aborts with -800.
            resERR = ReadVBK_IV_I_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, _
                                     sD_CALC, _
                                        d401_, d402_, d403_, d404_, _
                                        d405_, d406_, d407_, _
                                        d408_, regn0_, date_, ver, d499_)

            If resERR = 0 Then

                For i = 0 To UBound(d401_) - 1
                    strTbody61 = ""
                    ' The D499 element is added only when the LowType is VK_20200101 or later.
                    ' Earlier LowTypes give records that end at D408.
                    If low >= LowType.VK_20200101 Then
                        strTbody61 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & date_(i) & """ regn0=""" & regn0_(i) & """>" & vbCrLf & _
                       "<D401>" & d401_(i) & "</D401>" & vbCrLf & _
                       "<D402>" & d402_(i) & "</D402>" & vbCrLf & _
                       "<D403>" & d403_(i) & "</D403>" & vbCrLf & _
                       "<D404>" & d404_(i) & "</D404>" & vbCrLf & _
                       "<D405>" & d405_(i) & "</D405>" & vbCrLf & _
                       "<D406>" & d406_(i) & "</D406>" & vbCrLf & _
                       "<D407>" & d407_(i) & "</D407>" & vbCrLf & _
                       "<D408>" & d408_(i) & "</D408>" & vbCrLf & _
                       "<D499>" & d499_(i) & "</D499>" & vbCrLf & _
                       "</Rec>"
                    Else
                        strTbody61 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & date_(i) & """ regn0=""" & regn0_(i) & """>" & vbCrLf & _
                       "<D401>" & d401_(i) & "</D401>" & vbCrLf & _
                       "<D402>" & d402_(i) & "</D402>" & vbCrLf & _
                       "<D403>" & d403_(i) & "</D403>" & vbCrLf & _
                       "<D404>" & d404_(i) & "</D404>" & vbCrLf & _
                       "<D405>" & d405_(i) & "</D405>" & vbCrLf & _
                       "<D406>" & d406_(i) & "</D406>" & vbCrLf & _
                       "<D407>" & d407_(i) & "</D407>" & vbCrLf & _
                       "<D408>" & d408_(i) & "</D408>" & vbCrLf & _
                       "</Rec>"
                    End If

                    strTbody61 = InsertLenBlock_P364_PS_XML(strTbody61) & vbCrLf

                    strTbody6666 = strTbody6666 + strTbody61

                Next

                strTbody6666 = "<Table8 len=""&&&"" nRec=""" & _
                                (UBound(d401_)).ToString & """>" & vbCrLf & strTbody6666 & _
                                               "</Table8>"

                strTbody6666 = InsertLenBlock_P364_PS_XML(strTbody6666)

            ElseIf resERR = -4 Then
                strTbody6666 = "<Table8 len=""&&&"" nRec=""0"">" & vbCrLf & _
                               "</Table8>"
                strTbody6666 = InsertLenBlock_P364_PS_XML(strTbody6666)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -800
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            strTbodyK62 = ""
            strTbody6K6K = ""


            ' Table9 follows the same pattern. Empty data gives nRec="0", and -16 aborts with
            ' -900.
            resERR = ReadVBK_IV_II_Info_138I_XML(intRESIDENT_ID, intPS_ID, _
                                              strN_PS, sD_CALC, _
                                             d421_, d422_, d423_, d424_, _
                                             d425_, d426_, d427_, d428_, d429_, regn0_, date_, ver)

            If resERR = 0 Then

                For i = 0 To UBound(d421_) - 1

                    strTbodyK62 = ""
                    strTbodyK62 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & date_(i) & """ regn0=""" & regn0_(i) & """>" & vbCrLf & _
                   "<D421>" & d421_(i) & "</D421>" & vbCrLf & _
                   "<D422>" & d422_(i) & "</D422>" & vbCrLf & _
                   "<D423>" & d423_(i) & "</D423>" & vbCrLf & _
                   "<D424>" & d424_(i) & "</D424>" & vbCrLf & _
                   "<D425>" & d425_(i) & "</D425>" & vbCrLf & _
                   "<D426>" & d426_(i) & "</D426>" & vbCrLf & _
                   "<D427>" & d427_(i) & "</D427>" & vbCrLf & _
                   "<D428>" & d428_(i) & "</D428>" & vbCrLf & _
                   "<D429>" & d429_(i) & "</D429>" & vbCrLf & _
                   "</Rec>"


                    strTbodyK62 = InsertLenBlock_P364_PS_XML(strTbodyK62) & vbCrLf

                    strTbody6K6K = strTbody6K6K + strTbodyK62

                Next

                strTbody6K6K = "<Table9 len=""&&&"" nRec=""" & _
                                (UBound(d421_)).ToString & """>" & vbCrLf & strTbody6K6K & _
                                               "</Table9>"

                strTbody6K6K = InsertLenBlock_P364_PS_XML(strTbody6K6K)

            ElseIf resERR = -4 Then
                strTbody6K6K = "<Table9 len=""&&&"" nRec=""0"">" & vbCrLf & _
                               "</Table9>"
                strTbody6K6K = InsertLenBlock_P364_PS_XML(strTbody6K6K)
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -900
                GoTo Make_VBK_OWN_278I_452P_Err
            End If


            t001 = ""
            t002 = ""


            ' A -4 result is fatal for Table10 and returns -1000, and -16 returns -1010.
            resERR = ReadSaldoInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                            d502_, d503_, d504_, d505_, d506_, _
                                            d507_, d508_, d509_, ver)
            If resERR = 0 Then

                ' When Table3 gave no date, D501 comes from sD_CALC if it is non-empty. Otherwise
                ' it comes from dateCreate formatted as dd.MM.yyyy. Either value is passed through
                ' ChangeSepDate, the same helper used for the THEADER date.
                If sDateD501.Length = 0 Then
                    sDateD501 = ChangeSepDate(CStr(IIf(sD_CALC.Length > 0, sD_CALC, VB.Format(dateCreate, "dd.MM.yyyy"))))
                End If

                For i = 0 To UBound(d502_) - 1

                    t001 = ""
                    ' Every Table10 record repeats the same D501 value, both as the date attribute
                    ' and as the D501 element. Its regn0 attribute is gBankRegNumber rather than a
                    ' per-row value.
                    t001 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & _
                            sDateD501 & """ regn0=""" & gBankRegNumber & """>" & vbCrLf & _
                            "<D501>" & sDateD501 & "</D501>" & vbCrLf & _
                   "<D502>" & d502_(i) & "</D502>" & vbCrLf & _
                   "<D503>" & d503_(i) & "</D503>" & vbCrLf & _
                   "<D504>" & d504_(i) & "</D504>" & vbCrLf & _
                   "<D505>" & d505_(i) & "</D505>" & vbCrLf & _
                   "<D506>" & d506_(i) & "</D506>" & vbCrLf & _
                   "<D507>" & d507_(i) & "</D507>" & vbCrLf & _
                   "<D508>" & d508_(i) & "</D508>" & vbCrLf & _
                   "<D509>" & d509_(i) & "</D509>" & vbCrLf & _
                   "</Rec>"

                    t001 = InsertLenBlock_P364_PS_XML(t001) & vbCrLf

                    t002 = t002 + t001

                Next

                t002 = "<Table10 len=""&&&"" nRec=""" & _
                                (UBound(d502_)).ToString & """>" & vbCrLf & t002 & _
                                               "</Table10>"

                t002 = InsertLenBlock_P364_PS_XML(t002)

            ElseIf resERR = -4 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -1000
                GoTo Make_VBK_OWN_278I_452P_Err
            ElseIf resERR = -16 Then
                Make_XML_VBK_KONTRAKT_181I_6663U = -1010
                GoTo Make_VBK_OWN_278I_452P_Err
            End If

            t201 = ""

            ' The info elements are read only for a positive intNPP and appear only in THEADER.
            ' Results other than 0, -4 and -16 leave t201 empty without stopping the build.
            If intNPP > 0 Then

                Dim infNum As String = ""
                Dim infDate As String = ""
                Dim infRes As String = ""

                resERR = ReadU172_Info(intRESIDENT_ID, intPS_ID, intNPP, infNum, infDate, infRes, ver)

                If resERR = 0 Then
                    t201 = "<InfoNum>" & infNum & "</InfoNum>" & vbCrLf & "<InfoDate>" & infDate & "</InfoDate>" & vbCrLf & "<InfoRes>" & infRes & "</InfoRes>" & vbCrLf
                ElseIf resERR = -4 Then
                    Make_XML_VBK_KONTRAKT_181I_6663U = -1100
                    GoTo Make_VBK_OWN_278I_452P_Err
                ElseIf resERR = -16 Then
                    Make_XML_VBK_KONTRAKT_181I_6663U = -1110
                    GoTo Make_VBK_OWN_278I_452P_Err
                End If
            End If


            ' The file attribute is cut from strN_PS at fixed positions: 0–7, 9–12, 14–17, 19 and
            ' 21. This skips characters 8, 13, 18 and 20, so strN_PS needs at least 22 characters.
            ' gBankRegNumber needs at least 9 characters for 0–3 and 5–8. Shorter values throw
            ' into the -10 handler. The attribute does not depend on sNameFile.
            strTHeader = "<THEADER len=""&&&"" date=""" & ChangeSepDate(VB.Format(dateCreate, "dd.MM.yyyy")) & _
                         """ time=""" & (VB.Format(dateCreate, "HH:mm:ss")) & _
                         """ regn=""" & gBankRegNumber & """ file=""VBK" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & _
                         "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"">" & vbCrLf & _
                         "<RepType>" & resIDPS & "</RepType>" & vbCrLf & t201 & "<Bank>" & d593 & "</Bank>" & _
                         vbCrLf & "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbCrLf & "<Date>" & d592 & "</Date>" & _
                         vbCrLf & "</THEADER>"

            strTHeader = InsertLenBlock_P364_PS_XML(strTHeader) & vbCrLf

            Print(iFF, strTHeader)

            ' TBODY puts the finished fragments into five fixed groups: R1 holds the header data
            ' and Tables 1–4, Pasport0, Razdel8, Razdel9 and the KB elements; R2 holds Table6; R3
            ' holds Table7 and Table71; R4 holds Table8 and Table9; R5 holds Table10. nTabl is the
            ' literal "10", whatever the row counts are.
            strTbody8 = "<TBODY len=""&&&"" nTabl=""10"">" & vbCrLf & "<R1>" & vbCrLf & _
                         strT0 & vbCrLf & strTbodyT1 & vbCrLf & t1 & vbCrLf & t3 & vbCrLf & t5 & vbCrLf & t6 & vbCrLf & _
                         t102 & vbCrLf & _
                         t7 & vbCrLf & t9 & vbCrLf & t11 & vbCrLf & "</R1>" & vbCrLf & "<R2>" & vbCrLf & t66 & _
                         vbCrLf & "</R2>" & vbCrLf & "<R3>" & vbCrLf & t999 & vbCrLf & tyy & vbCrLf & "</R3>" & _
                         vbCrLf & "<R4>" & vbCrLf & strTbody6666 & vbCrLf & strTbody6K6K & vbCrLf & "</R4>" & vbCrLf & _
                         "<R5>" & vbCrLf & t002 & vbCrLf & "</R5>" & vbCrLf & "</TBODY>"

            strTbody8 = InsertLenBlock_P364_PS_XML(strTbody8) & vbCrLf

            Print(iFF, strTbody8)

            Print(iFF, "</TRANSPORT>" & vbCrLf)

        Catch ex As Exception
            ' Any exception in the build, including a bad substring or index, returns -10. It
            ' closes the file number and deletes the partial file through FileCloseKill.
            Make_XML_VBK_KONTRAKT_181I_6663U = -10
            VB.MsgBox("Ошибка формирования файла" & vbCrLf & strFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(strFile, iFF)

            Exit Function
        End Try

        Try

            ' The file is closed first so that its bytes can be read back whole. They are
            ' converted from Encoding.Default to code page 1251 and written over the same path. If
            ' this fails, the function returns -8 and the file is not deleted.
            FileClose(iFF)
            System.IO.File.WriteAllBytes(strFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(strFile)))
        Catch ex As Exception
            Make_XML_VBK_KONTRAKT_181I_6663U = -8
            VB.MsgBox("Ошибка закрытия файла" & vbCrLf & strFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

            Exit Function

        End Try

        Make_XML_VBK_KONTRAKT_181I_6663U = 0

        Exit Function

' Reader failures reach this label by GoTo, with the return code already set. FileCloseKill closes
' iFF and removes the partly written file, and the function then returns that code.
Make_VBK_OWN_278I_452P_Err:

        FileCloseKill(strFile, iFF)

    End Function

End Module
