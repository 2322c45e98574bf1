' Reads a parsed XML document and writes it to SQL Server through a chain of stored procedures.
' The document has a THEADER header and a TBODY body split into sections R1 to R5. One command
' object and its connection serve every call. The header row goes in first through
' dbo.XML_VBK_INSERT, whose output parameter yields the new XML_VBK_ID, and each later procedure
' receives that id to attach its child rows. For each Rec element of each table, the parameter
' list is cleared and refilled before execution, and a nonzero return code from any procedure
' stops the whole run. On failure the error is either shown in a message box or passed back
' through msgError, the function returns False, and the connection is closed either way.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports BCCAS

Partial Public Class FrmXmlDoc_PsLoad
    Inherits Form

#Region "Ручная загрузка"

#Region "Подготовка мест обработки, где используються .VBC*"

#Region "Предварительная загрузка ВБК без привязки к контракту"

#End Region

#Region "Предварительная загрузка ВБК по контракту"

#End Region

#Region "Функции маппинга единых функций для НЕ единый файл"
#End Region

#Region "Функции ОБНОВЛЕНИЯ метаданных в таблицах VBC*-БД"

#Region "Функция обновления основных метаданных файлов ВБК в таблице XML_*"

#End Region

#End Region

#End Region

#Region "Предварительная загрузка"

#Region "Внесение записей в VBC*-таблицы метаданных"

#Region "Добавление записей в таблицу XML_VBK по контракту"

    ''' <summary>
    ''' Precondition: xVBK must contain exactly one THEADER and one TBODY, and TBODY exactly one
    ''' each of R1 to R5; otherwise Single throws and the call ends as a reported failure.
    ''' XML_VBK_ID is assigned as soon as the header insert succeeds. A caller can therefore receive
    ''' a valid id even when a later child insert fails and the function returns False.
    ''' </summary>
    Private Function Read_XmlDoc_Contract_181(ByRef xVBK As XDocument,
                                        fileName As String, fileSize As Integer,
                                        Optional ByRef XML_VBK_ID As Integer = Nothing,
                                        Optional showError As Boolean = True,
                                        Optional ByRef msgError As String = "") As Boolean
        ' The command starts with empty text because its CommandText is replaced before each
        ' stage. Its connection is opened once further down and reused by every procedure call in
        ' this method.
        Dim sqlComm As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        ' A single ReturnValue parameter object is reused for every call. After each
        ' Parameters.Clear it is added again, so its Value always holds the return code of the
        ' procedure that ran last. With the ReturnValue direction, the name "RC" does not have to
        ' match anything in the procedures.
        Dim pRetVal As SqlParameter = New SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}

        Try
            ' Single throws both when the element is missing and when it occurs more than once, so
            ' either case turns into a load failure in the Catch block.
            Dim xTitle As XElement = xVBK.Descendants("THEADER").Single
            Dim xBody As XElement = xVBK.Descendants("TBODY").Single
            ' The report type is read here but used only when VER_REPTYPE is chosen near the end
            ' of the header parameters.
            Dim vbkType As String = GetXmlTagValue(xTitle, "RepType", True, True)
            Dim xRazdel1 As XElement = xBody.Descendants("R1").Single
            Dim xRazdel2 As XElement = xBody.Descendants("R2").Single
            Dim xRazdel3 As XElement = xBody.Descendants("R3").Single
            Dim xRazdel4 As XElement = xBody.Descendants("R4").Single
            Dim xRazdel5 As XElement = xBody.Descendants("R5").Single

            ' The date and time attributes are joined with no separator, so a well-formed header
            ' yields a string shaped like dd/MM/yyyy immediately followed by HH:mm:ss.
            Dim strDateMakeVBK As String = I138_XML.GetXmlTagAttribute(xTitle, "date", True) & I138_XML.GetXmlTagAttribute(xTitle, "time", True)
            Dim DateMakeVBK As DateTime
            ' The regex checks the exact shape, with two-digit day, month, hours, minutes and
            ' seconds and a four-digit year. It does not check ranges. TryParseExact then rejects
            ' values the regex lets through, such as 13 in the month position or 25 in the hour
            ' position. InvariantCulture together with the quoted '/' and ':' keeps the separators
            ' literal on any machine locale.
            If Not Regex.IsMatch(strDateMakeVBK, "^[0-9]{2}/[0-9]{2}/[0-9]{4}[0-9]{2}:[0-9]{2}:[0-9]{2}$") OrElse
                Not DateTime.TryParseExact(strDateMakeVBK, "dd'/'MM'/'yyyyHH':'mm':'ss", CultureInfo.InvariantCulture, DateTimeStyles.None, DateMakeVBK) Then
                ' This check runs before any SQL call, so a bad timestamp fails the load without
                ' writing anything.
                Throw New Exception("Некорректное значение даты и времени формирования электронного документа (параметры date и time заголовка THEADER).")
            End If

