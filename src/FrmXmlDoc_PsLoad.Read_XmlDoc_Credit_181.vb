' Loads one credit-agreement XML document into staging tables through stored procedures. The
' document has a THEADER and a TBODY that holds sections R1 to R5. The header insert runs first
' and yields the XML_VBK_ID that every later child insert carries, so it must precede the rest.
' One SqlCommand and its connection are reused for all calls: between calls the command text
' changes, the parameter collection is cleared and refilled, and one return-value parameter is
' attached again. Any parse error, missing required element or nonzero return code ends the run in
' the Catch, which reports or returns the message and yields False.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class FrmXmlDoc_PsLoad
  Inherits Form

  ''' <summary>
  ''' Returns True only when the header and every child insert finished with return code 0.
  ''' XML_VBK_ID is ByRef and is set right after the header insert, so after a later failure the
  ''' caller still holds the ID of the header row this call wrote. With showError False nothing is
  ''' displayed and the text goes to msgError instead.
  ''' </summary>
  Private Function Read_XmlDoc_Credit_181(ByRef xVBK As XDocument, fileName As String _
                                          , fileSize As Integer _
                                          , Optional ByRef XML_VBK_ID As Integer = 0 _
                                          , Optional showError As Boolean = True _
                                          , Optional ByRef msgError As String = "") As Boolean

    ' The command starts with empty text and the stored-procedure type; each step below only swaps
    ' CommandText and parameters, reusing the connection the command carries.
    Dim cmd = BCCAS.Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
    ' A single return-value parameter object is shared by every call. Parameters.Clear detaches
    ' it, which is why each block adds it back before executing; after ExecuteNonQuery its Value
    ' is the procedure's return code, and 0 means success.
    Dim prmReturnValue As New SqlParameter("RC", SqlDbType.Int) With {.Direction = ParameterDirection.ReturnValue}
    Try

      ' Single throws when the element is absent or repeated, so a document must hold exactly one
      ' THEADER and one TBODY; that exception lands in the Catch like any other load failure.
      Dim XTHEADER = xVBK.Descendants("THEADER").Single
      Dim XTBODY = xVBK.Descendants("TBODY").Single   '<--- для формы 134И

      ' repType is read once here and used only at the end of the header parameters, to choose the
      ' value sent as @VER_REPTYPE.
      Dim repType As String = GetXmlTagValue(XTHEADER, "RepType", True, True)

      '<-- Для формы 134И
      Dim R1 As XElement = XTBODY.Descendants("R1").Single
      ' R1 to R4 must each occur exactly once under TBODY; Descendants searches at every depth,
      ' and Single rejects both zero and several matches.
      Dim R2 As XElement = XTBODY.Descendants("R2").Single
      Dim R3 As XElement = XTBODY.Descendants("R3").Single
      Dim R4 As XElement = XTBODY.Descendants("R4").Single
      ' R5 is optional: SingleOrDefault yields Nothing when it is absent, and then the Table13 and
      ' Table14 blocks at the end are skipped; two R5 elements would still throw.
      Dim R5 As XElement = XTBODY.Descendants("R5").SingleOrDefault
      'R5 будет Nothing если тек
      Dim xa As Object = I138_XML.GetXmlTagAttribute(XTHEADER, "date", True) + I138_XML.GetXmlTagAttribute(XTHEADER, "time", True)

      '<--- заменяем вызов функции GetXmlTagValue а извлечением атрибутов date и time
      Dim DATE_MAKE_RYPE As DateTime
      ' The date and time attributes are joined with no separator, so a valid value is 18
      ' characters: ten in the dd/MM/yyyy shape followed by eight in the HH:mm:ss shape. The regex
      ' fixes that exact shape first, and TryParseExact then rejects values such as month 13 or
      ' hour 25 that the pattern alone would accept. InvariantCulture keeps the parse independent
      ' of the machine's regional settings.
      If Not Regex.IsMatch(xa, "^\d{2}[/]\d{2}[/]\d{4}\d{2}[:]\d{2}[:]\d{2}$") OrElse
         Not DateTime.TryParseExact(xa, "dd'/'MM'/'yyyyHH':'mm':'ss",
                                    Globalization.CultureInfo.InvariantCulture,
                                    Globalization.DateTimeStyles.None, DATE_MAKE_RYPE) Then
        Throw New Exception("Некорректное значение даты и времени формирования электронного документа (параметры date и time заголовка THEADER).")
      End If
      '---> конец замены вызова функции GetXmlTagValue

      cmd.CommandText = "dbo.XML_VBK_INSERT"

      ' These parameters fill the single call to dbo.XML_VBK_INSERT; their values come from
      ' THEADER, from R1, and from R1's nested Table6, Table7 and Razdel8.
      With cmd.Parameters

        '<---   заполняем значениями параметры вызова
        .AddWithValue("@BANK_ID", gBANK_ID)
        .AddWithValue("@BANK", GetXmlTagValue(XTHEADER, "Bank", False, True))
        .AddWithValue("@PASPORT", GetXmlTagValue(XTHEADER, "Pasport", False, True))
        .AddWithValue("@DATE", GetXmlTagValue(XTHEADER, "Date", True, True))
        .AddWithValue("@FILE_NAME", fileName)
        .AddWithValue("@FILE_SIZE", fileSize)
        ' The DateTime parsed by the check above is sent here, not the raw concatenated string.
        .AddWithValue("@DATE_MAKE_VBK", DATE_MAKE_RYPE)

        ' Like date and time, regn is taken from an attribute of THEADER rather than from a child
        ' element as the other header fields are.
        .AddWithValue("@MAKE_VBK_REGN", I138_XML.GetXmlTagAttribute(XTHEADER, "regn", True))
        '<---  заменяем вызов функции GetXmlTagValue а извлечением атрибутов regn
        '---> конец замены вызова функции GetXmlTagValue

        .AddWithValue("@RESIDENT", GetXmlTagValue(R1, "Resident", False, True))
        .AddWithValue("@SUBJECT", GetXmlTagValue(R1, "Subject", True, True))
        .AddWithValue("@RAJON", GetXmlTagValue(R1, "Rajon", True, True))
        .AddWithValue("@GOROD", GetXmlTagValue(R1, "Gorod", True, True))
        .AddWithValue("@NPUNKT", GetXmlTagValue(R1, "NPunkt", True, True))
        .AddWithValue("@ULICA", GetXmlTagValue(R1, "Ulica", True, True))
        .AddWithValue("@DOM", GetXmlTagValue(R1, "Dom", True, True))

        .AddWithValue("@KORPUS", GetXmlTagValue(R1, "Korpus", True, True))
        .AddWithValue("@OFIS", GetXmlTagValue(R1, "Ofis", True, True))
        .AddWithValue("@REGNUM", GetXmlTagValue(R1, "RegNum", True, True))
        .AddWithValue("@REGDATE", GetXmlTagValue(R1, "RegDate", True, False))

        Dim InnR1 As String = GetXmlTagValue(R1, "Inn", False, True)
        ' Inn may carry two parts split by a slash. For "123/45", IndexOf gives 3, Remove(3) keeps
        ' "123" for @INN and Substring(4) gives "45" for @KPP; only the first slash splits, so any
        ' text after it, further slashes included, stays in KPP.
        Dim del As Integer = InnR1.IndexOf("/")

        If del <> -1 Then
          .AddWithValue("@INN", InnR1.Remove(del))
          .AddWithValue("@KPP", InnR1.Substring(del + 1))
        Else
          ' Without a slash the whole value is the INN and KPP is sent as DBNull; an empty INN is
          ' also sent as DBNull rather than as an empty string.
          .AddWithValue("@INN", If(String.IsNullOrEmpty(InnR1), DBNull.Value, InnR1))
          .AddWithValue("@KPP", DBNull.Value)
        End If

        .AddWithValue("@PASPORT0", GetXmlTagValue(R1, "Pasport0", True, True))

        ' Table6 and Table7 are required once each inside R1; their fields go into the header row,
        ' not into child tables.
        Dim Table6 As XElement = R1.Descendants("Table6").Single
        Dim Table7 As XElement = R1.Descendants("Table7").Single
        .AddWithValue("@F2_D127", GetXmlTagValue(Table6, "D127", True, False))
        .AddWithValue("@F2_D128", GetXmlTagValue(Table6, "D128", True, False))
        .AddWithValue("@F2_D129", GetXmlTagValue(Table6, "D129", True, False))
        .AddWithValue("@F2_D130", GetXmlTagValue(Table6, "D130", True, False))
        .AddWithValue("@F2_D131", GetXmlTagValue(Table6, "D131", True, False))

        .AddWithValue("@F2_D132", GetXmlTagValue(Table7, "D132", True, False))
        .AddWithValue("@F2_D133", GetXmlTagValue(Table7, "D133", True, False))

        .AddWithValue("@F133", GetXmlTagValue(Table7, "F133", True, False))
        .AddWithValue("@F134", GetXmlTagValue(Table7, "F134", True, False))
        .AddWithValue("@F135", GetXmlTagValue(Table7, "F135", True, False))

        .AddWithValue("@F2_GR11", GetXmlTagValue(R1, "GR11", True, True))
        .AddWithValue("@F2_GR12", GetXmlTagValue(R1, "GR12", True, True))
        .AddWithValue("@F2_INVEST", GetXmlTagValue(R1, "Invest", True, True))
        .AddWithValue("@F2_SUM", GetXmlTagValue(R1, "Sum", True, True))

        '---> Заполнение переменных вызова процедуры строками Раздела 8
        Dim Razdel8 = R1.Descendants("Razdel8").Single

        ' Assigned only further down, after the optional Razdel8 fields, so the output parameter
        ' is added exactly once whether or not Razdel8 has a record.
        Dim prmXmlVbkId As SqlParameter

        ' Razdel8 itself is required, but its record is optional: with no Rec, none of the Razdel8
        ' parameters are added to the call at all.
        If Razdel8.Descendants("Rec").Any Then
          ' When a record exists there must be exactly one; a second Rec makes Single throw.
          Dim Rec8 As XElement = Razdel8.Descendants("Rec").Single
          .AddWithValue("@PRIZNAK_L", GetXmlTagValue(Rec8, "Priznak_L", True, False))
          .AddWithValue("@RESIDENTN", GetXmlTagValue(Rec8, "ResidentN", True, False))
          .AddWithValue("@SUBJECTN", GetXmlTagValue(Rec8, "SubjectN", True, False))
          .AddWithValue("@RAJONN", GetXmlTagValue(Rec8, "RajonN", True, False))
          .AddWithValue("@GORODN", GetXmlTagValue(Rec8, "GorodN", True, False))
          .AddWithValue("@NPUNKTN", GetXmlTagValue(Rec8, "NPunktN", True, False))

          .AddWithValue("@ULICAN", GetXmlTagValue(Rec8, "UlicaN", True, False))
          .AddWithValue("@DOMN", GetXmlTagValue(Rec8, "DomN", True, False))
          .AddWithValue("@KORPUSN", GetXmlTagValue(Rec8, "KorpusN", True, False))
          .AddWithValue("@OFISN", GetXmlTagValue(Rec8, "OfisN", True, False))
          .AddWithValue("@REGNUMN", GetXmlTagValue(Rec8, "RegNumN", True, False))
          .AddWithValue("@REGDATEN", GetXmlTagValue(Rec8, "RegDateN", True, False))


          Dim InnN As String = GetXmlTagValue(Rec8, "InnN", False, False)
          Dim delN As Object = InnN.IndexOf("/")
          ' Same split as the R1 Inn: text before the first slash goes to the INN part and text
          ' after it to the KPP part, and a value without a slash gives DBNull for the KPP part.
          If delN >= 0 Then
            .AddWithValue("@INNN_INN", InnN.Remove(delN))
            .AddWithValue("@INNN_KPP", InnN.Substring(delN + 1))
          Else
            .AddWithValue("INNN_INN", If(String.IsNullOrEmpty(InnN), DBNull.Value, InnN))
            .AddWithValue("INNN_KPP", DBNull.Value)
          End If

          .AddWithValue("@DOCNUM", GetXmlTagValue(Rec8, "DocNum", True, False))
          .AddWithValue("@DOCDATE", GetXmlTagValue(Rec8, "DocDate", True, False))
          .AddWithValue("@CODE_COUNTRY", GetXmlTagValue(Rec8, "Code_Country", True, False))

        End If
        '<--- Парметры вызова процедуры должны быть заполнены в следующий
        .AddWithValue("@KB_PR1", GetXmlTagValue(R1, "KBPr1", True, True))

        .AddWithValue("@KB_DATE1", GetXmlTagValue(R1, "KBDate1", True, True))
        ' repType "vbk_kr6" maps to ПС_пополнения_13_1_и_ВЭД_13_2 and "vbk_kr5" maps to
        ' ПС_пополнения_13_1. Any other value, an empty one included, falls through to КР.
        .AddWithValue("@VER_REPTYPE", If(repType = "vbk_kr6", constant.LowType.ПС_пополнения_13_1_и_ВЭД_13_2,
                                        If(repType = "vbk_kr5", constant.LowType.ПС_пополнения_13_1,
                                                                constant.LowType.КР)))


        ' This output parameter receives the new header key. It is read back by name after
        ' execution and sent as @XML_VBK_ID in every child insert.
        prmXmlVbkId = New SqlParameter("XML_VBK_ID", SqlDbType.Int) With {.Direction = ParameterDirection.Output}
        .Add(prmXmlVbkId)

        .Add(prmReturnValue)

      End With

      ' The connection is opened once here and stays open for all following inserts. A parse
      ' failure before this point reaches Finally with the connection never opened.
      cmd.Connection.Open()
      cmd.ExecuteNonQuery()

      ' A nonzero RC stops the load before any child rows are sent, so no child insert runs
      ' without a header key.
      If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK.")

      ' From here on, a failure leaves XML_VBK_ID already set in the caller's variable.
      XML_VBK_ID = CInt(cmd.Parameters("XML_VBK_ID").Value)

      '---> Заполнение таблицы XML_VBK_IN_PART строками из Части 1 
      Dim RecTable1 = R1.Descendants("Table1").Single.Descendants("Rec").ToList

      ' Table1 must exist once inside R1 but may hold no records; each Rec becomes one call to
      ' dbo.XML_VBK_IN_PART_INSERT.
      If RecTable1.Any Then


        With cmd

          .CommandText = "dbo.XML_VBK_IN_PART_INSERT"

          For Each Rec In RecTable1
            ' Clearing drops the previous call's parameters, including the whole header set on the
            ' first pass, so each call sends only its own fields plus the bank and header keys.
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@D101", GetXmlTagValue(Rec, "D101", False, True))
              .AddWithValue("@D102", GetXmlTagValue(Rec, "D102", False, True))
              .AddWithValue("@D103", GetXmlTagValue(Rec, "D103", False, True))
              .AddWithValue("@PRIZ_AFFILIATED", GetXmlTagValue(Rec, "D146", True, False))

              ' Attached again after Clear so that the return code of this call can be read.
              .Add(prmReturnValue)


            End With

            ' Runs on the connection already opened for the header insert.
            cmd.ExecuteNonQuery()


            ' The first record with a nonzero code ends the whole load; the remaining Table1
            ' records and all later tables are not sent.
            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_IN_PART.")

          Next


        End With

      End If

      '<--- Заполнение таблицы XML_VBK_DOGOVOR
      Dim RecTable2 = R1.Descendants("Table2").Single.Descendants("Rec").SingleOrDefault
      ' Table2 is required but carries at most one record: SingleOrDefault gives Nothing for none,
      ' which skips the contract insert, and throws for two or more.
      If Not RecTable2 Is Nothing Then

        cmd.CommandText = "dbo.XML_VBK_DOGOVOR_INSERT"

        With cmd

          .Parameters.Clear()
          With .Parameters
            .AddWithValue("@BANK_ID", gBANK_ID)
            .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

            .AddWithValue("@D104", GetXmlTagValue(RecTable2, "D104", False, True))
            .AddWithValue("@D105", GetXmlTagValue(RecTable2, "D105", False, True))
            .AddWithValue("@D106", GetXmlTagValue(RecTable2, "D106", False, True))
            .AddWithValue("@D107", GetXmlTagValue(RecTable2, "D107", False, True))
            .AddWithValue("@D108", GetXmlTagValue(RecTable2, "D108", False, True))
            .AddWithValue("@D109", GetXmlTagValue(RecTable2, "D109", True, True))
            .AddWithValue("@D110", GetXmlTagValue(RecTable2, "D110", True, True))
            .AddWithValue("@D111", GetXmlTagValue(RecTable2, "D111", True, True))
            .AddWithValue("@D112", GetXmlTagValue(RecTable2, "D112", True, True))

            .Add(prmReturnValue)



          End With

          cmd.ExecuteNonQuery()

          If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_DOGOVOR.")

        End With

      End If
      '--->


      '<--- Заполнение таблицы XML_VBK_TRANSH строками из Части 2
      Dim RecsTable3 As List(Of XElement) = R1.Descendants("Table3").Single.Descendants("Rec").ToList

      ' Table3 must exist once in R1; each of its records becomes one call to
      ' dbo.XML_VBK_TRANSH_INSERT.
      If RecsTable3.Any Then  ' сделал проверку на наличие элементов

        With cmd

          .CommandText = "dbo.XML_VBK_TRANSH_INSERT"


          For Each Rec In RecsTable3

            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@D113", GetXmlTagValue(Rec, "D113", False, True))
              .AddWithValue("@D114", GetXmlTagValue(Rec, "D114", False, True))
              .AddWithValue("@D115", GetXmlTagValue(Rec, "D115", False, True))
              .AddWithValue("@D116", GetXmlTagValue(Rec, "D116", False, True))
              .AddWithValue("@D117", GetXmlTagValue(Rec, "D117", True, True))

              .Add(prmReturnValue)


            End With

            cmd.ExecuteNonQuery()

            ' Reads the code through the collection by the name RC; that entry is the same shared
            ' prmReturnValue object added just above.
            If CInt(cmd.Parameters("RC").Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_TRANSH.")

          Next

        End With
      End If

      '---> Заполнение таблицы XML_VBK_PS_PEREVOD
      Dim RecsTable4 As List(Of XElement) = R1.Descendants("Table4").Single.Descendants("Rec").ToList

      If RecsTable4.Any Then


        With cmd

          .CommandText = "dbo.XML_VBK_PS_PEREVOD_INSERT"


          For Each Rec In RecsTable4
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@F1_D111___F2_D119", GetXmlTagValue(Rec, "D119", False, True))
              ' Each Table4 Rec must carry a RecID attribute, since .Value is read on it directly;
              ' only the record with RecID "1" goes through the D120 placeholder check.
              If Rec.Attribute("RecID").Value = "1" Then

                Dim strD120 As String = GetXmlTagValue(Rec, "D120", False, True).ToString
                'проверка на "х", "Х", "x", "X"
                ' Если в строку "X", "Х", "x" или "х" то ставим NULL.
                If strD120.Length = 1 AndAlso
                  "XxХх".Contains(strD120(0)) Then
                  ' A lone X or x, in Latin or Cyrillic letters, is stored as DBNull instead of
                  ' the letter; a longer value such as "XX", or an empty one, goes to the Else
                  ' branch and is sent as read.
                  .AddWithValue("@F1_D112___F2_D120", DBNull.Value)
                Else
                  .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(Rec, "D120", False, True))
                End If
              Else
                ' Records with any other RecID send D120 unchanged, even when it is a single X.
                .AddWithValue("@F1_D112___F2_D120", GetXmlTagValue(Rec, "D120", False, True))
              End If

              .AddWithValue("@F1_D113___F2_D121", GetXmlTagValue(Rec, "D121", False, True))
              .AddWithValue("@F1_D114___F2_D122", GetXmlTagValue(Rec, "D122", False, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_PEREVOD.")

          Next

        End With

      End If

      '---> Заполнение таблицы XML_VBK_PS_MOD строками из Части 3
      Dim RecsTable5 As List(Of XElement) = R1.Descendants("Table5").Single.Descendants("Rec").ToList

      If RecsTable5.Any Then


        With cmd

          .CommandText = "dbo.XML_VBK_PS_MOD_INSERT"

          For Each Rec In RecsTable5
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@F1_D115___F2_D123", GetXmlTagValue(Rec, "D123", False, True))
              .AddWithValue("@F1_D116___F2_D124", GetXmlTagValue(Rec, "D124", False, True))
              .AddWithValue("@F1_D117___F2_D125", GetXmlTagValue(Rec, "D125", True, True))
              .AddWithValue("@F1_D118___F2_D126", GetXmlTagValue(Rec, "D126", True, True))

              ' The tip attribute of each Table5 record feeds one combined parameter;
              ' GetXmlAttributeValue is given the table name along with the attribute name.
              .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN",
              GetXmlAttributeValue(Rec, "tip", "Table5", True, False))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_MOD.")

          Next

        End With

      End If
      '--->

      '<--- Заполнение таблицы XML_VBK_GRAF_VOZVR строками из Части 4
      Dim RecsTable8 As List(Of XElement) = R1.Descendants("Table8").Single.Descendants("Rec").ToList

      ' Table8 must exist once in R1; each record becomes one call to
      ' dbo.XML_VBK_GRAF_VOZVR_INSERT with D135 to D140.
      If RecsTable8.Any Then


        With cmd

          .CommandText = "dbo.XML_VBK_GRAF_VOZVR_INSERT"

          For Each Rec In RecsTable8
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@D135", GetXmlTagValue(Rec, "D135", False, True))
              .AddWithValue("@D136", GetXmlTagValue(Rec, "D136", True, True))
              .AddWithValue("@D137", GetXmlTagValue(Rec, "D137", True, True))
              .AddWithValue("@D138", GetXmlTagValue(Rec, "D138", True, True))
              .AddWithValue("@D139", GetXmlTagValue(Rec, "D139", True, True))
              .AddWithValue("@D140", GetXmlTagValue(Rec, "D140", True, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_GRAF_VOZVR.")

          Next

        End With

      End If
      '--->


      '---> Заполнение таблицы XML_VBK_ZAIM строками из Раздела 9
      Dim RecsTable9 As List(Of XElement) = R1.Descendants("Table9").Single.Descendants("Rec").ToList

      If RecsTable9.Any Then


        With cmd

          .CommandText = "dbo.XML_VBK_ZAIM_INSERT"

          For Each Rec In RecsTable9
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@D142", GetXmlTagValue(Rec, "D142", False, True))
              .AddWithValue("@D143", GetXmlTagValue(Rec, "D143", False, True))
              .AddWithValue("@D144", GetXmlTagValue(Rec, "D144", True, True))
              .AddWithValue("@D145", GetXmlTagValue(Rec, "D145", True, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_ZAIM.")

          Next

        End With

      End If

      '---> Заполнение таблицы XML_VBK_PS_THIRD_PARTY строками из Раздела 9 Приложения 2
      Dim Razdel9 As XElement = R1.Descendants("Razdel9").SingleOrDefault

      ' Unlike Razdel8, Razdel9 is optional: when it is absent the third-party insert is skipped,
      ' while two Razdel9 elements make SingleOrDefault throw.
      If Not Razdel9 Is Nothing Then

        ' All Rec elements at any depth under Razdel9 are sent, one call each.
        Dim Rec9PP2 = Razdel9.Descendants("Rec").ToList

        If Rec9PP2.Any Then


          With cmd

            .CommandText = "dbo.XML_VBK_PS_THIRD_PARTY_INSERT"

            For Each Rec In Rec9PP2
              .Parameters.Clear()
              With .Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                ' Tags D148 to D150 are sent under descriptive parameter names rather than under
                ' their tag names.
                .AddWithValue("@NAME", GetXmlTagValue(Rec, "D148", False, True))
                .AddWithValue("@INN", GetXmlTagValue(Rec, "D149", True, True))
                .AddWithValue("@KODS", GetXmlTagValue(Rec, "D150", False, True))

                .Add(prmReturnValue)

              End With

              cmd.ExecuteNonQuery()

              If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_THIRD_PARTY.")

            Next

          End With

        End If
      End If

      '---> Заполнение таблицы XML_VBK_OPLATA строками из Части 2 Приложения №3
      Dim RecsTable10 As List(Of XElement) = R2.Descendants("Table10").Single.Descendants("Rec").ToList

      ' Table10 is read from R2 rather than R1; Count > 0 is the same emptiness test as the Any
      ' used above.
      If RecsTable10.Count > 0 Then


        With cmd

          .CommandText = "dbo.XML_VBK_OPLATA_INSERT"

          For Each Rec In RecsTable10
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@D201", GetXmlTagValue(Rec, "D201", False, True))
              .AddWithValue("@D202", GetXmlTagValue(Rec, "D202", False, True))
              .AddWithValue("@D203", GetXmlTagValue(Rec, "D203", False, True))
              .AddWithValue("@F203", GetXmlTagValue(Rec, "F203", True, False))
              .AddWithValue("@D204", GetXmlTagValue(Rec, "D204", False, True))
              .AddWithValue("@D205", GetXmlTagValue(Rec, "D205", False, True))
              .AddWithValue("@D206", GetXmlTagValue(Rec, "D206", False, True))
              .AddWithValue("@D207", GetXmlTagValue(Rec, "D207", False, True))
              .AddWithValue("@D208", GetXmlTagValue(Rec, "D208", False, True))
              .AddWithValue("@F1_D210___F2_D209", GetXmlTagValue(Rec, "D209", False, True))
              .AddWithValue("@F1_D211___F2_D210", GetXmlTagValue(Rec, "D210", True, True))
              .AddWithValue("@F1_D212___F2_D211", GetXmlTagValue(Rec, "D211", True, True))
              .AddWithValue("@ZARUBEZH_SCHET_NAMEB", GetXmlTagValue(Rec, "F211", True, False))
              .AddWithValue("@ZARUBEZH_SCHET_SWIFT", GetXmlTagValue(Rec, "F212", True, False))
              .AddWithValue("@ZARUBEZH_SCHET_N_SCHET", GetXmlTagValue(Rec, "F213", True, False))
              .AddWithValue("@D213", GetXmlTagValue(Rec, "D213", True, True))
              .AddWithValue("@D214", GetXmlTagValue(Rec, "D214", True, True))
              .AddWithValue("@D298", GetXmlTagValue(Rec, "D298", True, True))
              ' regn0 and date come from attributes of each record, not from child elements;
              ' Tables 11 to 14 read the same pair in the same way.
              .AddWithValue("@REGN0", GetXmlAttributeValue(Rec, "regn0", "Table10", False, True))
              .AddWithValue("@DATE", GetXmlAttributeValue(Rec, "date", "Table10", False, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_OPLATA.")

          Next

        End With

      End If
      '--->

      '---> Заполнение таблицы XML_VBK_SPR_CONFIRM строками из Части 3 Приложения №3
      Dim RecsTable11 As List(Of XElement) = R3.Descendants("Table11").Single.Descendants("Rec").ToList

      ' Table11 is read from R3 and must occur there exactly once, even when it has no records.
      If RecsTable11.Count > 0 Then

        With cmd
          .CommandText = "XML_VBK_SPR_CONFIRM_INSERT"

          For Each Rec In RecsTable11
            .Parameters.Clear()

            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              ' Parameter names such as @D301_D341 combine two numbers, but only the first number
              ' is read from the document as a tag.
              .AddWithValue("@D301_D341", GetXmlTagValue(Rec, "D301", False, True))
              .AddWithValue("@D302_D342", GetXmlTagValue(Rec, "D302", True, True))
              .AddWithValue("@D303_D343", GetXmlTagValue(Rec, "D303", False, True))
              .AddWithValue("@D304_D344", GetXmlTagValue(Rec, "D304", False, True))
              .AddWithValue("@F304", GetXmlTagValue(Rec, "F304", True, False))
              .AddWithValue("@D305_D345", GetXmlTagValue(Rec, "D305", True, True))
              .AddWithValue("@D306_D346", GetXmlTagValue(Rec, "D306", True, True))
              .AddWithValue("@D307_D347", GetXmlTagValue(Rec, "D307", True, True))
              .AddWithValue("@D308_D348", GetXmlTagValue(Rec, "D308", True, True))
              .AddWithValue("@F1_D311_D351___F2_D309", GetXmlTagValue(Rec, "D309", True, True))
              .AddWithValue("@D398_D397", GetXmlTagValue(Rec, "D398", True, True))
              .AddWithValue("@REGN0", GetXmlAttributeValue(Rec, "regn0", "Table11", False, True))
              .AddWithValue("@DATE", GetXmlAttributeValue(Rec, "date", "Table11", False, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_SPR_CONFIRM.")

          Next

        End With

      End If
      '--->

      '---> Заполнение таблицы XML_VBK_F1_RV_F2_RIV строками из Части 4 Приложения №3
      Dim RecsTable12 As List(Of XElement) = R4.Descendants("Table12").Single.Descendants("Rec").ToList

      ' Table12 comes from R4; each record's D401 to D407 values go to parameters named for both
      ' numberings.
      If RecsTable12.Count > 0 Then

        With cmd
          .CommandText = "XML_VBK_F1_RV_F2_RIV_INSERT"

          For Each Rec In RecsTable12
            .Parameters.Clear()
            With .Parameters
              .AddWithValue("@BANK_ID", gBANK_ID)
              .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

              .AddWithValue("@F1_D501___F2_D401", GetXmlTagValue(Rec, "D401", True, True))
              .AddWithValue("@F1_D502___F2_D402", GetXmlTagValue(Rec, "D402", True, True))
              .AddWithValue("@F1_D503___F2_D403", GetXmlTagValue(Rec, "D403", True, True))
              .AddWithValue("@F1_D504___F2_D404", GetXmlTagValue(Rec, "D404", True, True))
              .AddWithValue("@F1_D505___F2_D405", GetXmlTagValue(Rec, "D405", True, True))
              .AddWithValue("@F1_D506___F2_D406", GetXmlTagValue(Rec, "D406", True, True))
              .AddWithValue("@F1_D507___F2_D407", GetXmlTagValue(Rec, "D407", True, True))
              .AddWithValue("@REGN0", GetXmlAttributeValue(Rec, "regn0", "Table12", False, True))
              .AddWithValue("@DATE", GetXmlAttributeValue(Rec, "date", "Table12", False, True))

              .Add(prmReturnValue)

            End With

            cmd.ExecuteNonQuery()

            If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_F1_RV_F2_RIV.")

          Next

        End With

      End If
      '--->


      '---> Заполнение таблицы XML_VBK_PS_IV_I_VBK строками из Раздела I Приложения №4
      If Not R5 Is Nothing Then
        ' Table13 is optional inside R5, so SingleOrDefault is used and the whole block is skipped
        ' when it is missing.
        Dim R13Table = R5.Descendants("Table13").SingleOrDefault

        'Не Nothing, если есть договор переуступки
        If Not R13Table Is Nothing Then
          ' Table13 may be present with no records, in which case no call is made.
          Dim RecsTable13 As List(Of XElement) = R13Table.Descendants("Rec").ToList

          If RecsTable13.Count > 0 Then

            With cmd
              .CommandText = "XML_VBK_PS_IV_I_VBK_INSERT"

              For Each Rec In RecsTable13
                .Parameters.Clear()
                With .Parameters
                  .AddWithValue("@BANK_ID", gBANK_ID)
                  .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                  ' Tags D502 to D508 are sent in the same order under parameters numbered D402 to
                  ' D408, one hundred lower.
                  .AddWithValue("@D402", GetXmlTagValue(Rec, "D502", False, True))
                  .AddWithValue("@D403", GetXmlTagValue(Rec, "D503", False, True))
                  .AddWithValue("@D404", GetXmlTagValue(Rec, "D504", True, True))
                  .AddWithValue("@D405", GetXmlTagValue(Rec, "D505", True, True))
                  .AddWithValue("@D406", GetXmlTagValue(Rec, "D506", True, True))
                  .AddWithValue("@D407", GetXmlTagValue(Rec, "D507", True, True))
                  .AddWithValue("@D408", GetXmlTagValue(Rec, "D508", True, True))

                  .AddWithValue("@REGN0", GetXmlAttributeValue(Rec, "regn0", "Table13", False, True))
                  .AddWithValue("@DATE", GetXmlAttributeValue(Rec, "date", "Table13", False, True))

                  .Add(prmReturnValue)

                End With

                cmd.ExecuteNonQuery()

                If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_I_VBK.")

              Next
            End With
          End If
        End If
      End If
      '---> Конец заполнения таблицы XML_VBK_PS_IV_I_VBK

      '---> Заполнение таблицы XML_VBK_PS_IV_II_VBK строками из Раздела II Приложения №4
      If Not R5 Is Nothing Then
        ' Unlike Table13, Table14 uses Single, so whenever R5 is present it must hold exactly one
        ' Table14 or the load fails here.
        Dim R14Table = R5.Descendants("Table14").Single

        If Not R14Table Is Nothing Then

          Dim RecsTable14 As List(Of XElement) = R14Table.Descendants("Rec").ToList

          If RecsTable14.Count > 0 Then

            With cmd

              .CommandText = "XML_VBK_PS_IV_II_VBK_INSERT"

              For Each Rec In RecsTable14
                .Parameters.Clear()
                With .Parameters
                  .AddWithValue("@BANK_ID", gBANK_ID)
                  .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                  ' Tags D522 to D528 map in order to @D422, @D423, @D424, @D425, @D427, @D428 and
                  ' @D429; this call has no @D426 parameter.
                  .AddWithValue("@D422", GetXmlTagValue(Rec, "D522", False, True))
                  .AddWithValue("@D423", GetXmlTagValue(Rec, "D523", False, True))
                  .AddWithValue("@D424", GetXmlTagValue(Rec, "D524", True, True))
                  .AddWithValue("@D425", GetXmlTagValue(Rec, "D525", True, True))
                  .AddWithValue("@D427", GetXmlTagValue(Rec, "D526", True, True))
                  .AddWithValue("@D428", GetXmlTagValue(Rec, "D527", True, True))
                  .AddWithValue("@D429", GetXmlTagValue(Rec, "D528", True, True))

                  .AddWithValue("@REGN0", GetXmlAttributeValue(Rec, "regn0", "Table14", False, True))
                  .AddWithValue("@DATE", GetXmlAttributeValue(Rec, "date", "Table14", False, True))

                  .Add(prmReturnValue)

                End With

                cmd.ExecuteNonQuery()

                If CInt(prmReturnValue.Value) <> 0 Then Throw New Exception("Ошибка добавления записей в таблицу XML_VBK_PS_IV_II_VBK.")

              Next

            End With

          End If

        End If

      End If
      '---> Конец заполнения таблицы XML_VBK_PS_IV_II_VBK

      LastLoadXML_VBK_ID = XML_VBK_ID

      ' LastLoadXML_VBK_ID, set just above, changes only on this success path, so a failed load
      ' leaves it holding the earlier value.
      Return True

    Catch ex As Exception
      ' Both branches use the same message prefix: it is shown through BCCAS.Message.Error with
      ' the exception and the form's Text, or returned in msgError with only ex.Message appended.
      If showError Then
        BCCAS.Message.Error("Не удалось выполнить предварительную загрузку ВБК по кредитному договору.", ex, Text)
      Else
        msgError = "Не удалось выполнить предварительную загрузку ВБК по кредитному договору. " + ex.Message
      End If

      ' False is returned for every caught exception, whether it came from XML lookup, date
      ' validation or a nonzero return code.
      Return False
    Finally
      ' Runs on both the success and the failure path, so the connection is closed whether the
      ' load succeeded, failed partway or never reached Open.
      cmd.Connection.Close()
    End Try
  End Function

End Class
