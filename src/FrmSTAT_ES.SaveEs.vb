' Imports one ESSF_BNK XML file into the statistics tables. Save_ES reads the file's raw bytes,
' checks the shape of its text, then parses and validates each field. Problems do not stop the
' checks; each one appends a numeric code to the form-level array arError. Whatever the validation
' outcome, a detail row holding the raw file and an accepted flag is written through
' STAT_ARJ_FTS_DETAILS_INSERT, and the identifier it returns (sID) ties every later step to that
' row. When codes were collected, ErrorAdd records them; otherwise the form goes to STAT_INSERT,
' its G10 document rows are replaced, and the resident and PS identifiers it returns drive
' SPR_CONFIRM_INSERT_FROM_STAT. The shared connection gConString is opened and closed around each
' database step, and each step needs identifiers from the step before, so their order cannot
' change.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Text
Imports System.Data.SqlClient
Imports BCCAS.ExtensionMethods
Imports BCCAS.Web

Partial Public Class FrmSTAT_ES
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results reach the caller mostly through the ByRef arguments. ES is raised by one for each
    ''' call that gets past the detail insert (and, on the accepted path, past STAT_INSERT), strBAD
    ''' collects failure lines, strOKInfo is overwritten with the account and registration numbers
    ''' once N_PC is read and later gains the ВБК outcome, and ErrAddPD counts failed ВБК steps.
    ''' iRow selects the row of DSXml.Tables(0) that describes this file; that row supplies fallback
    ''' values and STAT_ID.
    ''' </summary>
    Public Function Save_ES(ByVal sFileName As String, ByVal iRow As Integer, ByRef ES As Integer, ByRef strBAD As String, ByRef strOKInfo As String, ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer, ByRef ErrAddPD As Integer) As Boolean
        'iRow - номер закачиваемого ЭК
        Dim iKolvoPribel As Integer = sFileName.Length * 2 + 4
        ' Filled from the file name held in DSXml rather than from the XML, and used as the key
        ' for every statistics, G10 and ВБК call.
        Dim sSTAT_ID As String = ""
        Dim N_ESSF, D_ESSF As String
        N_ESSF = ""
        D_ESSF = ""
        Dim sRCP_ESSF_REGN_B, sRCP_ESSF_FIL_B, sNFILE_ESSF As String
        sRCP_ESSF_REGN_B = ""
        sRCP_ESSF_FIL_B = ""
        sNFILE_ESSF = ""
        Dim sREGNUM, sREGNUM_CANCEL, sN_PC, sG04, sG03_OGRN, sG03_INN, sG03_KPP, sG03_NAM, sG07_KOD, sG07_STOIM, sG06_KOD, sG08_KOD As String
        sREGNUM = ""
        sREGNUM_CANCEL = ""
        sN_PC = ""
        sG04 = ""
        sG03_OGRN = ""
        sG03_INN = ""
        sG03_KPP = ""
        sG03_NAM = ""
        sG07_KOD = ""
        sG07_STOIM = ""
        sG06_KOD = ""
        sG08_KOD = ""
        Dim sDATE_O, sDATE_CANCEL, sDEL_SF, sUPD_SF, sUPD_SF_DOT, sOPER, sTEL_OPER, sSIZE_ESSF As String
        sDATE_O = ""
        sDATE_CANCEL = ""
        sDEL_SF = ""
        sUPD_SF = ""
        sUPD_SF_DOT = ""
        sOPER = ""
        sTEL_OPER = ""
        sSIZE_ESSF = ""
        ' Starts as the not-accepted text and is switched to the accepted text only when no check
        ' added a code.
        Dim iRES_ESSF As String = "1 – электронное сообщение не принято"
        Dim Doc As XDocument = Nothing
        Dim sID As String = ""
        Dim RESIDENT_ID As Integer = 0
        Dim PS_ID As Integer = 0

        Dim Products As IEnumerable(Of XElement) = Nothing

        ' The folder from tbPathToEM is trimmed and joined with a backslash; sFileName is not
        ' trimmed here but is trimmed when compared with NFILE_ESSF.
        Dim sPathAndFileName As String = tbPathToEM.Text.Trim & "\" & sFileName

        ' Stays True unless the file cannot be found or read, or STAT_INSERT fails; validation
        ' codes, G10 failures and ВБК failures leave it unchanged.
        Dim rez As Boolean = True
        '0. Проверка наличия файла
        If Not File.Exists(sPathAndFileName) Then MsgBox("Файл :   " & vbCrLf & sPathAndFileName & vbCrLf & " не найден. Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text) : strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Файл не найден. Проверьте наличие данного файла в указанном каталоге." & vbCrLf : rez = False : GoTo 1

        '1. Чтение файла
        Dim arrByte(0) As Byte
        ' ReDim sets an upper bound, so Length - 1 gives exactly Length bytes. These raw bytes are
        ' what ES_FILE stores.
        Dim fsFileXML As New FileStream(sPathAndFileName, System.IO.FileMode.OpenOrCreate, FileAccess.Read)
        ReDim arrByte(fsFileXML.Length - 1)
        Try
            fsFileXML.Read(arrByte, 0, fsFileXML.Length)
        Catch exWrite As IOException
            ' On a read failure the bytes are dropped and the call ends at label 1 with no
            ' database row; the Finally block still closes the stream before the jump completes.
            arrByte = Nothing
            MsgBox("Ошибка при чтении файла с ЭС :" & vbCrLf & sPathAndFileName & vbCrLf & " не найден. Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при чтении файла." & vbCrLf : rez = False : GoTo 1
        Finally
            fsFileXML.Close()
        End Try

        '2.Непосредственно проверки
        Dim sFileText As String
        sFileText = ""
        Try
            ' The file is read a second time, as text in the system's default ANSI code page.
            ' TrimEnd removes trailing blanks and line breaks so the closing-tag test below can
            ' require the document to end exactly at the root end tag.
            sFileText = File.ReadAllText(sPathAndFileName, System.Text.Encoding.Default).TrimEnd()
        Catch ex As Exception
            ' This ReDim has no Preserve: the array is rebuilt one slot longer, every earlier slot
            ' is reset to zero, and only the new last slot is set to 5. sFileText stays empty, so
            ' the next two checks also add 1 and 2 and parsing is skipped.
            ReDim arError(arError.Length)
            arError(arError.Length - 1) = 5
        End Try

        '2.1 Проверка наличия "<?xml-stylesheet type="   (Структура XML-файла соответствует XML-документу)
        Dim sStrXMLFile1 As String = "<?xml-stylesheet type="
        ' Code 1 is added when the text contains no xml-stylesheet processing instruction
        ' anywhere; its position is not checked.
        If sFileText.IndexOf(sStrXMLFile1) < 0 Then
            ReDim Preserve arError(arError.Length)
            arError(arError.Length - 1) = 1
        End If

        Dim sStrXMLFile2 As String = "</ESSF_BNK>"
        ' The closing tag must be the last text. For a 1,000-character text ending in the
        ' 11-character tag, IndexOf gives 989, and 989 + 11 = 1,000 matches. A missing tag gives
        ' -1 + 11 = 10, so code 2 is added. IndexOf finds the first occurrence, so text following
        ' an earlier copy of the tag also fails.
        If sFileText.IndexOf(sStrXMLFile2) + sStrXMLFile2.Length <> sFileText.Trim.Length Then
            ReDim Preserve arError(arError.Length)
            arError(arError.Length - 1) = 2
        End If

        ' Fields are parsed only if the structural checks left arError empty. arError is not reset
        ' in this method, so its length on entry also counts here. Any failure inside that is not
        ' caught locally, such as a parse error or a missing root, lands in the outer Catch as
        ' code 4.
        If (arError.Length = 0) Then
            Try
                Doc = XDocument.Parse(sFileText)

                Dim fiESSF As New FileInfo(sPathAndFileName)

                Dim xES As XElement
                ' Single requires exactly one ESSF_BNK element; none or several throws and ends
                ' field checking with code 4.
                xES = Doc.Descendants("ESSF_BNK").Single

                N_ESSF = GetXmlTagValue(xES, "N_ESSF", True)
                If N_ESSF.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 7
                End If
                Try
                    ' The converted value is discarded; the call only tests that the text is a
                    ' whole number. An empty N_ESSF fails both this test and the one above, so it
                    ' yields codes 7 and 8.
                    Convert.ToInt64(N_ESSF)
                Catch ex As Exception
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 8
                End Try

                ' The raw date and time are kept for validation; the dotted combination built
                ' below is only for storage.
                Dim sD_ESSF As String = GetXmlTagValue(xES, "D_ESSF", True)
                Dim sTIME_ESSF As String = GetXmlTagValue(xES, "TIME_ESSF", True)

                ' Built as the dotted date, a space and the time, and later converted for @D_ESSF.
                ' When both tags are missing the value is a single space; it trims to empty and is
                ' replaced from the file's creation time if any code was collected.
                D_ESSF = ChangeSepDateToDot(GetXmlTagValue(xES, "D_ESSF", True)) & " " & GetXmlTagValue(xES, "TIME_ESSF", True)

                ' The ElseIf chain adds at most one code for the date, for the first of these that
                ' holds: empty, rejected by I138_XML.IsCorrectXmlDate, earlier than a fixed lower
                ' bound, or later than today. Both sides of each bound go through
                ' FormatDateForEqual before comparing.
                If sD_ESSF.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 9
                ElseIf Not I138_XML.IsCorrectXmlDate(sD_ESSF, Now) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 10
                ElseIf FormatDateForEqual(sD_ESSF) < FormatDateForEqual("01.01.2023") Then
                    'По ЗАЯВКЕ № 2280
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 11
                ElseIf FormatDateForEqual(sD_ESSF) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 12
                End If

                ' The time is checked separately from the date: an empty value gives 13, and a
                ' value rejected by CheckTimeHHMMSS gives 14.
                If sTIME_ESSF.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 13
                ElseIf Not CheckTimeHHMMSS(sTIME_ESSF) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 14
                End If

                sRCP_ESSF_REGN_B = GetXmlTagValue(xES, "RCP_ESSF_REGN_B", True)
                If sRCP_ESSF_REGN_B.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 15
                ElseIf sRCP_ESSF_REGN_B.Trim <> gBankRegNumber.Substring(0, 4) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 16
                End If

                sRCP_ESSF_FIL_B = GetXmlTagValue(xES, "RCP_ESSF_FIL_B", True)
                If sRCP_ESSF_FIL_B.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 17
                ElseIf sRCP_ESSF_FIL_B.Trim <> gBankRegNumber.Substring(5, 4) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 18
                End If

                sNFILE_ESSF = GetXmlTagValue(xES, "NFILE_ESSF", True)
                ' One character is replaced by its look-alike before the comparison with
                ' sFileName, so a name written with either letter compares equal.
                sNFILE_ESSF = sNFILE_ESSF.Trim.Replace("С", "C")
                If sNFILE_ESSF.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 19
                ElseIf sNFILE_ESSF <> sFileName.Trim Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 20
                End If

                sREGNUM = GetXmlTagValue(xES, "REGNUM", True)
                If sREGNUM.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 21
                Else
                    Dim pos1 As Int16 = 0
                    Dim pos2 As Int16 = 0
                    ' Layout checks run only on values of at least 17 characters; shorter
                    ' non-empty values pass untested. For 12345678/123456/1234567 the slashes sit
                    ' at 8 and 15 (8 + 6 + 1), and both the first part and the six-character
                    ' middle part parse as numbers. The two slash positions are joined with Or, so
                    ' one misplaced slash is enough to add code 22.
                    If sREGNUM.Trim.Length >= 17 Then
                        pos1 = sREGNUM.IndexOf("/", 0)
                        pos2 = sREGNUM.IndexOf("/", sREGNUM.IndexOf("/", 0) + 1)
                        If pos1 <> 8 Or pos2 <> 8 + 6 + 1 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 22
                        End If
                        Try
                            ' With no slash, pos1 is -1 and Substring(0, -1) throws, so code 23 is
                            ' added instead of aborting; the next test then reads six characters
                            ' from index 0.
                            Convert.ToInt64(sREGNUM.Substring(0, pos1))
                        Catch ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 23
                        End Try
                        Try
                            Convert.ToInt64(sREGNUM.Substring(pos1 + 1, 6))
                        Catch ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 24
                        End Try
                    End If
                End If

                ' REGNUM_CANCEL is optional; when present it follows the same layout rules as
                ' REGNUM, with codes 25 to 27.
                sREGNUM_CANCEL = GetXmlTagValue(xES, "REGNUM_CANCEL", True)
                If sREGNUM_CANCEL.Trim.Length > 0 Then
                    Dim pos3 As Int16 = 0
                    Dim pos4 As Int16 = 0
                    If sREGNUM_CANCEL.Trim.Length >= 17 Then
                        pos3 = sREGNUM_CANCEL.IndexOf("/", 0)
                        pos4 = sREGNUM_CANCEL.IndexOf("/", sREGNUM_CANCEL.IndexOf("/", 0) + 1)
                        If pos3 <> 8 Or pos4 <> 8 + 6 + 1 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 25
                        End If
                        Try
                            Convert.ToInt64(sREGNUM_CANCEL.Substring(0, pos3))
                        Catch ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 26
                        End Try
                        Try
                            Convert.ToInt64(sREGNUM_CANCEL.Substring(pos3 + 1, 6))
                        Catch ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 27
                        End Try
                    End If
                End If

                'Проверяем наличие р/счета и уникальность в базе
                sN_PC = GetXmlTagValue(xES, "N_PC", True)
                If sN_PC.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 28
                Else
                    'Проверяем наличие р/счета и уникальность в базе
                    If Not VK.Check_Format_PS(sN_PC, "", True) Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 29
                    Else
                        Dim iErrInPS As Integer = PSExistAndOpen(sN_PC, pRESIDENT_ID, pPS_ID)
                        ' PSExistAndOpen's results 29 and 30 are stored as 30 and 31, since 29 is
                        ' already the format-failure code here; any other result adds nothing. It
                        ' receives the caller's pRESIDENT_ID and pPS_ID, while the local
                        ' RESIDENT_ID and PS_ID used later come from STAT_INSERT.
                        If iErrInPS = 29 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 30
                        End If
                        If iErrInPS = 30 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 31
                        End If
                    End If
                End If
                ' strOKInfo is replaced, not appended to, so any text the caller left in it is
                ' lost once parsing reaches this point; the ВБК step later appends its outcome.
                strOKInfo = "УК №" & sN_PC.Trim & " СФ №" & sREGNUM.Trim

                sG04 = GetXmlTagValue(xES, "G04", True)
                If sG04.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 32
                ElseIf sG04.Trim.ToUpper <> "ИМ" And sG04.Trim.ToUpper <> "ЭК" Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 33
                End If

                sG03_OGRN = GetXmlTagValue(xES, "G03_OGRN", True)
                If sG03_OGRN.Trim.Length > 0 Then
                    'Проверяем оба варианта ОГРН: 13 - на основании файла СПРАВОЧНИКИ 9.4 и 15 - по данным ФНС
                    If sG03_OGRN.Trim.Length >= 3 Then
                        If sG03_OGRN.Trim.Substring(2, 1) <> "/" Then
                            If sG03_OGRN.Trim.Length <> 13 And sG03_OGRN.Trim.Length <> 15 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 34
                            End If
                            Try
                                Convert.ToInt64(sG03_OGRN)
                            Catch ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 35
                            End Try
                        End If
                    End If
                End If

                sG03_INN = GetXmlTagValue(xES, "G03_INN", True)
                If sG03_INN.Trim.Length > 0 Then
                    ' INN is optional; when present it must be 10 or 12 characters long and
                    ' numeric. Length and content are checked separately, so 11 letters give both
                    ' 36 and 37.
                    If sG03_INN.Trim.Length <> 10 And sG03_INN.Trim.Length <> 12 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 36
                    End If
                    Try
                        Convert.ToInt64(sG03_INN)
                    Catch ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 37
                    End Try
                End If

                sG03_KPP = GetXmlTagValue(xES, "G03_KPP", True)
                If sG03_KPP.Trim.Length > 0 Then
                    ' KPP is optional and must be exactly nine digits when present, with separate
                    ' codes for a wrong length and non-numeric content.
                    If sG03_KPP.Trim.Length <> 9 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 38
                    End If
                    Try
                        Convert.ToInt64(sG03_KPP)
                    Catch ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 39
                    End Try

                End If

                sG03_NAM = GetXmlTagValue(xES, "G03_NAM", True)
                sG07_KOD = GetXmlTagValue(xES, "G07_KOD", True)
                ' G03_NAM, G06_KOD and G08_KOD are read without any check; G07_KOD only has to be
                ' non-empty.
                If sG07_KOD.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 40
                End If

                sG07_STOIM = GetXmlTagValue(xES, "G07_STOIM", True)
                If sG07_STOIM.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 42
                Else
                    Try
                        ' ChangeDecimalSymbol normalises the decimal separator before parsing.
                        ' Text that does not parse gives 43, a negative amount gives 44, and zero
                        ' is accepted.
                        If Convert.ToDecimal(ChangeDecimalSymbol(sG07_STOIM)) < 0 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 44
                        End If
                    Catch ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 43
                    End Try
                End If

                sG06_KOD = GetXmlTagValue(xES, "G06_KOD", True)
                sG08_KOD = GetXmlTagValue(xES, "G08_KOD", True)

                sDATE_O = GetXmlTagValue(xES, "DATE_O", True)
                If sDATE_O.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 51
                ElseIf Not IsCorrectMonthAndYear(sDATE_O, Now) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 52
                End If

                sDATE_CANCEL = GetXmlTagValue(xES, "DATE_CANCEL", True)
                If sDATE_CANCEL.Trim.Length > 0 Then
                    ' DATE_CANCEL is optional; when present it goes through the same kind of chain
                    ' as D_ESSF, with its own lower bound and codes 53 to 55.
                    If Not I138_XML.IsCorrectXmlDate(sDATE_CANCEL, Now) Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 53
                    ElseIf FormatDateForEqual(sDATE_CANCEL) < FormatDateForEqual("01/01/2013") Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 54
                    ElseIf FormatDateForEqual(sDATE_CANCEL) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 55
                    End If
                End If

                sDEL_SF = GetXmlTagValue(xES, "DEL_SF", True)
                If sDEL_SF.Trim.Length > 0 Then
                    ' DEL_SF may be absent or exactly "1"; any other value gives code 56.
                    If sDEL_SF.Trim <> "1" Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 56
                    End If
                End If

                sUPD_SF = GetXmlTagValue(xES, "UPD_SF", True)
                ' Two copies are kept: sUPD_SF, as written in the file, for the checks, and
                ' sUPD_SF_DOT, with dot separators, for @UPD_SF and FormatDateForSQL3.
                sUPD_SF_DOT = ChangeSepDateToDot(GetXmlTagValue(xES, "UPD_SF", True))

                If sUPD_SF.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 57
                ElseIf Not GetXmlDateaAndTime(sUPD_SF, Now) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 58
                ElseIf FormatDateForEqual(sUPD_SF) < FormatDateForEqual("01.01.2023") Then
                    'for 340(341)
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 59
                ElseIf FormatDateForEqual(sUPD_SF) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 60
                End If

                sOPER = GetXmlTagValue(xES, "OPER", True)
                If sOPER.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 61
                End If

                sTEL_OPER = GetXmlTagValue(xES, "TEL_OPER", True)
                If sTEL_OPER.Trim.Length = 0 Then
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 62
                End If

                ' The size in bytes is stored as text; it is sent as @SIZE_ESSF and replaced from
                ' DSXml only if empty.
                sSIZE_ESSF = fiESSF.Length

                '-Проверить соответствие имени файла полю REGNUM.
                If sNFILE_ESSF.Trim.Length = 54 And sREGNUM.Trim.Length > 0 Then
                    ' REGNUM characters 0-15 and 17-22 are joined, dropping index 16. The name's
                    ' characters 2-17 and 19-24 are joined the same way, with underscores turned
                    ' into slashes, so a name segment 12345678_123456_ plus six more characters
                    ' matches a REGNUM of 12345678/123456/ plus those same six. A REGNUM shorter
                    ' than 23 characters makes Substring throw, which ends in code 4.
                    Dim sREGNUM_N_PC As String = sREGNUM.Substring(0, 16) & sREGNUM.Substring(17, 6)
                    If (sNFILE_ESSF.Substring(2, 16) & sNFILE_ESSF.Substring(19, 6)).Replace("_", "/").ToUpper() <> sREGNUM_N_PC.Trim.ToUpper() Then ReDim Preserve arError(arError.Length) : arError(arError.Length - 1) = 63
                End If

                If sNFILE_ESSF.Trim.Length = 54 And sRCP_ESSF_REGN_B.Trim.Length > 0 Then
                    ' Name characters 28-31 must equal RCP_ESSF_REGN_B. The comparison is
                    ' case-sensitive, unlike the REGNUM comparison above.
                    If sNFILE_ESSF.Trim.Substring(28, 4) <> sRCP_ESSF_REGN_B.Trim Then ReDim Preserve arError(arError.Length) : arError(arError.Length - 1) = 64
                End If

                If sNFILE_ESSF.Trim.Length = 54 And sRCP_ESSF_FIL_B.Trim.Length > 0 Then
                    ' Name characters 33-36 must equal RCP_ESSF_FIL_B.
                    If sNFILE_ESSF.Trim.Substring(33, 4) <> sRCP_ESSF_FIL_B.Trim Then ReDim Preserve arError(arError.Length) : arError(arError.Length - 1) = 65
                End If

                If sNFILE_ESSF.Trim.Length = 54 And N_ESSF.Trim.Length > 0 Then
                    ' Leading zeros are stripped on both sides, so name digits 0000000042 at
                    ' positions 40-49 match an N_ESSF of 42 or 042.
                    If sNFILE_ESSF.Trim.Substring(40, 10).TrimStart("0"c) <> N_ESSF.TrimStart("0"c) Then ReDim Preserve arError(arError.Length) : arError(arError.Length - 1) = 66
                End If

                If sNFILE_ESSF.Trim.Length = 54 And sD_ESSF.Trim.Length = 10 Then
                    ' Name characters 38-39 must equal characters 8-9 of a 10-character D_ESSF; a
                    ' date of any other length skips this test.
                    If sNFILE_ESSF.Trim.Substring(38, 2) <> sD_ESSF.Trim.Substring(8, 2) Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 67
                    End If
                End If

                Try
                    ' Single demands exactly one G10 element. Otherwise code 6 is added, Products
                    ' stays Nothing, and the Count below then throws, adding code 4 as well.
                    Products = Doc.Descendants("G10").Single.Descendants("G10_REC")
                Catch ex As Exception
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 6
                End Try

                If Products.Count > 0 Then
                    For Each Row In Products
                        Try
                            ' An empty G10_NAMD adds code 47 once and stops the scan, so the dates
                            ' of later rows are not checked.
                            If CStr(GetXmlTagValue(Row, "G10_NAMD", True)).Trim.Length = 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 47
                                Exit For
                            End If
                            Dim sG10_DATD As String = GetXmlTagValue(Row, "G10_DATD", True)
                            ' G10_DATD is optional in each row. When present it must be valid and
                            ' lie between a fixed lower bound and today; each row adds at most one
                            ' code, so several bad rows add repeated codes.
                            If sG10_DATD.Trim.Length > 0 Then
                                If Not I138_XML.IsCorrectXmlDate(sG10_DATD, Now) Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 48
                                ElseIf FormatDateForEqual(sG10_DATD) < FormatDateForEqual("01/01/1970") Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 49
                                ElseIf FormatDateForEqual(sG10_DATD) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 50
                                End If
                            End If
                        Catch ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 6
                        End Try
                    Next
                End If

            Catch ex As Exception
                ' Any exception not caught by a local handler becomes code 4, and the checks after
                ' the failing one do not run; fields read before it keep their values for the
                ' detail row.
                ReDim Preserve arError(arError.Length)
                arError(arError.Length - 1) = 4
            End Try
        End If

        '3. Попытка записи в таблицу STAT_ES_DETAILS
        If arError.Length = 0 Then iRES_ESSF = "0 – электронное сообщение принято"
        ' On the not-accepted path, fields the XML failed to supply are filled from this file's
        ' DSXml row, so the detail row always has a number, date, name and size. NPP loses its
        ' leading zeros to match the form of N_ESSF.
        If arError.Length > 0 Then
            If N_ESSF.Trim.Length = 0 Then N_ESSF = DSXml.Tables(0).Rows(iRow)("NPP").ToString.TrimStart("0"c)
            If D_ESSF.Trim.Length = 0 Then D_ESSF = Format(DSXml.Tables(0).Rows(iRow)("FileCreationTime"), "dd.MM.yyyy") & " " & Format(DSXml.Tables(0).Rows(iRow)("FileCreationTime"), "HH:mm:ss")
            If sNFILE_ESSF.Trim.Length = 0 Then sNFILE_ESSF = DSXml.Tables(0).Rows(iRow)("FileName").ToString
            If sSIZE_ESSF.Trim.Length = 0 Then sSIZE_ESSF = DSXml.Tables(0).Rows(iRow)("FileLegth").ToString
        End If

        Dim i As Int16 = 0
        i = DSXml.Tables(0).Rows(iRow)("FileName").ToString.Trim.IndexOf("_")
        ' STAT_ID is the 12 characters that start 28 past the first underscore in the DSXml file
        ' name; an underscore at index 1 gives characters 29-40. No Try surrounds this, so a name
        ' too short for that slice throws out of Save_ES.
        sSTAT_ID = DSXml.Tables(0).Rows(iRow)("FileName").ToString.Substring(i + 28, 12)

        'Если на предыдущем этапе была создана запись в таблице STAT_ES_ERRORS, то переходим к добавлению ошибок в эту таблицу.
        'если ошибок, создавших запись в таблице STAT_ES_ERRORS, нет, то работаем как раньше.

        '--------------- SQL -----------------------
        Dim cmdSTAT_ES_INSERT As SqlClient.SqlCommand
        Try
            ' gConString is a form-wide connection. It is opened here and closed in the Finally,
            ' so every Return False below still releases it.
            gConString.Open()

            'Insert record to STAT_ARJ_FTS_DETAILS
            cmdSTAT_ES_INSERT = New SqlClient.SqlCommand
            cmdSTAT_ES_INSERT.CommandType = CommandType.StoredProcedure
            cmdSTAT_ES_INSERT.CommandText = "STAT_ARJ_FTS_DETAILS_INSERT"
            cmdSTAT_ES_INSERT.Connection = gConString

            ' Both output parameters are read after ExecuteNonQuery: @RC selects the outcome, and
            ' @STAT_ARJ_FTS_DETAILS_ID becomes sID.
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@STAT_ARJ_FTS_DETAILS_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@STAT_ID", sSTAT_ID))
            '--
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@N_ESSF", N_ESSF.Trim))
            ' D_ESSF comes either from the XML or from the file's creation time; both sources give
            ' dotted date, a space and the time.
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@D_ESSF", Convert_DD_MM_YYYY_HH_MM_SS_To_Date(D_ESSF.Trim)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@SIZE_ESSF", sSIZE_ESSF))
            ' Optional text columns get DBNull when empty, so blank tags are stored as NULL rather
            ' than as empty strings.
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@RCP_ESSF_REGN_B", IIf(sRCP_ESSF_REGN_B.Trim.Length > 0, sRCP_ESSF_REGN_B.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@RCP_ESSF_FIL_B", IIf(sRCP_ESSF_FIL_B.Trim.Length > 0, sRCP_ESSF_FIL_B.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@NFILE_ESSF", IIf(sNFILE_ESSF.Trim.Length > 0, sNFILE_ESSF.Trim, DBNull.Value)))
            ' Only the first character is sent: "0" accepted (no error found), "1" not accepted.
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@REZ_ESSF", IIf(iRES_ESSF.Trim.Length > 0, iRES_ESSF.Trim.Substring(0, 1), DBNull.Value)))
            ' The operator name and phone in the detail row come from the form's controls, while
            ' STAT_INSERT below receives the OPER and TEL_OPER read from the XML.
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@OPER", IIf(cmbFIO.Text.Trim.Length > 0, cmbFIO.Text.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", IIf(tbTELEFON.Text.Trim.Length > 0, tbTELEFON.Text.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@REGNUM", IIf(sREGNUM.Trim.Length > 0, sREGNUM.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@REGNUM_CANCEL", IIf(sREGNUM_CANCEL.Trim.Length > 0, sREGNUM_CANCEL.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@N_PC", IIf(sN_PC.Trim.Length > 0, sN_PC.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G04", IIf(sG04.Trim.Length > 0, sG04.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G03_OGRN", IIf(sG03_OGRN.Trim.Length > 0, sG03_OGRN.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G03_INN", IIf(sG03_INN.Trim.Length > 0, sG03_INN.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G03_KPP", IIf(sG03_KPP.Trim.Length > 0, sG03_KPP.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G03_NAM", IIf(sG03_NAM.Trim.Length > 0, sG03_NAM.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G07_KOD", IIf(sG07_KOD.Trim.Length > 0, sG07_KOD.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G07_STOIM", IIf(sG07_STOIM.Trim.Length > 0, sG07_STOIM.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G06_KOD", IIf(sG06_KOD.Trim.Length > 0, sG06_KOD.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@G08_KOD", IIf(sG08_KOD.Trim.Length > 0, sG08_KOD.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@DATE_O", IIf(sDATE_O.Trim.Length > 0, sDATE_O.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@DATE_CANCEL", IIf(sDATE_CANCEL.Trim.Length > 0, sDATE_CANCEL.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@DEL_SF", IIf(sDEL_SF.Trim.Length > 0, sDEL_SF.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@UPD_SF", IIf(sUPD_SF_DOT.Trim.Length > 0, sUPD_SF_DOT.Trim, DBNull.Value)))
            cmdSTAT_ES_INSERT.Parameters.Add(New SqlClient.SqlParameter("@ES_FILE", arrByte))
            cmdSTAT_ES_INSERT.ExecuteNonQuery()

            ' RC 0 gives the new row's identifier. RC 10 and 30 end the call with False after the
            ' Finally closes the connection. Any other value leaves sID empty and execution
            ' continues.
            Select Case CInt(cmdSTAT_ES_INSERT.Parameters("@RC").Value)
                Case 0
                    sID = cmdSTAT_ES_INSERT.Parameters("@STAT_ARJ_FTS_DETAILS_ID").Value
                Case 10
                    MsgError("Ошибка при добавлении/коррекции сведений о файле ЭС " & sNFILE_ESSF, Me.Text)
                    Return False

                Case 30
                    MsgError("Ошибка при удалении информации из таблицы STAT_ES_ERROR " & sNFILE_ESSF, Me.Text)
                    Return False
            End Select
        Catch ex As Exception
            MsgError("Ошибка при добавлении/коррекции сведений о файле ЭС " & sNFILE_ESSF & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Return False
        Finally
            gConString.Close()
        End Try


        ' Rejected files still count in ES. ErrorAdd receives sID, so the codes attach to the
        ' detail row just written; the statistics tables are not touched.
        If arError.Length > 0 Then
            ES = ES + 1
            ErrorAdd(sID, sPathAndFileName)
        Else
            'пишем в таблицу статистической формы
            Dim dsSTAT As New DataSet
            Try
                ' The call is composed as text. Numeric and date values (bank, detail id, user,
                ' amount, cancel date, update date) are formatted straight into it, while text
                ' fields go through named parameters. RESIDENT_ID, PS_ID and RC are passed as 0,
                ' and the results come back as a result set with those columns, read through Fill.
                Dim cmdSTAT As New SqlClient.SqlDataAdapter("EXECUTE STAT_INSERT " & _
                    "@BANK_ID" & vbTab & "    = " & gBANK_ID.ToString & _
                    ", @STAT_ID      = @STAT_ID" & _
                    ", @STAT_ARJ_FTS_DETAILS_ID  = " & sID & _
                    ", @UID" & vbTab & "        = " & BCCAS.Current.User.UID.ToString & _
                    ",  @OPER         = @OPER, " & _
                    " @TEL_OPER     = @TEL_OPER, " & _
                    " @REGNUM           = @REGNUM, " & _
                    " @REGNUM_CANCEL    = @REGNUM_CANCEL, " & _
                    " @N_PC             = @N_PC, " & _
                    " @G04              = @G04, " & _
                    " @G03_OGRN" & vbTab & "        = @G03_OGRN, " & _
                    " @G03_INN" & vbTab & "        = @G03_INN, " & _
                    " @G03_KPP" & vbTab & "        = @G03_KPP, " & _
                    " @G03_NAM          = @G03_NAM, " & _
                    " @G07_KOD          = @G07_KOD, " & _
                    " @G07_STOIM        = " & IIf(sG07_STOIM.Trim.Length = 0, "NULL", FormatSumForSQL(sG07_STOIM)) & ", " & _
                    " @G06_KOD          = @G06_KOD, " & _
                    " @G08_KOD          = @G08_KOD, " & _
                    " @DATE_O           = @DATE_O, " & _
                    " @DATE_CANCEL      = " & IIf(sDATE_CANCEL.Trim.Length = 0, "NULL", FormatDateForSQL(sDATE_CANCEL)) & ", " & _
                    " @DEL_SF           = @DEL_SF, " & _
                    " @UPD_SF" & vbTab & "        = " & FormatDateForSQL3(sUPD_SF_DOT) & ", " & _
                    " @RESIDENT_ID  = 0," & _
                    " @PS_ID" & vbTab & "    = 0," & _
                    " @RC           = 0", gConString)
                With cmdSTAT.SelectCommand.Parameters
                    ' REGNUM, N_PC, G04, G07_KOD and DATE_O are passed without DBNull
                    ' substitution; on this path each of them passed its non-empty check.
                    .AddWithValue("@STAT_ID", sSTAT_ID.Trim)
                    .AddWithValue("@OPER", IIf(sOPER.Trim.Length = 0, DBNull.Value, sOPER))
                    .AddWithValue("@TEL_OPER", IIf(sTEL_OPER.Trim.Length = 0, DBNull.Value, sTEL_OPER))
                    .AddWithValue("@REGNUM", sREGNUM.Trim)
                    .AddWithValue("@REGNUM_CANCEL", IIf(sREGNUM_CANCEL.Trim.Length = 0, DBNull.Value, sREGNUM_CANCEL))
                    .AddWithValue("@N_PC", sN_PC.Trim)
                    .AddWithValue("@G04", sG04)
                    .AddWithValue("@G03_OGRN", IIf(sG03_OGRN.Trim.Length = 0, DBNull.Value, sG03_OGRN))
                    .AddWithValue("@G03_INN", IIf(sG03_INN.Trim.Length = 0, DBNull.Value, sG03_INN))
                    .AddWithValue("@G03_KPP", IIf(sG03_KPP.Trim.Length = 0, DBNull.Value, sG03_KPP))
                    .AddWithValue("@G03_NAM", IIf(sG03_NAM.Trim.Length = 0, DBNull.Value, sG03_NAM))
                    .AddWithValue("@G07_KOD", sG07_KOD.Trim)
                    .AddWithValue("@G06_KOD", IIf(sG06_KOD.Trim.Length = 0, DBNull.Value, sG06_KOD))
                    .AddWithValue("@G08_KOD", IIf(sG08_KOD.Trim.Length = 0, DBNull.Value, sG08_KOD))
                    .AddWithValue("@DATE_O", sDATE_O)
                    .AddWithValue("@DEL_SF", IIf(sDEL_SF.Trim.Length = 0, DBNull.Value, sDEL_SF))
                End With
                cmdSTAT.SelectCommand.CommandTimeout = gCommandTimeout
                ' Fill opens the closed connection itself and closes it again, so no explicit Open
                ' comes before it.
                cmdSTAT.Fill(dsSTAT)

                ' RC 0 supplies RESIDENT_ID and PS_ID for the G10 and ВБК steps. RC 10, 20 and 30
                ' end the call with False and skip the ES count and the ВБК step. Any other RC
                ' leaves both identifiers at 0, which skips those steps without a message.
                Select Case CInt(dsSTAT.Tables(0).Rows(0).Item("RC"))
                    Case 0
                        RESIDENT_ID = dsSTAT.Tables(0).Rows(0).Item("RESIDENT_ID")
                        PS_ID = dsSTAT.Tables(0).Rows(0).Item("PS_ID")
                    Case 10
                        MsgError("Ошибка при добавлении/коррекции сведений о статистической форме. Обработка файла " & sNFILE_ESSF, Me.Text)
                        strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при добавлении/коррекции сведений о статистической форме." & Chr(13) & Chr(10)
                        rez = False : GoTo 1
                    Case 20
                        MsgError("Ошибка при добавлении информации в таблицу STAT_ES_ERROR. Обработка файла " & sNFILE_ESSF, Me.Text)
                        strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при добавлении информации в таблицу STAT_ES_ERROR." & Chr(13) & Chr(10)
                        rez = False : GoTo 1
                    Case 30
                        MsgError("Ошибка при удалении информации из таблицы STAT_ES_ERROR. Обработка файла " & sNFILE_ESSF, Me.Text)
                        strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при удалении информации из таблицы STAT_ES_ERROR." & Chr(13) & Chr(10)
                        rez = False : GoTo 1
                End Select

            Catch ex As Exception
                MsgError("Ошибка при добавлении/коррекции сведений о статистической форме. Обработка файла " & sNFILE_ESSF & Chr(13) & Chr(10) & ex.ToString, Me.Text)
                strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при добавлении/коррекции сведений о статистической форме." & Chr(13) & Chr(10)
                rez = False : GoTo 1
            Finally
                gConString.Close()
            End Try

            ' G10 rows and the ВБК are updated only when STAT_INSERT returned both identifiers.
            If RESIDENT_ID > 0 And PS_ID > 0 Then
                ' One ReturnValue parameter object is reused: after each Parameters.Clear it is
                ' added again, and its Value is read after each execution.
                Dim para As New SqlParameter("RC", SqlDbType.Int)
                para.Direction = ParameterDirection.ReturnValue
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = gConString
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = gCommandTimeout

                cmd.Connection.Open()
                Try

                ' Existing G10 rows for this STAT_ID are deleted first, so re-importing a file
                ' replaces them rather than adding to them. A delete failure (30) is reported, but
                ' the inserts still follow.
                cmd.CommandText = "STAT_G10_DELETE"
                With cmd.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", gBANK_ID)
                    .AddWithValue("@STAT_ID", sSTAT_ID.Trim)
                    .Add(para)
                    cmd.ExecuteNonQuery()
                    If CInt(para.Value) = 30 Then
                        MsgBox("Ошибка при удалении записей из таблицы STAT_G10.", MsgBoxStyle.Exclamation, Me.Text)
                        strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при удалении записей из таблицы STAT_G10." & Chr(13) & Chr(10)
                    End If
                End With

                Dim sG10_NUMD As String = ""
                Dim G10_DATD_S As String = ""
                Dim G10_DATD As New Date

                ' Products was assigned during validation; on this path no code was collected, so
                ' it holds the G10_REC elements.
                If Products.Count > 0 Then
                    With cmd
                        .CommandText = "STAT_G10_INSERT"
                        For Each Row In Products
                            .Parameters.Clear()
                            With .Parameters
                                .AddWithValue("@BANK_ID", gBANK_ID)
                                .AddWithValue("@STAT_ID", sSTAT_ID.Trim)
                                Try
                                    .AddWithValue("@G10_NAMD", I138_XML.GetXmlTagValue(Row, "G10_NAMD", True))
                                    sG10_NUMD = GetXmlTagValue(Row, "G10_NUMD", True)
                                    .AddWithValue("@G10_NUMD", IIf(String.IsNullOrEmpty(sG10_NUMD), DBNull.Value, sG10_NUMD))
                                    G10_DATD_S = GetXmlTagValue(Row, "G10_DATD", True)
                                    If Not String.IsNullOrEmpty(G10_DATD_S) Then
                                        ' The date is cut by position: year from characters 6-9,
                                        ' month from 3-4, day from 0-1, so only a dd?mm?yyyy
                                        ' layout with one-character separators works. G10_DATD
                                        ' keeps the last parsed value between rows, but it is sent
                                        ' only when the current row has a date.
                                        G10_DATD = New Date(Convert.ToInt16(G10_DATD_S.Trim.Substring(6, 4)), Convert.ToInt16(G10_DATD_S.Trim.Substring(3, 2)), Convert.ToInt16(G10_DATD_S.Trim.Substring(0, 2)))
                                    End If
                                    .AddWithValue("@G10_DATD", IIf(String.IsNullOrEmpty(G10_DATD_S), DBNull.Value, G10_DATD))
                                Catch ex As Exception
                                    ' A row that fails here adds code 6 after the accepted flag
                                    ' has already been written; the check at the end of the
                                    ' accepted path then passes these codes to ErrorAdd.
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 6
                                End Try
                                .Add(para)
                            End With
                            cmd.ExecuteNonQuery()
                            ' Each row's result is checked on its own; a failed insert is reported
                            ' and the loop moves on to the next row.
                            If CInt(para.Value) <> 0 Then
                                MsgBox("Ошибка при добавлении записей в таблицу STAT_G10.", MsgBoxStyle.Exclamation, Me.Text)
                                strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при добавлении записей в таблицу STAT_G10." & Chr(13) & Chr(10)
                            End If
                        Next
                    End With
                End If
                Catch ex As Exception
                    ' A failure here is reported in strBAD, but rez stays True and processing
                    ' continues with the ES count and the ВБК step.
                    MsgError("Ошибка при добавлении записей в таблицу STAT_G10. Обработка файла " & sNFILE_ESSF & Chr(13) & Chr(10) & ex.ToString, Me.Text)
                    strBAD = strBAD & " " & "".PadLeft(iKolvoPribel) & " I Ошибка при добавлении записей в таблицу STAT_G10." & Chr(13) & Chr(10)
                Finally
                cmd.Connection.Close()
                End Try
            End If

            'конец
            ES = ES + 1

            '4. Запись в ВБК.
            If RESIDENT_ID > 0 And PS_ID > 0 Then

                Dim dsADD_PD As New DataSet
                Try
                    ' The resident and PS identifiers from STAT_INSERT, the bank and the user are
                    ' formatted into the text, the amount is formatted as in STAT_INSERT, and
                    ' DEL_SF is sent as @DEL_FLAG. PD_ID, PD_VBK_ID, PD_NEW_ID and RC come back in
                    ' the result set.
                    Dim cmdGTD_ES_INSERT As New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_INSERT_FROM_STAT " & _
                     "@BANK_ID" & vbTab & "  = " & gBANK_ID.ToString & _
                     ", @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
                     ", @PS_ID        = " & PS_ID.ToString & _
                        ", @STAT_ID      = @STAT_ID" & _
                        ", @REGNUM       = @REGNUM, " & _
                    " @REGNUM_CANCEL = @REGNUM_CANCEL, " & _
                    " @N_PC         = @N_PC, " & _
                    " @G04          = @G04, " & _
                    " @G07_KOD      = @G07_KOD, " & _
                    " @G07_STOIM    = " & IIf(sG07_STOIM.Trim.Length = 0, "NULL", FormatSumForSQL(sG07_STOIM)) & ", " & _
                    " @G06_KOD      = @G06_KOD, " & _
                    " @G08_KOD      = @G08_KOD, " & _
                    " @DEL_FLAG     = @DEL_FLAG, " & _
                    " @UID" & vbTab & vbTab & "  = " & BCCAS.Current.User.UID.ToString & "," & _
                    " @PD_ID        = 0," & _
                    " @PD_VBK_ID    = 0," & _
                    " @PD_NEW_ID    = 0," & _
                    " @RC           = 0", gConString)
                    With cmdGTD_ES_INSERT.SelectCommand.Parameters
                        .AddWithValue("@STAT_ID", sSTAT_ID.Trim)
                        .AddWithValue("@REGNUM", sREGNUM.Trim)
                        .AddWithValue("@REGNUM_CANCEL", IIf(sREGNUM_CANCEL.Trim.Length = 0, DBNull.Value, sREGNUM_CANCEL))
                        .AddWithValue("@N_PC", sN_PC.Trim)
                        .AddWithValue("@G04", sG04)
                        .AddWithValue("@G07_KOD", sG07_KOD.Trim)
                        .AddWithValue("@G06_KOD", IIf(sG06_KOD.Trim.Length = 0, DBNull.Value, sG06_KOD))
                        .AddWithValue("@G08_KOD", IIf(sG08_KOD.Trim.Length = 0, DBNull.Value, sG08_KOD))
                        .AddWithValue("@DEL_FLAG", IIf(sDEL_SF.Trim.Length = 0, DBNull.Value, sDEL_SF))
                    End With
                    cmdGTD_ES_INSERT.SelectCommand.CommandTimeout = gCommandTimeout
                    cmdGTD_ES_INSERT.Fill(dsADD_PD)

                    ' Each non-zero RC appends its reason to strOKInfo and jumps past the result
                    ' interpretation. Every such RC except 60 also shows an error and counts in
                    ' ErrAddPD; 60 only notes that no ВБК update was needed. rez is never changed
                    ' here.
                    Select Case CInt(dsADD_PD.Tables(0).Rows(0).Item("RC"))
                        Case 0
                        Case 10
                            MsgError("Ошибка при добавлении сведений о статистической форме в таблицу SPR_CONFIRM. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Ошибка при добавлении сведений о статистической форме в таблицу SPR_CONFIRM." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 20
                            MsgError("Ошибка при вычислении идентификатора в процессе добавления сведений о статистической форме в таблицу SPR_CONFIRM. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Ошибка при вычислении идентификатора в процессе добавления сведений о статистической форме в таблицу SPR_CONFIRM." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 30
                            MsgError("Ошибка при редактировании сведений о статистической форме в таблице SPR_CONFIRM. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Ошибка при редактировании сведений о статистической форме в таблице SPR_CONFIRM." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 40
                            MsgError("Код валюты контракта отсутствует в справочнике. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Код валюты контракта отсутствует в справочнике." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 47
                            MsgError("Код валюты контракта не найден среди кодов валют в условиях контракта. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Код валюты контракта не найден среди кодов валют в условиях контракта." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 49
                            'Проверка на помощнике стала ненужной (задача 182739), т.к. при проверке кода в помощнике, проверяется и наличие УК в системе
                            MsgError("УК, на который ссылается документ не найден. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> УК, на который ссылается документ не найден." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 50
                            MsgError("Ошибка при добавлении записи в журнал событий. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Ошибка при добавлении записи в журнал событий." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                        Case 60
                            strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется, т.к. дата статистической формы до 01.10.2013 г.>>"
                            GoTo SkipSTAT1
                        Case 70
                            MsgError("Ошибка при добавлении записи в журнал событий. Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Невозможно преобразовать среднюю часть статистической формы в дату." & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1

                        Case Else
                            MsgError("Необработанный код возврата: " & CInt(dsADD_PD.Tables(0).Rows(0).Item("RC")).ToString & Chr(13) & Chr(10) & "Обработка файла " & sNFILE_ESSF, Me.Text)
                            strOKInfo = strOKInfo & " -> Необработанный код возврата: " & CInt(dsADD_PD.Tables(0).Rows(0).Item("RC")).ToString & Chr(13) & Chr(10)
                            ErrAddPD = ErrAddPD + 1
                            GoTo SkipSTAT1
                    End Select
                    ' With RC 0 the three identifiers say what happened, tested in this order: all
                    ' zero means nothing changed, then a new record, an edited record, or an
                    ' edited record from another bank. For PD_NEW_ID 5 and PD_ID 3 the new-record
                    ' message is added, since PD_NEW_ID is tested first.
                    If (CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_ID")) = 0) And (CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_VBK_ID")) = 0) And (CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_NEW_ID")) = 0) Then
                        strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется, данные не изменились>>"
                        GoTo SkipSTAT1
                    ElseIf CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_NEW_ID")) > 0 Then
                        strOKInfo = strOKInfo & " <<добавлен ПД>>"
                        GoTo SkipSTAT1
                    ElseIf CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_ID")) > 0 Then
                        strOKInfo = strOKInfo & " <<изменен ПД>>"
                        GoTo SkipSTAT1
                    ElseIf CInt(dsADD_PD.Tables(0).Rows(0).Item("PD_VBK_ID")) > 0 Then
                        strOKInfo = strOKInfo & " <<изменен ПД, принятый из другого банка>>"
                        GoTo SkipSTAT1
                    End If
                Catch ex As Exception
                    ' An exception jumps to label 1, so on this path codes added during the G10
                    ' inserts are not passed to ErrorAdd; rez stays True.
                    MsgError("Ошибка при добавлении/коррекции сведений о статистической форме в таблице SPR_CONFIRM. Обработка файла " & sNFILE_ESSF & Chr(13) & Chr(10) & ex.ToString, Me.Text)
                    strOKInfo = strOKInfo & " -> Ошибка при добавлении/коррекции сведений о статистической форме в таблице SPR_CONFIRM." & Chr(13) & Chr(10)
                    ErrAddPD = ErrAddPD + 1
                    GoTo 1
                Finally
                    gConString.Close()
                End Try

' Every ВБК outcome except an exception arrives here, as does a zero identifier that skipped the
' step.
SkipSTAT1:

            End If

            ' The only codes that can exist here were added after validation, by G10 rows that
            ' failed; they are recorded against the detail row even though that row was written as
            ' accepted.
            If arError.Length > 0 Then ErrorAdd(sID, sPathAndFileName)
        End If
1:
        ' rez is False only for a missing or unreadable file or a failed STAT_INSERT; failures of
        ' the detail insert have already returned False directly.
        Return rez
    End Function

End Class