#Region "Добавление записей в таблицу XML_VBK"
            ' The header procedure must run first, because every child procedure below needs the
            ' XML_VBK_ID it returns.
            sqlComm.CommandText = "dbo.XML_VBK_INSERT"

            With sqlComm.Parameters
                ' The same bank id value is passed to every procedure in this method.
                .AddWithValue("@BANK_ID", Common.gBANK_ID)
                .AddWithValue("@BANK", GetXmlTagValue(xTitle, "Bank", False, True))
                .AddWithValue("@PASPORT", GetXmlTagValue(xTitle, "Pasport", False, True))
                .AddWithValue("@DATE", GetXmlTagValue(xTitle, "Date", True, True))
                .AddWithValue("@FILE_NAME", fileName)
                .AddWithValue("@FILE_SIZE", fileSize)

                ' The validated DateTime is sent rather than the raw attribute text, so the
                ' database receives a typed value.
                .AddWithValue("@DATE_MAKE_VBK", DateMakeVBK)
                .AddWithValue("@MAKE_VBK_REGN", I138_XML.GetXmlTagAttribute(xTitle, "regn", True))
                .AddWithValue("@RESIDENT", GetXmlTagValue(xRazdel1, "Resident", False, True))
                .AddWithValue("@SUBJECT", GetXmlTagValue(xRazdel1, "Subject", True, True))
                .AddWithValue("@RAJON", GetXmlTagValue(xRazdel1, "Rajon", True, True))
                .AddWithValue("@GOROD", GetXmlTagValue(xRazdel1, "Gorod", True, True))
                .AddWithValue("@NPUNKT", GetXmlTagValue(xRazdel1, "NPunkt", True, True))
                .AddWithValue("@ULICA", GetXmlTagValue(xRazdel1, "Ulica", True, True))
                .AddWithValue("@DOM", GetXmlTagValue(xRazdel1, "Dom", True, True))
                .AddWithValue("@KORPUS", GetXmlTagValue(xRazdel1, "Korpus", True, True))
                .AddWithValue("@OFIS", GetXmlTagValue(xRazdel1, "Ofis", True, True))
                .AddWithValue("@REGNUM", GetXmlTagValue(xRazdel1, "RegNum", True, True))
                .AddWithValue("@REGDATE", GetXmlTagValue(xRazdel1, "RegDate", True, True))
                ' Inn may hold an INN and a KPP joined by a slash. Only the first slash splits
                ' them: "12345/678" gives INN "12345" and KPP "678", and "a/b/c" gives INN "a" and
                ' KPP "b/c".
                Dim inn As String = GetXmlTagValue(xRazdel1, "Inn", False, True)
                Dim i As Integer = inn.IndexOf("/")
                If i >= 0 Then
                    .AddWithValue("@INN", inn.Remove(i))
                    .AddWithValue("@KPP", inn.Substring(i + 1))
                Else
                    ' Without a slash the whole value is the INN and KPP is NULL. An empty Inn is
                    ' also stored as NULL rather than as an empty string.
                    .AddWithValue("@INN", If(Not String.IsNullOrEmpty(inn), inn, DBNull.Value))
                    .AddWithValue("@KPP", DBNull.Value)
                End If
                .AddWithValue("@PASPORT0", GetXmlTagValue(xRazdel1, "Pasport0", True, True))
                ' Razdel8 itself is required exactly once, even when it has no Rec inside.
                Dim xRazdel1_8 As XElement = xRazdel1.Descendants("Razdel8").Single
                Dim pL As SqlParameter
                ' With no Rec in Razdel8, none of the parameters in this block are added to the
                ' call at all. With one Rec they are all filled from it. With two or more, the
                ' following Single throws.
                If xRazdel1_8.Descendants("Rec").Any() Then
                    Dim xLegal As XElement = xRazdel1_8.Descendants("Rec").Single

                    .AddWithValue("@PRIZNAK_L", GetXmlTagValue(xLegal, "Priznak_L", True, False))
                    .AddWithValue("@RESIDENTN", GetXmlTagValue(xLegal, "ResidentN", True, False))
                    .AddWithValue("@SUBJECTN", GetXmlTagValue(xLegal, "SubjectN", True, False))
                    .AddWithValue("@RAJONN", GetXmlTagValue(xLegal, "RajonN", True, False))
                    .AddWithValue("@GORODN", GetXmlTagValue(xLegal, "GorodN", True, False))
                    .AddWithValue("@NPUNKTN", GetXmlTagValue(xLegal, "NPunktN", True, False))
                    .AddWithValue("@ULICAN", GetXmlTagValue(xLegal, "UlicaN", True, False))
                    .AddWithValue("@DOMN", GetXmlTagValue(xLegal, "DomN", True, False))
                    .AddWithValue("@KORPUSN", GetXmlTagValue(xLegal, "KorpusN", True, False))
                    .AddWithValue("@OFISN", GetXmlTagValue(xLegal, "OfisN", True, False))
                    .AddWithValue("@REGNUMN", GetXmlTagValue(xLegal, "RegNumN", True, False))
                    .AddWithValue("@REGDATEN", GetXmlTagValue(xLegal, "RegDateN", True, False))
                    Dim innN As String = GetXmlTagValue(xLegal, "InnN", False, False)
                    Dim idx = innN.IndexOf("/")
                    ' InnN is split on its first slash in the same way as Inn above. An empty
                    ' value with no slash goes in as NULL.
                    If idx >= 0 Then
                        .AddWithValue("@INNN_INN", innN.Remove(idx))
                        .AddWithValue("@INNN_KPP", innN.Substring(idx + 1))
                    Else
                        .AddWithValue("INNN_INN", If(Not String.IsNullOrEmpty(innN), innN, DBNull.Value))
                        .AddWithValue("INNN_KPP", DBNull.Value)
                    End If
                    .AddWithValue("@DOCNUM", GetXmlTagValue(xLegal, "DocNum", True, False))
                    .AddWithValue("@DOCDATE", GetXmlTagValue(xLegal, "DocDate", True, False))
                    .AddWithValue("@CODE_COUNTRY", GetXmlTagValue(xLegal, "Code_Country", True, False))
                End If
                .AddWithValue("@PRK_95", GetXmlTagValue(xRazdel1, "Prk95", True, True))
                .AddWithValue("@PERIOD_PL_181", GetXmlTagValue(xRazdel1, "PeriodPl", True, True))
                .AddWithValue("@KB_PR1", GetXmlTagValue(xRazdel1, "KBPr1", True, True))
                .AddWithValue("@KB_DATE1", GetXmlTagValue(xRazdel1, "KBDate1", True, True))

                ' Only the three RepType strings vbk_ei7, vbk_ei6 and vbk_ei5 map to their own
                ' version constants. Any other value, including an empty one, falls back to
                ' VbkIndef.
                .AddWithValue("@VER_REPTYPE", If(vbkType = "vbk_ei7", constant.LowType.VbkIndef_7fzVersion,
                                        If(vbkType = "vbk_ei6", constant.LowType.VbkIndef_6fzVersion,
                                           If(vbkType = "vbk_ei5", constant.LowType.VbkIndef_5fzVersion,
                                               constant.LowType.VbkIndef))))

                ' The output parameter receives the id of the new header row, which is read back
                ' after execution.
                pL = New SqlParameter("XML_VBK_ID", SqlDbType.Int) With {
                    .Direction = ParameterDirection.Output
                }
                .Add(pL)
                ' The return-code parameter is added last, after all input and output parameters.
                .Add(pRetVal)
            End With

            ' The connection is opened here and then stays open for every child insert. It is
            ' closed only in the Finally block.
            sqlComm.Connection.Open()
            sqlComm.ExecuteNonQuery()

            ' A nonzero return code means the procedure reported failure without raising an SQL
            ' error. Throwing here sends control to the common failure path.
            If CInt(pRetVal.Value) <> 0 Then
                Throw New Exception("Ошибка добавления записей в таблицу XML_VBK.")
            End If

            ' The id is read by parameter name from the same collection before that collection is
            ' cleared for the first child procedure. The ByRef argument passes it back to the
            ' caller.
            XML_VBK_ID = CInt(sqlComm.Parameters("XML_VBK_ID").Value)

            ' Table1 must exist exactly once under R1, but it may contain no Rec. In that case the
            ' procedure is never called.
            Dim xl1 = xRazdel1.Descendants("Table1").Single.Descendants("Rec").ToList()

            If xl1.Any() Then
