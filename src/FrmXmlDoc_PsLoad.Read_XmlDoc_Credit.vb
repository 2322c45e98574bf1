' Loads one credit-agreement XML document into the database through a chain of stored procedure
' calls and reports the outcome as a Boolean. Read_XmlDoc_Credit first requires THEADER, TBODY and
' R1 to R4 to each appear exactly once, and the header's date and time attributes to form a valid
' timestamp. It then inserts the header row with XML_VBK_INSERT and receives a new XML_VBK_ID.
' That id, together with gBANK_ID, goes to every later procedure, which stores the Rec elements of
' Table1 to Table5, Table8 and Table9 from R1, Table10 from R2, Table11 from R3 and Table12 from
' R4, one call per record. All calls share one SqlCommand, one open connection and one
' return-value parameter, and any exception or nonzero return value stops the load, which the
' Catch block turns into a shown message or msgError text.
Imports BCCAS.Constant
Imports System.Data.SqlClient

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the parsed document plus the file's name and size, which are stored in the header row.
    ''' Returns True only after every insert succeeds. On failure it returns False and either shows
    ''' a message or, when showError is False, fills msgError. XML_VBK_ID is set as soon as the
    ''' header row exists, so a caller can receive an id even when a later child insert fails and
    ''' the result is False.
    ''' </summary>
    Private Function Read_XmlDoc_Credit(ByRef xVBK As XDocument, fileName As String, fileSize As Integer, Optional ByRef XML_VBK_ID As Integer = 0, Optional showError As Boolean = True, Optional ByRef msgError As String = "") As Boolean
        ' One command is reused for every stored procedure below. Its CommandText is set before
        ' each group, and its connection is opened once and closed in Finally.
        Dim sqlCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        ' This return-value parameter object is added to each call's parameter list and read after
        ' execution, and a nonzero value is treated as a failed insert. It can be added again for
        ' each call only because Parameters.Clear detaches it from the collection first.
        Dim RC As New SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}

        ' Every failure below, whether from Single, the timestamp check, a nonzero return value or
        ' SQL itself, ends in the Catch block and a False result.
        Try
            'read tag THEADER
            Dim xTheader = xVBK.Descendants("THEADER").Single
            ' Single throws when the element is missing or appears more than once, so the document
            ' must hold exactly one THEADER, one TBODY and one each of R1 to R4. Descendants
            ' searches all depths, not only direct children.
            Dim xTbody = xVBK.Descendants("TBODY").Single
            Dim xr1 = xTbody.Descendants("R1").Single
            Dim xr2 = xTbody.Descendants("R2").Single
            Dim xr3 = xTbody.Descendants("R3").Single
            Dim xr4 = xTbody.Descendants("R4").Single
            ' The layout version depends only on whether a RegNum element appears anywhere under
            ' R1: present gives the v30 type and absent gives v20. The chosen value is sent as
            ' @VER_REPTYPE.
            Dim lokVerReptype As Constant.LowType = If(xr1.Descendants("RegNum").Any, Constant.LowType.VBK_From_KredDogovor_v30, Constant.LowType.VBK_From_KredDogovor_v20)

            'validate date make doc
            Dim DateMakeDoc = GetXmlTagAttribute(xTheader, "date", True) & GetXmlTagAttribute(xTheader, "time", True)
            ' Holds the parsed creation timestamp. It is meaningful only after the check below
            ' passes, and it is then sent as @DATE_MAKE_VBK.
            Dim dateConvert As Date
            ' The date and time attributes are joined with nothing between them, so valid input
            ' has the shape DD/MM/YYYYhh:mm:ss. The regular expression fixes the digit and
            ' separator layout. TryParseExact with the invariant culture also rejects text that
            ' matches that layout but names no real moment, such as month 13 or hour 24. Both
            ' checks must pass.
            If Not (System.Text.RegularExpressions.Regex.IsMatch(DateMakeDoc, "^\d{2}[/]\d{2}[/]\d{4}\d{2}[:]\d{2}[:]\d{2}$") _
                    AndAlso Date.TryParseExact(DateMakeDoc, "dd'/'MM'/'yyyyHH':'mm':'ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dateConvert)) Then
                Throw New Exception("Некорректное значение даты и времени формирования электронного документа (параметры date и time заголовка THEADER).")
            End If

            ' The header row is inserted first because every child procedure below needs the
            ' XML_VBK_ID it returns.
            sqlCmd.CommandText = "XML_VBK_INSERT"
            With sqlCmd.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@BANK", GetXmlTagValue(xTheader, "Bank", , True))
                .AddWithValue("@PASPORT", GetXmlTagValue(xTheader, "Pasport", , True))
                ' This reads the header's Date child element, which is separate from the lowercase
                ' date attribute used in the timestamp check above, since XML names are case
                ' sensitive.
                .AddWithValue("@DATE", GetXmlTagValue(xTheader, "Date", True, True))
                .AddWithValue("@FILE_NAME", fileName)
                .AddWithValue("@FILE_SIZE", fileSize)
                .AddWithValue("@DATE_MAKE_VBK", dateConvert)
                ' regn is read as an attribute of THEADER, like date and time.
                .AddWithValue("@MAKE_VBK_REGN", GetXmlTagAttribute(xTheader, "regn", True))

                .AddWithValue("@RESIDENT", GetXmlTagValue(xr1, "Resident", , True))
                .AddWithValue("@SUBJECT", GetXmlTagValue(xr1, "Subject", True, True))
                .AddWithValue("@RAJON", GetXmlTagValue(xr1, "Rajon", True, True))
                .AddWithValue("@GOROD", GetXmlTagValue(xr1, "Gorod", True, True))
                .AddWithValue("@NPUNKT", GetXmlTagValue(xr1, "NPunkt", True, True))
                .AddWithValue("@ULICA", GetXmlTagValue(xr1, "Ulica", True, True))
                .AddWithValue("@DOM", GetXmlTagValue(xr1, "Dom", True, True))
                .AddWithValue("@KORPUS", GetXmlTagValue(xr1, "Korpus", True, True))
                .AddWithValue("@OFIS", GetXmlTagValue(xr1, "Ofis", True, True))
                .AddWithValue("@REGNUM", GetXmlTagValue(xr1, "RegNum", True, True))
                .AddWithValue("@REGDATE", GetXmlTagValue(xr1, "RegDate", True))

                ' The Inn value may carry a KPP after a slash, and it is split at the first slash.
                ' For example, "1234567890/123456789" gives @INN "1234567890" and @KPP
                ' "123456789", while "/123" gives an empty @INN and @KPP "123". Any further
                ' slashes stay in @KPP. Without a slash, the whole value becomes @INN, an empty
                ' value becomes DBNull, and @KPP is DBNull.
                Dim inn As String = GetXmlTagValue(xr1, "Inn", , True)
                Dim slIndKpp As Integer = inn.IndexOf("/")
                If (slIndKpp <> -1) Then
                    .AddWithValue("@INN", inn.Remove(slIndKpp))
                    .AddWithValue("@KPP", inn.Substring(slIndKpp + 1))
                Else
                    .AddWithValue("@INN", If(String.IsNullOrEmpty(inn), DBNull.Value, inn))
                    .AddWithValue("@KPP", DBNull.Value)
                End If

                .AddWithValue("@PASPORT0", GetXmlTagValue(xr1, "Pasport0", True, True))

                ' Table6 and Table7 must each occur exactly once under R1. The first supplies D127
                ' to D131 and the second supplies D132 and D133.
                Dim xTable6 = xr1.Descendants("Table6").Single
                Dim xTable7 = xr1.Descendants("Table7").Single
                .AddWithValue("@F2_D127", GetXmlTagValue(xTable6, "D127", True))
                .AddWithValue("@F2_D128", GetXmlTagValue(xTable6, "D128", True))
                .AddWithValue("@F2_D129", GetXmlTagValue(xTable6, "D129", True))
                .AddWithValue("@F2_D130", GetXmlTagValue(xTable6, "D130", True))
                .AddWithValue("@F2_D131", GetXmlTagValue(xTable6, "D131", True))
                .AddWithValue("@F2_D132", GetXmlTagValue(xTable7, "D132", True))
                .AddWithValue("@F2_D133", GetXmlTagValue(xTable7, "D133", True))

                .AddWithValue("@F2_GR11", GetXmlTagValue(xr1, "GR11", True, True))
                .AddWithValue("@F2_GR12", GetXmlTagValue(xr1, "GR12", True, True))
                .AddWithValue("@F2_INVEST", GetXmlTagValue(xr1, "Invest", True, True))
                .AddWithValue("@F2_SUM", GetXmlTagValue(xr1, "Sum", True, True))
                ' These two columns are always sent as DBNull at this load step.
                .AddWithValue("@KB_PR1", DBNull.Value)
                .AddWithValue("@KB_DATE1", DBNull.Value)
                .AddWithValue("@VER_REPTYPE", lokVerReptype)

                ' The procedure writes the new header id into this output parameter, which is read
                ' back after execution.
                Dim XML_VBK_ID_Param As New SqlParameter("XML_VBK_ID", SqlDbType.Int) With {.Direction = ParameterDirection.Output}
                .Add(XML_VBK_ID_Param)
                .Add(RC)
            End With

            ' The connection stays open for every following ExecuteNonQuery and is closed only in
            ' Finally.
            sqlCmd.Connection.Open()
            sqlCmd.ExecuteNonQuery()

            If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK.")
            ' Assigning the ByRef argument here makes the id visible to the caller even if a later
            ' child insert throws.
            XML_VBK_ID = sqlCmd.Parameters.Item("XML_VBK_ID").Value

            ' Table1 itself must exist exactly once, but it may hold no Rec elements, in which
            ' case no call is made.
            Dim xTable1 = xr1.Descendants("Table1").Single
            Dim listTable1Rec = xTable1.Descendants("Rec").ToList
            If listTable1Rec.Any Then
                sqlCmd.CommandText = "XML_VBK_IN_PART_INSERT"
                For Each xRec1 In listTable1Rec
                    ' Clearing before each record removes the previous record's values and the
                    ' shared RC parameter. The same names and the same RC object can then be added
                    ' again without a duplicate or an already-owned parameter error.
                    sqlCmd.Parameters.Clear()

                    With sqlCmd.Parameters
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                        .AddWithValue("@D101", GetXmlTagValue(xRec1, "D101", , True))
                        .AddWithValue("@D102", GetXmlTagValue(xRec1, "D102", , True))
                        .AddWithValue("@D103", GetXmlTagValue(xRec1, "D103", , True))
                        .Add(RC)
                    End With

                    sqlCmd.ExecuteNonQuery()

                    ' A nonzero return from any record stops the loop and the whole load at that
                    ' record, and the header and earlier records have already been executed by
                    ' then.
                    If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_IN_PART.")
                Next
            End If

            ' Table2 must exist once and may contain at most one Rec. SingleOrDefault returns
            ' Nothing when there is none, which skips the insert, and throws for two or more,
            ' which fails the load.
            Dim xTable2Rec = xr1.Descendants("Table2").Single.Descendants("Rec").SingleOrDefault
            If xTable2Rec IsNot Nothing Then
                sqlCmd.CommandText = "XML_VBK_DOGOVOR_INSERT"
                With sqlCmd
                    .Parameters.Clear()

                    With .Parameters
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                        .AddWithValue("@D104", GetXmlTagValue(xTable2Rec, "D104", , True))
                        .AddWithValue("@D105", GetXmlTagValue(xTable2Rec, "D105", , True))
                        .AddWithValue("@D106", GetXmlTagValue(xTable2Rec, "D106", , True))
                        .AddWithValue("@D107", GetXmlTagValue(xTable2Rec, "D107", , True))
                        .AddWithValue("@D108", GetXmlTagValue(xTable2Rec, "D108", , True))

                        .AddWithValue("@D109", GetXmlTagValue(xTable2Rec, "D109", True, True))
                        .AddWithValue("@D110", GetXmlTagValue(xTable2Rec, "D110", True, True))
                        .AddWithValue("@D111", GetXmlTagValue(xTable2Rec, "D111", True, True))
                        .AddWithValue("@D112", GetXmlTagValue(xTable2Rec, "D112", True, True))

                        .Add(RC)
                    End With

                    .ExecuteNonQuery()

                    If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_DOGOVOR.")
                End With
            End If

            ' Tables 3, 4, 5, 8 and 9 follow the same pattern: the table element must occur once
            ' under R1, each of its Rec elements becomes one call, and an empty table means no
            ' call.
            Dim xTable3 = xr1.Descendants("Table3").Single.Descendants("Rec").ToList
            If xTable3.Any Then
                sqlCmd.CommandText = "XML_VBK_TRANSH_INSERT"
                For Each xRec3 In xTable3
                    With sqlCmd
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@D113", GetXmlTagValue(xRec3, "D113", , True))
                            .AddWithValue("@D114", GetXmlTagValue(xRec3, "D114", , True))
                            .AddWithValue("@D115", GetXmlTagValue(xRec3, "D115", , True))
                            .AddWithValue("@D116", GetXmlTagValue(xRec3, "D116", , True))

                            .AddWithValue("@D117", GetXmlTagValue(xRec3, "D117", True, True))

                            .Add(RC)
                        End With
                        .ExecuteNonQuery()

                        ' RC is looked up by name here and is the same parameter object as RC, so
                        ' this check behaves like the checks in the other loops.
                        If .Parameters("RC").Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_TRANSH.")
                    End With
                Next
            End If

            Dim xTable4 = xr1.Descendants("Table4").Single.Descendants("Rec").ToList
            If xTable4.Any Then
                With sqlCmd
                    .CommandText = "XML_VBK_PS_PEREVOD_INSERT"
                    For Each xRec4 In xTable4
                        .Parameters.Clear()

                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            ' Each Table4 value is read by its own element name, D119 to D122, but
                            ' is sent under a parameter name that pairs it with a second number.
                            ' Only D120 gets special handling below.
                            .AddWithValue("@F1_D111___F2_D119", GetXmlTagValue(xRec4, "D119", , True))

                            'для первой записи раздела 3 VBK_form_F2 значение параметра D120 не задается и появляется, начиная со второй записи
                            If xRec4.Attribute("RecID").Value = "1" Then
                                ' ToString turns the returned value into text so that its length
                                ' and first character can be tested.
                                Dim tempStr As String = GetXmlTagValue(xRec4, "D120", , True).ToString()
                                If tempStr.Length = 1 AndAlso "XxХх".Contains(tempStr(0)) Then .AddWithValue("@F1_D112___F2_D120", DBNull.Value)
                            Else
                                .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(xRec4, "D120", , True))
                            End If

                            .AddWithValue("@F1_D113___F2_D121", GetXmlTagValue(xRec4, "D121", , True))
                            .AddWithValue("@F1_D114___F2_D122", GetXmlTagValue(xRec4, "D122", , True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_PEREVOD.")
                    Next
                End With
            End If

            Dim xTable5 = xr1.Descendants("Table5").Single.Descendants("Rec").ToList
            If xTable5.Any Then
                With sqlCmd
                    .CommandText = "XML_VBK_PS_MOD_INSERT"
                    For Each xRec5 In xTable5
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@F1_D115___F2_D123", GetXmlTagValue(xRec5, "D123", , True))
                            .AddWithValue("@F1_D116___F2_D124", GetXmlTagValue(xRec5, "D124", , True))

                            .AddWithValue("@F1_D117___F2_D125", GetXmlTagValue(xRec5, "D125", True, True))
                            .AddWithValue("@F1_D118___F2_D126", GetXmlTagValue(xRec5, "D126", True, True))

                            ' The record's tip attribute is read through GetXmlAttributeValue,
                            ' with "Table5" passed alongside the attribute name.
                            .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN", GetXmlAttributeValue(xRec5, "tip", "Table5", True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_MOD.")
                    Next
                End With
            End If

            ' Table8 records fill D135 to D140 through XML_VBK_GRAF_VOZVR_INSERT, and Table9 below
            ' fills D142 to D145 through XML_VBK_ZAIM_INSERT, each with one call per Rec.
            Dim xTable8 = xr1.Descendants("Table8").Single.Descendants("Rec").ToList
            If xTable8.Any Then
                With sqlCmd
                    .CommandText = "XML_VBK_GRAF_VOZVR_INSERT"
                    For Each xRec8 In xTable8
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@D135", GetXmlTagValue(xRec8, "D135", , True))
                            .AddWithValue("@D136", GetXmlTagValue(xRec8, "D136", True, True))
                            .AddWithValue("@D137", GetXmlTagValue(xRec8, "D137", True, True))
                            .AddWithValue("@D138", GetXmlTagValue(xRec8, "D138", True, True))
                            .AddWithValue("@D139", GetXmlTagValue(xRec8, "D139", True, True))
                            .AddWithValue("@D140", GetXmlTagValue(xRec8, "D140", True, True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_GRAF_VOZVR.")
                    Next
                End With
            End If

            Dim xTable9 = xr1.Descendants("Table9").Single.Descendants("Rec").ToList
            If xTable9.Any Then
                With sqlCmd
                    .CommandText = "XML_VBK_ZAIM_INSERT"
                    For Each xRec9 In xTable9
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@D142", GetXmlTagValue(xRec9, "D142", , True))
                            .AddWithValue("@D143", GetXmlTagValue(xRec9, "D143", , True))
                            .AddWithValue("@D144", GetXmlTagValue(xRec9, "D144", True, True))
                            .AddWithValue("@D145", GetXmlTagValue(xRec9, "D145", True, True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_ZAIM.")
                    Next
                End With
            End If

            ' Table10 sits under R2, not R1, and must occur there exactly once. Each Rec becomes
            ' one XML_VBK_OPLATA_INSERT call.
            Dim xTable10 = xr2.Descendants("Table10").Single.Descendants("Rec").ToList
            If xTable10.Count > 0 Then
                With sqlCmd
                    .CommandText = "XML_VBK_OPLATA_INSERT"
                    For Each xRec10 In xTable10
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@D201", GetXmlTagValue(xRec10, "D201", , True))
                            .AddWithValue("@D202", GetXmlTagValue(xRec10, "D202", , True))
                            .AddWithValue("@D203", GetXmlTagValue(xRec10, "D203", , True))
                            .AddWithValue("@D204", GetXmlTagValue(xRec10, "D204", , True))
                            .AddWithValue("@D205", GetXmlTagValue(xRec10, "D205", , True))
                            .AddWithValue("@D206", GetXmlTagValue(xRec10, "D206", , True))
                            .AddWithValue("@D207", GetXmlTagValue(xRec10, "D207", , True))
                            .AddWithValue("@D208", GetXmlTagValue(xRec10, "D208", , True))

                            .AddWithValue("@F1_D210___F2_D209", GetXmlTagValue(xRec10, "D209", , True))
                            .AddWithValue("@F1_D211___F2_D210", GetXmlTagValue(xRec10, "D210", True, True))
                            .AddWithValue("@F1_D212___F2_D211", GetXmlTagValue(xRec10, "D211", True, True))

                            .AddWithValue("@D298", GetXmlTagValue(xRec10, "D298", True, True))

                            ' Besides its child elements, each Table10 record supplies regn0 and
                            ' date attributes, and Table11 and Table12 below read the same
                            ' attributes in the same way.
                            .AddWithValue("@REGN0", GetXmlAttributeValue(xRec10, "regn0", "Table10", , True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(xRec10, "date", "Table10", , True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_OPLATA.")
                    Next
                End With
            End If

            'запись раздела 5
            Dim xTable11 = xr3.Descendants("Table11").Single.Descendants("Rec").ToList
            ' Table11 is taken from R3 and must occur there once. Its D301 to D309 and D398 values
            ' fill parameters whose names pair each one with a second set of numbers.
            If xTable11.Count > 0 Then
                With sqlCmd
                    .CommandText = "XML_VBK_SPR_CONFIRM_INSERT"
                    For Each xRec11 In xTable11
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@D301_D341", GetXmlTagValue(xRec11, "D301", , True))
                            .AddWithValue("@D302_D342", GetXmlTagValue(xRec11, "D302", True, True))
                            .AddWithValue("@D303_D343", GetXmlTagValue(xRec11, "D303", , True))
                            .AddWithValue("@D304_D344", GetXmlTagValue(xRec11, "D304", , True))
                            .AddWithValue("@D305_D345", GetXmlTagValue(xRec11, "D305", True, True))
                            .AddWithValue("@D306_D346", GetXmlTagValue(xRec11, "D306", True, True))
                            .AddWithValue("@D307_D347", GetXmlTagValue(xRec11, "D307", True, True))
                            .AddWithValue("@D308_D348", GetXmlTagValue(xRec11, "D308", True, True))
                            .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(xRec11, "D309", True, True))
                            .AddWithValue("@D398_D397", GetXmlTagValue(xRec11, "D398", True, True))

                            .AddWithValue("@REGN0", GetXmlAttributeValue(xRec11, "regn0", "Table11", , True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(xRec11, "date", "Table11", , True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM.")
                    Next
                End With
            End If

            'запись раздела 7
            Dim xTable12 = xr4.Descendants("Table12").Single.Descendants("Rec").ToList
            ' Table12 is taken from R4 and must occur there once. Each record's D401 to D407
            ' values, plus its regn0 and date attributes, go to XML_VBK_F1_RV_F2_RIV_INSERT.
            If xTable12.Count > 0 Then
                With sqlCmd
                    .CommandText = "XML_VBK_F1_RV_F2_RIV_INSERT"
                    For Each xRec12 In xTable12
                        .Parameters.Clear()
                        With .Parameters
                            .AddWithValue("@BANK_ID", gBANK_ID)
                            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                            .AddWithValue("@F1_D501___F2_D401", GetXmlTagValue(xRec12, "D401", True, True))
                            .AddWithValue("@F1_D502___F2_D402", GetXmlTagValue(xRec12, "D402", True, True))
                            .AddWithValue("@F1_D503___F2_D403", GetXmlTagValue(xRec12, "D403", True, True))
                            .AddWithValue("@F1_D504___F2_D404", GetXmlTagValue(xRec12, "D404", True, True))
                            .AddWithValue("@F1_D505___F2_D405", GetXmlTagValue(xRec12, "D405", True, True))
                            .AddWithValue("@F1_D506___F2_D406", GetXmlTagValue(xRec12, "D406", True, True))
                            .AddWithValue("@F1_D507___F2_D407", GetXmlTagValue(xRec12, "D407", True, True))

                            .AddWithValue("@REGN0", GetXmlAttributeValue(xRec12, "regn0", "Table12", , True))
                            .AddWithValue("@DATE", GetXmlAttributeValue(xRec12, "date", "Table12", , True))

                            .Add(RC)
                        End With

                        .ExecuteNonQuery()

                        If RC.Value <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_F1_RV_F2_RIV.")
                    Next
                End With
            End If

            ' The form-level LastLoadXML_VBK_ID is updated only after every section has been
            ' stored, so it is never given the id of a load that returns False.
            LastLoadXML_VBK_ID = XML_VBK_ID

            Return True
        Catch ex As Exception
            ' With showError set, the prefix text and the exception go to BCCAS.Message.Error
            ' together with the form's Text. Otherwise the same prefix followed by ex.Message is
            ' written to the ByRef msgError for the caller.
            If showError Then BCCAS.Message.Error("Не удалось выполнить предварительную загрузку ВБК по кредитному договору.", ex, Text) Else msgError = "Не удалось выполнить предварительную загрузку ВБК по кредитному договору. " & ex.Message
            Return False
        Finally
            ' Finally runs on every path, including failures that happen before the connection was
            ' opened, such as a bad timestamp. SqlConnection.Close does nothing on a connection
            ' that is already closed.
            sqlCmd.Connection.Close()
        End Try

    End Function

End Class
