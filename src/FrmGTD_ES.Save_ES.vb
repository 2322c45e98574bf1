' Takes one ES file from the ES folder through reading, checking and storing. Save_ES reads the
' file's raw bytes and its text, runs two structural checks on the text, parses the XML and
' validates field after field, appending numeric codes to the form-level arError, which
' btnSaveES_Click empties before each call. Every file that gets past reading is recorded by
' GTD_ARJ_FTS_DETAILS_INSERT. A file with no codes then goes on to GTD_INSERT, the GTD_ND and
' GTD_G44 child rows and possibly SPR_CONFIRM_INSERT_FROM_GTD. Counters and protocol text are
' ByRef accumulators owned by the caller across the whole batch.
#Region "Imports directives"
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS

#End Region
Partial Public Class FrmGTD_ES
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when the file is missing or unreadable, or a database step reports
    ''' failure. A file rejected by validation is still recorded and returns True, so
    ''' btnSaveES_Click goes on to build its receipt with MakeXML_KVIT_ES. ES, PR1_DU_ES and
    ''' ErrAddPD are running totals for the batch and are only ever incremented here. strBAD gains
    ''' one indented line per failure. strOKInfo is overwritten with the contract and declaration
    ''' numbers, and notes are then appended to it. pRESIDENT_ID and pPS_ID are filled by reference
    ''' through PSExistAndOpen.
    ''' </summary>
    Function Save_ES(ByVal sFileName As String, ByVal iRow As Integer, ByRef ES As Integer, ByRef strBAD As String, ByRef strOKInfo As String, _
                     ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer, ByRef PR1_DU_ES As Integer, ByRef ErrAddPD As Integer) As Boolean
        Dim RetValue As Boolean
        ' Indent for protocol lines in strBAD, built by PadLeft on an empty string: a 54-character
        ' file name gives 54 * 2 + 4 = 112 spaces.
        Dim nLenAdd As Integer = sFileName.Length * 2 + 4
        Dim strGTD_ID As String

        ' Every field starts as an empty string, so a file that fails before or during parsing
        ' still reaches the recording step with blanks; those become DBNull or are filled from the
        ' grid row.
        Dim StrN_ESDT As String = ""
        Dim strD_ESDT As String = ""
        Dim StrRCP_ESDT_REGN_B As String = ""
        Dim StrRCP_ESDT_FIL_B As String = ""
        Dim StrNFILE_ESDT As String = ""
        Dim StrND As String = ""
        Dim StrN_PC As String = ""
        Dim StrG011 As String = ""
        Dim StrG0121 As String = ""
        Dim StrG07 As String = ""
        Dim StrG090 As String = ""
        Dim StrG091 As String = ""
        Dim StrG097 As String = ""
        Dim StrG092 As String = ""
        Dim StrG221 As String = ""
        Dim StrG222 As String = ""
        Dim StrG28221 As String = ""
        Dim StrG28212 As String = ""
        Dim StrGD0 As String = ""
        Dim StrGD1 As String = ""
        Dim StrDEL_ND As String = ""
        Dim StrDMODIFY As String = ""
        Dim StrTMODIFY As String = ""
        Dim StrDKOR As String = ""
        Dim StrOPER As String = ""
        Dim StrTEL_OPER As String = ""
        Dim StrSUM_N As String = ""
        Dim StrPR_DU As String = ""
        Dim StrPR1_DU As String = ""
        Dim StrPR_265FZ As String = ""
        Dim StrSUM1_265FZ As String = ""
        Dim StrSUM1_N_265FZ As String = ""
        Dim StrSUM2_265FZ As String = ""
        Dim StrSUM2_N_265FZ As String = ""
        Dim sDateFileCreation As String = ""
        ' Default result text. It changes to the accepted text only when arError is still empty
        ' after validation, and only its first character, 0 or 1, is sent as @REZ_ESDT.
        Dim strES_REZ As String = "1 – электронное сообщение не принято"
        Dim XmlDoc As XDocument = Nothing
        ' Receives the ID from GTD_ARJ_FTS_DETAILS_INSERT. It stays empty when that procedure
        ' returns a code other than 0.
        Dim p_GTD_ARJ_FTS_DETAILS_ID As String = ""
        ' Filled from GTD_INSERT's result row. Both IDs must be positive for the child-row and
        ' SPR_CONFIRM steps to run.
        Dim vp_Resident_ID As Integer = 0
        Dim vp_PS_ID As Integer = 0
        Dim ret As Integer
        ' Stay Nothing until the G40 and G44 sections are found. The same element sequences are
        ' enumerated again later when the child rows are inserted, so validation and storage work
        ' from one query result.
        Dim G40Elements As IEnumerable(Of XElement) = Nothing    'GTD_ND
        Dim G44Elements As IEnumerable(Of XElement) = Nothing    'GTD_G44

        ' The grid row keeps only the file name, so the path is rebuilt from the current ES folder
        ' text box.
        Dim StrFilePath As String = tbPathToEM.Text.Trim & "\" & sFileName
        ' RetValue stays True through all validation; only file access and database failures set
        ' it to False.
        RetValue = True
        Dim ByteArr() As Byte
        ' A missing file is reported, but the method does not exit here. The Else part is skipped
        ' and execution falls through to the final Return with False, so no database record is
        ' written.
        If Not System.IO.File.Exists(StrFilePath) Then
            MsgBox("Файл :   " & Chr(13) & Chr(10) & _
                    StrFilePath & Chr(13) & Chr(10) & " не найден. " & _
                    "Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            ' Each strBAD entry is a space, nLenAdd blanks, the marker I, the message and a line
            ' break.
            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Файл не найден. Проверьте наличие данного файла в указанном каталоге." & vbCrLf
            RetValue = False
        Else
            ReDim ByteArr(0)
            Dim MyFileStream As New System.IO.FileStream(StrFilePath, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            ' Sized from the stream length. A 0-byte file gives ReDim ByteArr(-1), an empty array.
            ' The bytes are kept unchanged for @ES_FILE, apart from the text decoding used for
            ' validation.
            ReDim ByteArr(MyFileStream.Length - 1)
            Dim MyByteSize As Long
            Try
                ' The whole file is requested in one Read call. On IOException the user is told, a
                ' line goes to strBAD and the method leaves with False; the Finally still closes
                ' the stream.
                MyByteSize = MyFileStream.Read(ByteArr, 0, MyFileStream.Length)
            Catch ex As IOException
                ByteArr = Nothing
                MsgBox("Ошибка при чтении файла с ЭС :" & Chr(13) & Chr(10) & _
                        StrFilePath & Chr(13) & Chr(10) & " не найден. " & _
                        "Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text)
                strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при чтении файла." & vbCrLf
                RetValue = False
                Exit Function
            Finally
                MyFileStream.Close()
            End Try
            ' Starts empty so that a failed text read leads into the structural checks with no
            ' text at all.
            Dim strFILEXML As String = ""
            Try
                ' The text is read a second time with the system default ANSI code page, and
                ' trailing whitespace is removed so the end-tag check sees the tag as the last
                ' characters. A read failure records code 5 and leaves strFILEXML empty, which
                ' then also fails both checks below.
                strFILEXML = System.IO.File.ReadAllText(StrFilePath, System.Text.Encoding.Default).TrimEnd()
            Catch ee As Exception
                ReDim arError(arError.Length)
                arError(arError.Length - 1) = 5
            End Try

            ' A plain substring search, not an XML parse: text without an xml-stylesheet
            ' processing instruction anywhere gets code 1.
            Dim strProcessing As String = "<?xml-stylesheet type="
            If strFILEXML.IndexOf(strProcessing) < 0 Then
                ReDim Preserve arError(arError.Length)
                arError(arError.Length - 1) = 1
            End If

            ' The root end tag must be the very last thing in the file. Example: in a
            ' 500-character text whose tag starts at index 489, 489 + 11 = 500 equals the length
            ' and passes. With the tag missing, IndexOf returns -1 and ss is 10, so any text of
            ' another length gets code 2.
            Dim sEndTag = "</ESDT_BNK>"
            Dim ss = strFILEXML.IndexOf(sEndTag) + sEndTag.Length
            If ss <> strFILEXML.Trim.Length Then
                ReDim Preserve arError(arError.Length)
                arError(arError.Length - 1) = 2
            End If

            ' Parsing and the field checks run only if codes 1, 2 and 5 were all avoided.
            ' Otherwise every field variable stays empty, and the error path below fills the
            ' essentials from the grid row.
            If arError.Length = 0 Then
                Try
                    ' Any exception from here to the end of the block, malformed XML included, is
                    ' caught at the bottom as code 4 and abandons the remaining checks. Codes
                    ' collected before the exception stay in arError.
                    XmlDoc = XDocument.Parse(strFILEXML)
                    ' FileInfo is used only for the byte length, which is stored later in
                    ' sDateFileCreation.
                    Dim oFSO As New System.IO.FileInfo(StrFilePath)
                    ' Single requires exactly one ESDT_BNK element anywhere in the document. None
                    ' or several throw and end validation with code 4.
                    Dim GTDElement = XmlDoc.Descendants("ESDT_BNK").Single

                    '=======================================================================================================================
                    '==================================================================================== проверка корректности заполнения
                    '=======================================================================================================================
                    '----------------------------------------------------------------------------------------------------------------
                    StrN_ESDT = I138_XML.GetXmlTagValue(GTDElement, "N_ESDT", True)
                    ' An empty number yields code 8 and then also code 9, because Convert.ToInt64
                    ' of an empty string throws. A value such as 0000000123 passes both checks.
                    If StrN_ESDT.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 8
                    End If
                    Try
                        Dim nN_ESDT As Long = Convert.ToInt64(StrN_ESDT)
                    Catch Ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 9
                    End Try
                    '----------------------------------------------------------------------------------------------------------------
                    Dim sD_ESDT As String = I138_XML.GetXmlTagValue(GTDElement, "D_ESDT", True)
                    ' Date and time are each read twice. The raw date in sD_ESDT is what gets
                    ' validated. strD_ESDT joins the dot-separated date and the time into one
                    ' string for Convert_DD_MM_YYYY_HH_MM_SS_To_Date when the file is recorded.
                    Dim strTIME_ESDT As String = I138_XML.GetXmlTagValue(GTDElement, "TIME_ESDT", True)
                    Dim sRQ0 As String = ""
                    sRQ0 = I138_XML.GetXmlTagValue(GTDElement, "D_ESDT", True)
                    strD_ESDT = ChangeSepDateToDot(sRQ0) & " " & I138_XML.GetXmlTagValue(GTDElement, "TIME_ESDT", True)

                    ' The date must be present (10), valid per IsCorrectXmlDate (11), not before
                    ' 01/01/2013 (12) and not after today (13). The ElseIf chain adds at most one
                    ' of 11 to 13. Both sides of each range test go through FormatDateForEqual so
                    ' they are compared in the same form.
                    If sD_ESDT.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 10
                    Else
                        If Not I138_XML.IsCorrectXmlDate(sD_ESDT, Date.Now) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 11
                        ElseIf FormatDateForEqual(sD_ESDT) < FormatDateForEqual("01/01/2013") Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 12
                        ElseIf FormatDateForEqual(sD_ESDT) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 13
                        End If
                    End If

                    ' The time must be present (14) and pass CheckTimeHHMMSS (15).
                    If strTIME_ESDT.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 14
                    Else
                        If Not CheckTimeHHMMSS(strTIME_ESDT) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 15
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrRCP_ESDT_REGN_B = I138_XML.GetXmlTagValue(GTDElement, "RCP_ESDT_REGN_B", True)
                    ' The region code must equal the first four characters of gBankRegNumber; for
                    ' a registration number such as 1234/0001 that is 1234. Code 16 is for a
                    ' missing value, 17 for a mismatch.
                    If StrRCP_ESDT_REGN_B.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 16
                    Else
                        If StrRCP_ESDT_REGN_B.Trim <> gBankRegNumber.Substring(0, 4) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 17
                        End If
                    End If
                    '-----8.	На время приема только на первом этапе
                    StrRCP_ESDT_FIL_B = I138_XML.GetXmlTagValue(GTDElement, "RCP_ESDT_FIL_B", True)
                    ' The branch code is compared with the four characters from index 5 of
                    ' gBankRegNumber, skipping the character at index 4; for 1234/0001 that is
                    ' 0001. Codes 18 and 19 mirror the region check.
                    If StrRCP_ESDT_FIL_B.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 18
                    Else
                        If StrRCP_ESDT_FIL_B.Trim <> gBankRegNumber.Substring(5, 4) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 19
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrNFILE_ESDT = I138_XML.GetXmlTagValue(GTDElement, "NFILE_ESDT", True)
                    ' NFILE_ESDT must name the very file being processed, compared with the
                    ' trimmed grid file name, so a renamed file is rejected with 21.
                    If StrNFILE_ESDT.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 20
                    Else
                        If StrNFILE_ESDT.Trim <> sFileName.Trim Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 21
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrND = I138_XML.GetXmlTagValue(GTDElement, "ND", True)
                    ' ND is format-checked only when it has at least 17 characters. A shorter
                    ' non-empty value passes without any structural check here.
                    If StrND.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 22
                    Else
                        ' IndexOf returns -1 when there is no slash, and the checks below then
                        ' record codes rather than stopping.
                        Dim slash1 As Int16 = 0
                        Dim slash2 As Int16 = 0
                        If StrND.Trim.Length >= 17 Then            '16/240820/8553536
                            slash1 = StrND.IndexOf("/", 0)
                            slash2 = StrND.IndexOf("/", StrND.IndexOf("/", 0) + 1)
                            ' Allowed positions are 2, 5 or 8 for the first slash and 9, 12 or 15
                            ' for the second. And binds tighter than Or in VB, so code 23 fires
                            ' when either position is not allowed. Example: 16/240820/8553536 has
                            ' slashes at 2 and 9 and passes; a 23-character number with slashes at
                            ' 8 and 15 also passes.
                            If slash1 <> 8 And slash1 <> 5 And slash1 <> 2 Or slash2 <> 15 And slash2 <> 12 And slash2 <> 9 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 23
                            End If
                            ' The part before the first slash must be an integer (24), and so must
                            ' the six characters after it (25); for 16/240820/8553536 these are 16
                            ' and 240820. With no slash, Substring(0, -1) throws and the same
                            ' catch records 24.
                            Try
                                Dim nFiliall As Long = Convert.ToInt64(StrND.Substring(0, slash1))
                            Catch Ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 24
                            End Try
                            Try
                                Dim nDATA As Long = Convert.ToInt64(StrND.Substring(slash1 + 1, 6))
                            Catch Ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 25
                            End Try
                            ' The character right after the second slash must be a digit or one of
                            ' the five listed Cyrillic letters, else code 26. For
                            ' 16/240820/8553536 it is 8.
                            If StrND.Substring(slash2 + 1, 1) <> "0" And StrND.Substring(slash2 + 1, 1) <> "1" And _
                                StrND.Substring(slash2 + 1, 1) <> "2" And StrND.Substring(slash2 + 1, 1) <> "3" And _
                                StrND.Substring(slash2 + 1, 1) <> "4" And StrND.Substring(slash2 + 1, 1) <> "5" And _
                                StrND.Substring(slash2 + 1, 1) <> "6" And StrND.Substring(slash2 + 1, 1) <> "7" And _
                                StrND.Substring(slash2 + 1, 1) <> "8" And StrND.Substring(slash2 + 1, 1) <> "9" And _
                                StrND.Substring(slash2 + 1, 1) <> "П" And StrND.Substring(slash2 + 1, 1) <> "К" And _
                                StrND.Substring(slash2 + 1, 1) <> "С" And StrND.Substring(slash2 + 1, 1) <> "З" And _
                                StrND.Substring(slash2 + 1, 1) <> "В" Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 26
                            End If
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrN_PC = I138_XML.GetXmlTagValue(GTDElement, "N_PC", True)
                    If StrN_PC.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 27
                    Else
                        ' Check_Format_PS checks the contract number's format first (28). Only a
                        ' well-formed number is looked up by PSExistAndOpen, which also fills
                        ' pRESIDENT_ID and pPS_ID by reference. Only the return values 29 and 30
                        ' become error codes; any other value adds nothing.
                        If Not Check_Format_PS(StrN_PC, "", True) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 28
                        Else
                            Dim ret1 As Integer = PSExistAndOpen(StrN_PC, pRESIDENT_ID, pPS_ID)
                            If ret1 = 29 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = ret1
                            End If
                            If ret1 = 30 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 30
                            End If
                        End If
                    End If

                    ' Set even when earlier checks failed, from whatever was read. SPR_CONFIRM
                    ' results are appended to it later, and the caller passes it on to
                    ' MakeXML_KVIT_ES.
                    strOKInfo = "УК №" & StrN_PC.Trim & " ДТ №" & StrND.Trim

                    StrG011 = I138_XML.GetXmlTagValue(GTDElement, "G011", True)
                    If StrG011.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 31
                    Else
                        ' The direction must be ИМ or ЭК after upper-casing (32). It also decides
                        ' which PR_DU value conflicts in the code 93 rule below.
                        If StrG011.Trim.ToUpper <> "ИМ" And StrG011.Trim.ToUpper <> "ЭК" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 32
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrG0121 = I138_XML.GetXmlTagValue(GTDElement, "G0121", True)
                    StrG07 = I138_XML.GetXmlTagValue(GTDElement, "G07", True)

                    ' A G090 whose third character is a slash is accepted without further checks.
                    ' Otherwise the trimmed length must be 13 or 15 (36). Only values shorter than
                    ' three characters get the numeric check (37), and since their length cannot
                    ' be 13 or 15 they also get 36.
                    StrG090 = I138_XML.GetXmlTagValue(GTDElement, "G090", True)
                    If StrG090.Trim.Length > 0 Then        '13/410/129178/C84 !!!!!! NNNNNNC Нар.страна
                        If StrG090.Trim.Length >= 3 Then
                            If StrG090.Trim.Substring(2, 1) <> "/" Then
                                If StrG090.Trim.Length <> 13 And StrG090.Trim.Length <> 15 Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 36
                                End If
                            End If
                        Else
                            If StrG090.Trim.Length <> 13 And StrG090.Trim.Length <> 15 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 36
                            End If
                            Try
                                Dim nG090 As Long = Convert.ToInt64(StrG090)
                            Catch Ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 37
                            End Try
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrG091 = I138_XML.GetXmlTagValue(GTDElement, "G091", True)
                    ' Optional. When present it must have 10 or 12 characters (38) and parse as a
                    ' 64-bit integer (39).
                    If StrG091.Trim.Length > 0 Then
                        If StrG091.Trim.Length <> 10 And StrG091.Trim.Length <> 12 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 38
                        End If
                        Try
                            Dim nG091 As Long = Convert.ToInt64(StrG091)
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 39
                        End Try
                    End If

                    ' GD1 is read here, ahead of its own checks further down, because the INN
                    ' comparison needs it. Code 81 is raised only when PSExistAndOpen found the
                    ' contract, its stored N_PS equals N_PC, and its stored PS_INN differs from
                    ' G091. Declarations of type ВТД dated 01.02.2020 or later skip the
                    ' comparison.
                    StrGD1 = I138_XML.GetXmlTagValue(GTDElement, "GD1", True)
                    If StrGD1.Trim.Length > 0 Then
                        If Not (StrG07.Trim.ToUpper = "ВТД" And FormatDateForEqual(StrGD1) >= FormatDateForEqual("01.02.2020")) Then
                            If pRESIDENT_ID > 0 And pPS_ID > 0 Then
                                If StrN_PC.Trim = Read_PS_REKV_by_ID(pRESIDENT_ID, pPS_ID, "N_PS").ToString.Trim Then
                                    If StrG091.Trim <> Read_PS_REKV_by_ID(pRESIDENT_ID, pPS_ID, "PS_INN").ToString.Trim Then
                                        ReDim Preserve arError(arError.Length)
                                        arError(arError.Length - 1) = 81
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Optional. When present it must be exactly nine characters (40) and numeric
                    ' (41).
                    StrG097 = I138_XML.GetXmlTagValue(GTDElement, "G097", True)
                    If StrG097.Trim.Length > 0 Then
                        If StrG097.Trim.Length <> 9 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 40
                        End If
                        Try
                            Dim nG091 As Long = Convert.ToInt64(StrG097)
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 41
                        End Try
                    End If
                    StrG092 = I138_XML.GetXmlTagValue(GTDElement, "G092", True)
                    '----------------------------------------------------------------------------------------------------------------
                    StrG221 = I138_XML.GetXmlTagValue(GTDElement, "G221", True)
                    ' The currency is mandatory (42). Its value is also compared with RUB in the
                    ' code 93 rule.
                    If StrG221.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 42
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrG222 = I138_XML.GetXmlTagValue(GTDElement, "G222", True)
                    ' The declaration amount must be present (44), parse after ChangeDecimalSymbol
                    ' (45) and not be negative (46). Its value caps SUM_N, SUM1_265FZ, SUM2_265FZ
                    ' and the sum of the two parts below.
                    If StrG222.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 44
                    Else
                        Try
                            Dim G222sum As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrG222))
                            If G222sum < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 46
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 45
                        End Try
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrG28221 = I138_XML.GetXmlTagValue(GTDElement, "G28221", True)
                    ' Required (82). A return value of 8 from VID_TYPES_SDELKI_GetName gives code
                    ' 47. GD0 below follows the same pattern with VID_GTD_RESULT_GetName.
                    If StrG28221.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 82
                    Else
                        If VID_TYPES_SDELKI_GetName(StrG28221.Trim, "") = 8 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 47
                        End If
                    End If

                    StrG28212 = I138_XML.GetXmlTagValue(GTDElement, "G28212", True)
                    '----------------------------------------------------------------------------------------------------------------
                    StrGD0 = I138_XML.GetXmlTagValue(GTDElement, "GD0", True)
                    ' Required (49), and a return of 8 from the lookup gives code 50. Together
                    ' with DEL_ND, its value also decides whether a positive SUM_N is allowed.
                    If StrGD0.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 49
                    Else
                        If VID_GTD_RESULT_GetName(StrGD0.Trim, "") = 8 Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 50
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    If StrGD1.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 51
                    Else
                        If Not I138_XML.IsCorrectXmlDate(StrGD1, Date.Now) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 52
                        ElseIf FormatDateForEqual(StrGD1) < FormatDateForEqual("01/01/2013") Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 53
                        ElseIf FormatDateForEqual(StrGD1) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 54
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrDEL_ND = I138_XML.GetXmlTagValue(GTDElement, "DEL_ND", True)
                    ' Optional, but if present it may only be 1 (55). It is sent later as
                    ' @DEL_FLAG.
                    If StrDEL_ND.Trim.Length > 0 Then
                        If StrDEL_ND.Trim <> "1" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 55
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrDMODIFY = I138_XML.GetXmlTagValue(GTDElement, "DMODIFY", True)
                    StrTMODIFY = I138_XML.GetXmlTagValue(GTDElement, "TMODIFY", True)
                    ' As with D_ESDT, the raw DMODIFY is what gets validated (56 to 59). StrDKOR
                    ' joins the dot-separated date and TMODIFY for FormatDateForSQL3 in the
                    ' GTD_INSERT call.
                    Dim sCorr0 As String = ""
                    sCorr0 = I138_XML.GetXmlTagValue(GTDElement, "DMODIFY", True)
                    StrDKOR = ChangeSepDateToDot(sCorr0) & " " & I138_XML.GetXmlTagValue(GTDElement, "TMODIFY", True)
                    If StrDMODIFY.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 56
                    Else
                        If Not I138_XML.IsCorrectXmlDate(StrDMODIFY, Date.Now) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 57
                        ElseIf FormatDateForEqual(StrDMODIFY) < FormatDateForEqual("01/01/2013") Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 58
                        ElseIf FormatDateForEqual(StrDMODIFY) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 59
                        End If
                    End If
                    ' The time check mirrors TIME_ESDT, with codes 60 and 61.
                    If StrTMODIFY.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 60
                    Else
                        If Not CheckTimeHHMMSS(StrTMODIFY) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 61
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    StrOPER = I138_XML.GetXmlTagValue(GTDElement, "OPER", True)
                    ' The operator and telephone from the file only have to be present (62, 63).
                    ' The recorded file row uses the operator chosen on the form instead.
                    If StrOPER.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 62
                    End If
                    StrTEL_OPER = I138_XML.GetXmlTagValue(GTDElement, "TEL_OPER", True)
                    If StrTEL_OPER.Trim.Length = 0 Then
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 63
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    sDateFileCreation = "" & oFSO.Length
                    ' When the file name inside the XML has exactly 54 characters, fixed positions
                    ' are cross-checked against the fields. The 23 characters from index 2, with
                    ' underscores turned into slashes, must equal ND (64). Indexes 28 to 31 must
                    ' match the region code (65), and 33 to 36 the branch code (66). Any other
                    ' length skips all five checks.
                    If StrNFILE_ESDT.Trim.Length = 54 And StrND.Trim.Length > 0 Then
                        If StrNFILE_ESDT.Trim.Substring(2, 23).Replace("_", "/") <> StrND.Trim Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 64
                        End If
                    End If
                    If StrNFILE_ESDT.Trim.Length = 54 And StrRCP_ESDT_REGN_B.Trim.Length > 0 Then
                        If StrNFILE_ESDT.Trim.Substring(28, 4) <> StrRCP_ESDT_REGN_B.Trim Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 65
                        End If
                    End If
                    If StrNFILE_ESDT.Trim.Length = 54 And StrRCP_ESDT_FIL_B.Trim.Length > 0 Then
                        If StrNFILE_ESDT.Trim.Substring(33, 4) <> StrRCP_ESDT_FIL_B.Trim Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 66
                        End If
                    End If
                    If StrNFILE_ESDT.Trim.Length = 54 And StrN_ESDT.Trim.Length > 0 Then
                        ' Leading zeros are stripped on both sides of the ten characters from
                        ' index 40, so 0000000123 in the name matches 123 or 00123 in N_ESDT; a
                        ' mismatch gives 67.
                        If StrNFILE_ESDT.Trim.Substring(40, 10).TrimStart("0") <> StrN_ESDT.TrimStart("0") Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 67
                        End If
                    End If
                    ' Indexes 38 and 39 of the name must equal the last two characters of a
                    ' 10-character D_ESDT (68). A D_ESDT of any other length skips this check.
                    If StrNFILE_ESDT.Trim.Length = 54 And sD_ESDT.Trim.Length = 10 Then
                        If StrNFILE_ESDT.Trim.Substring(38, 2) <> sD_ESDT.Trim.Substring(8, 2) Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 68
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        ' Optional fields are read inside Try, so a read failure just leaves them
                        ' empty and the field is treated as absent.
                        StrSUM_N = I138_XML.GetXmlTagValue(GTDElement, "SUM_N", True)
                    Catch ex As Exception
                        StrSUM_N = ""
                    End Try
                    ' A negative SUM_N gives 86, and text that does not parse gives 85. A positive
                    ' value gives 84 when NotDEL_ND returns True for the DEL_ND and GD0 pair,
                    ' unless GD0 is **.
                    If StrSUM_N.Trim.Length > 0 Then
                        Try
                            Dim nSUM_N As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM_N))
                            If nSUM_N < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 86
                            ElseIf nSUM_N > 0 Then
                                If NotDEL_ND(StrDEL_ND, StrGD0) = True Then
                                    If StrGD0.Trim <> "**" Then
                                        ReDim Preserve arError(arError.Length)
                                        arError(arError.Length - 1) = 84
                                    End If
                                End If
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 85
                        End Try

                        ' SUM_N may not exceed G222 (87). Example: G222 1000.00 and SUM_N 1500
                        ' give 87. If either value fails to parse, the empty Catch skips the
                        ' comparison; that failure is already coded above.
                        If StrG222.Trim.Length > 0 Then
                            Try
                                Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrG222))
                                Dim n_SUM_N As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM_N))
                                If n_SUM_N > NG222 Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 87             'No87 сумма по УК чел.N (G405) превышает сумму по ДТ
                                End If
                            Catch Ex As Exception
                            End Try
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrPR_DU = I138_XML.GetXmlTagValue(GTDElement, "PR_DU", True)
                    Catch
                        StrPR_DU = ""
                    End Try
                    ' PR_DU, if present, must be 0 or 1 (88).
                    If StrPR_DU.Trim.Length > 0 Then
                        If StrPR_DU.Trim <> "0" And StrPR_DU.Trim <> "1" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 88
                        End If
                    End If

                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrPR1_DU = I138_XML.GetXmlTagValue(GTDElement, "PR1_DU", True)
                    Catch
                        StrPR1_DU = ""
                    End Try
                    ' PR1_DU, if present, must be 00 or 01 (89). Each 01 bumps the batch counter
                    ' PR1_DU_ES, even if the file is later rejected for other codes; the caller
                    ' reports the total through WriteSchet.
                    If StrPR1_DU.Trim.Length > 0 Then
                        If StrPR1_DU.Trim <> "00" And StrPR1_DU.Trim <> "01" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 89
                        Else
                            If StrPR1_DU.Trim = "01" Then
                                PR1_DU_ES = PR1_DU_ES + 1
                            End If
                        End If
                    End If

                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrPR_265FZ = I138_XML.GetXmlTagValue(GTDElement, "PR_265FZ", True)
                    Catch
                        StrPR_265FZ = ""
                    End Try
                    If StrPR_265FZ.Trim.Length > 0 Then
                        ' PR_265FZ must be 00, 01, 02 or 12 (92). Because And binds tighter than
                        ' Or, code 93 fires when PR_265FZ is present and any one of these holds:
                        ' PR_DU empty or 0 with direction ИМ, PR_DU 1 with ЭК, or a currency other
                        ' than RUB. Example: ИМ, PR_DU 1 and RUB passes; ИМ with no PR_DU gives
                        ' 93.
                        If StrPR_265FZ.Trim <> "00" And StrPR_265FZ.Trim <> "01" And StrPR_265FZ.Trim <> "02" And StrPR_265FZ.Trim <> "12" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 92
                        End If
                        If (StrPR_DU.Trim.Length = 0 Or StrPR_DU.Trim = "0") And StrG011.Trim.ToUpper = "ИМ" Or _
                            StrPR_DU.Trim = "1" And StrG011.Trim.ToUpper = "ЭК" Or _
                            StrG221.Trim <> "RUB" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 93
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrSUM1_265FZ = I138_XML.GetXmlTagValue(GTDElement, "SUM1_265FZ", True)
                    Catch
                        StrSUM1_265FZ = ""
                    End Try
                    ' A negative SUM1_265FZ gives 96 and an unparsable one 95. A positive value is
                    ' allowed only with PR_265FZ 01 or 12 (94), and it may not exceed G222 (97).
                    ' If it is absent while PR_265FZ is 01 or 12, code 110 is raised instead.
                    If StrSUM1_265FZ.Trim.Length > 0 Then
                        Try
                            Dim Sum_Tr_Rosbr_R As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_265FZ))
                            If Sum_Tr_Rosbr_R < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 96
                            ElseIf Sum_Tr_Rosbr_R > 0 Then
                                If StrPR_265FZ.Trim <> "01" And StrPR_265FZ.Trim <> "12" Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 94
                                End If
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 95
                        End Try

                        If StrG222.Trim.Length > 0 Then
                            Try
                                Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrG222))
                                Dim Sum_Tr_Rosbr_R As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_265FZ))
                                If Sum_Tr_Rosbr_R > NG222 Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 97
                                End If
                            Catch Ex As Exception
                            End Try
                        End If
                    Else
                        If StrPR_265FZ.Trim = "01" Or StrPR_265FZ.Trim = "12" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 110
                        End If
                    End If

                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrSUM1_N_265FZ = I138_XML.GetXmlTagValue(GTDElement, "SUM1_N_265FZ", True)
                    Catch
                        StrSUM1_N_265FZ = ""
                    End Try
                    ' A negative SUM1_N_265FZ gives 100 and an unparsable one 99. A positive value
                    ' is allowed only with PR_265FZ 01 or 12 (98). It is bounded by SUM1_265FZ,
                    ' not by SUM_N (101), and that comparison is skipped silently on a parse
                    ' failure.
                    If StrSUM1_N_265FZ.Trim.Length > 0 Then
                        Try
                            Dim Sum_Tr_Rosbr_N As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_N_265FZ))
                            If Sum_Tr_Rosbr_N < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 100
                            ElseIf Sum_Tr_Rosbr_N > 0 Then
                                If StrPR_265FZ.Trim <> "01" And StrPR_265FZ.Trim <> "12" Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 98
                                End If
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 99
                        End Try

                        If StrSUM1_265FZ.Trim.Length > 0 Then
                            Try
                                Dim Sum_Tr_Rosbr_N As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_N_265FZ))
                                Dim Sum_Tr_Rosbr_R As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_265FZ))
                                If Sum_Tr_Rosbr_N > Sum_Tr_Rosbr_R Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 101
                                End If
                            Catch Ex As Exception
                            End Try
                        End If
                    End If

                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrSUM2_265FZ = I138_XML.GetXmlTagValue(GTDElement, "SUM2_265FZ", True)
                    Catch
                        StrSUM2_265FZ = ""
                    End Try
                    ' SUM2_265FZ follows the SUM1_265FZ pattern, with 02 and 12 as the allowed
                    ' flags. Negative gives 104, unparsable 103, positive without those flags 102,
                    ' and absent with them 111.
                    If StrSUM2_265FZ.Trim.Length > 0 Then
                        Try
                            Dim SUM2_265FZ As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_265FZ))
                            If SUM2_265FZ < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 104
                            ElseIf SUM2_265FZ > 0 Then
                                If StrPR_265FZ.Trim <> "02" And StrPR_265FZ.Trim <> "12" Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 102
                                End If
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 103
                        End Try
                        If StrG222.Trim.Length > 0 Then
                            Try
                                ' NG222 holds SUM2_265FZ here and SUM2_265FZ holds G222, so the
                                ' test is SUM2_265FZ greater than G222, which gives code 105.
                                Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_265FZ))
                                Dim SUM2_265FZ As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrG222))
                                If NG222 > SUM2_265FZ Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 105
                                End If
                            Catch Ex As Exception
                            End Try
                        End If
                    Else
                        If StrPR_265FZ.Trim = "02" Or StrPR_265FZ.Trim = "12" Then
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 111
                        End If
                    End If

                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        StrSUM2_N_265FZ = I138_XML.GetXmlTagValue(GTDElement, "SUM2_N_265FZ", True)
                    Catch
                        StrSUM2_N_265FZ = ""
                    End Try
                    ' A negative SUM2_N_265FZ gives 108 and an unparsable one 107. A positive
                    ' value without flag 02 or 12 gives 106. It may not exceed SUM2_265FZ (109);
                    ' in that comparison NG222 holds SUM2_N_265FZ.
                    If StrSUM2_N_265FZ.Trim.Length > 0 Then
                        Try
                            Dim SUM2_265FZ As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_N_265FZ))
                            If SUM2_265FZ < 0 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 108
                            ElseIf SUM2_265FZ > 0 Then
                                If StrPR_265FZ.Trim <> "02" And StrPR_265FZ.Trim <> "12" Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 106
                                End If
                            End If
                        Catch Ex As Exception
                            ReDim Preserve arError(arError.Length)
                            arError(arError.Length - 1) = 107
                        End Try
                        If StrSUM2_265FZ.Trim.Length > 0 Then
                            Try
                                Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_N_265FZ))
                                Dim SUM2_265FZ As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_265FZ))
                                If NG222 > SUM2_265FZ Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 109
                                End If
                            Catch Ex As Exception
                            End Try
                        End If
                    End If

                    ' The two parts together may not exceed G222. Example: SUM1 600 and SUM2 500
                    ' against G222 1000 give 1100 > 1000, so code 112. The test needs all three
                    ' values present, and a parse failure skips it.
                    If StrG222.Trim.Length > 0 And StrSUM1_265FZ.Trim.Length > 0 And StrSUM2_265FZ.Trim.Length > 0 Then
                        Try
                            Dim n_SUM_Z As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_265FZ)) + Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_265FZ))
                            Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrG222))
                            If n_SUM_Z > NG222 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 112             '	 № 112: Сумма частей страховой премии превышает сумму ДТ 
                            End If
                        Catch Ex As Exception
                        End Try
                    End If

                    ' The national-currency parts are checked against SUM_N the same way (113),
                    ' again only when all three values are present.
                    If StrSUM_N.Trim.Length > 0 And StrSUM1_N_265FZ.Trim.Length > 0 And StrSUM2_N_265FZ.Trim.Length > 0 Then
                        Try
                            Dim n_SUM_Z As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM1_N_265FZ)) + Convert.ToDecimal(ChangeDecimalSymbol(StrSUM2_N_265FZ))
                            Dim NG222 As Decimal = Convert.ToDecimal(ChangeDecimalSymbol(StrSUM_N))
                            If n_SUM_Z > NG222 Then
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 113             'No113 Сумма частей страховой премии (в нац. валюте) превышает сумму по УК
                            End If
                        Catch Ex As Exception
                        End Try
                    End If
                    '----------------------------------------------------------------------------------------------------------------
                    Try
                        ' The G40 and G44 sections must each occur exactly once. A missing or
                        ' repeated section gives 6 or 7 and leaves its variable Nothing; the Count
                        ' call below then throws, and the outer handler adds code 4 as well.
                        G40Elements = XmlDoc.Descendants("G40").Single.Descendants("G40_REC")       'GTD_ND
                    Catch ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 6
                    End Try

                    Try
                        G44Elements = XmlDoc.Descendants("G44").Single.Descendants("G44_REC")      'GTD_G44
                    Catch ex As Exception
                        ReDim Preserve arError(arError.Length)
                        arError(arError.Length - 1) = 7
                    End Try

                    ' Each G40_REC is checked like ND, with codes 70 to 73. The first record with
                    ' an empty G40_ND gives 69 and stops the loop, so later records are not
                    ' examined. An exception inside one record gives 6, and the loop moves on to
                    ' the next record.
                    If G40Elements.Count > 0 Then                           '015 GTD_ND
                        For Each G40Element In G40Elements
                            Try
                                Dim g40_ND As String = I138_XML.GetXmlTagValue(G40Element, "G40_ND", True)
                                If g40_ND.Trim.Length = 0 Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 69
                                    Exit For
                                Else
                                    If g40_ND.Trim.Length >= 17 Then
                                        Dim slash1 As Int16 = 0
                                        Dim slash2 As Int16 = 0
                                        slash1 = g40_ND.IndexOf("/", 0)
                                        slash2 = g40_ND.IndexOf("/", g40_ND.IndexOf("/", 0) + 1)
                                        ' The slash rule is the same as for ND: first slash at 2,
                                        ' 5 or 8, and second at 9, 12 or 15.
                                        If slash1 <> 8 And slash1 <> 5 And slash1 <> 2 Or slash2 <> 15 And slash2 <> 12 And slash2 <> 9 Then
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 70
                                        End If
                                        Try
                                            Dim nFiliall As Long = Convert.ToInt64(g40_ND.Substring(0, slash1))
                                        Catch Ex As Exception
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 71
                                        End Try
                                        Try
                                            Dim nDATA As Long = Convert.ToInt64(g40_ND.Substring(slash1 + 1, 6))
                                        Catch Ex As Exception
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 72
                                        End Try
                                        If g40_ND.Substring(slash2 + 1, 1) <> "0" And g40_ND.Substring(slash2 + 1, 1) <> "1" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "2" And g40_ND.Substring(slash2 + 1, 1) <> "3" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "4" And g40_ND.Substring(slash2 + 1, 1) <> "5" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "6" And g40_ND.Substring(slash2 + 1, 1) <> "7" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "8" And g40_ND.Substring(slash2 + 1, 1) <> "9" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "П" And g40_ND.Substring(slash2 + 1, 1) <> "К" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "С" And g40_ND.Substring(slash2 + 1, 1) <> "З" And _
                                            g40_ND.Substring(slash2 + 1, 1) <> "В" Then
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 73
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 6
                            End Try
                        Next
                    End If           '----- 015 GTD_ND

                    ' The first G44_REC with an empty G441 gives 74 and stops the loop. G443 is
                    ' optional; when present it must be a valid date from 01/01/1970 up to today
                    ' (76 to 78). An exception in one record adds 7.
                    If G44Elements.Count > 0 Then
                        For Each G44Element In G44Elements              ' 015 GTD_G44 
                            Try
                                If CStr(I138_XML.GetXmlTagValue(G44Element, "G441", True)).Trim.Length = 0 Then
                                    ReDim Preserve arError(arError.Length)
                                    arError(arError.Length - 1) = 74
                                    Exit For
                                Else
                                    Dim s As String = I138_XML.GetXmlTagValue(G44Element, "G443", True)
                                    If s.Trim.Length > 0 Then
                                        If I138_XML.IsCorrectXmlDate(s, Date.Now) = False Then
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 76              'Некорретное дата при указании нач. страновой принадлежности
                                        ElseIf (FormatDateForEqual(s) < FormatDateForEqual("01/01/1970")) Then
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 77              'Дата при указании нач.стр.принадлеж. Меньше 01.01.1970 
                                        ElseIf FormatDateForEqual(s) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                                            ReDim Preserve arError(arError.Length)
                                            arError(arError.Length - 1) = 78              'Дата нач. стр.принадлеж. больше сегодняшней даты 
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                ReDim Preserve arError(arError.Length)
                                arError(arError.Length - 1) = 7
                            End Try
                        Next
                    End If            ' 015----- GTD_G44 
                Catch Ex1 As Exception             'вложенная в Try
                    ' Anything thrown during parsing or field reading ends up here as code 4.
                    ' Fields read before the exception keep their values and are recorded.
                    ReDim Preserve arError(arError.Length)
                    arError(arError.Length - 1) = 4
                End Try
            End If

            '=======================================================================================================================
            If arError.Length = 0 Then strES_REZ = "0 – электронное сообщение принято"
            ' A rejected file still needs a number, timestamp, file name and size for its record,
            ' so blanks are filled from the grid row. These come from the n/n column without
            ' leading zeros, FileCreationTime formatted dd.MM.yyyy HH:mm:ss, FileName and
            ' FileLegth.
            If arError.Length > 0 Then                                      'имеются ошибки по данному ЭС
                If StrN_ESDT.Trim.Length = 0 Then
                    StrN_ESDT = DSXml.Tables(0).Rows(iRow)("n/n").ToString.TrimStart("0")
                End If

                If strD_ESDT.Trim.Length = 0 Then
                    strD_ESDT = Format(DSXml.Tables(0).Rows(iRow)("FileCreationTime"), "dd.MM.yyyy") & " " & _
                                Format(DSXml.Tables(0).Rows(iRow)("FileCreationTime"), "HH:mm:ss")
                End If

                If StrNFILE_ESDT.Trim.Length = 0 Then
                    StrNFILE_ESDT = DSXml.Tables(0).Rows(iRow)("FileName").ToString
                End If

                If sDateFileCreation.Trim.Length = 0 Then
                    sDateFileCreation = DSXml.Tables(0).Rows(iRow)("FileLegth").ToString
                End If
            End If

            Dim indexOfUnderline As Int16 = 0
            ' GTD_ID is the 12 characters starting 28 past the first underscore of the grid's file
            ' name. With the underscore at index 1, that is indexes 29 to 40. With no underscore,
            ' IndexOf gives -1 and the slice starts at 27. A name too short for the slice makes
            ' Substring throw outside any Try.
            indexOfUnderline = DSXml.Tables(0).Rows(iRow)("FileName").ToString.Trim.IndexOf("_")
            strGTD_ID = DSXml.Tables(0).Rows(iRow)("FileName").ToString.Substring(indexOfUnderline + 28, 12)


            Try                                          'занесение информации о файле ЭС в БД
                ' The shared connection gConString is opened for this one command. The Finally
                ' below closes it, and it also runs on the Exit Function paths.
                gConString.Open()
                Dim cmd4Insert As New SqlClient.SqlCommand
                cmd4Insert.CommandType = CommandType.StoredProcedure
                cmd4Insert.CommandText = "GTD_ARJ_FTS_DETAILS_INSERT"
                cmd4Insert.Connection = gConString

                ' @RC and @GTD_ARJ_FTS_DETAILS_ID are output parameters. The result code decides
                ' what follows, and the ID is later handed to ErrorAdd.
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@GTD_ARJ_FTS_DETAILS_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@GTD_ID", strGTD_ID))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@N_ESDT", StrN_ESDT.Trim))
                ' strD_ESDT is either the file's date and time joined earlier, or the grid's
                ' creation time formatted dd.MM.yyyy HH:mm:ss.
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@D_ESDT", Convert_DD_MM_YYYY_HH_MM_SS_To_Date(strD_ESDT.Trim)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SIZE_ESDT", sDateFileCreation))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@RCP_ESDT_REGN_B", IIf(StrRCP_ESDT_REGN_B.Trim.Length > 0, StrRCP_ESDT_REGN_B.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@RCP_ESDT_FIL_B", IIf(StrRCP_ESDT_FIL_B.Trim.Length > 0, StrRCP_ESDT_FIL_B.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@NFILE_ESDT", IIf(StrNFILE_ESDT.Trim.Length > 0, StrNFILE_ESDT.Trim, DBNull.Value)))
                ' Only the leading digit of strES_REZ is stored: 0 for accepted, 1 for not
                ' accepted.
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@REZ_ESDT", IIf(strES_REZ.Trim.Length > 0, strES_REZ.Trim.Substring(0, 1), DBNull.Value)))
                ' The operator and telephone come from the form's responsible-person fields, not
                ' from the file.
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@OPER", IIf(cmbFIO.Text.Trim.Length > 0, cmbFIO.Text.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", IIf(tbTELEFON.Text.Trim.Length > 0, tbTELEFON.Text.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@UID", Current.User.UID))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@N_PC", IIf(StrN_PC.Trim.Length > 0, StrN_PC.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@ND", IIf(StrND.Trim.Length > 0, StrND.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G011", IIf(StrG011.Trim.Length > 0, StrG011.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G0121", IIf(StrG0121.Trim.Length > 0, StrG0121.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G07", IIf(StrG07.Trim.Length > 0, StrG07.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G090", IIf(StrG090.Trim.Length > 0, StrG090.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G091", IIf(StrG091.Trim.Length > 0, StrG091.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G097", IIf(StrG097.Trim.Length > 0, StrG097.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G092", IIf(StrG092.Trim.Length > 0, StrG092.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G221", IIf(StrG221.Trim.Length > 0, StrG221.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G222", IIf(StrG222.Trim.Length > 0, StrG222.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G28221", IIf(StrG28221.Trim.Length > 0, StrG28221.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@G28212", IIf(StrG28212.Trim.Length > 0, StrG28212.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@GD0", IIf(StrGD0.Trim.Length > 0, StrGD0.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@GD1", IIf(StrGD1.Trim.Length > 0, StrGD1.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@DEL_ND", IIf(StrDEL_ND.Trim.Length > 0, StrDEL_ND.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@DMODIFY", IIf(StrDMODIFY.Trim.Length > 0, StrDMODIFY.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@TMODIFY", IIf(StrTMODIFY.Trim.Length > 0, StrTMODIFY.Trim, DBNull.Value)))

                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SUM_N", IIf(StrSUM_N.Trim.Length > 0, StrSUM_N.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@PR_DU", IIf(StrPR_DU.Trim.Length > 0, StrPR_DU.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@PR1_DU", IIf(StrPR1_DU.Trim.Length > 0, StrPR1_DU.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@PR_265FZ", IIf(StrPR_265FZ.Trim.Length > 0, StrPR_265FZ.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SUM1_265FZ", IIf(StrSUM1_265FZ.Trim.Length > 0, StrSUM1_265FZ.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SUM1_N_265FZ", IIf(StrSUM1_N_265FZ.Trim.Length > 0, StrSUM1_N_265FZ.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SUM2_265FZ", IIf(StrSUM2_265FZ.Trim.Length > 0, StrSUM2_265FZ.Trim, DBNull.Value)))
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@SUM2_N_265FZ", IIf(StrSUM2_N_265FZ.Trim.Length > 0, StrSUM2_N_265FZ.Trim, DBNull.Value)))

                ' The raw bytes read at the start are stored alongside the parsed fields, so the
                ' file's content is kept whatever the validation result.
                cmd4Insert.Parameters.Add(New SqlClient.SqlParameter("@ES_FILE", ByteArr))

                cmd4Insert.ExecuteNonQuery()
                ret = cmd4Insert.Parameters("@RC").Value
                ' RC 0 yields the new detail ID, and 10 or 30 end the method with False. Any other
                ' code falls through with the ID still empty.
                Select Case ret
                    Case 0
                        p_GTD_ARJ_FTS_DETAILS_ID = cmd4Insert.Parameters("@GTD_ARJ_FTS_DETAILS_ID").Value
                    Case 10
                        MsgError("Ошибка при добавлении/коррекции сведений о файле ЭС " & StrNFILE_ESDT, Me.Text)
                        RetValue = False
                        Exit Function
                    Case 30
                        MsgError("Ошибка при удалении информации из таблицы GTD_ES_ERROR " & StrNFILE_ESDT, Me.Text)
                        RetValue = False
                        Exit Function
                End Select
            Catch Ex As Exception
                ' An exception from the insert shows the full exception text and ends with False.
                ' None of the detail-record failures add a line to strBAD, unlike the GTD_INSERT
                ' failures below.
                MsgError("Ошибка при добавлении/коррекции сведений о файле ЭС " & StrNFILE_ESDT & vbCrLf + Ex.ToString, Me.Text)
                RetValue = False
                Exit Function
            Finally
                gConString.Close()
            End Try

            ' For a rejected file, ES is incremented and the detail ID and path go to ErrorAdd.
            ' RetValue stays True, so the receipt is still produced.
            If arError.Length > 0 Then                                      'имеются ошибки по данному ЭС
                ES = ES + 1
                ErrorAdd(p_GTD_ARJ_FTS_DETAILS_ID, StrFilePath)
            Else
                Dim dsTW As New DataSet

                Try                                      'добавление в GTD-DTWarning
                    ' GTD_INSERT runs through a data adapter, and RC, RESIDENT_ID and PS_ID are
                    ' read from the first returned row rather than from output parameters. GTD_ID,
                    ' ND and N_PC are bound as parameters. Other text values go through
                    ' FormatApostropheForSQL and amounts through FormatSumForSQL, and empty
                    ' optional fields are sent as NULL.
                    Dim SqlSTR As String = "EXECUTE GTD_INSERT @BANK_ID	    = " & gBANK_ID.ToString & ", @GTD_ID       = @pGTD_ID, " & _
                                            "@GTD_ARJ_FTS_DETAILS_ID  = " & p_GTD_ARJ_FTS_DETAILS_ID & ", @ND           = @pND, " & _
                                            " @N_PC         = @pN_PC, " & _
                                            " @G011         = '" & FormatApostropheForSQL(StrG011) & "', " & _
                                            " @G0121        = '" & FormatApostropheForSQL(StrG0121) & "', " & _
                                            " @G07          = " & IIf(StrG07.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG07) & "'") & ", " & _
                                            " @G090	        = " & IIf(StrG090.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG090) & "'") & ", " & _
                                            " @G091	        = " & IIf(StrG091.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG091) & "'") & ", " & _
                                            " @G097	        = " & IIf(StrG097.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG097) & "'") & ", " & _
                                            " @G092         = " & IIf(StrG092.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG092) & "'") & ", " & _
                                            " @G221         = '" & FormatApostropheForSQL(StrG221.Trim) & "', " & _
                                            " @G222         = " & IIf(StrG222.Trim.Length = 0, "NULL", FormatSumForSQL(StrG222)) & ", " & _
                                            " @G28221       = " & IIf(StrG28221.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG28221) & "'") & ", " & _
                                            " @G28212       = " & IIf(StrG28212.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG28212) & "'") & ", " & _
                                            " @GD0          = '" & FormatApostropheForSQL(StrGD0.Trim) & "', " & _
                                            " @GD1          = " & FormatDateForSQL(StrGD1) & ", " & _
                                            " @DEL_FLAG     = " & IIf(StrDEL_ND.Trim.Length = 0, "NULL", "'" & StrDEL_ND & "'") & ", " & _
                                            " @DKOR         = " & FormatDateForSQL3(StrDKOR) & ", " & _
                                            " @UID	        = " & Current.User.UID.ToString & ", " & _
                                            " @OPER         = " & IIf(StrOPER.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrOPER) & "'") & ", " & _
                                            " @TEL_OPER     = " & IIf(StrTEL_OPER.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrTEL_OPER) & "'") & ", " & _
                                            " @SUM_N        = " & IIf(StrSUM_N.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM_N)) & ", " & _
                                            " @PR_DU        = " & IIf(StrPR_DU.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR_DU) & "'") & ", " & _
                                            " @PR1_DU       = " & IIf(StrPR1_DU.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR1_DU) & "'") & ", " & _
                                            " @PR_265FZ     = " & IIf(StrPR_265FZ.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR_265FZ) & "'") & ", " & _
                                            " @SUM1_265FZ   = " & IIf(StrSUM1_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM1_265FZ)) & ", " & _
                                            " @SUM1_N_265FZ = " & IIf(StrSUM1_N_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM1_N_265FZ)) & ", " & _
                                            " @SUM2_265FZ   = " & IIf(StrSUM2_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM2_265FZ)) & ", " & _
                                            " @SUM2_N_265FZ = " & IIf(StrSUM2_N_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM2_N_265FZ)) & ", " & _
                                            " @RESIDENT_ID  = 0," & _
                                            " @PS_ID	    = 0," & _
                                            " @RC           = 0"

                    Dim AdapterTW As New SqlDataAdapter(SqlSTR, gConString)
                    AdapterTW.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterTW.SelectCommand.Parameters.AddWithValue("@pGTD_ID", strGTD_ID.Trim)
                    AdapterTW.SelectCommand.Parameters.AddWithValue("@pND", StrND.Trim)
                    AdapterTW.SelectCommand.Parameters.AddWithValue("@pN_PC", StrN_PC.Trim)
                    ' Fill opens the shared connection itself when it is closed and closes it
                    ' again afterwards; the Finally below closes it in any case.
                    AdapterTW.Fill(dsTW)

                    ret = dsTW.Tables(0).Rows(0)("RC")
                    ' RC 0 supplies the resident and contract IDs used by the child-row and
                    ' SPR_CONFIRM steps. RC 10, 20 and 30 add a line to strBAD and return False,
                    ' although the detail row is already written. Any other code leaves both IDs
                    ' at zero, which skips those steps.
                    Select Case ret
                        Case 0
                            vp_Resident_ID = dsTW.Tables(0).Rows(0)("RESIDENT_ID")
                            vp_PS_ID = dsTW.Tables(0).Rows(0)("PS_ID")
                        Case 10
                            MsgError("Ошибка при добавлении/коррекции сведений о ДТ. Обработка файла " & StrNFILE_ESDT, Me.Text)
                            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при добавлении/коррекции сведений о ДТ." & vbCrLf
                            Return False
                        Case 20
                            MsgError("Ошибка при добавлении информации в таблицу GTD_ES_ERROR. Обработка файла " & StrNFILE_ESDT, Me.Text)
                            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при добавлении информации в таблицу GTD_ES_ERROR." & vbCrLf
                            Return False
                        Case 30
                            MsgError("Ошибка при удалении информации из таблицы GTD_ES_ERROR. Обработка файла " & StrNFILE_ESDT, Me.Text)
                            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при удалении информации из таблицы GTD_ES_ERROR." & vbCrLf
                            Return False
                    End Select

                Catch ex As Exception
                    MsgError("Ошибка при добавлении/коррекции сведений о ДТ. Обработка файла " & StrNFILE_ESDT & vbCrLf + ex.ToString, Me.Text)
                    strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при добавлении/коррекции сведений о ДТ." & vbCrLf
                    Return False
                Finally
                    gConString.Close()
                End Try

                ' Child rows are replaced only when GTD_INSERT returned both IDs. GTD_ND_DELETE is
                ' called once, and return values 30 and 40 are reported against GTD_ND and GTD_G44
                ' but do not stop the inserts that follow.
                If vp_Resident_ID > 0 And vp_PS_ID > 0 Then             'удаляем платежки по ДТ
                    Dim Mycmd As New SqlClient.SqlCommand
                    ' One ReturnValue parameter object is reused for every call on this command.
                    ' It is added again after each Parameters.Clear, so its Value reflects the
                    ' latest execution.
                    Dim returnValue As New SqlClient.SqlParameter("RC", SqlDbType.Int)
                    returnValue.Direction = ParameterDirection.ReturnValue
                    With Mycmd
                        .Connection = gConString
                        .CommandType = CommandType.StoredProcedure
                        .CommandTimeout = gCommandTimeout
                        ' The connection is opened once for the delete and all the inserts, and
                        ' closed in the Finally of the Try below.
                        .Connection.Open()
                        Try

                        ' The delete uses the same BANK_ID and GTD_ID as the inserts that follow.
                        .CommandText = "GTD_ND_DELETE"
                        With .Parameters
                            .Clear()
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@GTD_ID", strGTD_ID.Trim)
                            .Add(returnValue)
                        End With
                        .ExecuteNonQuery()

                        If CInt(returnValue.Value) = 30 Then
                            MsgBox("Ошибка при удалении записей из таблицы GTD_ND.", MsgBoxStyle.Exclamation, Me.Text)
                            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при удалении записей из таблицы GTD_ND." & vbCrLf
                        ElseIf CInt(returnValue.Value) = 40 Then
                            MsgBox("Ошибка при удалении записей из таблицы GTD_G44.", MsgBoxStyle.Exclamation, Me.Text)
                            strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при удалении записей из таблицы GTD_G44." & vbCrLf
                        End If
                        '=================================================================================================================
                        'GTD_ND
                        If G40Elements.Count > 0 Then                           '015 GTD_ND
                            ' cmdINSERT is the same command object as Mycmd, so changing its
                            ' CommandText retargets Mycmd.
                            Dim cmdINSERT As SqlClient.SqlCommand = Mycmd
                            cmdINSERT.CommandText = "GTD_ND_INSERT"
                            For Each G40Element In G40Elements
                                ' Clearing is needed on every pass, or AddWithValue would add
                                ' duplicate parameter names to the reused command.
                                cmdINSERT.Parameters.Clear()
                                With cmdINSERT.Parameters
                                    .AddWithValue("@BANK_ID", gBANK_ID)
                                    .AddWithValue("@GTD_ID", strGTD_ID.Trim)
                                    Dim g40_ND As String = I138_XML.GetXmlTagValue(G40Element, "G40_ND", True)
                                    ' G40_ND is inserted as read, without trimming.
                                    .AddWithValue("@G40_ND", g40_ND)
                                    .Add(returnValue)
                                End With
                                Mycmd.ExecuteNonQuery()
                                ' A failed insert is reported and noted in strBAD, but the loop
                                ' goes on and Save_ES still returns True.
                                If CInt(returnValue.Value) <> 0 Then
                                    MsgBox("Ошибка при добавлении записей в таблицу GTD_ND.", MsgBoxStyle.Exclamation, Me.Text)
                                    strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при добавлении записей в таблицу GTD_ND." & vbCrLf
                                End If
                            Next
                            ' Dropping the local reference does not dispose the command; Mycmd is
                            ' reused for the G44 inserts.
                            cmdINSERT = Nothing
                        End If           '----- 015 GTD_ND

                        Dim sg441 As String = ""
                        Dim sg443 As String = ""
                        Dim dg443 As New Date

                        ' The G44 loop uses the same open connection and command. GTD_G44_INSERT
                        ' gets G441 as read, G442 or NULL, and G443 as a Date or NULL.
                        If G44Elements.Count > 0 Then
                            Dim cmdINSERT As SqlClient.SqlCommand = Mycmd
                            cmdINSERT.CommandText = "GTD_G44_INSERT"
                            For Each G44Element In G44Elements
                                cmdINSERT.Parameters.Clear()
                                With cmdINSERT.Parameters
                                    .AddWithValue("@BANK_ID", gBANK_ID)
                                    .AddWithValue("@GTD_ID", strGTD_ID.Trim)
                                    Try
                                        .AddWithValue("@G441", I138_XML.GetXmlTagValue(G44Element, "G441", True))
                                        sg441 = I138_XML.GetXmlTagValue(G44Element, "G442", True)
                                        ' An empty G442 is sent as NULL.
                                        .AddWithValue("@G442", IIf(String.IsNullOrEmpty(sg441), DBNull.Value, sg441))   'No 420 DTWarning с G442 в Pack01
                                        sg443 = I138_XML.GetXmlTagValue(G44Element, "G443", True)
                                        If Not String.IsNullOrEmpty(sg443) Then
                                            ' G443 is read as dd.MM.yyyy by position: 15.03.2019
                                            ' gives year 2019 from indexes 6 to 9, month 3 from 3
                                            ' to 4, and day 15 from 0 to 1. dg443 is used only
                                            ' when the current record has a G443, so an earlier
                                            ' record's date is never sent in place of NULL.
                                            dg443 = New Date(Convert.ToInt16(sg443.Trim.Substring(6, 4)), Convert.ToInt16(sg443.Trim.Substring(3, 2)), Convert.ToInt16(sg443.Trim.Substring(0, 2)))
                                        End If
                                        .AddWithValue("@G443", IIf(String.IsNullOrEmpty(sg443), DBNull.Value, dg443))
                                    Catch Ex As Exception
                                        ' A failure while building parameters adds code 7 after
                                        ' the file was recorded as accepted, and the insert below
                                        ' still runs with whatever parameters were added. The
                                        ' check after the SPR_CONFIRM step passes such codes to
                                        ' ErrorAdd.
                                        ReDim Preserve arError(arError.Length)
                                        arError(arError.Length - 1) = 7
                                    End Try

                                    .Add(returnValue)
                                End With
                                Mycmd.ExecuteNonQuery()
                                If CInt(returnValue.Value) <> 0 Then
                                    MsgBox("Ошибка при добавлении записей в таблицу GTD_G44.", MsgBoxStyle.Exclamation, Me.Text)
                                    strBAD = strBAD & " " & "".PadLeft(nLenAdd) & " I Ошибка при добавлении записей в таблицу GTD_G44." & vbCrLf
                                End If
                            Next
                            cmdINSERT = Nothing
                        End If            ' 015----- GTD_G44 ----

                        Finally
                        .Connection.Close()
                        End Try
                    End With
                End If

                ' ES is incremented on both the rejected and the accepted path, so it counts
                ' processed files, not accepted ones. Files that failed in GTD_INSERT are not
                ' counted.
                ES = ES + 1

                If StrG28221.Trim.Length > 0 Then
                    '2	ЭС с кодом "принято" Блокировка ЭС от редактирования. 
                    '		Сведения о ДТ записываются в таблицу SPR_CONFIRM. 
                    '		Каждая ДТ также должна найти свое отражение в ВБК (если соответствующий ПД в таблице PD пока отсутствует добавляем его аналогично добавлению из Диалоговой ввода информации по ДТ).
                    Dim strD As String = ""
                    ' strD is the declaration date taken from the middle of ND: the six characters
                    ' after the first slash, read as ddmmyy. For 16/240820/8553536 that is 240820,
                    ' giving 24.08.2020. An ND of ten characters or fewer leaves strD empty, which
                    ' turns off the two date-based conditions.
                    If StrND.Length > 10 Then
                        Dim s As String = ""
                        s = StrND.Substring(StrND.Trim.IndexOf("/") + 1, 6)
                        strD = s.Trim.Substring(0, 2) & "." & s.Trim.Substring(2, 2) & ".20" & s.Trim.Substring(4, 2)
                    End If
                    ' The second character of G28221 selects the rule. Anything other than 5 or 6
                    ' qualifies. A 5 qualifies only when the ND date is 23.02.2015 or later. A 6
                    ' qualifies only as the exact code 060 with an ND date of 26.12.2022 or later.
                    ' Example: 050 with ND date 24.08.2020 qualifies through condition2; 060 with
                    ' that date gets only the not-required note.
                    Dim condition1 As Boolean = StrG28221.Trim.Substring(1, 1) <> "5" And StrG28221.Trim.Substring(1, 1) <> "6"
                    Dim condition2 As Boolean
                    If StrG28221.Trim.Substring(1, 1) = "5" And strD.Length > 0 Then
                        ' FormatDateForEqual puts strD and the fixed cut-off date in the same
                        ' comparable form.
                        condition2 = FormatDateForEqual(strD) >= FormatDateForEqual("23.02.2015")
                    Else
                        condition2 = False
                    End If
                    Dim condition3 As Boolean
                    If StrG28221.Trim = "060" And strD.Length > 0 Then
                        condition3 = FormatDateForEqual(strD) >= FormatDateForEqual("26.12.2022")
                    Else
                        condition3 = False
                    End If
                    ' Any one condition is enough.
                    Dim cicleCond As Boolean = (condition1 Or condition2) Or condition3
                    If cicleCond Then
                        ' The SPR_CONFIRM step also needs both IDs from GTD_INSERT; without them,
                        ' nothing is added to strOKInfo.
                        If vp_Resident_ID > 0 And vp_PS_ID > 0 Then
                            Dim dspd_podr As New DataSet
                            Try
                                Dim SqlSTR As String
                                ' Built like the GTD_INSERT call, plus two transfer flags: each is
                                ' sent as * when its setting equals 1 and as NULL otherwise.
                                ' PD_ID, PD_VBK_ID, PD_NEW_ID and RC are read from the first
                                ' returned row.
                                SqlSTR = "EXECUTE SPR_CONFIRM_INSERT_FROM_GTD @BANK_ID	  = " & gBANK_ID.ToString & ", @RESIDENT_ID  = " & vp_Resident_ID.ToString & ", @PS_ID        = " & vp_PS_ID.ToString & ", " & _
                                    "@GTD_ID       = @pGTD_ID, @ND           = @pND, " & _
                                    " @N_PC         = @pN_PC, " & _
                                    " @G011         = '" & FormatApostropheForSQL(StrG011) & "', " & _
                                    " @G0121        = '" & FormatApostropheForSQL(StrG0121) & "', " & _
                                    " @G07          = " & IIf(StrG07.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG07) & "'") & ", " & _
                                    " @G221         = '" & FormatApostropheForSQL(StrG221.Trim) & "', " & _
                                    " @G222         = " & IIf(StrG222.Trim.Length = 0, "NULL", FormatSumForSQL(StrG222)) & ", " & _
                                    " @G28221       = " & IIf(StrG28221.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG28221) & "'") & ", " & _
                                    " @G28212       = " & IIf(StrG28212.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrG28212) & "'") & ", " & _
                                    " @GD0          = '" & FormatApostropheForSQL(StrGD0.Trim) & "', " & _
                                    " @DEL_FLAG     = " & IIf(StrDEL_ND.Trim.Length = 0, "NULL", "'" & StrDEL_ND & "'") & ", " & _
                                    " @UID		  = " & Current.User.UID.ToString & "," & _
                                    " @PR_TRANSFER  = " & IIf(blnPR_TRANSFER_SPR <> "1", "NULL", "'*'") & ", " & _
                                    " @PR_TRANSFER_NOT_SALDO  = " & IIf(blnPR_TRANSFER_NOT_SALDO <> "1", "NULL", "'*'") & ", " & _
                                    " @SUM_N        = " & IIf(StrSUM_N.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM_N)) & ", " & _
                                    " @PR_DU        = " & IIf(StrPR_DU.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR_DU) & "'") & ", " & _
                                    " @PR1_DU       = " & IIf(StrPR1_DU.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR1_DU) & "'") & ", " & _
                                    " @PR_265FZ     = " & IIf(StrPR_265FZ.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(StrPR_265FZ) & "'") & ", " & _
                                    " @SUM1_265FZ   = " & IIf(StrSUM1_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM1_265FZ)) & ", " & _
                                    " @SUM1_N_265FZ = " & IIf(StrSUM1_N_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM1_N_265FZ)) & ", " & _
                                    " @SUM2_265FZ   = " & IIf(StrSUM2_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM2_265FZ)) & ", " & _
                                    " @SUM2_N_265FZ = " & IIf(StrSUM2_N_265FZ.Trim.Length = 0, "NULL", FormatSumForSQL(StrSUM2_N_265FZ)) & ", " & _
                                    " @PD_ID        = 0," & _
                                    " @PD_VBK_ID    = 0," & _
                                    " @PD_NEW_ID    = 0," & _
                                    " @RC           = 0"

                                Dim AdapterPR As New SqlDataAdapter(SqlSTR, gConString)
                                AdapterPR.SelectCommand.CommandTimeout = gCommandTimeout
                                AdapterPR.SelectCommand.Parameters.AddWithValue("@pGTD_ID", strGTD_ID.Trim)
                                AdapterPR.SelectCommand.Parameters.AddWithValue("@pND", StrND.Trim)
                                AdapterPR.SelectCommand.Parameters.AddWithValue("@pN_PC", StrN_PC.Trim)
                                AdapterPR.Fill(dspd_podr)
                                ' RC is read from the returned row, not from a parameter.
                                Dim RC As Integer = dspd_podr.Tables(0).Rows(0)("RC")
                                Select Case RC
                                    Case 0
                                        ' For RC 0 the note depends on which ID came back
                                        ' positive, checked in the order new, changed, changed
                                        ' from another bank. All three zero means nothing changed.
                                        If CInt(dspd_podr.Tables(0).Rows(0)("PD_ID")) = 0 And _
                                         CInt(dspd_podr.Tables(0).Rows(0)("PD_VBK_ID")) = 0 And _
                                         CInt(dspd_podr.Tables(0).Rows(0)("PD_NEW_ID")) = 0 Then
                                            strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется, данные не изменились>>"
                                        ElseIf CInt(dspd_podr.Tables(0).Rows(0)("PD_NEW_ID")) > 0 Then
                                            strOKInfo = strOKInfo & " <<добавлен ПД>>"
                                        ElseIf CInt(dspd_podr.Tables(0).Rows(0)("PD_ID")) > 0 Then
                                            strOKInfo = strOKInfo & " <<изменен ПД>>"
                                        ElseIf CInt(dspd_podr.Tables(0).Rows(0)("PD_VBK_ID")) > 0 Then
                                            strOKInfo = strOKInfo & " <<изменен ПД, принятый из другого банка>>"
                                        End If
                                    Case 10
                                        MsgError("Ошибка при добавлении сведений о ДT в таблицу SPR_CONFIRM. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Ошибка при добавлении сведений о ДТ в таблицу SPR_CONFIRM." & vbCrLf
                                        ' ErrAddPD is the caller's batch counter, reported through
                                        ' WriteSchet. Every error code here, unknown ones
                                        ' included, adds one without rejecting the file.
                                        ErrAddPD = ErrAddPD + 1
                                    Case 20
                                        MsgError("Ошибка при вычислении идентификатора в процессе добавления сведений о ДT в таблицу SPR_CONFIRM. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Ошибка при вычислении идентификатора в процессе добавления сведений о ДТ в таблицу SPR_CONFIRM." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 30
                                        MsgError("Ошибка при редактировании сведений о ДT в таблице SPR_CONFIRM. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " ->Ошибка при редактировании сведений о ДТ в таблице SPR_CONFIRM." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 40
                                        MsgError("Код валюты контракта отсутствует в справочнике. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Код валюты контракта отсутствует в справочнике." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 47
                                        MsgError("Код валюты контракта не найден среди кодов валют в условиях контракта. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Код валюты контракта не найден среди кодов валют в условиях контракта." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 49
                                        MsgError("УК, на который ссылается документ не найден. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> УК, на который ссылается документ не найден." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 50
                                        MsgError("Ошибка при добавлении записи в журнал событий. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Ошибка при добавлении записи в журнал событий." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 60
                                        ' RC 60 and 80 add a note without counting as errors.
                                        strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется, т.к. дата ДТ до 01.10.2013 г.>>"
                                    Case 70
                                        MsgError("Ошибка при добавлении записи в журнал событий. Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Невозможно преобразовать среднюю часть ДТ в дату." & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                    Case 80
                                        strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется, т.к. ДТ временная>>"
                                    Case Else
                                        MsgError("Необработанный код возврата: " & RC.ToString & vbCrLf & "Обработка файла " & StrNFILE_ESDT, Me.Text)
                                        strOKInfo = strOKInfo & " -> Необработанный код возврата: " & RC.ToString & vbCrLf
                                        ErrAddPD = ErrAddPD + 1
                                End Select
                            Catch Ex As Exception
                                ' An exception here returns RetValue, which is still True, so the
                                ' receipt is still made. The later ErrorAdd check for codes added
                                ' during the G44 inserts is skipped on this path.
                                MsgError("Ошибка при добавлении/коррекции сведений о ДT в таблице SPR_CONFIRM. Обработка файла " & StrNFILE_ESDT + vbCrLf + Ex.ToString, Me.Text)
                                strOKInfo = strOKInfo & " -> Ошибка при добавлении/коррекции сведений о ДT в таблице SPR_CONFIRM." & vbCrLf
                                ErrAddPD = ErrAddPD + 1
                                Return RetValue
                            Finally
                                ' Closes the shared connection whether or not Fill left it open.
                                gConString.Close()
                            End Try
                        End If
                    Else
                        ' A G28221 that meets none of the conditions only gets a note.
                        strOKInfo = strOKInfo & " <<внесение информации в ВБК не требуется>>" & vbCrLf
                    End If
                End If

                ' On the accepted path, arError can grow only through code 7 from the G44
                ' parameter step. Those codes are passed to ErrorAdd with the detail ID, even
                ' though the file was recorded as accepted.
                If arError.Length > 0 Then
                    ErrorAdd(p_GTD_ARJ_FTS_DETAILS_ID, StrFilePath)
                End If
            End If
        End If
        ' Returns False for a missing file, and True for both validation outcomes once the
        ' database steps succeed.
        Return RetValue
    End Function

End Class