#Region "Добавление записей в таблицу XML_VBK_IN_PART"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_IN_PART_INSERT"

                    For Each el In xl1
                        ' Clearing is needed because each Rec must start from an empty list.
                        ' Without it the previous values would remain, and pRetVal would still be
                        ' attached when it is added again.
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D101", GetXmlTagValue(el, "D101", False, True))
                            .AddWithValue("@D102", GetXmlTagValue(el, "D102", False, True))
                            .AddWithValue("@D103", GetXmlTagValue(el, "D103", False, True))
                            ' The affiliation flag is taken from the F103 element of the same Rec.
                            .AddWithValue("@PRIZ_AFFILIATED", GetXmlTagValue(el, "F103", True, False))

                            .Add(pRetVal)
                        End With

                        ' Each Rec is a separate procedure call. The first Rec whose call returns
                        ' nonzero stops the loop, and the remaining Recs are not sent.
                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_IN_PART.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Table2 is required, but it may hold at most one Rec. Zero Recs skips this insert,
            ' and two or more makes SingleOrDefault throw.
            Dim xl2 = xRazdel1.Descendants("Table2").Single.Descendants("Rec").SingleOrDefault

            If xl2 IsNot Nothing Then
#Region "Добавление записей в таблицу XML_VBK_DOGOVOR"
                sqlComm.CommandText = "dbo.XML_VBK_DOGOVOR_INSERT"

                With sqlComm
                    .Parameters.Clear()

                    With .Parameters
                        .AddWithValue("@BANK_ID", Common.gBANK_ID)
                        .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                        .AddWithValue("@D104", GetXmlTagValue(xl2, "D104", False, True))
                        .AddWithValue("@D105", GetXmlTagValue(xl2, "D105", False, True))
                        .AddWithValue("@D106", GetXmlTagValue(xl2, "D106", False, True))
                        .AddWithValue("@D107", GetXmlTagValue(xl2, "D107", False, True))
                        .AddWithValue("@D108", GetXmlTagValue(xl2, "D108", False, True))
                        .AddWithValue("@D109", GetXmlTagValue(xl2, "D109", True, True))

                        .Add(pRetVal)
                    End With

                    sqlComm.ExecuteNonQuery()

                    If CInt(pRetVal.Value) <> 0 Then
                        Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_DOGOVOR.")
                    End If
                End With
