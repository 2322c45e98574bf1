' Runs the stored procedure CRP_VBK_OPLATA_138 for one bank, resident, PS identifier and
' calculation date, and unpacks each returned row into a set of parallel string arrays passed in
' by reference, one array per report field. Row i of the result lands at index i of every array,
' so callers read the arrays side by side. Nulls become empty strings, and dates, sums and free
' text go through the shared helpers ChangeSepDate, FormatSumForXML and ReplaceXml. The function
' returns 0 on success, -4 when the procedure returns no rows and -16 on any exception, with the
' exception text in strError. It relies on the module-level gBANK_ID, gConString and
' gCommandTimeout, and its Finally block closes gConString before returning.
Partial Module VK
    ''' <summary>
    ''' All the arrays are outputs only, because the ReDim calls below discard whatever the caller
    ''' passes. aD213 and aD214 may be omitted, since ReDim on an Optional ByRef parameter that
    ''' defaults to Nothing still creates a fresh array. sD_CALC is ByVal, so the rewrite below
    ''' never reaches the caller. The result is a status code, not a row count.
    ''' </summary>
    Public Function ReadOplataInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                       ByVal intPS_ID As Integer, _
                                       ByVal sD_CALC As String, _
                                       ByRef aD201() As String, _
                                       ByRef aD202() As String, _
                                       ByRef aD203() As String, _
                                       ByRef aD204() As String, _
                                       ByRef aD205() As String, _
                                       ByRef aD206() As String, _
                                       ByRef aD207() As String, _
                                       ByRef aD208() As String, _
                                       ByRef aD209_D_AVANS() As String, _
                                       ByRef aD209_D_OZHID() As String, _
                                       ByRef aD210() As String, _
                                       ByRef aD211_KOR() As String, _
                                       ByRef aD211_N_KOR() As String, _
                                       ByRef aD212() As String, _
                                       ByRef aD298() As String, _
                                       ByRef aOplataREGNB() As String, _
                                       ByRef aOplataDKOR() As String, _
                                       ByRef aFIXPL() As String, _
                                       ByRef strError As String, _
                                       Optional ByRef aD213() As String = Nothing, _
                                       Optional ByRef aD214() As String = Nothing) _
                                        As Integer '//Информация о начислении, выплате пенсии и другом пенсионном обеспечении
        Dim tmpDataSet As New DataSet()
        Dim i As Integer


        ' sD_CALC is spliced straight into the EXECUTE text. An empty string becomes the literal
        ' NULL, so the procedure gets a SQL null date. Any other value must come back from
        ' FormatDateForSQL as text that is valid after "@D_CALC = ", or the statement fails and
        ' the function returns -16.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If
        ' Cleared up front so a caller can test strError for emptiness, since only the Catch
        ' branch sets it again.
        strError = ""

        ReadOplataInfo_138I_XML = 0


        ' Each array is reset to a single unset slot before the query runs, so on the -4 path
        ' every output holds exactly one element, Nothing. If an exception hits partway through
        ' the loop, the arrays keep the rows already copied.
        ReDim aD201(0)
        ReDim aD202(0)
        ReDim aD203(0)
        ReDim aD204(0)
        ReDim aD205(0)
        ReDim aD206(0)
        ReDim aD207(0)
        ReDim aD208(0)
        ReDim aD209_D_AVANS(0)
        ReDim aD209_D_OZHID(0)
        ReDim aD210(0)
        ReDim aD211_KOR(0)
        ReDim aD211_N_KOR(0)
        ReDim aD212(0)



        ReDim aD213(0)
        ReDim aD214(0)


        ReDim aD298(0)

        ReDim aOplataREGNB(0)
        ReDim aOplataDKOR(0)
        ReDim aFIXPL(0)


        Try
            ' The adapter is built from a command string and the shared connection. Fill opens
            ' that connection if it is closed, and the Finally block closes it on every exit path.
            Dim tmpDataAdapter As New SqlClient.SqlDataAdapter("EXECUTE CRP_VBK_OPLATA_138 " & _
                                                                    "        @BANK_ID     = " & gBANK_ID.ToString & _
                                                                    ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                                                                    ",         @PS_ID       = " & intPS_ID.ToString & _
                                                                    ",         @D_CALC      = " & sD_CALC _
                                                                        , gConString)

            tmpDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout

            ' Only the first table of the result is read, and any further result sets are not
            ' looked at.
            tmpDataAdapter.Fill(tmpDataSet)

            ' An empty result is reported as -4 rather than as an error. Exit Try still runs the
            ' Finally block.
            If tmpDataSet.Tables(0).Rows.Count <= 0 Then
                ReadOplataInfo_138I_XML = -4
                Exit Try
            End If

            ' Every array is grown together on each row to row count + 1 elements (the last slot
            ' stays unset, as the writers' For … To UBound - 1 expects). A new report
            ' field needs its own ReDim Preserve here as well as the reset above.
            For i = 0 To tmpDataSet.Tables(0).Rows.Count - 1

                ReDim Preserve aD201(i + 1)
                ReDim Preserve aD202(i + 1)
                ReDim Preserve aD203(i + 1)
                ReDim Preserve aD204(i + 1)
                ReDim Preserve aD205(i + 1)
                ReDim Preserve aD206(i + 1)
                ReDim Preserve aD207(i + 1)
                ReDim Preserve aD208(i + 1)
                ReDim Preserve aD209_D_AVANS(i + 1)
                ReDim Preserve aD209_D_OZHID(i + 1)
                ReDim Preserve aD210(i + 1)
                ReDim Preserve aD211_KOR(i + 1)
                ReDim Preserve aD211_N_KOR(i + 1)
                ReDim Preserve aD212(i + 1)

                ReDim Preserve aD213(i + 1)
                ReDim Preserve aD214(i + 1)

                ReDim Preserve aD298(i + 1)
                ReDim Preserve aOplataREGNB(i + 1)
                ReDim Preserve aOplataDKOR(i + 1)
                ReDim Preserve aFIXPL(i + 1)


                ' Sequence number, 1-based: row 0 gets "1" and row 4 gets "5".
                aD201(i) = (i + 1).ToString

                ' The same pattern holds for every field below: a DBNull column gives "", so no
                ' filled slot holds Nothing. Reading a column name that the result set lacks
                ' throws, which ends the read with -16.
                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("D_REFER")) Then
                    aD202(i) = ""
                Else
                    ' Dates go through Format with the dd.MM.yyyy pattern first and ChangeSepDate
                    ' second. D_AVANS, D_OZHID and DKOR take the same path.
                    aD202(i) = ChangeSepDate(Format(tmpDataSet.Tables(0).Rows(i)("D_REFER"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("DIRECTION")) Then
                    aD203(i) = ""
                Else
                    aD203(i) = tmpDataSet.Tables(0).Rows(i)("DIRECTION").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("KODOP")) Then
                    aD204(i) = ""
                Else
                    Dim strKODOP As String = tmpDataSet.Tables(0).Rows(i)("KODOP").ToString.Trim
                    ' Only the codes 35010, 35020 and 99010 can carry a subtype, which is appended
                    ' after an underscore when its column is non-null. For example, KODOP "35010"
                    ' with TYPE_35010_35020 = "2" gives "35010_2". A null subtype, or any other
                    ' code, leaves the trimmed code alone. The subtype columns are read only for
                    ' these codes.
                    Select Case strKODOP
                        Case "35010"
                            If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("TYPE_35010_35020")) Then
                                aD204(i) = strKODOP
                            Else
                                aD204(i) = strKODOP & "_" & _
                                        tmpDataSet.Tables(0).Rows(i)("TYPE_35010_35020").ToString
                            End If
                        Case "35020"
                            If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("TYPE_35010_35020")) Then
                                aD204(i) = strKODOP
                            Else
                                aD204(i) = strKODOP & "_" & _
                                        tmpDataSet.Tables(0).Rows(i)("TYPE_35010_35020").ToString
                            End If


                        ' 99010 takes its subtype from TYPE_99010, not from the column that 35010
                        ' and 35020 share.
                        Case "99010"

                            If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("TYPE_99010")) Then
                                aD204(i) = strKODOP
                            Else
                                aD204(i) = strKODOP & "_" & _
                                    tmpDataSet.Tables(0).Rows(i)("TYPE_99010").ToString
                            End If
                        Case Else
                            aD204(i) = strKODOP
                    End Select
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("VALP")) Then
                    aD205(i) = ""
                Else
                    aD205(i) = tmpDataSet.Tables(0).Rows(i)("VALP").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("SUMP")) Then
                    aD206(i) = ""
                Else
                    ' Convert.ToDecimal throws on a non-numeric value, which aborts the whole read
                    ' with -16. FormatSumForXML then produces the text form of the amount, and
                    ' SUMK follows the same path.
                    aD206(i) = FormatSumForXML(Convert.ToDecimal(tmpDataSet.Tables(0).Rows(i)("SUMP")))
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("VALK")) Then
                    aD207(i) = ""
                Else
                    aD207(i) = tmpDataSet.Tables(0).Rows(i)("VALK").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("SUMK")) Then
                    aD208(i) = ""
                Else
                    aD208(i) = FormatSumForXML(Convert.ToDecimal(tmpDataSet.Tables(0).Rows(i)("SUMK")))
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("D_AVANS")) Then
                    aD209_D_AVANS(i) = ""
                Else
                    aD209_D_AVANS(i) = ChangeSepDate(Format(tmpDataSet.Tables(0).Rows(i)("D_AVANS"), "dd.MM.yyyy"))
                End If
                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("D_OZHID")) Then
                    aD209_D_OZHID(i) = ""
                Else
                    aD209_D_OZHID(i) = ChangeSepDate(Format(tmpDataSet.Tables(0).Rows(i)("D_OZHID"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("KODS")) Then
                    aD210(i) = ""
                Else
                    aD210(i) = tmpDataSet.Tables(0).Rows(i)("KODS").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("KOR")) Then
                    aD211_KOR(i) = ""
                Else
                    aD211_KOR(i) = tmpDataSet.Tables(0).Rows(i)("KOR").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("N_KOR")) Then
                    aD211_N_KOR(i) = ""
                Else
                    aD211_N_KOR(i) = tmpDataSet.Tables(0).Rows(i)("N_KOR").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("KODS_IN_BANK")) Then
                    aD212(i) = ""
                Else
                    aD212(i) = tmpDataSet.Tables(0).Rows(i)("KODS_IN_BANK").ToString.Trim
                End If

                ' aD213 and aD214 are filled on every row even when the caller omitted them, and
                ' in that case the caller simply never sees the values.
                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("PR_PRED_DOC")) Then
                    aD213(i) = ""
                Else
                    aD213(i) = tmpDataSet.Tables(0).Rows(i)("PR_PRED_DOC").ToString.Trim
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("KOD_VAL")) Then
                    aD214(i) = ""
                Else
                    aD214(i) = tmpDataSet.Tables(0).Rows(i)("KOD_VAL").ToString.Trim
                End If


                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("PRIM")) Then
                    aD298(i) = ""
                Else
                    ' PRIM is the only field passed through ReplaceXml, while every other text
                    ' column is only trimmed.
                    aD298(i) = ReplaceXml(tmpDataSet.Tables(0).Rows(i)("PRIM").ToString.Trim)
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("REGNB")) Then
                    aOplataREGNB(i) = ""
                Else
                    aOplataREGNB(i) = tmpDataSet.Tables(0).Rows(i)("REGNB").ToString.Trim
                End If


                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("DKOR")) Then
                    aOplataDKOR(i) = ""
                Else
                    aOplataDKOR(i) = ChangeSepDate(Format(tmpDataSet.Tables(0).Rows(i)("DKOR"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(tmpDataSet.Tables(0).Rows(i)("FIXPL")) Then
                    aFIXPL(i) = ""
                Else
                    aFIXPL(i) = tmpDataSet.Tables(0).Rows(i)("FIXPL").ToString.Trim
                End If


            Next
            ' Success path, reached only after every row has been copied.
            ReadOplataInfo_138I_XML = 0
        Catch ex As Exception
            ' ex.ToString keeps the exception type, message and stack trace, not just the message.
            ReadOplataInfo_138I_XML = -16
            strError = ex.ToString
        Finally
            ' Runs on success, on -4 and on -16, so the shared connection is closed whichever way
            ' the function leaves.
            gConString.Close()
        End Try
    End Function
End Module
