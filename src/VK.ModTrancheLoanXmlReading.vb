' Reads loan-passport data from SQL Server and turns it into display-ready strings for XML report
' output. The data covers tranche modifications, third parties, tranche details, repayment
' schedule rows and loan rows. Each function runs one stored procedure through a SqlDataAdapter on
' the shared gConString connection, with gBANK_ID and the caller's resident and passport ids
' placed directly into the command text. It then copies each result row into parallel ByRef string
' arrays, one array per column, so index i of every array describes row i. Result codes are 0 on
' success, -4 when no data is found and -16 on an exception, with the exception text in strError;
' the connection is closed in Finally each time.
Imports ELSANOR.Common
Imports System.Data.SqlClient

Partial Module VK
    ''' <summary>
    ''' Fills five parallel arrays, one entry per tranche row returned by PS_MOD_SELECT_PRINT_138I,
    ''' and returns 0, -4 for no rows or -16 on an exception. sD_CALC is converted before the Try,
    ''' so an exception raised there reaches the caller instead of becoming -16. On success each
    ''' array has row count plus one elements, and the last element is left Nothing.
    ''' </summary>
    Public Function ReadPS_ModInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                         ByVal intPS_ID As Integer, _
                                         ByVal sD_CALC As String, _
                                         ByRef aN_PS_MOD() As String, _
                                         ByRef aD_PS_MOD() As String, _
                                         ByRef aN_DOC_PEREOF() As String, _
                                         ByRef aD_SIGN_PEREOF() As String, _
                                         ByRef aTIP() As String, _
                                         ByRef strError As String) As Integer

        'ОБЩИЕ СВЕДЕНИЯ О ТРАНШЕ

        'intRESIDENT_ID - ID резидента
        'intPS_ID       - ID паспорта
        'sD_CALC        - Дата с которой считать проценты по типу"dd.MM.yyyy"
        'aN_PS_MOD      - № транша
        'aD_PS_MOD      - Дата транша
        'aN_DOC_PEREOF  - № документа переоформления
        'aD_SIGN_PEREOF - Дата переоформления
        'aTIP           - 0 - оригинальный 1- переоформленный 2- продленный 3 - реорганизованный на основании решения суда
        'strError       - Сообщение об ошибке

        Dim dts As New DataSet 'Таблица сведений
        Dim tr As Integer      'Счетчик цикла по траншам
        Dim r       As Integer 'Результат выполнения процедуры
        Dim max_tr  As Integer 'Индекс последнего транша

        'Преобразовываем формат строки
        If sD_CALC.Length = 0 Then
            ' An empty date becomes the bare word NULL, so the procedure gets a SQL NULL for
            ' @D_CALC instead of an empty literal.
            sD_CALC = "NULL"
        Else
            ' Whatever FormatDateForSQL returns is placed into the command text exactly as it is,
            ' so it must already be a complete SQL literal.
            sD_CALC = Common.FormatDateForSQL(sD_CALC)
        End If

        ' strError and the result are reset first, so a caller reusing variables never sees stale
        ' values from an earlier call.
        strError = ""
        r = 0


        ' Each ByRef array is replaced with a single Nothing element. With zero rows or an
        ' exception, callers therefore always get a one-element array, never a null reference.
        ReDim aN_PS_MOD(0)
        ReDim aD_PS_MOD(0)
        ReDim aN_DOC_PEREOF(0)
        ReDim aD_SIGN_PEREOF(0)
        ReDim aTIP(0)

        Try

            ' The command is a single EXECUTE statement with named parameters built by string
            ' concatenation. The order of the @ assignments does not matter because they are
            ' named.
            Dim SelectCommand As New SqlDataAdapter( _
            "EXECUTE PS_MOD_SELECT_PRINT_138I " & _
            "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
            "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
            "        @PS_ID       = " & intPS_ID.ToString & "," & _
            "        @D_CALC      = " & sD_CALC _
            , gConString)
            SelectCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' Fill runs the procedure and loads its first result set into Tables(0). Every later
            ' read depends on that table and on the column names used below.
            SelectCommand.Fill(dts)

            ' No rows is reported as -4, not treated as an error. Exit Try still runs Finally, and
            ' r passes through unchanged.
            If dts.Tables(0).Rows.Count = 0 Then
                r = -4
                Exit Try
            End If

            max_tr = dts.Tables(0).Rows.Count - 1

            For tr = 0 To max_tr

                ' Each array grows to tr + 2 elements before slot tr is written. For example, with
                ' 3 rows the arrays end at length 4: slots 0 to 2 are filled and slot 3 stays
                ' Nothing.
                ReDim Preserve aN_PS_MOD(tr + 1)
                ReDim Preserve aD_PS_MOD(tr + 1)
                ReDim Preserve aN_DOC_PEREOF(tr + 1)
                ReDim Preserve aD_SIGN_PEREOF(tr + 1)
                ReDim Preserve aTIP(tr + 1)

                ' DBNull columns become empty strings, so callers can write every slot without
                ' checking for nulls. The same pattern repeats for each column below.
                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("N_PS_MOD")) Then
                    aN_PS_MOD(tr) = ""
                Else
                    aN_PS_MOD(tr) = dts.Tables(0).Rows(tr).Item("N_PS_MOD").ToString.Trim
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("D_PS_MOD")) Then
                    aD_PS_MOD(tr) = ""
                Else
                    ' Dates are formatted as dd.MM.yyyy, and ChangeSepDate then adjusts that text.
                    ' The D_SIGN_PEREOF date below goes through the same path.
                    aD_PS_MOD(tr) = Common.ChangeSepDate(Format(dts.Tables(0).Rows(tr).Item("D_PS_MOD"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("N_DOC_PEREOF")) Then
                    aN_DOC_PEREOF(tr) = ""
                Else
                    ' Free-text document numbers pass through ReplaceXml before being stored. The
                    ' numeric tranche number above is only trimmed.
                    aN_DOC_PEREOF(tr) = ReplaceXml(dts.Tables(0).Rows(tr).Item("N_DOC_PEREOF").ToString.Trim)
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("D_SIGN_PEREOF")) Then
                    aD_SIGN_PEREOF(tr) = ""
                Else
                    aD_SIGN_PEREOF(tr) = Common.ChangeSepDate(Format(dts.Tables(0).Rows(tr).Item("D_SIGN_PEREOF"), "dd.MM.yyyy"))
                End If

                ' A missing PRIZ_PEREOF counts as "0", the same as any code other than 4 or 5.
                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("PRIZ_PEREOF")) Then
                    aTIP(tr) = "0" 'оригинальный
                Else
                    ' The Object value is compared with integer Case labels. Code 4 maps to "1"
                    ' and code 5 maps to "3". Anything else, for example 2, falls to "0".
                    Select Case dts.Tables(0).Rows(tr).Item("PRIZ_PEREOF")
                        Case 4 'не пользуется переоформлением
                            aTIP(tr) = "1"
                        Case 5 'реорганизованный на основании решения суда
                            aTIP(tr) = "3"
                        Case Else 'оригинальный
                            aTIP(tr) = "0"
                    End Select
                End If

                ' The ",2" suffix is added only when the type is not "1". So a row with
                ' PRIZ_PEREOF 5 and PRIZ_D_SIGN_EQ_D_BEGIN 1 becomes "3,2", while a row with code
                ' 4 stays "1" whatever the flag is.
                If aTIP(tr) <> "1" Then
                    If Not Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("PRIZ_D_SIGN_EQ_D_BEGIN")) Then
                        If dts.Tables(0).Rows(tr).Item("PRIZ_D_SIGN_EQ_D_BEGIN") = 1 Then
                            '=> г)
                            aTIP(tr) &= ",2"
                        End If
                    End If
                End If

            Next 'Сведения о траннше

            ' Success is set only after every row has converted. Any failure part way through the
            ' loop jumps to Catch, leaving earlier slots filled and r at -16.
            r = 0

        Catch ex As Exception
            r = -16
            strError = ex.ToString
        Finally
            ' The shared connection is closed on success, on the -4 exit and after an exception,
            ' so the next function can reuse it.
            gConString.Close()
        End Try

        ReadPS_ModInfo_138I_XML = r

    End Function 'ReadPS_ModInfo_138I_XML

    ''' <summary>
    ''' Loads third-party rows from UK_THIRD_PARTY_SELECT into four parallel arrays (sequence
    ''' number, name, INN and KODS). It uses the same sizing rules and result codes as the tranche
    ''' reader: 0, -4 for no rows, -16 on an exception.
    ''' </summary>
    Public Function Read_PS_THIRD_PARTY(ByVal intRESIDENT_ID As Integer, _
                                        ByVal intPS_ID As Integer, _
                                        ByRef aTHIRD_PARTY_NPP() As String, _
                                        ByRef aTHIRD_PARTY_NAME() As String, _
                                        ByRef aTHIRD_PARTY_INN() As String, _
                                        ByRef aTHIRD_PARTY_KODS() As String, _
                                        ByRef strError As String) As Integer

        'strError          - Сообщение об ошибке

        Dim dts As New DataSet 'Таблица сведений
        Dim tr As Integer      'Счетчик цикла по траншам
        ' r is not set before the Try, so success depends on the assignment after the loop.
        Dim r       As Integer 'Результат выполнения процедуры
        Dim max_tr  As Integer 'Индекс последнего транша

        strError = ""

        ' All four arrays start with a single Nothing element, so the no-rows and exception paths
        ' still return non-null arrays.
        ReDim aTHIRD_PARTY_NPP(0)
        ReDim aTHIRD_PARTY_NAME(0)
        ReDim aTHIRD_PARTY_INN(0)
        ReDim aTHIRD_PARTY_KODS(0)

        Try

            Dim SelectCommand As New SqlDataAdapter( _
            "EXECUTE UK_THIRD_PARTY_SELECT " & _
            "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
            "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
            "        @PS_ID       = " & intPS_ID.ToString _
            , gConString)
            SelectCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            SelectCommand.Fill(dts)

            ' An empty result gives -4 and leaves the arrays at length one.
            If dts.Tables(0).Rows.Count = 0 Then
                r = -4
                Exit Try
            End If

            max_tr = dts.Tables(0).Rows.Count - 1

            For tr = 0 To max_tr

                ' Growth follows the same tr + 1 rule as the other readers, so the arrays always
                ' keep one trailing unfilled slot.
                ReDim Preserve aTHIRD_PARTY_NPP(tr + 1)
                ReDim Preserve aTHIRD_PARTY_NAME(tr + 1)
                ReDim Preserve aTHIRD_PARTY_INN(tr + 1)
                ReDim Preserve aTHIRD_PARTY_KODS(tr + 1)

                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("NPP")) Then
                    aTHIRD_PARTY_NPP(tr) = ""
                Else
                    aTHIRD_PARTY_NPP(tr) = dts.Tables(0).Rows(tr).Item("NPP").ToString.Trim
                End If
                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("NAME")) Then
                    aTHIRD_PARTY_NAME(tr) = ""
                Else
                    ' Only the name goes through ReplaceXml. NPP, INN and KODS are just trimmed.
                    aTHIRD_PARTY_NAME(tr) = ReplaceXml(dts.Tables(0).Rows(tr).Item("NAME").ToString.Trim)
                End If
                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("INN")) Then
                    aTHIRD_PARTY_INN(tr) = ""
                Else
                    aTHIRD_PARTY_INN(tr) = dts.Tables(0).Rows(tr).Item("INN").ToString.Trim
                End If
                If Convert.IsDBNull(dts.Tables(0).Rows(tr).Item("KODS")) Then
                    aTHIRD_PARTY_KODS(tr) = ""
                Else
                    aTHIRD_PARTY_KODS(tr) = dts.Tables(0).Rows(tr).Item("KODS").ToString.Trim
                End If

            Next

            r = 0

        Catch ex As Exception
            strError = ex.ToString
            ' strError is set before r here, but the order has no effect because both are written
            ' before Finally.
            r = -16
        Finally
            gConString.Close()
        End Try

        Read_PS_THIRD_PARTY = r

    End Function 'Read_PS_THIRD_PARTY

    ''' <summary>
    ''' Reads tranche rows from CRP_VBK_KR_TRANSH into five arrays (creditor, currency, amount, deal
    ''' code, date). It returns 0 when all rows convert, -4 for an empty result and -16 on an
    ''' exception.
    ''' </summary>
    Public Function ReadTranshInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                         ByVal intPS_ID As Integer, _
                                         ByRef aD113() As String, _
                                         ByRef aD114() As String, _
                                         ByRef aD115() As String, _
                                         ByRef aD116() As String, _
                                         ByRef aD117() As String, _
                                         ByRef strError As String) As Integer

        'разд. 5 ВБК-1

        'intRESIDENT_ID - ID резидента
        'intPS_ID       - ID паспорта
        'aD113          - Кредитор
        'aD114          - Валюта
        'aD115          - Сумма
        'aD116          - Код сделки
        'aD117          - Дата возникновения задолженности
        'strError       - Сообщение об ошибке

        Dim dts As New DataSet  'Таблица сведений
        Dim i   As Integer      'Счетчик цикла по траншам
        Dim r   As Integer      'Результат выполнения процедуры

        strError = ""
        ' r starts at 0 and is set again after the loop. Only the -4 and -16 paths change it in
        ' between.
        r = 0

        ReDim aD113(0)
        ReDim aD114(0)
        ReDim aD115(0)
        ReDim aD116(0)
        ReDim aD117(0)

        Try

            Dim SelectCommand As New SqlDataAdapter( _
            "EXECUTE CRP_VBK_KR_TRANSH " & _
            "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
            "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
            "        @PS_ID       = " & intPS_ID.ToString _
             , gConString)
            SelectCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            SelectCommand.Fill(dts)

            If dts.Tables(0).Rows.Count = 0 Then
                r = -4
                Exit Try
            End If

            ' The loop bound is read straight from the row count, with no separate max variable.
            ' For 2 rows, i runs 0 and 1 and the arrays end at length 3.
            For i = 0 To dts.Tables(0).Rows.Count - 1

                ReDim Preserve aD113(i + 1)
                ReDim Preserve aD114(i + 1)
                ReDim Preserve aD115(i + 1)
                ReDim Preserve aD116(i + 1)
                ReDim Preserve aD117(i + 1)

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("NAMEV")) Then
                    aD113(i) = ""
                Else
                    aD113(i) = dts.Tables(0).Rows(i).Item("NAMEV").ToString.Trim
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("VALK")) Then
                    aD114(i) = ""
                Else
                    aD114(i) = dts.Tables(0).Rows(i).Item("VALK").ToString.Trim
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("SUM_TR")) Then
                    aD115(i) = ""
                Else
                    ' The amount is converted to Decimal before FormatSumForXML. A value that
                    ' cannot be converted throws inside the Try and makes the result -16.
                    aD115(i) = Common.FormatSumForXML(Convert.ToDecimal(dts.Tables(0).Rows(i).Item("SUM_TR")))
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("KODP")) Then
                    aD116(i) = ""
                Else
                    aD116(i) = dts.Tables(0).Rows(i).Item("KODP").ToString.Trim
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("D_OZHID")) Then
                    aD117(i) = ""
                Else
                    ' The creditor and deal-code fields above are only trimmed, but this date goes
                    ' through the same dd.MM.yyyy and ChangeSepDate path as the other dates in the
                    ' file.
                    aD117(i) = Common.ChangeSepDate(Format(dts.Tables(0).Rows(i).Item("D_OZHID"), "dd.MM.yyyy"))
                End If

            Next 'Сведения о траннше

            r = 0

        Catch ex As Exception
            r = -16
            strError = ex.ToString
        Finally
            gConString.Close()
        End Try

        ReadTranshInfo_138I_XML = r

    End Function 'ReadTranshInfo_138I_XML

    ''' <summary>
    ''' Builds repayment-schedule arrays from GRAF_VOZV_SELECT, numbering rows from 1 in aD134. When
    ''' the procedure returns no rows, it falls back to the passport's F2_R64_USL text as a single
    ''' entry. It returns -4 only when both sources give nothing.
    ''' </summary>
    Public Function ReadGrafVozvrInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                         ByVal intPS_ID As Integer, _
                                         ByRef aD134() As String, _
                                         ByRef aD135() As String, _
                                         ByRef aD136() As String, _
                                         ByRef aD137() As String, _
                                         ByRef aD138() As String, _
                                         ByRef aD139() As String, _
                                         ByRef aD140() As String, _
                                         ByRef strError As String) As Integer

        'разд. 29 ВБК-1

        'strError        - Сообщение об ошибке

        Dim dts As New DataSet  'Таблица сведений
        Dim i   As Integer      'Счетчик цикла по строкам
        Dim r   As Integer      'Результат выполнения процедуры

        strError = ""
        ' r stays 0 on both successful paths, the schedule loop and the fallback text. Neither
        ' path sets it again.
        r = 0

        ReDim aD134(0)
        ReDim aD135(0)
        ReDim aD136(0)
        ReDim aD137(0)
        ReDim aD138(0)
        ReDim aD139(0)
        ReDim aD140(0)

        Try

            Dim SelectCommand As New SqlDataAdapter( _
            "EXECUTE GRAF_VOZV_SELECT " & _
            "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
            "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
            "        @PS_ID       = " & intPS_ID.ToString _
             , gConString)
            SelectCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            SelectCommand.Fill(dts)

            ' Unlike the other readers, an empty schedule is not an immediate -4; it leads into
            ' the fallback branch.
            If dts.Tables(0).Rows.Count > 0 Then


                For i = 0 To dts.Tables(0).Rows.Count - 1

                    ReDim Preserve aD134(i + 1)
                    ReDim Preserve aD135(i + 1)
                    ReDim Preserve aD136(i + 1)
                    ReDim Preserve aD137(i + 1)
                    ReDim Preserve aD138(i + 1)
                    ReDim Preserve aD139(i + 1)
                    ReDim Preserve aD140(i + 1)

                    ' The sequence number is generated, not read from the data: the first row gets
                    ' "1", the second "2", and so on.
                    aD134(i) = (i + 1).ToString

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("VALK")) Then
                        aD135(i) = ""
                    Else
                        aD135(i) = dts.Tables(0).Rows(i).Item("VALK").ToString.Trim
                    End If

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("D_VOZV")) Then
                        aD136(i) = ""
                    Else
                        aD136(i) = Common.ChangeSepDate(Format(dts.Tables(0).Rows(i).Item("D_VOZV"), "dd.MM.yyyy"))
                    End If

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("SUM_VOZV")) Then
                        aD137(i) = ""
                    Else
                        ' Repayment and interest sums are both converted to Decimal and passed
                        ' through FormatSumForXML.
                        aD137(i) = Common.FormatSumForXML(Convert.ToDecimal(dts.Tables(0).Rows(i).Item("SUM_VOZV")))
                    End If

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("D_PROC")) Then
                        aD138(i) = ""
                    Else
                        aD138(i) = Common.ChangeSepDate(Format(dts.Tables(0).Rows(i).Item("D_PROC"), "dd.MM.yyyy"))
                    End If

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("SUM_PROC")) Then
                        aD139(i) = ""
                    Else
                        aD139(i) = Common.FormatSumForXML(Convert.ToDecimal(dts.Tables(0).Rows(i).Item("SUM_PROC")))
                    End If

                    If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("OS_USL")) Then
                        aD140(i) = ""
                    Else
                        ' The free-text terms column goes through ReplaceXml, unlike the currency
                        ' code, which is only trimmed.
                        aD140(i) = ReplaceXml(dts.Tables(0).Rows(i).Item("OS_USL").ToString.Trim)
                    End If

                Next 'График возврата

            Else 'Разделение графика

                ' The DataSet is emptied before being passed to Read_PS_BY_PS_ID, so the fallback
                ' reads only that call's rows in Tables(0).
                dts.Clear()

                ' Read_PS_BY_PS_ID's return value decides whether the fallback can read passport
                ' data. If it reports failure, the result is -4.
                If Read_PS_BY_PS_ID(intRESIDENT_ID, intPS_ID, dts) Then

                    ' A DBNull F2_R64_USL means there is neither a schedule nor text, so the
                    ' result is -4.
                    If Not Convert.IsDBNull(dts.Tables(0).Rows(0).Item("F2_R64_USL")) Then 'Есть текст в F2_R64_USL

                        ' ReDim Preserve to index 1 gives length 2, the same
                        ' one-entry-plus-trailing-slot shape the loop produces for a single row.
                        ReDim Preserve aD134(1)
                        ReDim Preserve aD135(1)
                        ReDim Preserve aD136(1)
                        ReDim Preserve aD137(1)
                        ReDim Preserve aD138(1)
                        ReDim Preserve aD139(1)
                        ReDim Preserve aD140(1)

                        aD134(0) = "1"
                        aD135(0) = ""
                        aD136(0) = ""
                        aD137(0) = ""
                        aD138(0) = ""
                        aD139(0) = ""
                        ' i was never advanced because the loop branch did not run, so it is still
                        ' 0 and this reads the first passport row. All other columns of the entry
                        ' stay empty.
                        aD140(0) = ReplaceXml(dts.Tables(0).Rows(i).Item("F2_R64_USL").ToString.Trim)

                    Else
                        r = -4
                    End If

                Else
                    r = -4
                End If

            End If

        Catch ex As Exception
            r = -16
            strError = ex.ToString
        Finally
            gConString.Close()
        End Try

        ReadGrafVozvrInfo_138I_XML = r

    End Function 'ReadGrafVozvrInfo_138I_XML

    ''' <summary>
    ''' Reads loan rows from ZAIM_SELECT into five arrays: a generated sequence number, name, KODS,
    ''' loan sum and interest sum. Result codes follow the same pattern as the tranche and
    ''' third-party readers.
    ''' </summary>
    Public Function ReadZaimInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                         ByVal intPS_ID As Integer, _
                                         ByRef aD141() As String, _
                                         ByRef aD142() As String, _
                                         ByRef aD143() As String, _
                                         ByRef aD144() As String, _
                                         ByRef aD145() As String, _
                                         ByRef strError As String) As Integer

        'разд. 30 ВБК-1

        'strError        - Сообщение об ошибке

        Dim dts As New DataSet  'Таблица сведений
        Dim i   As Integer      'Счетчик цикла по строкам
        Dim r   As Integer      'Результат выполнения процедуры

        strError = ""
        r = 0

        ReDim aD141(0)
        ReDim aD142(0)
        ReDim aD143(0)
        ReDim aD144(0)
        ReDim aD145(0)

        Try

            Dim SelectCommand As New SqlDataAdapter( _
            "EXECUTE ZAIM_SELECT " & _
            "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
            "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
            "        @PS_ID       = " & intPS_ID.ToString _
             , gConString)
            SelectCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            SelectCommand.Fill(dts)

            ' An empty result returns -4, with each array left at one Nothing element.
            If dts.Tables(0).Rows.Count = 0 Then
                r = -4
                Exit Try
            End If

            For i = 0 To dts.Tables(0).Rows.Count - 1 'Сведения о займах

                ReDim Preserve aD141(i + 1)
                ReDim Preserve aD142(i + 1)
                ReDim Preserve aD143(i + 1)
                ReDim Preserve aD144(i + 1)
                ReDim Preserve aD145(i + 1)
                ' Numbering starts at 1 from the loop index, for example "1" and "2" for two rows,
                ' whatever order ZAIM_SELECT returns.
                aD141(i) = (i + 1).ToString

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("NAMEP")) Then
                    aD142(i) = ""
                Else
                    aD142(i) = ReplaceXml(dts.Tables(0).Rows(i).Item("NAMEP").ToString.Trim)
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("KODS")) Then
                    aD143(i) = ""
                Else
                    ' Here KODS passes through ReplaceXml, while the third-party reader only trims
                    ' its KODS column.
                    aD143(i) = ReplaceXml(dts.Tables(0).Rows(i).Item("KODS").ToString.Trim)
                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("SUMP")) Then
                    aD144(i) = ""
                Else
                    ' The loan sum and interest sum are both converted to Decimal and passed
                    ' through FormatSumForXML. A value that cannot be converted makes the function
                    ' return -16.
                    aD144(i) = Common.FormatSumForXML(Convert.ToDecimal(dts.Tables(0).Rows(i).Item("SUMP")))

                End If

                If Convert.IsDBNull(dts.Tables(0).Rows(i).Item("SUM_PROC")) Then
                    aD145(i) = ""
                Else
                    aD145(i) = Common.FormatSumForXML(Convert.ToDecimal(dts.Tables(0).Rows(i).Item("SUM_PROC")))
                End If

            Next 'Сведения о кредитах

            r = 0

        Catch ex As Exception
            r = -16
            strError = ex.ToString
        Finally
            ' The connection is closed after every outcome, including the -4 exit from inside the
            ' Try.
            gConString.Close()
        End Try

        ReadZaimInfo_138I_XML = r

    End Function 'ReadZaimInfo_138I_XML

End Module