#End Region
            End If

            ' Table3 is required under R1, and each of its Rec elements becomes one row.
            Dim xl3 = xRazdel1.Descendants("Table3").Single.Descendants("Rec").ToList()

            If xl3.Any() Then
#Region "Добавление записей в таблицу XML_VBK_PS_PEREVOD"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_PS_PEREVOD_INSERT"

                    For Each el In xl3
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@F1_D111___F2_D119", GetXmlTagValue(el, "D111", False, True))
                            ' RecID is read directly from the Rec. If the attribute is missing,
                            ' Attribute returns Nothing and reading Value throws, which fails the
                            ' whole load.
                            If el.Attribute("RecID").Value = "1" Then
                                Dim inn As String = GetXmlTagValue(el, "D112", False, True).ToString()
                                ' For RecID "1", a D112 consisting of the single letter X, Latin
                                ' or Cyrillic and either case, is stored as NULL. For example, "х"
                                ' becomes NULL while "XY" is stored unchanged. For other RecIDs,
                                ' D112 is always passed through as read.
                                If inn.Length = 1 AndAlso "XxХх".Contains(inn(0)) Then
                                    .AddWithValue("@F1_D112___F2_D120", DBNull.Value)
                                Else
                                    .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(el, "D112", False, True))
                                End If
                            Else
                                .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(el, "D112", False, True))
                            End If
                            .AddWithValue("@F1_D113___F2_D121", GetXmlTagValue(el, "D113", False, True))
                            .AddWithValue("@F1_D114___F2_D122", GetXmlTagValue(el, "D114", False, True))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_PEREVOD.")
                        End If
                    Next
                End With
