' Loads one contract-level XML document into the database as a record in XML_VBK plus rows in
' related tables. The method reads THEADER and the R1–R5 blocks of TBODY, picks a report variant
' from which elements are present, and checks the creation date and time. It then calls
' XML_VBK_INSERT and gets the new XML_VBK_ID from an output parameter. That id goes to a run of
' per-table insert procedures, one call per Rec element, all through one SqlCommand and one open
' connection that share a return-code parameter. Any missing element, bad value or nonzero return
' code ends the run with False and an error message, either shown or handed back.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports BCCAS
Imports BCCAS.BCException
Imports BCCAS.Common
Imports BCCAS.Constant
Imports BCCAS.Message
Imports BCCAS.Translit
Imports ELSANOR.I138_XML
Imports ClosedXML.Excel
Imports System.Xml.XPath

Partial Public Class FrmXmlDoc_PsLoad
    Inherits Form

    ''' <summary>
    ''' Returns True only when the XML_VBK record and every child row have been inserted. On failure
    ''' it returns False, and the reason goes either to a message box or, when showError is False,
    ''' to msgError. XML_VBK_ID is ByRef and is written as soon as the XML_VBK record exists. If a
    ''' later step fails, the caller still receives that id even though the method returns False.
    ''' The optional default of Nothing for an Integer is simply 0.
    ''' </summary>
    Private Function Read_XmlDoc_Contract(ByRef xVBK As XDocument, fileName As String, fileSize As Integer,
                                Optional ByRef XML_VBK_ID As Integer = Nothing,
                                Optional showError As Boolean = True,
                                Optional ByRef msgError As String = "") As Boolean

        ' One command object serves every stored procedure call in the method. Only CommandText
        ' and the parameter collection change between calls, so the same connection stays open for
        ' the whole load.
        Dim cm As SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        ' This single return-value parameter is reused by every call. After each Parameters.Clear
        ' it has to be added again, and each call is checked against it: any value other than 0 is
        ' treated as a failed insert.
        Dim rc As New SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}
        Try
            ' Single throws if THEADER is missing or appears more than once; the same holds for
            ' TBODY and R1–R5 below. The exception is caught at the end, so a document with a
            ' malformed structure makes the method return False before anything is written.
            Dim xTHEADER As XElement = xVBK.Descendants("THEADER").Single
            Dim xTBODY As XElement = xVBK.Descendants("TBODY").Single
            Dim rec1 As XElement = xTBODY.Descendants("R1").Single
            Dim rec2 As XElement = xTBODY.Descendants("R2").Single
            Dim rec3 As XElement = xTBODY.Descendants("R3").Single
            Dim rec4 As XElement = xTBODY.Descendants("R4").Single
            Dim rec5 As XElement = xTBODY.Descendants("R5").Single
            ' The variant defaults to I138. A RegNum element under R1 makes it U3438 whatever R3
            ' holds. Only when RegNum is absent does a Table71 under R3 make it U3016. The chosen
            ' value is stored in the XML_VBK record and later decides how Table7 and Table71 rows
            ' are tagged.
            Dim verReptype As LowType = LowType.I138
            If rec1.Descendants("RegNum").Any Then
                verReptype = LowType.U3438
            ElseIf rec3.Descendants("Table71").Any Then
                verReptype = LowType.U3016
            End If
            ' The date and time attributes of THEADER are joined with no separator. A valid pair
            ' therefore yields a string of the form dd/MM/yyyy followed directly by HH:mm:ss,
            ' which is exactly what the pattern and format below expect.
            Dim dateMakeStr = GetXmlTagAttribute(xTHEADER, "date", True) & GetXmlTagAttribute(xTHEADER, "time", True)
            Dim dateMake As DateTime
            ' The regular expression enforces the exact shape: two-digit fields, slashes and
            ' colons, nothing before or after. TryParseExact then rejects values that have that
            ' shape but are not real dates or times, such as month 13 or hour 25. Both checks must
            ' pass; otherwise the exception below aborts the load before any insert.
            If Not Regex.IsMatch(dateMakeStr, "^[0-9]{2}/[0-9]{2}/[0-9]{4}[0-9]{2}:[0-9]{2}:[0-9]{2}$") OrElse
               Not DateTime.TryParseExact(dateMakeStr, "dd'/'MM'/'yyyyHH':'mm':'ss", CultureInfo.InvariantCulture, DateTimeStyles.None, dateMake) Then
                Throw New Exception("Некорректное значение даты и времени формирования электронного документа (параметры date и time заголовка THEADER).")
            End If

            ' The XML_VBK record is inserted first because every later procedure needs the
            ' XML_VBK_ID it returns.
            cm.CommandText = "XML_VBK_INSERT"
            With cm.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@BANK", GetXmlTagValue(xTHEADER, "Bank", False, True))
                .AddWithValue("@PASPORT", GetXmlTagValue(xTHEADER, "Pasport", False, True))
                .AddWithValue("@DATE", GetXmlTagValue(xTHEADER, "Date", True, True))
                .AddWithValue("@FILE_NAME", fileName)
                .AddWithValue("@FILE_SIZE", fileSize)
                .AddWithValue("@DATE_MAKE_VBK", dateMake)
                .AddWithValue("@MAKE_VBK_REGN", GetXmlTagAttribute(xTHEADER, "regn", True))
                .AddWithValue("@RESIDENT", GetXmlTagValue(rec1, "Resident", False, True))
                .AddWithValue("@SUBJECT", GetXmlTagValue(rec1, "Subject", True, True))
                .AddWithValue("@RAJON", GetXmlTagValue(rec1, "Rajon", True, True))
                .AddWithValue("@GOROD", GetXmlTagValue(rec1, "Gorod", True, True))
                .AddWithValue("@NPUNKT", GetXmlTagValue(rec1, "NPunkt", True, True))
                .AddWithValue("@ULICA", GetXmlTagValue(rec1, "Ulica", True, True))
                .AddWithValue("@DOM", GetXmlTagValue(rec1, "Dom", True, True))
                .AddWithValue("@KORPUS", GetXmlTagValue(rec1, "Korpus", True, True))
                .AddWithValue("@OFIS", GetXmlTagValue(rec1, "Ofis", True, True))
                .AddWithValue("@REGNUM", GetXmlTagValue(rec1, "RegNum", True, True))
                .AddWithValue("@REGDATE", GetXmlTagValue(rec1, "RegDate", True, False))
                ' Inn may carry a second value after a slash, which is split off into @KPP. For
                ' example, "1234567890/123456789" has its slash at index 10. Remove(10) keeps
                ' "1234567890" for @INN and Substring(11) gives "123456789" for @KPP.
                Dim inn As String = GetXmlTagValue(rec1, "Inn", False, True)
                Dim innSlashIndex As Integer = inn.IndexOf("/")
                If innSlashIndex >= 0 Then
                    .AddWithValue("@INN", inn.Remove(innSlashIndex))
                    .AddWithValue("@KPP", inn.Substring(innSlashIndex + 1))
                Else
                    ' Without a slash, an empty Inn is stored as NULL rather than as an empty
                    ' string, and @KPP is always NULL.
                    .AddWithValue("@INN", If(Not String.IsNullOrEmpty(inn), inn, DBNull.Value))
                    .AddWithValue("@KPP", DBNull.Value)
                End If
                .AddWithValue("@PASPORT0", GetXmlTagValue(rec1, "Pasport0", True, True))
                ' Table5 must occur exactly once inside R1, or Single throws and the load fails.
                Dim rec1Table5 As XElement = rec1.Descendants("Table5").Single
                .AddWithValue("@D131", GetXmlTagValue(rec1Table5, "D131", True, False))
                .AddWithValue("@D132", GetXmlTagValue(rec1Table5, "D132", True, False))
                .AddWithValue("@D133", GetXmlTagValue(rec1Table5, "D133", True, False))
                .AddWithValue("@D134", GetXmlTagValue(rec1Table5, "D134", True, False))
                .AddWithValue("@PRK_95", GetXmlTagValue(rec1, "Prk95", True, True))
                .AddWithValue("@PERIOD_PL", GetXmlTagValue(rec1, "PeriodPl", True, True))
                ' These two parameters are always sent as NULL from this loader.
                .AddWithValue("@KB_PR1", DBNull.Value)
                .AddWithValue("@KB_DATE1", DBNull.Value)
                .AddWithValue("@VER_REPTYPE", verReptype)
                ' The output parameter is named without "@", and it is read back by that exact
                ' name after execution, so the two names must stay in step.
                Dim xvId As New SqlParameter("XML_VBK_ID", SqlDbType.Int) With {.Direction = ParameterDirection.Output}
                .Add(xvId)
                .Add(rc)
            End With
            ' The connection is opened once here and stays open for all the inserts that follow.
            ' The Finally block closes it on both the success and the failure paths.
            cm.Connection.Open()
            cm.ExecuteNonQuery()
            ' A nonzero return code from XML_VBK_INSERT stops the load before XML_VBK_ID is read,
            ' so no child rows are attempted.
            If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK.")
            ' This assignment converts the output parameter's Object value implicitly. From this
            ' point the caller's ByRef variable holds the new id, even if a later step fails.
            XML_VBK_ID = cm.Parameters("XML_VBK_ID").Value
            'Запись
            Dim recs As List(Of XElement)
            'рекв добавления
            Dim rec As XElement
            ' Table1 must exist exactly once in R1, but it may contain no Rec elements. In that
            ' case no XML_VBK_IN_PART rows are inserted.
            recs = rec1.Descendants("Table1").Single.Descendants("Rec").ToList
            If recs.Any Then
                With cm
                    ' CommandText is set once before the loop. Inside the loop the parameters are
                    ' cleared and rebuilt for each Rec, because every call needs its own values
                    ' and the shared rc must be re-attached.
                    .CommandText = "XML_VBK_IN_PART_INSERT"
                    For Each rec In recs
                        ' Without Clear, the parameters from the previous call would remain.
                        ' Adding rc a second time to the same collection would also raise an
                        ' error.
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D101", GetXmlTagValue(rec, "D101", False, True))
                            .AddWithValue("@D102", GetXmlTagValue(rec, "D102", False, True))
                            .AddWithValue("@D103", GetXmlTagValue(rec, "D103", False, True))
                            .Add(rc)
                        End With
                        cm.ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_IN_PART.")
                    Next rec
                End With
            End If
            'подразд II
            'Таблица 2
            Dim rec2_Table2 As XElement = rec1.Descendants("Table2").Single.Descendants("Rec").SingleOrDefault
            ' Table2 must exist exactly once, and it may hold zero or one Rec. SingleOrDefault
            ' throws if there are two or more. When there is none, no XML_VBK_DOGOVOR row is
            ' inserted.
            If rec2_Table2 IsNot Nothing Then
                'рекв добавления
                cm.CommandText = "XML_VBK_DOGOVOR_INSERT"
                With cm
                    .Parameters.Clear()
                    With .Parameters
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                        .AddWithValue("@D104", GetXmlTagValue(rec2_Table2, "D104", False, True))
                        .AddWithValue("@D105", GetXmlTagValue(rec2_Table2, "D105", False, True))
                        .AddWithValue("@D106", GetXmlTagValue(rec2_Table2, "D106", False, True))
                        .AddWithValue("@D107", GetXmlTagValue(rec2_Table2, "D107", False, True))
                        .AddWithValue("@D108", GetXmlTagValue(rec2_Table2, "D108", False, True))
                        .AddWithValue("@D109", GetXmlTagValue(rec2_Table2, "D109", True, True))
                        .Add(rc)
                    End With
                    .ExecuteNonQuery()
                    If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_DOGOVOR.")
                End With
            End If
            'Таблица 3
            Dim recs_Table3 As List(Of XElement) = rec1.Descendants("Table3").Single.Descendants("Rec").ToList
            If recs_Table3.Any Then
                'рекв добавления
                With cm
                    ' Each Rec of Table3 becomes one XML_VBK_PS_PEREVOD row. The D111–D114 values
                    ' fill parameters whose names pair them with a second field set.
                    .CommandText = "XML_VBK_PS_PEREVOD_INSERT"
                    For Each rec In recs_Table3
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@F1_D111___F2_D119", GetXmlTagValue(rec, "D111", False, True))
                            ' A Rec without a RecID attribute makes .Value throw, and the whole
                            ' load fails. Only RecID "1" gets the special treatment of D112 below;
                            ' every other RecID passes D112 through unchanged.
                            If rec.Attribute("RecID").Value = "1" Then
                                Dim f1_d112 As String = GetXmlTagValue(rec, "D112", False, True).ToString
                                ' For RecID "1", a D112 that is exactly one character, either
                                ' Latin X/x or Cyrillic Х/х, is stored as NULL. Any other value,
                                ' including a longer string that starts with X, is stored as read.
                                If f1_d112.Length = 1 AndAlso "XxХх".Contains(f1_d112(0)) Then
                                    .AddWithValue("@F1_D112___F2_D120", DBNull.Value)
                                Else
                                    .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(rec, "D112", False, True))
                                End If
                            Else
                                .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(rec, "D112", False, True))
                            End If

                            .AddWithValue("@F1_D113___F2_D121", GetXmlTagValue(rec, "D113", False, True))
                            .AddWithValue("@F1_D114___F2_D122", GetXmlTagValue(rec, "D114", False, True))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_PEREVOD.")
                    Next rec
                End With
            End If
            'Таблица 4
            Dim recs_Table4 As List(Of XElement) = rec1.Descendants("Table4").Single.Descendants("Rec").ToList
            If recs_Table4.Any Then
                'рекв добавления
                With cm
                    ' Each Rec of Table4 becomes one XML_VBK_PS_MOD row. The row includes the tip
                    ' attribute, read through GetXmlAttributeValue with "Table4" passed as the
                    ' table name.
                    .CommandText = "XML_VBK_PS_MOD_INSERT"
                    For Each rec In recs_Table4
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@F1_D115___F2_D123", GetXmlTagValue(rec, "D115", False, True))
                            .AddWithValue("@F1_D116___F2_D124", GetXmlTagValue(rec, "D116", False, True))
                            .AddWithValue("@F1_D117___F2_D125", GetXmlTagValue(rec, "D117", True, True))
                            .AddWithValue("@F1_D118___F2_D126", GetXmlTagValue(rec, "D118", True, True))
                            .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN", GetXmlAttributeValue(rec, "tip", "Table4", True, False))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_MOD.")
                    Next rec
                End With
            End If
            'подразд III.I
            Dim recs_Table6 As List(Of XElement) = rec2.Descendants("Table6").Single.Descendants("Rec").ToList
            ' Table6 is taken from R2, not R1. It must exist exactly once there, and each of its
            ' Rec elements becomes one XML_VBK_OPLATA row.
            If recs_Table6.Count > 0 Then
                With cm
                    .CommandText = "XML_VBK_OPLATA_INSERT"
                    For Each rec In recs_Table6
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D201", GetXmlTagValue(rec, "D201", False, True))
                            .AddWithValue("@D202", GetXmlTagValue(rec, "D202", False, True))
                            .AddWithValue("@D203", GetXmlTagValue(rec, "D203", False, True))
                            .AddWithValue("@D204", GetXmlTagValue(rec, "D204", False, True))
                            .AddWithValue("@D205", GetXmlTagValue(rec, "D205", False, True))
                            .AddWithValue("@D206", GetXmlTagValue(rec, "D206", False, True))
                            .AddWithValue("@D207", GetXmlTagValue(rec, "D207", False, True))
                            .AddWithValue("@D208", GetXmlTagValue(rec, "D208", False, True))
                            .AddWithValue("@F1_D209", GetXmlTagValue(rec, "D209", True, True))
                            .AddWithValue("@F1_D210___F2_D209", GetXmlTagValue(rec, "D210", False, True))
                            .AddWithValue("@F1_D211___F2_D210", GetXmlTagValue(rec, "D211", True, True))
                            .AddWithValue("@F1_D212___F2_D211", GetXmlTagValue(rec, "D212", True, True))
                            .AddWithValue("@D298", GetXmlTagValue(rec, "D298", True, True))
                            ' The regn0, date and fixpl values are attributes of the Rec, not
                            ' child elements, so they are read with GetXmlAttributeValue and the
                            ' table name is passed along.
                            .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table6", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table6", False, True))
                            .AddWithValue("@F1_FIXPL", GetXmlAttributeValue(rec, "fixpl", "Table6", True, False))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_OPLATA.")
                    Next rec
                End With
            End If
            'подразд III.II
            '(рекв. Table7)
            Dim recs_Table7 As List(Of XElement) = rec3.Descendants("Table7").Single.Descendants("Rec").ToList
            ' Table7 under R3 must exist exactly once. Its rows go to XML_VBK_SPR_CONFIRM, the
            ' same procedure that the Table71 rows use further down.
            If recs_Table7.Count > 0 Then
                With cm
                    .CommandText = "XML_VBK_SPR_CONFIRM_INSERT"
                    For Each rec In recs_Table7
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D301_D341", GetXmlTagValue(rec, "D301", False, True))
                            .AddWithValue("@D302_D342", GetXmlTagValue(rec, "D302", True, True))
                            .AddWithValue("@D303_D343", GetXmlTagValue(rec, "D303", False, True))
                            .AddWithValue("@D304_D344", GetXmlTagValue(rec, "D304", False, True))
                            .AddWithValue("@D305_D345", GetXmlTagValue(rec, "D305", True, True))
                            .AddWithValue("@D306_D346", GetXmlTagValue(rec, "D306", True, True))
                            .AddWithValue("@D307_D347", GetXmlTagValue(rec, "D307", True, True))
                            .AddWithValue("@D308_D348", GetXmlTagValue(rec, "D308", True, True))
                            .AddWithValue("@F1_D309_D349", GetXmlTagValue(rec, "D309", True, True))
                            .AddWithValue("@F1_D310_D350", GetXmlTagValue(rec, "D310", True, True))
                            .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(rec, "D311", True, True))
                            .AddWithValue("@F1_D312_D352", GetXmlTagValue(rec, "D312", True, True))
                            .AddWithValue("@D398_D397", GetXmlTagValue(rec, "D398", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table7", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table7", False, True))
                            ' IIf evaluates both branches and returns Object. The result is 1 for
                            ' the U3016 and U3438 variants and NULL for I138. This separates these
                            ' rows from the Table71 rows, which are always tagged 2.
                            .AddWithValue("@N_RAZDEL_VBK", IIf(verReptype = LowType.U3016 Or verReptype = LowType.U3438, 1, DBNull.Value))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.I.")
                    Next rec
                End With
            End If
            '(рекв. Table71)
            If verReptype >= 4 Then
                ' This block is reached only when verReptype passes the version comparison just
                ' above. Unlike Table7, Table71 is optional here: SingleOrDefault skips the block
                ' when it is absent, but throws if there are two.
                Dim rec3Table71 As XElement = rec3.Descendants("Table71").SingleOrDefault
                If rec3Table71 IsNot Nothing Then
                    Dim recs_Table71 As List(Of XElement) = rec3Table71.Descendants("Rec").ToList
                    If recs_Table71.Count > 0 Then
                        With cm
                            .CommandText = "XML_VBK_SPR_CONFIRM_INSERT"
                            For Each rec In recs_Table71
                                .Parameters.Clear()
                                With .Parameters
                                    .AddWithValue("@BANK_ID", gBANK_ID)
                                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                                    ' Table71 reuses the Table7 parameter set. D341–D352 go into
                                    ' the same parameters as D301–D312, and D397 fills the
                                    ' parameter paired with D398.
                                    .AddWithValue("@D301_D341", GetXmlTagValue(rec, "D341", False, True))
                                    .AddWithValue("@D302_D342", GetXmlTagValue(rec, "D342", True, True))
                                    .AddWithValue("@D303_D343", GetXmlTagValue(rec, "D343", False, True))
                                    .AddWithValue("@D304_D344", GetXmlTagValue(rec, "D344", False, True))
                                    .AddWithValue("@D305_D345", GetXmlTagValue(rec, "D345", True, True))
                                    .AddWithValue("@D306_D346", GetXmlTagValue(rec, "D346", True, True))
                                    .AddWithValue("@D307_D347", GetXmlTagValue(rec, "D347", True, True))
                                    .AddWithValue("@D308_D348", GetXmlTagValue(rec, "D348", True, True))
                                    .AddWithValue("@F1_D309_D349", GetXmlTagValue(rec, "D349", True, True))
                                    .AddWithValue("@F1_D310_D350", GetXmlTagValue(rec, "D350", True, True))
                                    .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(rec, "D351", True, True))
                                    .AddWithValue("@F1_D312_D352", GetXmlTagValue(rec, "D352", True, True))
                                    .AddWithValue("@D398_D397", GetXmlTagValue(rec, "D397", True, True))
                                    .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table71", False, True))
                                    .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table71", False, True))
                                    .AddWithValue("@N_RAZDEL_VBK", 2)
                                    .Add(rc)
                                End With
                                .ExecuteNonQuery()
                                If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM из подраздела III.II.")
                            Next rec
                        End With
                    End If
                End If
            End If
            'подразд IV.I
            Dim recs_Table8 As List(Of XElement) = rec4.Descendants("Table8").Single.Descendants("Rec").ToList
            If recs_Table8.Count > 0 Then
                With cm
                    .CommandText = "XML_VBK_PS_IV_I_VBK_INSERT"
                    For Each rec In recs_Table8
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D402", GetXmlTagValue(rec, "D402", False, True))
                            .AddWithValue("@D403", GetXmlTagValue(rec, "D403", False, True))
                            .AddWithValue("@D404", GetXmlTagValue(rec, "D404", True, True))
                            .AddWithValue("@D405", GetXmlTagValue(rec, "D405", True, True))
                            .AddWithValue("@D406", GetXmlTagValue(rec, "D406", True, True))
                            .AddWithValue("@D407", GetXmlTagValue(rec, "D407", True, True))
                            .AddWithValue("@D408", GetXmlTagValue(rec, "D408", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table8", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table8", False, True))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_I_VBK.")
                    Next rec
                End With
            End If
            'подразд IV.II
            Dim recs_Table9 As List(Of XElement) = rec4.Descendants("Table9").Single.Descendants("Rec").ToList
            If recs_Table9.Count > 0 Then
                With cm
                    ' Each Rec of Table9 becomes one XML_VBK_PS_IV_II_VBK row, with D422–D429 plus
                    ' the regn0 and date attributes.
                    .CommandText = "XML_VBK_PS_IV_II_VBK_INSERT"
                    For Each rec In recs_Table9
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@D422", GetXmlTagValue(rec, "D422", False, True))
                            .AddWithValue("@D423", GetXmlTagValue(rec, "D423", False, True))
                            .AddWithValue("@D424", GetXmlTagValue(rec, "D424", True, True))
                            .AddWithValue("@D425", GetXmlTagValue(rec, "D425", True, True))
                            .AddWithValue("@D426", GetXmlTagValue(rec, "D426", True, True))
                            .AddWithValue("@D427", GetXmlTagValue(rec, "D427", True, True))
                            .AddWithValue("@D428", GetXmlTagValue(rec, "D428", True, True))
                            .AddWithValue("@D429", GetXmlTagValue(rec, "D429", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table9", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table9", False, True))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_II_VBK.")
                    Next rec
                End With
            End If
            'подразд V
            Dim recs_Table10 As List(Of XElement) = rec5.Descendants("Table10").Single.Descendants("Rec").ToList
            If recs_Table10.Count > 0 Then
                With cm
                    ' D501–D507 go into parameters whose names pair them with D401–D407, while
                    ' D508 and D509 have parameters of their own.
                    .CommandText = "XML_VBK_F1_RV_F2_RIV_INSERT"
                    For Each rec In recs_Table10
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                            .AddWithValue("@F1_D501___F2_D401", GetXmlTagValue(rec, "D501", True, True))
                            .AddWithValue("@F1_D502___F2_D402", GetXmlTagValue(rec, "D502", True, True))
                            .AddWithValue("@F1_D503___F2_D403", GetXmlTagValue(rec, "D503", True, True))
                            .AddWithValue("@F1_D504___F2_D404", GetXmlTagValue(rec, "D504", True, True))
                            .AddWithValue("@F1_D505___F2_D405", GetXmlTagValue(rec, "D505", True, True))
                            .AddWithValue("@F1_D506___F2_D406", GetXmlTagValue(rec, "D506", True, True))
                            .AddWithValue("@F1_D507___F2_D407", GetXmlTagValue(rec, "D507", True, True))
                            .AddWithValue("@F1_D508", GetXmlTagValue(rec, "D508", True, True))
                            .AddWithValue("@F1_D509", GetXmlTagValue(rec, "D509", True, True))
                            .AddWithValue("@REGN0", GetXmlAttributeValue(rec, "regn0", "Table10", False, True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(rec, "date", "Table10", False, True))
                            .Add(rc)
                        End With
                        .ExecuteNonQuery()
                        If CInt(rc.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_F1_RV_F2_RIV.")
                    Next rec
                End With
            End If
            ' The form-level LastLoadXML_VBK_ID is updated only after every insert has succeeded.
            ' A failed load therefore leaves it at the id of the previous successful load.
            LastLoadXML_VBK_ID = XML_VBK_ID
            Return True
        Catch ex As Exception
            ' With showError set, the message, the exception and the form's caption go to
            ' BCCAS.Message.Error. Otherwise the fixed text and ex.Message are joined into
            ' msgError, so a caller running several loads can collect the errors instead of seeing
            ' one dialog each.
            If showError Then
                BCCAS.Message.Error("Не удалось выполнить предварительную загрузку ВБК по контракту.", ex, Me.Text)
            Else
                msgError = "Не удалось выполнить предварительную загрузку ВБК по контракту. " & ex.Message
            End If
            Return False
        Finally
            ' The close runs on every path, including failures raised by the Single checks before
            ' the connection was opened. Closing a SqlConnection that is already closed does
            ' nothing.
            cm.Connection.Close()
        End Try

    End Function


End Class
