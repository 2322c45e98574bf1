' Builds one XML transport file for the record given by a resident id and a PS id, writes it to
' disk and returns 0 or a negative error code. The function first settles the normative act type
' and recreates the target file. It then pulls data through ReadInfoFromUK and three table
' readers, turning each result into an XML fragment held in a local string. Record and table
' fragments carry a len="&&&" placeholder and go through InsertLenBlock_P364_PS_XML once their
' content is complete, with inner records before their enclosing table. The header and body are
' printed only after every fragment is built, and the closed file is then re-encoded to code page
' 1251 and given the supplied creation time.
Imports BCCAS
Imports BCCAS.Services
Imports BCCAS.DataAccess
Imports System.Data.SqlClient

Partial Module VK

#Region "TRANSPORT Export XML VK"

    ''' <summary>
    ''' Returns 0 on success. It returns -10 when no act type applies or building throws, -4 when
    ''' the file cannot be opened, and -8 when closing or re-encoding fails. Other negative codes
    ''' are mapped from the readers' results. low defaults to the type derived from dateCreate, and
    ''' sD_CALC is passed on to the Table3 and Table4 readers.
    ''' </summary>
    Public Function Make_XML_ES_KONTRAKT_4512U(ByVal strN_PS As String, ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByVal sPathToFile As String, ByVal sNameFile As String, ByVal dateCreate As Date, _
                                               Optional ByVal low As constant.LowType = constant.LowType.None, _
                                               Optional ByVal sD_CALC As String = "") As Integer
        Dim ret As Integer = 0
        Dim nFile As Integer
        Dim sPath As String
        Dim RET_INF As Integer
        Dim nRec As Integer
        Dim strTHEADER, strTBODY As String

        ' An explicit low takes precedence; only when the caller passes None is the type looked up
        ' from the date part of dateCreate.
        If low = constant.LowType.None Then low = constant.GetVKLowType(dateCreate.Date)
        ' If neither the argument nor the date yields a type, -10 is returned before any file is
        ' touched.
        If low = constant.LowType.None Then
            ret = -10
            BCCAS.Message.Error("Ошибка создания файла" & vbNewLine & sPathToFile + "\" + sNameFile + vbNewLine & _
                                vbNewLine & "Недопустимый нормативный акт: " & low, "")
            Return ret
        End If

        Dim D101 As String = ""
        Dim Razdel1 As String = ""
        Dim Razdel2 As String = ""
        Dim Razdel3 As String = ""
        Dim Razdel4 As String = ""
        Dim str_DOC2 As String = ""
        Dim Razdel5 As String = ""
        Dim Razdel6 As String = ""
        Dim Razdel0 As String = ""
        Dim bank_id As String = ""
        Dim str_Razd8 As String = ""

        Dim strD201 As String = ""
        Dim strD202 As String = ""
        Dim strD203 As String = ""
        Dim strD204 As String = ""
        Dim strD205 As String = ""
        Dim strD206 As String = ""
        Dim strD207 As String = ""
        Dim strD208 As String = ""
        Dim strD209 As String = ""
        Dim strD210 As String = ""
        Dim strD211 As String = ""
        Dim strD212 As String = ""

        Dim str_PS_D110 As String = ""
        Dim SB As New System.Text.StringBuilder
        Dim Table1_D101PS(0) As String
        Dim Table1_D102PS(0) As String
        Dim Table1_D103PS(0) As String

        Dim sGOSUD As String = ""
        Dim strPS_D104 As String = ""
        Dim strPS_D105 As String = ""
        Dim strPS_D106 As String = ""
        Dim strPS_D107 As String = ""
        Dim str_D108 As String = ""
        Dim str_D109 As String = ""

        Dim Table2_D105_PE(0) As String
        Dim Table2_D106_PE(0) As String
        Dim Table2_D107_PE(0) As String
        Dim Table2_D108_PE(0) As String
        Dim Table2_D109_PE(0) As String

        Dim Table4_D115(0) As String
        Dim Table4_D116(0) As String
        Dim Table4_D117(0) As String
        Dim Table4_D118(0) As String
        Dim Table4_TIP(0) As String

        Dim str_D305 As String = ""
        Dim str_D1 As String = ""
        Dim str_D2 As String = ""
        Dim str_D3 As String = ""
        Dim str_P1 As String = ""
        Dim str_P2 As String = ""
        Dim str_P3 As String = ""
        Dim str_P4 As String = ""
        Dim str_P5 As String = ""
        Dim str_P6 As String = ""
        Dim str_P7 As String = ""
        Dim str_P8 As String = ""
        Dim str_P9 As String = ""
        Dim str_P10 As String = ""
        Dim str_P11 As String = ""
        Dim str_P12 As String = ""

        ' The path is plain concatenation, so a trailing backslash in sPathToFile gives a doubled
        ' separator.
        sPath = sPathToFile + "\" + sNameFile

        ' Errors from deleting a previous file are ignored, since a missing file is the normal
        ' case.
        Try
            Kill(sPath)
        Catch ex As Exception

        End Try

        ' The number from FreeFile is shared by Print, FileClose and FileCloseKill, and stays open
        ' until the close step, the Catch block or the Err label.
        nFile = FreeFile()
        Try
            FileOpen(nFile, sPath, OpenMode.Output)
        Catch ex As Exception
            ret = -4
            MsgBox("Ошибка создания и открытия файла" & vbNewLine & sPath & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return ret
        End Try

        Try
            ' The declaration names windows-1251, and the bytes are converted to code page 1251
            ' after the file is closed so the content matches it.
            Print(nFile, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbNewLine)
            Print(nFile, "<?xml-stylesheet type=""text/xsl"" href=""ps_ei4.xsl""?>" & vbNewLine)
            Print(nFile, "<TRANSPORT verspo=""" & constant.gASVKB_FullName & """>" & vbNewLine)

            ' The strings passed here are read back after the call to build the resident address,
            ' the single Table2 row, Pasport0, the header's bank and date values, and the
            ' new-resident fields (str_D1 to str_P12); the empty literals carry nothing back.
            RET_INF = ReadInfoFromUK(intRESIDENT_ID, intPS_ID, str_PS_D110, sGOSUD, strD201, strD202, strD203, strD204, strD205, strD206, strD207, strD208, strD209, strD210, strD211, strD212, _
                                     str_D2, str_D3, str_P1, str_P2, str_P3, str_P4, str_P5, str_P6, str_P7, str_P8, str_P9, str_P10, str_P11, str_P12, _
                                     str_D305, bank_id, _
                                     strPS_D104, strPS_D105, strPS_D106, strPS_D107, str_D108, str_D109, _
                                     "", "", "", "", "", "", "", "", "", _
                                     "", "", "", "", "", "", "", "", "", _
                                     str_D1, "", "", "", "")
            ' Reader codes are translated: -8 to -310, -4 to -100, -16 to -110, -32 to -330, and
            ' any other nonzero value is returned unchanged. Each path jumps to Err, which hands
            ' the partly written file to FileCloseKill.
            If RET_INF = -8 Then
                ret = -310 : GoTo Err
            ElseIf RET_INF = -4 Then
                ret = -100 : GoTo Err
            ElseIf RET_INF = -16 Then
                ret = -110 : GoTo Err
            ElseIf RET_INF = -32 Then
                ret = -330 : GoTo Err
            ElseIf RET_INF <> 0 Then
                ret = RET_INF : GoTo Err
            End If

            ' The address block has no wrapper and no len placeholder; it sits directly inside
            ' TBODY.
            D101 = ""
            D101 = "<Resident>" & strD201 & "</Resident>" & vbNewLine & _
                            "<Subject>" & strD202 & "</Subject>" & vbNewLine & _
                            "<Rajon>" & strD203 & "</Rajon>" & vbNewLine & _
                            "<Gorod>" & strD204 & "</Gorod>" & vbNewLine & _
                            "<NPunkt>" & strD205 & "</NPunkt>" & vbNewLine & _
                            "<Ulica>" & strD206 & "</Ulica>" & vbNewLine & _
                            "<Dom>" & strD207 & "</Dom>" & vbNewLine & _
                            "<Korpus>" & strD208 & "</Korpus>" & vbNewLine & _
                            "<Ofis>" & strD209 & "</Ofis>" & vbNewLine & _
                            "<RegNum>" & strD210 & "</RegNum>" & vbNewLine & _
                            "<RegDate>" & strD211 & "</RegDate>" & vbNewLine & _
                            "<Inn>" & strD212 & "</Inn>"

            Razdel1 = ""

            Razdel2 = ""
            RET_INF = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, Table1_D101PS, Table1_D102PS, Table1_D103PS, str_PS_D110, Nothing, Nothing)
            ' -16 and -4 abort with -210 and -200; any other nonzero result leaves Razdel2 empty,
            ' so TBODY gets a blank line in place of Table1.
            If RET_INF = -16 Then
                ret = -210 : GoTo Err
            ElseIf RET_INF = -4 Then
                ret = -200 : GoTo Err
            ElseIf RET_INF = 0 Then
                ' SB is reused by Table1, Table3 and Table4, so it is cleared before each table's
                ' records are appended.
                SB.Clear()
                ' The loop stops at UBound - 1, so the last array slot is never written. With
                ' UBound 3, slots 0 to 2 become RecID 1 to 3 and nRec is "3"; with UBound 0 the
                ' loop does not run and Table1 is written with nRec "0".
                For nRec = 0 To UBound(Table1_D101PS) - 1
                    Razdel1 = ""
                    Razdel1 = "<Rec RecID=""" & (nRec + 1).ToString() & """ len=""&&&"">" & vbNewLine & _
                                        "<D101>" & Table1_D101PS(nRec) & "</D101>" & vbNewLine & _
                                        "<D102>" & Table1_D102PS(nRec) & "</D102>" & vbNewLine & _
                                        "<D103>" & Table1_D103PS(nRec) & "</D103>" & vbNewLine & _
                                     "</Rec>"
                    Razdel1 = InsertLenBlock_P364_PS_XML(Razdel1) & vbNewLine
                    SB.Append(Razdel1)
                Next
                ' The table wrapper gets its own placeholder and goes through
                ' InsertLenBlock_P364_PS_XML only after the processed records are inside it.
                Razdel2 = "<Table1 len=""&&&"" nRec=""" & UBound(Table1_D101PS).ToString() & """>" & vbNewLine & _
                                SB.ToString & _
                            "</Table1>"
                Razdel2 = InsertLenBlock_P364_PS_XML(Razdel2)
            End If

            Razdel3 = ""
            ' Table2 always holds exactly one record built from the ReadInfoFromUK strings, so its
            ' nRec is fixed at "1" and no reader result can drop it.
            Razdel3 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine & _
                                "<D104>" & strPS_D104 & "</D104>" & vbNewLine & _
                                "<D105>" & strPS_D105 & "</D105>" & vbNewLine & _
                                "<D106>" & strPS_D106 & "</D106>" & vbNewLine & _
                                "<D107>" & strPS_D107 & "</D107>" & vbNewLine & _
                                "<D108>" & str_D108 & "</D108>" & vbNewLine & _
                                "<D109>" & str_D109 & "</D109>" & vbNewLine & _
                            "</Rec>"

            Razdel3 = InsertLenBlock_P364_PS_XML(Razdel3) & vbNewLine
            Razdel3 = "<Table2 len=""&&&"" nRec=""" & "1" & """>" & vbNewLine & Razdel3 & "</Table2>"
            Razdel3 = InsertLenBlock_P364_PS_XML(Razdel3)

            Razdel4 = ""
            str_DOC2 = ""
            RET_INF = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, Table2_D105_PE, Table2_D106_PE, Table2_D107_PE, Table2_D108_PE, Table2_D109_PE, str_PS_D110)

            ' -16 and -4 abort with -410 and -400; any other nonzero result leaves str_DOC2 empty.
            If RET_INF = -16 Then
                ret = -410 : GoTo Err
            ElseIf RET_INF = -4 Then
                ret = -400 : GoTo Err
            ElseIf RET_INF = 0 Then
                SB.Clear()
                For nRec = 0 To UBound(Table2_D105_PE) - 1
                    Razdel4 = ""
                    ' The arrays named D105 to D109 are written as elements D110 to D114, and the
                    ' loop bounds follow the same UBound - 1 rule as Table1.
                    Razdel4 = "<Rec RecID=""" & (nRec + 1).ToString() & """ len=""&&&"">" & vbNewLine & _
                            "<D110>" & Table2_D105_PE(nRec) & "</D110>" & vbNewLine & _
                            "<D111>" & Table2_D106_PE(nRec) & "</D111>" & vbNewLine & _
                            "<D112>" & Table2_D107_PE(nRec) & "</D112>" & vbNewLine & _
                            "<D113>" & Table2_D108_PE(nRec) & "</D113>" & vbNewLine & _
                            "<D114>" & Table2_D109_PE(nRec) & "</D114>" & vbNewLine & _
                            "</Rec>"

                    Razdel4 = InsertLenBlock_P364_PS_XML(Razdel4) & vbNewLine
                    SB.Append(Razdel4)
                Next
                str_DOC2 = "<Table3 len=""&&&"" nRec=""" & UBound(Table2_D105_PE).ToString() & """>" & vbNewLine & _
                                SB.ToString & _
                            "</Table3>"
                str_DOC2 = InsertLenBlock_P364_PS_XML(str_DOC2)
            End If

            Razdel5 = "" : Razdel6 = ""
            RET_INF = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, Table4_D115, Table4_D116, Table4_D117, Table4_D118, Table4_TIP, str_PS_D110)

            ' Only -16 aborts here, with -500. A -4 result is not an error for this table: Table4
            ' is still written with no records and nRec "0".
            If RET_INF = -16 Then
                ret = -500 : GoTo Err
            ElseIf RET_INF = -4 Then
                Razdel6 = "<Table4 len=""&&&"" nRec=""0"">" & vbNewLine & _
                            "</Table4>"
                Razdel6 = InsertLenBlock_P364_PS_XML(Razdel6)
            ElseIf RET_INF = 0 Then
                SB.Clear()
                For nRec = 0 To UBound(Table4_D115) - 1
                    Dim sTip As String = ""
                    ' The tip attribute is added only when the act type is Dog or later in the
                    ' LowType ordering and the record's D116 date is on or after the fixed cutoff.
                    ' Both sides are normalised by FormatDateForEqual before comparing; otherwise
                    ' sTip stays empty and the Rec tag has no tip.
                    If low >= constant.LowType.Dog And Common.FormatDateForEqual(Table4_D116(nRec)) >= Common.FormatDateForEqual("01.10.2013") Then
                        sTip = String.Format(" tip=""{0}""", Table4_TIP(nRec))
                    End If
                    Razdel5 = ""
                    Razdel5 = "<Rec RecID=""" & (nRec + 1).ToString() & """ len=""&&&""" & sTip & ">" & vbNewLine & _
                            "<D115>" & Table4_D115(nRec) & "</D115>" & vbNewLine & _
                            "<D116>" & Table4_D116(nRec) & "</D116>" & vbNewLine & _
                            "<D117>" & Table4_D117(nRec) & "</D117>" & vbNewLine & _
                            "<D118>" & Table4_D118(nRec) & "</D118>" & vbNewLine & _
                            "</Rec>"

                    Razdel5 = InsertLenBlock_P364_PS_XML(Razdel5) & vbNewLine
                    SB.Append(Razdel5)

                Next

                Razdel6 = "<Table4 len=""&&&"" nRec=""" & UBound(Table4_D115).ToString() & """>" & vbNewLine & _
                             SB.ToString & _
                         "</Table4>"
                Razdel6 = InsertLenBlock_P364_PS_XML(Razdel6)
            End If

            Razdel0 = ""
            ' Pasport0 holds str_D305 as returned, with no len placeholder.
            Razdel0 = "<Pasport0>" & str_D305 & "</Pasport0>"

            str_Razd8 = ""
            ' Razdel8 is an empty element when all fourteen new-resident fields are blank after
            ' trimming; str_D1 is not part of this check.
            If str_D2.Trim.Length = 0 And str_D3.Trim.Length = 0 And str_P1.Trim.Length = 0 And str_P2.Trim.Length = 0 And str_P3.Trim.Length = 0 And str_P4.Trim.Length = 0 And str_P5.Trim.Length = 0 And str_P6.Trim.Length = 0 And str_P7.Trim.Length = 0 And str_P8.Trim.Length = 0 And _
            str_P9.Trim.Length = 0 And str_P10.Trim.Length = 0 And str_P11.Trim.Length = 0 And str_P12.Trim.Length = 0 Then
                str_Razd8 = "<Razdel8>" & vbNewLine & "</Razdel8>"
            Else
                ' Even with data present, str_D1 equal to "1" also gives an empty Razdel8, so the
                ' fields are written only for any other str_D1 value.
                If str_D1 = "1" Then
                    str_Razd8 = "<Razdel8>" & vbNewLine & "</Razdel8>"
                Else
                    ' This single Rec has a len placeholder but no RecID; it is processed before
                    ' being wrapped, and the Razdel8 wrapper itself gets no placeholder.
                    str_Razd8 = "<Rec len=""&&&"">" & vbNewLine & _
                                   "<ResidentN>" & str_D2 & "</ResidentN>" & vbNewLine & _
                                   "<SubjectN>" & str_D3 & "</SubjectN>" & vbNewLine & _
                                   "<RajonN>" & str_P1 & "</RajonN>" & vbNewLine & _
                                   "<GorodN>" & str_P2 & "</GorodN>" & vbNewLine & _
                                   "<NPunktN>" & str_P3 & "</NPunktN>" & vbNewLine & _
                                   "<UlicaN>" & str_P4 & "</UlicaN>" & vbNewLine & _
                                   "<DomN>" & str_P5 & "</DomN>" & vbNewLine & _
                                   "<KorpusN>" & str_P6 & "</KorpusN>" & vbNewLine & _
                                   "<OfisN>" & str_P7 & "</OfisN>" & vbNewLine & _
                                   "<RegNumN>" & str_P8 & "</RegNumN>" & vbNewLine & _
                                   "<RegDateN>" & str_P9 & "</RegDateN>" & vbNewLine & _
                                   "<InnN>" & str_P10 & "</InnN>" & vbNewLine & _
                                   "<DocNum>" & str_P11 & "</DocNum>" & vbNewLine & _
                                   "<DocDate>" & str_P12 & "</DocDate>" & vbNewLine & _
                              "</Rec>"

                    str_Razd8 = InsertLenBlock_P364_PS_XML(str_Razd8) & vbNewLine
                    str_Razd8 = "<Razdel8>" & vbNewLine & str_Razd8 & "</Razdel8>"
                End If
            End If

            ' Date and time come from Now, not dateCreate. The file attribute is cut from fixed
            ' positions of strN_PS (0-7, 9-12, 14-17, 19, 21) and of gBankRegNumber (0-3, 5-8),
            ' dropping the characters between them. For example, "12345678/0001/0002/1/2" with
            ' "1234/5678" gives PS12345678_0001_0002_1_2_1234_5678.xml. A strN_PS shorter than 22
            ' characters or a register number shorter than 9 makes Substring throw, which ends in
            ' the -10 path. Pasport gets the trimmed number, but the positions index the untrimmed
            ' one.
            strTHEADER = "<THEADER len=""&&&"" date=""" & Common.ChangeSepDate(Format((Now), "dd.MM.yyyy")) & """ time=""" & Format((Now), "HH:mm:ss") & """ regn=""" & Common.gBankRegNumber & """" & " file=""" & _
                            "PS" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) + _
                            "_" + strN_PS.Substring(19, 1) + "_" + strN_PS.Substring(21, 1) + "_" + Common.gBankRegNumber.Substring(0, 4) + "_" + _
                            Common.gBankRegNumber.Substring(5, 4) & ".xml"">" & vbNewLine & _
                            "<RepType>ps_ei4</RepType>" & vbNewLine & _
                            "<Bank>" & bank_id & "</Bank>" & vbNewLine & _
                            "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine & _
                            "<Date>" & sGOSUD & "</Date>" & vbNewLine & _
                            "</THEADER>"
            strTHEADER = InsertLenBlock_P364_PS_XML(strTHEADER) & vbNewLine
            ' The header is printed only after all readers succeeded, so a reader failure leaves
            ' just the three opening lines in the file.
            Print(nFile, strTHEADER)

            ' nTabl is fixed at 4 whichever tables are filled; a table left empty by an unexpected
            ' reader result contributes only a blank line.
            strTBODY = "<TBODY len=""&&&"" nTabl=""4"">" & vbNewLine & _
                       D101 & vbNewLine & _
                       Razdel2 & vbNewLine & _
                       Razdel3 & vbNewLine & _
                       str_DOC2 & vbNewLine & _
                       Razdel6 & vbNewLine & _
                       Razdel0 & vbNewLine & _
                       str_Razd8 & vbNewLine & _
                        "</TBODY>"
            strTBODY = InsertLenBlock_P364_PS_XML(strTBODY) & vbNewLine
            Print(nFile, strTBODY)
            Print(nFile, "</TRANSPORT>" & vbNewLine)

        Catch ex As Exception
            ' Any exception while reading, building or printing lands here: the file goes to
            ' FileCloseKill and -10 is returned.
            ret = -10
            MsgBox("Ошибка формирования файла" & vbNewLine & sPath & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(sPath, nFile)
            Return ret
        End Try

        Try
            ' The file must be closed before it is reread. The bytes Print wrote are then
            ' converted from the system default code page to 1251 and written back over the same
            ' path.
            FileClose(nFile)
            System.IO.File.WriteAllBytes(sPath, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sPath)))
            ' The creation time is set after the rewrite. A failure anywhere in this block returns
            ' -8 without calling FileCloseKill, unlike the Err path.
            IO.File.SetCreationTime(sPath, dateCreate)
        Catch ex As Exception
            ret = -8
            MsgBox("Ошибка закрытия файла" & vbNewLine & sPath & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return ret
        End Try

        ret = 0

        Return ret
' Reached only by GoTo from the reader checks, with ret already holding the mapped code.
Err:    FileCloseKill(sPath, nFile)
        Return ret
    End Function

#End Region

End Module