#End Region
            End If

            Dim xl4 = xRazdel1.Descendants("Table4").Single.Descendants("Rec").ToList()

            If xl4.Any() Then
#Region "Добавление записей в таблицу XML_VBK_PS_MOD"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_PS_MOD_INSERT"

                    For Each el In xl4
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            ' In Table4, the XML elements D115 to D118 feed parameters that also
                            ' carry a second numbering in their names. Keep both names in step
                            ' with the procedure when editing.
                            .AddWithValue("@F1_D115___F2_D123", GetXmlTagValue(el, "D115", False, True))
                            .AddWithValue("@F1_D116___F2_D124", GetXmlTagValue(el, "D116", False, True))
                            .AddWithValue("@F1_D117___F2_D125", GetXmlTagValue(el, "D117", True, True))
                            .AddWithValue("@F1_D118___F2_D126", GetXmlTagValue(el, "D118", True, True))

                            ' The value comes from the Rec's tip attribute rather than a child
                            ' element. The table name "Table4" is passed along with it.
                            .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN", GetXmlAttributeValue(el, "tip", "Table4", True, False))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_MOD.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Razdel9 is optional. When it is missing, this block is skipped, but a second Razdel9
            ' makes SingleOrDefault throw.
            Dim xlRazdel9 = xRazdel1.Descendants("Razdel9").SingleOrDefault

            If xlRazdel9 IsNot Nothing Then
                Dim xl9_rec = xlRazdel9.Descendants("Rec").ToList()

                ' A Razdel9 with no Rec inside is accepted and writes nothing.
                If xl9_rec.Any() Then
#Region "Добавление записей в таблицу XML_VBK_PS_THIRD_PARTY"
                    With sqlComm
                        .CommandText = "dbo.XML_VBK_PS_THIRD_PARTY_INSERT"

                        For Each el In xl9_rec
                            .Parameters.Clear()

                            With .Parameters
                                .AddWithValue("@BANK_ID", Common.gBANK_ID)
                                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                                ' In this table, the elements D120, D121 and D122 are stored as
                                ' NAME, INN and KODS respectively.
                                .AddWithValue("@NAME", GetXmlTagValue(el, "D120", False, True))
                                .AddWithValue("@INN", GetXmlTagValue(el, "D121", True, True))
                                .AddWithValue("@KODS", GetXmlTagValue(el, "D122", False, True))

                                .Add(pRetVal)
                            End With

                            sqlComm.ExecuteNonQuery()

                            If CInt(pRetVal.Value) <> 0 Then
                                Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_THIRD_PARTY.")
                            End If
                        Next
                    End With
