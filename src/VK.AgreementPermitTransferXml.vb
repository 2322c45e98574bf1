' Reads one deal passport record and its linked permit and transfer rows, and turns them into
' strings for XML output. Each of the three functions builds an EXECUTE text for a stored
' procedure, fills a DataSet through a SqlDataAdapter on gConString, and copies columns into ByRef
' strings or arrays supplied by the caller. The shared pattern is: reset the outputs, run the
' query, return -4 when the first table has no rows, convert each column with a DBNull check, and
' return 0. An exception sets -16 and puts its full text in strError, and the Finally block calls
' gConString.Close() on every path. Dates go through VB.Format with dd.MM.yyyy and then
' ChangeSepDate, sums go through FormatSumForXML, and several free-text columns go through
' ReplaceXml.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Partial Module VK

    ''' <summary>
    ''' Fills the ByRef field strings from the first row that PS_SELECT_BY_ID returns and ignores
    ''' any further rows. The result is 0 on success, -4 when no row comes back, -16 on an
    ''' exception, or the nonzero code from ReadValutaName. Outputs are never reset up front, so on
    ''' -4 every field keeps the caller's value. On a currency failure or an exception, the fields
    ''' assigned before that point hold new values and the later ones keep the caller's values.
    ''' </summary>
    Public Function ReadDogovorInfo_138I_XML(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, _
                                        ByRef strD104 As String, ByRef strD105 As String, ByRef strD106 As String, _
                                        ByRef strD107 As String, ByRef strD108 As String, ByRef strD109 As String, _
                                        ByRef strD110 As String, ByRef strD111 As String, ByRef strD112 As String, _
                                        ByRef strPasport0 As String, ByRef strKBPr1 As String, ByRef strKBDate1 As String, _
                                        ByRef strKBPr2 As String, ByRef strKBDate2 As String, ByRef strD_PS As String, _
                                        ByRef strNAMEB_OFORM As String, ByRef strD127 As String, ByRef strD128 As String, _
                                        ByRef strD129 As String, ByRef strD130 As String, ByRef strD131 As String, _
                                        ByRef strD132 As String, ByRef strD133 As String, ByRef strGR11 As String, _
                                        ByRef strGR12 As String, ByRef strInvest As String, ByRef strSum As String, _
                                        ByRef strError As String) As Integer

        Dim SQLQuery As String
        Dim ds As New DataSet
        Dim SqlDataAdapter1 As SqlDataAdapter
        Dim nRet As Integer
        Dim nRet1 As Integer
        Dim strValName2 As String = ""

        ' Clearing strError here means a 0 result always comes with an empty strError, because
        ' only the failure paths write it.
        strError = ""
        nRet = 0

        Try

            '================================= 
            SQLQuery = "EXECUTE PS_SELECT_BY_ID " & _
                       "        @BANK_ID     = " & gBANK_ID.ToString & _
                       ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                       ",         @PS_ID       = " & intPS_ID.ToString

            ' The IDs are concatenated into one text command. Only Tables(0) is read afterwards.
            SqlDataAdapter1 = New SqlDataAdapter(SQLQuery, gConString)
            SqlDataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapter1.Fill(ds)

            ' Exit Try jumps straight to Finally, so no field is touched when the passport is not
            ' found.
            If ds.Tables(0).Rows.Count <= 0 Then
                nRet = -4
                Exit Try
            Else
                '1. Номер договора.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("N_KONTR")) Then
                    ' A NULL number and a blank or whitespace-only number both produce the same
                    ' literal marker. Only a non-blank value is trimmed and escaped through
                    ' ReplaceXml.
                    strD104 = "БН"
                Else
                    If ds.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim.Length = 0 Then
                        strD104 = "БН"
                    Else
                        strD104 = ReplaceXml(ds.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim)
                    End If
                End If

                '2. Дата договора.
                If (Not Convert.IsDBNull(ds.Tables(0).Rows(0).Item("D_KONTR")) And _
                    Not Convert.IsDBNull(ds.Tables(0).Rows(0).Item("D_BEGIN_FIRST"))) Then
                    ' When both dates exist, the later of the two is used. A contract date a month
                    ' before D_BEGIN_FIRST yields D_BEGIN_FIRST, and equal dates take D_KONTR.
                    ' Both IsDBNull checks run because And does not short-circuit, but CDate is
                    ' reached only when neither value is NULL.
                    If CDate(ds.Tables(0).Rows(0).Item("D_KONTR")) >= CDate(ds.Tables(0).Rows(0).Item("D_BEGIN_FIRST")) Then
                        strD105 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy"))
                    Else
                        strD105 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("D_BEGIN_FIRST"), "dd.MM.yyyy"))
                    End If
                Else
                    ' When only one date is present, D_KONTR alone decides. A NULL D_KONTR gives
                    ' an empty string even if D_BEGIN_FIRST is set.
                    If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("D_KONTR")) Then
                        strD105 = ""
                    Else
                        strD105 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy"))
                    End If
                End If

                '3-4. Вид валюты текстом, ее код.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("KVALK")) Then
                    strD106 = ""
                    strD107 = ""
                Else
                    ' The code is trimmed before lookup, and ReadValutaName fills strD106 with the
                    ' text name. On a nonzero return, its second name output is reused as the
                    ' error text, and every field after the currency is skipped.
                    strD107 = ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim
                    nRet1 = ReadValutaName(strD107, strD106, strValName2)
                    If nRet1 <> 0 Then
                        nRet = nRet1
                        strError = strValName2
                        Exit Try
                    End If
                End If

                '5. Сумма договора цифрами.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("SUMK")) Then
                    strD108 = ""
                ElseIf Convert.ToDecimal(ds.Tables(0).Rows(0).Item("SUMK")) = 0 Then
                    strD108 = "БС"
                Else
                    strD108 = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(0).Item("SUMK")))
                End If

                '6. Дата окончательного расчета по договору.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                    strD109 = ""
                Else
                    strD109 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy"))
                End If

                ' Here zero is treated like NULL and gives an empty string, unlike SUMK, so a zero
                ' amount is simply left out of the output.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("R3_G7")) Then
                    strD110 = ""
                ElseIf Convert.ToDecimal(ds.Tables(0).Rows(0).Item("R3_G7")) = 0 Then
                    strD110 = ""
                Else
                    strD110 = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(0).Item("R3_G7")))
                End If

                ' Same rule as R3_G7: NULL and zero both leave the field empty.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R3_G8")) Then
                    strD111 = ""
                ElseIf Convert.ToDecimal(ds.Tables(0).Rows(0).Item("F2_R3_G8")) = 0 Then
                    strD111 = ""
                Else
                    strD111 = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(0).Item("F2_R3_G8")))
                End If

                '9. Наличие другого ПС.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9")) Then
                    strD112 = ""
                Else
                    ' This column is only trimmed, not passed through ReplaceXml, so its content
                    ' goes to XML as stored.
                    strD112 = ds.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9").ToString.Trim
                End If

                '10. Номер паспорта операциониста-контролера.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("N_PS_DR")) Then
                    strPasport0 = ""
                Else
                    strPasport0 = ds.Tables(0).Rows(0).Item("N_PS_DR").ToString.Trim
                End If

                '11. Наименование основного документа, на основании которого проводится операция.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("TYPE_DOC_PRED")) Then
                    strKBPr1 = ""
                Else
                    strKBPr1 = ds.Tables(0).Rows(0).Item("TYPE_DOC_PRED").ToString.Trim
                End If

                '12. Дата основного документа.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("DATE_DOC_PRED")) Then
                    strKBDate1 = ""
                Else
                    ' Every date column in this function uses the same two steps: a fixed
                    ' dd.MM.yyyy pattern first, then ChangeSepDate on that text.
                    strKBDate1 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("DATE_DOC_PRED"), "dd.MM.yyyy"))
                End If

                '13. Направление ПС.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("TYPE_PS_NAPRAV")) Then
                    strKBPr2 = ""
                Else
                    strKBPr2 = ds.Tables(0).Rows(0).Item("TYPE_PS_NAPRAV").ToString.Trim
                End If

                '14. Дата свидетельства.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("DATE_PS_NAPRAV")) Then
                    strKBDate2 = ""
                Else
                    strKBDate2 = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("DATE_PS_NAPRAV"), "dd.MM.yyyy"))
                End If

                '15. Дата заявления.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("D_PS")) Then
                    strD_PS = ""
                Else
                    strD_PS = ChangeSepDate(VB.Format(ds.Tables(0).Rows(0).Item("D_PS"), "dd.MM.yyyy"))
                End If

                '16. Наименование организации, в которой оформлен договор.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("NAMEB_OFORM")) Then
                    strNAMEB_OFORM = ""
                Else
                    ' The organisation name can hold characters that are special in XML, so it is
                    ' escaped. The code-like columns below are only trimmed.
                    strNAMEB_OFORM = ReplaceXml(ds.Tables(0).Rows(0).Item("NAMEB_OFORM").ToString.Trim)
                End If

                '17. Наименование вида ПС.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1")) Then
                    strD127 = ""
                Else
                    strD127 = ReplaceXml(ds.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1").ToString.Trim)
                End If

                '18. Код вида ПС.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2")) Then
                    strD128 = ""
                Else
                    strD128 = ds.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2").ToString.Trim
                End If

                '19. Страна происхождения товаров.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3")) Then
                    strD129 = ""
                Else
                    strD129 = ReplaceXml(ds.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3").ToString.Trim)
                End If

                '20. Наименование страны происхождения товаров.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4")) Then
                    strD130 = ""
                Else
                    strD130 = ReplaceXml(ds.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4").ToString.Trim)
                End If

                '21. Наименование предмета договора.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R8_2")) Then
                    strD131 = ""
                Else
                    strD131 = ReplaceXml(ds.Tables(0).Rows(0).Item("F2_R8_2").ToString.Trim)
                End If

                '22. Код валюты предоплаты.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1")) Then
                    strD132 = ""
                Else
                    strD132 = ds.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1").ToString.Trim
                End If

                '23. Сумма предоплаты цифрами.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2")) Then
                    strD133 = ""
                Else
                    ' Unlike SUMK, a zero prepayment is not replaced by a marker and goes through
                    ' FormatSumForXML like any other amount.
                    strD133 = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2")))
                End If

                '27. Валюта кредита.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R9_1_1")) Then
                    strGR11 = ""
                Else
                    strGR11 = ds.Tables(0).Rows(0).Item("F2_R9_1_1").ToString.Trim
                End If

                '28. Вид валюты текстом (код?).
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R9_1_2")) Then
                    strGR12 = ""
                Else
                    strGR12 = ds.Tables(0).Rows(0).Item("F2_R9_1_2").ToString.Trim
                End If

                '29. Наличие инвестирования.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R66_INVEST___F2_R9_3_INVEST")) Then
                    strInvest = ""
                Else
                    strInvest = ds.Tables(0).Rows(0).Item("F2_R66_INVEST___F2_R9_3_INVEST").ToString.Trim
                End If

                '30. Сумма кредита.
                If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM")) Then
                    strSum = ""
                Else
                    ' The credit sum follows the prepayment rule: only NULL gives an empty string,
                    ' and zero is formatted.
                    strSum = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM")))
                End If

                ' This is reached only after every column has been read without an early exit.
                nRet = 0
            End If

        Catch ex As Exception
            ' Any failure inside Try, including a missing column name or a failed conversion, ends
            ' here. Fields already assigned are not rolled back.
            nRet = -16
            strError = ex.ToString
        Finally
            ' Finally runs on every path, including the -4 and currency-error exits made through
            ' Exit Try.
            gConString.Close()
        End Try

        ' Возврат значения функции.
        ReadDogovorInfo_138I_XML = nRet

    End Function

    ''' <summary>
    ''' Reads all RAZRESH_SELECT rows into four parallel arrays, with row i stored at index i in
    ''' each. Each array ends with one extra element past the last row: two rows give arrays with
    ''' UBound 2, indices 0 and 1 filled, and index 2 left as Nothing. Callers must size loops from
    ''' the row count, not from UBound alone. Returns 0, -4 when there are no rows, or -16 on an
    ''' exception.
    ''' </summary>
    Public Function ReadRazreshInfo_P364_PS_XML(ByVal intRESIDENT_ID As Integer, _
                                            ByVal intPS_ID As Integer, _
                                            ByRef aP14() As String, ByRef aP15() As String, _
                                            ByRef aP16() As String, ByRef aP17() As String, _
                                            ByRef strError As String) As Integer

        ' Процедура читает информацию о разрешении из табл. RAZRESH
        ' для дальнейшей печати.

        Dim SQLQuery As String
        Dim ds As New DataSet
        Dim SqlDataAdapter1 As SqlDataAdapter
        Dim nRet As Integer
        Dim i As Integer

        strError = ""
        nRet = 0
        ' The arrays are reset before the query, so on -4 or -16 each holds a single Nothing
        ' element rather than whatever the caller passed in.
        ReDim aP14(0)
        ReDim aP15(0)
        ReDim aP16(0)
        ReDim aP17(0)

        Try

            SQLQuery = "EXECUTE RAZRESH_SELECT" & _
                       " @BANK_ID = " & gBANK_ID & _
                       ", @RESIDENT_ID = " & intRESIDENT_ID & " , @PS_ID = " & intPS_ID

            SqlDataAdapter1 = New SqlDataAdapter(SQLQuery, gConString)
            SqlDataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapter1.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                nRet = -4
                Exit Try
            Else
                ' Чтение графы 14.
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' Growing by one on each row keeps the four arrays the same length. Preserve
                    ' keeps the values written on earlier iterations.
                    ReDim Preserve aP14(i + 1)
                    ReDim Preserve aP15(i + 1)
                    ReDim Preserve aP16(i + 1)
                    ReDim Preserve aP17(i + 1)
                    ' Номер разрешения.
                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("N_RAZR")) Then
                        aP14(i) = ""
                    Else
                        aP14(i) = ds.Tables(0).Rows(i).Item("N_RAZR").ToString.Trim
                    End If

                    ' Дата разрешения.
                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("D_RAZR")) Then
                        aP15(i) = ""
                    Else
                        ' NULL dates become empty strings, so a row with a number but no date
                        ' still occupies its slot.
                        aP15(i) = ChangeSepDate(VB.Format(ds.Tables(0).Rows(i).Item("D_RAZR"), "dd.MM.yyyy"))
                    End If

                    ' Сумма разрешения согласно разрешению.
                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("SUM_RAZR")) Then
                        aP16(i) = ""
                    Else
                        ' The column value is passed to FormatSumForXML as is, without the
                        ' Convert.ToDecimal call used in the other functions.
                        aP16(i) = FormatSumForXML(ds.Tables(0).Rows(i).Item("SUM_RAZR"))
                    End If

                    ' Дата окончания срока действия разрешения.
                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("D_END")) Then
                        aP17(i) = ""
                    Else
                        aP17(i) = ChangeSepDate(VB.Format(ds.Tables(0).Rows(i).Item("D_END"), "dd.MM.yyyy"))
                    End If
                Next i
                ' On success, the arrays' length minus one equals ds.Tables(0).Rows.Count.
                nRet = 0
            End If

        Catch ex As Exception
            nRet = -16
            strError = ex.ToString
        Finally
            ' The connection close runs after both the -4 exit and any exception.
            gConString.Close()
        End Try

        ReadRazreshInfo_P364_PS_XML = nRet

    End Function

    
    ''' <summary>
    ''' Same array layout as the permit reader: one extra trailing element past the last row, and
    ''' all five arrays kept the same length. sD_CALC is ByVal, so the NULL or formatted replacement
    ''' below does not reach the caller.
    ''' </summary>
    Public Function ReadPS_PerevodInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                           ByVal intPS_ID As Integer, _
                                           ByVal sD_CALC As String, _
                                           ByRef aNPP() As String, ByRef aREGNB() As String, _
                                           ByRef aD_OFORM_PEREVOD() As String, ByRef aD_CLOSE() As String, _
                                           ByRef aO_CLOSE() As String, ByRef strError As String) As Integer
        ' Процедура читает информацию о паспорте сделки и его переводах.
        ' на дату предыдущего отчета (sD_CALC). Если sD_CALC = "", то
        ' считывается вся информация.

        Dim SQLQuery As String
        Dim ds As New DataSet
        Dim SqlDataAdapter1 As SqlDataAdapter
        Dim nRet As Integer
        Dim i As Integer

        ' An empty date becomes the bare word NULL in the command text. Any other value is
        ' converted by FormatDateForSQL and appended without added quotes, so that output must
        ' already be a literal the procedure accepts. A Nothing sD_CALC throws here, before Try,
        ' so the exception reaches the caller instead of becoming -16.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""
        nRet = 0
        ' The outputs are reset only after sD_CALC has been handled, so a throw on Nothing leaves
        ' the caller's arrays untouched.
        ReDim aNPP(0)
        ReDim aREGNB(0)
        ReDim aD_OFORM_PEREVOD(0)
        ReDim aD_CLOSE(0)
        ReDim aO_CLOSE(0)

        Try
            SQLQuery = "EXECUTE PS_PEREVOD_SELECT_PRINT_138 " & _
                       "        @BANK_ID     = " & gBANK_ID.ToString & _
                       ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                       ",         @PS_ID       = " & intPS_ID.ToString & _
                       ",         @D_CALC      = " & sD_CALC

            ' All rows from Tables(0) become transfer entries, in the order the procedure returns
            ' them.
            SqlDataAdapter1 = New SqlDataAdapter(SQLQuery, gConString)
            SqlDataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapter1.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                nRet = -4
                Exit Try
            Else
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ReDim Preserve aNPP(i + 1)
                    ReDim Preserve aREGNB(i + 1)
                    ReDim Preserve aD_OFORM_PEREVOD(i + 1)
                    ReDim Preserve aD_CLOSE(i + 1)
                    ReDim Preserve aO_CLOSE(i + 1)
                    ' The sequence number is the 1-based row position, not a database value: row
                    ' index 0 gives "1" and row index 3 gives "4".
                    aNPP(i) = (i + 1).ToString
                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("REGNB")) Then
                        aREGNB(i) = ""
                    Else
                        aREGNB(i) = ds.Tables(0).Rows(i).Item("REGNB").ToString.Trim
                    End If

                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("D_OFORM_PEREVOD")) Then
                        ' A missing transfer date becomes "X" rather than an empty string, unlike
                        ' D_CLOSE and the other NULL columns here.
                        aD_OFORM_PEREVOD(i) = "X"
                    Else
                        aD_OFORM_PEREVOD(i) = ChangeSepDate(VB.Format(ds.Tables(0).Rows(i).Item("D_OFORM_PEREVOD"), "dd.MM.yyyy"))
                    End If

                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("D_CLOSE")) Then
                        aD_CLOSE(i) = ""
                    Else
                        aD_CLOSE(i) = ChangeSepDate(VB.Format(ds.Tables(0).Rows(i).Item("D_CLOSE"), "dd.MM.yyyy"))
                    End If

                    If Convert.IsDBNull(ds.Tables(0).Rows(i).Item("O_CLOSE")) Then
                        aO_CLOSE(i) = ""
                    Else
                        ' The close reason is only trimmed, with no ReplaceXml, unlike the
                        ' free-text fields in ReadDogovorInfo_138I_XML.
                        aO_CLOSE(i) = ds.Tables(0).Rows(i).Item("O_CLOSE").ToString.Trim
                    End If
                Next i

                ' Success is reported only after every row has been copied. A failure partway
                ' leaves earlier rows filled and returns -16.
                nRet = 0

            End If

        Catch ex As Exception
            nRet = -16
            strError = ex.ToString
        Finally
            ' The same Close call runs after success, the -4 exit and any caught exception.
            gConString.Close()
        End Try

        ReadPS_PerevodInfo_138I_XML = nRet

    End Function
End Module