#End Region
                End If
            End If

            ' Table6 is required under R2, and the Count check simply skips the procedure when it
            ' has no Rec.
            Dim xl6 = xRazdel2.Descendants("Table6").Single.Descendants("Rec").ToList()

            If xl6.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_OPLATA"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_OPLATA_INSERT"

                    For Each el In xl6
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D201", GetXmlTagValue(el, "D201", False, True))
                            .AddWithValue("@D202", GetXmlTagValue(el, "D202", False, True))
                            .AddWithValue("@D203", GetXmlTagValue(el, "D203", False, True))
                            .AddWithValue("@F203", GetXmlTagValue(el, "F203", True, False))
                            .AddWithValue("@D204", GetXmlTagValue(el, "D204", False, True))
                            .AddWithValue("@F204", GetXmlTagValue(el, "F204", True, False))
                            .AddWithValue("@D205", GetXmlTagValue(el, "D205", False, True))
                            .AddWithValue("@D206", GetXmlTagValue(el, "D206", False, True))
                            .AddWithValue("@D207", GetXmlTagValue(el, "D207", False, True))
                            .AddWithValue("@D208", GetXmlTagValue(el, "D208", False, True))
                            ' From here on, XML element numbers and parameter suffixes do not line
                            ' up one to one. For example, D210 feeds F1_D210___F2_D209 and D211
                            ' feeds F1_D211___F2_D210. Changing one side means checking the other.
                            .AddWithValue("@F1_D209", GetXmlTagValue(el, "D209", True, True))
                            .AddWithValue("@F1_D210___F2_D209", GetXmlTagValue(el, "D210", False, True))
                            .AddWithValue("@F1_D211___F2_D210", GetXmlTagValue(el, "D211", True, True))
                            .AddWithValue("@F1_D212___F2_D211", GetXmlTagValue(el, "D212", True, True))
                            ' F212 to F214 fill the three ZARUBEZH_SCHET parameters in that order.
                            .AddWithValue("@ZARUBEZH_SCHET_NAMEB", GetXmlTagValue(el, "F212", True, False))
                            .AddWithValue("@ZARUBEZH_SCHET_SWIFT", GetXmlTagValue(el, "F213", True, False))
                            .AddWithValue("@ZARUBEZH_SCHET_N_SCHET", GetXmlTagValue(el, "F214", True, False))
                            .AddWithValue("@D213", GetXmlTagValue(el, "D213", True, True))
                            .AddWithValue("@D214", GetXmlTagValue(el, "D214", True, True))
                            .AddWithValue("@D298", GetXmlTagValue(el, "D298", True, True))
                            ' regn0, date and fixpl are attributes of the Rec itself rather than
                            ' child elements. Each call names Table6 alongside the attribute.
                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table6", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table6", False, True))
                            .AddWithValue("@F1_FIXPL", GetXmlAttributeValue(el, "fixpl", "Table6", True, False))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_OPLATA.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Table7 is required under R3, while its companion Table71 further down is optional.
            Dim xl7 = xRazdel3.Descendants("Table7").Single.Descendants("Rec").ToList()

            If xl7.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.I."
                With sqlComm
                    .CommandText = "dbo.XML_VBK_SPR_CONFIRM_INSERT"

                    For Each el In xl7
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            ' Subsection III.I elements D301 and onward fill combined parameters
                            ' whose names also carry the D341 series. This lets Table71 reuse the
                            ' same procedure with its own element numbers.
                            .AddWithValue("@D301_D341", GetXmlTagValue(el, "D301", False, True))
                            .AddWithValue("@D302_D342", GetXmlTagValue(el, "D302", True, True))
                            .AddWithValue("@D303_D343", GetXmlTagValue(el, "D303", False, True))
                            .AddWithValue("@D304_D344", GetXmlTagValue(el, "D304", False, True))
                            ' F304 is sent only for this subsection. The Table71 calls leave this
                            ' parameter out.
                            .AddWithValue("@F304", GetXmlTagValue(el, "F304", True, False))
                            .AddWithValue("@D305_D345", GetXmlTagValue(el, "D305", True, True))
                            .AddWithValue("@D306_D346", GetXmlTagValue(el, "D306", True, True))
                            .AddWithValue("@D307_D347", GetXmlTagValue(el, "D307", True, True))
                            .AddWithValue("@D308_D348", GetXmlTagValue(el, "D308", True, True))
                            .AddWithValue("@F1_D309_D349", GetXmlTagValue(el, "D309", True, True))
                            .AddWithValue("@F1_D310_D350", GetXmlTagValue(el, "D310", True, True))
                            .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(el, "D311", True, True))
                            .AddWithValue("@F1_D312_D352", GetXmlTagValue(el, "D312", True, True))
                            .AddWithValue("@D398_D397", GetXmlTagValue(el, "D398", True, True))

                            .AddWithValue("@F1_PR_265FZ", GetXmlTagValue(el, "PR_265FZ", True, False))
                            .AddWithValue("@F1_SUM1_265FZ", GetXmlTagValue(el, "SUM1_265FZ", True, False))
                            .AddWithValue("@F1_SUM1_N_265FZ", GetXmlTagValue(el, "SUM1_N_265FZ", True, False))
                            .AddWithValue("@F1_SUM2_265FZ", GetXmlTagValue(el, "SUM2_265FZ", True, False))
                            .AddWithValue("@F1_SUM2_N_265FZ", GetXmlTagValue(el, "SUM2_N_265FZ", True, False))

                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table7", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table7", False, True))

                            ' The value 1 marks rows from Table7. Rows from Table71 go to the same
                            ' procedure with 2, which is the only way the two subsections are told
                            ' apart in that table.
                            .AddWithValue("@N_RAZDEL_VBK", 1)

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.I.")
                        End If
                    Next
                End With
#End Region
            End If

            ' The null-conditional chain yields Nothing when Table71 is absent, so a file without
            ' it still loads. A duplicated Table71 still makes SingleOrDefault throw.
            Dim xl71 = xRazdel3.Descendants("Table71").SingleOrDefault?.Descendants("Rec")?.ToList()

            If xl71 IsNot Nothing AndAlso xl71.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.II."
                With sqlComm
                    .CommandText = "dbo.XML_VBK_SPR_CONFIRM_INSERT"

                    For Each el In xl71
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            ' Table71 uses elements D341 to D352 and D397 for the same parameters
                            ' that Table7 fills from D301 to D312 and D398.
                            .AddWithValue("@D301_D341", GetXmlTagValue(el, "D341", False, True))
                            .AddWithValue("@D302_D342", GetXmlTagValue(el, "D342", True, True))
                            .AddWithValue("@D303_D343", GetXmlTagValue(el, "D343", False, True))
                            .AddWithValue("@D304_D344", GetXmlTagValue(el, "D344", False, True))
                            .AddWithValue("@D305_D345", GetXmlTagValue(el, "D345", True, True))
                            .AddWithValue("@D306_D346", GetXmlTagValue(el, "D346", True, True))
                            .AddWithValue("@D307_D347", GetXmlTagValue(el, "D347", True, True))
                            .AddWithValue("@D308_D348", GetXmlTagValue(el, "D348", True, True))
                            .AddWithValue("@F1_D309_D349", GetXmlTagValue(el, "D349", True, True))
                            .AddWithValue("@F1_D310_D350", GetXmlTagValue(el, "D350", True, True))
                            .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(el, "D351", True, True))
                            .AddWithValue("@F1_D312_D352", GetXmlTagValue(el, "D352", True, True))
                            .AddWithValue("@D398_D397", GetXmlTagValue(el, "D397", True, True))

                            .AddWithValue("@F1_PR_265FZ", GetXmlTagValue(el, "PR_265FZ", True, False))
                            .AddWithValue("@F1_SUM1_265FZ", GetXmlTagValue(el, "SUM1_265FZ", True, False))
                            .AddWithValue("@F1_SUM1_N_265FZ", GetXmlTagValue(el, "SUM1_N_265FZ", True, False))
                            .AddWithValue("@F1_SUM2_265FZ", GetXmlTagValue(el, "SUM2_265FZ", True, False))
                            .AddWithValue("@F1_SUM2_N_265FZ", GetXmlTagValue(el, "SUM2_N_265FZ", True, False))

                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table71", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table71", False, True))

                            ' Rows inserted from Table71 are marked with subsection number 2.
                            .AddWithValue("@N_RAZDEL_VBK", 2)

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.II.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Table8 is required under R4, and each of its Recs becomes one row.
            Dim xl8 = xRazdel4.Descendants("Table8").Single.Descendants("Rec").ToList()

            If xl8.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_PS_IV_I_VBK"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_PS_IV_I_VBK_INSERT"

                    For Each el In xl8
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D402", GetXmlTagValue(el, "D402", False, True))
                            .AddWithValue("@D403", GetXmlTagValue(el, "D403", False, True))
                            .AddWithValue("@D404", GetXmlTagValue(el, "D404", True, True))
                            .AddWithValue("@D405", GetXmlTagValue(el, "D405", True, True))
                            .AddWithValue("@D406", GetXmlTagValue(el, "D406", True, True))
                            .AddWithValue("@D407", GetXmlTagValue(el, "D407", True, True))
                            .AddWithValue("@D408", GetXmlTagValue(el, "D408", True, True))
                            ' D499 is read with a different flag pair from the other fields of
                            ' this table. Keep it as written when adding fields.
                            .AddWithValue("@D499", GetXmlTagValue(el, "D499", True, False))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table8", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table8", False, True))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_I_VBK.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Table9 is the second required table under R4 and follows the same one-row-per-Rec
            ' pattern.
            Dim xl9 = xRazdel4.Descendants("Table9").Single.Descendants("Rec").ToList()

            If xl9.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_PS_IV_II_VBK"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_PS_IV_II_VBK_INSERT"

                    For Each el In xl9
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D422", GetXmlTagValue(el, "D422", False, True))
                            .AddWithValue("@D423", GetXmlTagValue(el, "D423", False, True))
                            .AddWithValue("@D424", GetXmlTagValue(el, "D424", True, True))
                            .AddWithValue("@D425", GetXmlTagValue(el, "D425", True, True))
                            .AddWithValue("@D426", GetXmlTagValue(el, "D426", True, True))
                            .AddWithValue("@D427", GetXmlTagValue(el, "D427", True, True))
                            .AddWithValue("@D428", GetXmlTagValue(el, "D428", True, True))
                            .AddWithValue("@D429", GetXmlTagValue(el, "D429", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table9", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table9", False, True))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_II_VBK.")
                        End If
                    Next
                End With
#End Region
            End If

            ' Table10 is required under R5. Its elements D501 to D507 go to parameters that also
            ' carry the D401 to D407 numbering.
            Dim xl10 = xRazdel5.Descendants("Table10").Single.Descendants("Rec").ToList()

            If xl10.Count > 0 Then
#Region "Добавление записей в таблицу XML_VBK_F1_RV_F2_RIV"
                With sqlComm
                    .CommandText = "dbo.XML_VBK_F1_RV_F2_RIV_INSERT"

                    For Each el In xl10
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", Common.gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@F1_D501___F2_D401", GetXmlTagValue(el, "D501", True, True))
                            .AddWithValue("@F1_D502___F2_D402", GetXmlTagValue(el, "D502", True, True))
                            .AddWithValue("@F1_D503___F2_D403", GetXmlTagValue(el, "D503", True, True))
                            .AddWithValue("@F1_D504___F2_D404", GetXmlTagValue(el, "D504", True, True))
                            .AddWithValue("@F1_D505___F2_D405", GetXmlTagValue(el, "D505", True, True))
                            .AddWithValue("@F1_D506___F2_D406", GetXmlTagValue(el, "D506", True, True))
                            .AddWithValue("@F1_D507___F2_D407", GetXmlTagValue(el, "D507", True, True))
                            ' D508 and D509 have only a single numbering in their parameter names,
                            ' unlike the fields above them.
                            .AddWithValue("@F1_D508", GetXmlTagValue(el, "D508", True, True))
                            .AddWithValue("@F1_D509", GetXmlTagValue(el, "D509", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(el, "regn0", "Table10", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(el, "date", "Table10", False, True))

                            .Add(pRetVal)
                        End With

                        sqlComm.ExecuteNonQuery()

                        If CInt(pRetVal.Value) <> 0 Then
                            Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_F1_RV_F2_RIV.")
                        End If
                    Next
                End With
#End Region
            End If

            'Проверка на то, чтобы не было действий повторных действий
            LastLoadXML_VBK_ID = XML_VBK_ID

            ' True is returned only after every section has been written and every return code was
            ' zero.
            Return True
#End Region
        Catch ex As Exception
            ' showError chooses between showing the error directly to the user and leaving it to
            ' the caller in msgError. Both paths return False.
            If showError Then
                BCCAS.Message.Error("Не удалось выполнить предварительную загрузку ВБК по контракту.", ex, Me.Text)
            Else
                ' The caller receives the fixed failure text followed by the exception message,
                ' for example the text of a nonzero-return-code exception or of a Single failure.
                msgError = "Не удалось выполнить предварительную загрузку ВБК по контракту. " + ex.Message
            End If

            Return False
        Finally
            ' The Finally block also runs when the failure happens before the connection was
            ' opened, such as a missing THEADER or a bad timestamp. Calling Close on a connection
            ' that is not open does nothing.
            sqlComm.Connection.Close()
        End Try
    End Function

#End Region

#Region "Добавление записей в таблицу XML_VBK_PL без привязки к контракту"

#End Region

#End Region

#End Region

#End Region

#Region "Автоматическая загрузка"

#End Region

End Class
