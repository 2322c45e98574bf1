' Reads payment records for one resident and one PS_ID from the stored procedure
' CRP_VBK_OPLATA_138 and spreads each result row across parallel string arrays, one array per
' output field. Both functions take the same inputs and make the same call through the shared
' gConString connection. They differ only in which arrays they fill and which columns feed them.
' Row i of the result lands at index i of every array; NULLs become empty strings, dates pass
' through ChangeSepDate and sums through FormatSumForXML. The return code is 0 on success, -4 when
' the procedure returns no rows and -16 when anything throws, with the exception text in strError.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports System.Data.DataView
Partial Module VK

    ''' <summary>
    ''' Fills the 138I field arrays from CRP_VBK_OPLATA_138. aD213 and aD214 are optional, and a
    ''' caller that omits them gets nothing back in them. The PR_PRED_DOC and KOD_VAL columns are
    ''' still read for every row, so they must exist in the result set or the call returns -16.
    ''' </summary>
    Public Function ReadOplataKRInfo_138I_XML(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByVal sD_CALC As String, _
                                              ByRef aD201() As String, ByRef aD202() As String, ByRef aD203() As String, ByRef aD204() As String, _
                                              ByRef aD205() As String, ByRef aD206() As String, ByRef aD207() As String, ByRef aD208() As String, _
                                              ByRef aD209() As String, ByRef aD210_KOR() As String, ByRef aD210_N_KOR() As String, ByRef aD211() As String, _
                                              ByRef aD298() As String, ByRef aOplataREGNB() As String, ByRef aOplataDKOR() As String, ByRef strError As String, _
                                       Optional ByRef aD213() As String = Nothing, Optional ByRef aD214() As String = Nothing) As Integer

        Dim sqlCommand As SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        ' An empty date becomes the literal NULL in the command text, so the procedure receives a
        ' SQL NULL for @D_CALC. Any other value is pasted in exactly as FormatDateForSQL returns
        ' it, so that output must already be a valid SQL literal.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        ' Cleared up front so strError is empty whenever the result is 0 or -4; only the -16 path
        ' fills it.
        strError = ""

        ReadOplataKRInfo_138I_XML = 0

        ' Every output array is reset to a single Nothing element before the query runs. Even when
        ' the call fails or finds nothing, each ByRef array comes back non-null with upper bound
        ' 0, and nothing from a previous call survives.
        ReDim aD201(0)
        ReDim aD202(0)
        ReDim aD203(0)
        ReDim aD204(0)
        ReDim aD205(0)
        ReDim aD206(0)
        ReDim aD207(0)
        ReDim aD208(0)
        ReDim aD209(0)
        ReDim aD210_KOR(0)
        ReDim aD210_N_KOR(0)
        ReDim aD211(0)

        ReDim aD213(0)
        ReDim aD214(0)

        ReDim aD298(0)

        ReDim aOplataREGNB(0)
        ReDim aOplataDKOR(0)

        Try

            ' The parameters are concatenated into the EXECUTE text rather than bound. The
            ' integers and gBANK_ID go in through ToString, and sD_CALC goes in as either NULL or
            ' the FormatDateForSQL result.
            sqlCommand = New SqlClient.SqlDataAdapter("EXECUTE CRP_VBK_OPLATA_138 " & _
                                                      "        @BANK_ID     = " & gBANK_ID.ToString & _
                                                      ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                                                      ",         @PS_ID       = " & intPS_ID.ToString & _
                                                      ",         @D_CALC      = " & sD_CALC _
                                               , gConString)
            ' The timeout comes from the global gCommandTimeout, so a slow procedure fails with
            ' -16 instead of waiting indefinitely.
            sqlCommand.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCommand.Fill(ds)

            ' No rows gives -4. Exit Try still runs the Finally block, so the connection is closed
            ' and the arrays keep their single empty element.
            If ds.Tables(0).Rows.Count <= 0 Then
                ReadOplataKRInfo_138I_XML = -4
                Exit Try
            End If

            Dim iRow As Integer
            For iRow = 0 To ds.Tables(0).Rows.Count - 1

                ' All arrays are grown together so their indices stay aligned. The upper bound is
                ' iRow + 1, which always leaves one spare slot past the last filled row: with
                ' three rows every array has indices 0 to 3, rows land in 0 to 2 and index 3 stays
                ' Nothing. The number of filled rows therefore equals UBound, not UBound + 1.
                ReDim Preserve aD201(iRow + 1)
                ReDim Preserve aD202(iRow + 1)
                ReDim Preserve aD203(iRow + 1)
                ReDim Preserve aD204(iRow + 1)
                ReDim Preserve aD205(iRow + 1)
                ReDim Preserve aD206(iRow + 1)
                ReDim Preserve aD207(iRow + 1)
                ReDim Preserve aD208(iRow + 1)
                ReDim Preserve aD209(iRow + 1)
                ReDim Preserve aD210_KOR(iRow + 1)
                ReDim Preserve aD210_N_KOR(iRow + 1)
                ReDim Preserve aD211(iRow + 1)

                ReDim Preserve aD213(iRow + 1)
                ReDim Preserve aD214(iRow + 1)
                ReDim Preserve aD298(iRow + 1)
                ReDim Preserve aOplataREGNB(iRow + 1)
                ReDim Preserve aOplataDKOR(iRow + 1)

                ' D201 is a 1-based sequence number built here, not read from the database: row 0
                ' gets "1", row 1 gets "2".
                aD201(iRow) = (iRow + 1).ToString

                ' Every column below follows the same pattern: DBNull becomes an empty string,
                ' otherwise the value is converted. Naming a column the result set lacks throws,
                ' and the whole call returns -16.
                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("D_REFER")) Then
                    aD202(iRow) = ""
                Else
                    ' The date is first formatted as day, month and four-digit year separated by
                    ' dots, then handed to ChangeSepDate, whose output is what D202 receives.
                    aD202(iRow) = ChangeSepDate(Format(ds.Tables(0).Rows(iRow)("D_REFER"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("DIRECTION")) Then
                    aD203(iRow) = ""
                Else
                    aD203(iRow) = ds.Tables(0).Rows(iRow)("DIRECTION").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KODOP")) Then
                    aD204(iRow) = ""
                Else
                    ' The operation code is trimmed before matching. Only 35010, 35020 and 99010
                    ' get a suffix, taken from a type column when that column is not NULL. For
                    ' example, KODOP "35010 " with TYPE_35010_35020 = 2 gives "35010_2", and with
                    ' the type NULL it gives "35010".
                    Select Case ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                        Case "35010"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_35010_35020")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                ' The appended type value is not trimmed, unlike the code before
                                ' the underscore.
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_35010_35020").ToString
                            End If
                        Case "35020"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_35010_35020")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_35010_35020").ToString
                            End If
                        ' 99010 takes its suffix from TYPE_99010 rather than TYPE_35010_35020.
                        Case "99010"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_99010")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_99010").ToString
                            End If
                        ' Any other code, including one whose type columns are filled, is copied
                        ' as trimmed with no suffix.
                        Case Else
                            aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                    End Select
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("VALP")) Then
                    aD205(iRow) = ""
                Else
                    aD205(iRow) = ds.Tables(0).Rows(iRow)("VALP").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("SUMP")) Then
                    aD206(iRow) = ""
                Else
                    ' Convert.ToDecimal throws on a value it cannot convert. That ends the loop
                    ' with -16 and leaves the arrays filled only up to the row before the failure.
                    aD206(iRow) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(iRow)("SUMP")))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("VALK")) Then
                    aD207(iRow) = ""
                Else
                    aD207(iRow) = ds.Tables(0).Rows(iRow)("VALK").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("SUMK")) Then
                    aD208(iRow) = ""
                Else
                    aD208(iRow) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(iRow)("SUMK")))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KODS")) Then
                    aD209(iRow) = ""
                Else
                    aD209(iRow) = ds.Tables(0).Rows(iRow)("KODS").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KOR")) Then
                    aD210_KOR(iRow) = ""
                Else
                    aD210_KOR(iRow) = ds.Tables(0).Rows(iRow)("KOR").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("N_KOR")) Then
                    aD210_N_KOR(iRow) = ""
                Else
                    aD210_N_KOR(iRow) = ds.Tables(0).Rows(iRow)("N_KOR").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KODS_IN_BANK")) Then
                    aD211(iRow) = ""
                Else
                    aD211(iRow) = ds.Tables(0).Rows(iRow)("KODS_IN_BANK").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PR_PRED_DOC")) Then
                    aD213(iRow) = ""
                Else
                    aD213(iRow) = ds.Tables(0).Rows(iRow)("PR_PRED_DOC").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KOD_VAL")) Then
                    aD214(iRow) = ""
                Else
                    aD214(iRow) = ds.Tables(0).Rows(iRow)("KOD_VAL").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PRIM")) Then
                    aD298(iRow) = ""
                Else
                    ' PRIM is the only column passed through ReplaceXml; every other text value
                    ' goes into its array only trimmed.
                    aD298(iRow) = ReplaceXml(ds.Tables(0).Rows(iRow)("PRIM").ToString.Trim)
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("REGNB")) Then
                    aOplataREGNB(iRow) = ""
                Else
                    aOplataREGNB(iRow) = ds.Tables(0).Rows(iRow)("REGNB").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("DKOR")) Then
                    aOplataDKOR(iRow) = ""
                Else
                    ' DKOR gets the same date handling as D_REFER: dotted day.month.year, then
                    ' ChangeSepDate.
                    aOplataDKOR(iRow) = ChangeSepDate(Format(ds.Tables(0).Rows(iRow)("DKOR"), "dd.MM.yyyy"))
                End If

            Next

            ' Reached only after every row has been copied, so a 0 result means all arrays hold
            ' the full result set.
            ReadOplataKRInfo_138I_XML = 0

        Catch exc As Exception
            ' Any exception, whether from the connection, a missing column or a conversion, lands
            ' here. Arrays may hold a partial set of rows when the result is -16.
            ReadOplataKRInfo_138I_XML = -16
            strError = exc.ToString
        Finally
            ' Fill leaves a connection in the state it found it, so this Close matters when
            ' gConString was already open on entry. It closes the shared connection for every
            ' later user as well, on the success, -4 and -16 paths alike.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Uses the same query, array layout and return codes as ReadOplataKRInfo_138I_XML, but for the
    ''' 181I output. It adds F203 from the third-party columns and takes D211 from
    ''' ZARUBEZH_SCHET_KODS instead of KODS_IN_BANK. It adds F211 to F213 from the other
    ''' ZARUBEZH_SCHET columns, and aD213 and aD214 are required here.
    ''' </summary>
    Public Function Read_OplataKRInfo_181I_6663U_XML(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByVal sD_CALC As String, _
                                              ByRef aD201() As String, ByRef aD202() As String, ByRef aD203() As String, ByRef aF203() As String, _
                                              ByRef aD204() As String, ByRef aD205() As String, ByRef aD206() As String, ByRef aD207() As String, _
                                              ByRef aD208() As String, ByRef aD209() As String, ByRef aD210_KOR() As String, ByRef aD210_N_KOR() As String, _
                                              ByRef aD211() As String, ByRef aF211() As String, ByRef aF212() As String, ByRef aF213() As String, _
                                              ByRef aD213() As String, ByRef aD214() As String, ByRef aD298() As String, ByRef aOplataREGNB() As String, _
                                              ByRef aOplataDKOR() As String, ByRef strError As String) As Integer

        Dim sqlCommand As SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        ' Same date rule as the 138I reader: empty becomes NULL, anything else goes through
        ' FormatDateForSQL.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""

        Read_OplataKRInfo_181I_6663U_XML = 0

        ' Each array is reset to one Nothing element so a failed or empty call returns non-null
        ' arrays with upper bound 0.
        ReDim aD201(0)
        ReDim aD202(0)
        ReDim aD203(0)
        ReDim aF203(0)
        ReDim aD204(0)
        ReDim aD205(0)
        ReDim aD206(0)
        ReDim aD207(0)
        ReDim aD208(0)
        ReDim aD209(0)
        ReDim aD210_KOR(0)
        ReDim aD210_N_KOR(0)
        ReDim aD211(0)
        ReDim aF211(0)
        ReDim aF212(0)
        ReDim aF213(0)
        ReDim aD213(0)
        ReDim aD214(0)
        ReDim aD298(0)
        ReDim aOplataREGNB(0)
        ReDim aOplataDKOR(0)

        Try

            ' This calls the same procedure as the 138I reader, so its result set must carry the
            ' columns of both readers. A column missing from it makes this call return -16.
            sqlCommand = New SqlClient.SqlDataAdapter("EXECUTE CRP_VBK_OPLATA_138 " & _
                                                      "        @BANK_ID     = " & gBANK_ID.ToString & _
                                                      ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                                                      ",         @PS_ID       = " & intPS_ID.ToString & _
                                                      ",         @D_CALC      = " & sD_CALC _
                                               , gConString)
            sqlCommand.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCommand.Fill(ds)

            ' No rows gives -4; the Finally block still closes the connection.
            If ds.Tables(0).Rows.Count <= 0 Then
                Read_OplataKRInfo_181I_6663U_XML = -4
                Exit Try
            End If

            Dim iRow As Integer
            For iRow = 0 To ds.Tables(0).Rows.Count - 1

                ' Grown in step to upper bound iRow + 1, leaving one trailing Nothing slot exactly
                ' as in the 138I reader.
                ReDim Preserve aD201(iRow + 1)
                ReDim Preserve aD202(iRow + 1)
                ReDim Preserve aD203(iRow + 1)
                ReDim Preserve aF203(iRow + 1)
                ReDim Preserve aD204(iRow + 1)
                ReDim Preserve aD205(iRow + 1)
                ReDim Preserve aD206(iRow + 1)
                ReDim Preserve aD207(iRow + 1)
                ReDim Preserve aD208(iRow + 1)
                ReDim Preserve aD209(iRow + 1)
                ReDim Preserve aD210_KOR(iRow + 1)
                ReDim Preserve aD210_N_KOR(iRow + 1)
                ReDim Preserve aD211(iRow + 1)
                ReDim Preserve aF211(iRow + 1)
                ReDim Preserve aF212(iRow + 1)
                ReDim Preserve aF213(iRow + 1)
                ReDim Preserve aD213(iRow + 1)
                ReDim Preserve aD214(iRow + 1)
                ReDim Preserve aD298(iRow + 1)
                ReDim Preserve aOplataREGNB(iRow + 1)
                ReDim Preserve aOplataDKOR(iRow + 1)

                ' The 1-based row number is generated here: the first row gets "1".
                aD201(iRow) = (iRow + 1).ToString

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("D_REFER")) Then
                    aD202(iRow) = ""
                Else
                    aD202(iRow) = ChangeSepDate(Format(ds.Tables(0).Rows(iRow)("D_REFER"), "dd.MM.yyyy"))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("DIRECTION")) Then
                    aD203(iRow) = ""
                Else
                    aD203(iRow) = ds.Tables(0).Rows(iRow)("DIRECTION").ToString.Trim
                End If

                ' Or evaluates both tests, and if either column is DBNull the field stays empty. A
                ' half-filled pair is never written as "3/" or "/7". Otherwise NPP is trimmed and
                ' KODS appended as it stands: NPP "3 " with KODS 7 gives "3/7".
                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PS_THIRD_PARTY_NPP")) Or _
                   Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PS_THIRD_PARTY_KODS")) Then
                    aF203(iRow) = ""
                Else
                    aF203(iRow) = ds.Tables(0).Rows(iRow)("PS_THIRD_PARTY_NPP").ToString.Trim & "/" & ds.Tables(0).Rows(iRow)("PS_THIRD_PARTY_KODS")
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KODOP")) Then
                    aD204(iRow) = ""
                Else
                    ' KODOP handling matches the 138I reader: 35010 and 35020 take an untrimmed
                    ' TYPE_35010_35020 suffix, 99010 takes TYPE_99010, and every other code is
                    ' copied trimmed.
                    Select Case ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                        Case "35010"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_35010_35020")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_35010_35020").ToString
                            End If
                        Case "35020"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_35010_35020")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_35010_35020").ToString
                            End If
                        Case "99010"
                            If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("TYPE_99010")) Then
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                            Else
                                aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(iRow)("TYPE_99010").ToString
                            End If
                        Case Else
                            aD204(iRow) = ds.Tables(0).Rows(iRow)("KODOP").ToString.Trim
                    End Select
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("VALP")) Then
                    aD205(iRow) = ""
                Else
                    aD205(iRow) = ds.Tables(0).Rows(iRow)("VALP").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("SUMP")) Then
                    aD206(iRow) = ""
                Else
                    ' A value Convert.ToDecimal cannot convert throws and ends the whole read with
                    ' -16.
                    aD206(iRow) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(iRow)("SUMP")))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("VALK")) Then
                    aD207(iRow) = ""
                Else
                    aD207(iRow) = ds.Tables(0).Rows(iRow)("VALK").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("SUMK")) Then
                    aD208(iRow) = ""
                Else
                    aD208(iRow) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(iRow)("SUMK")))
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KODS")) Then
                    aD209(iRow) = ""
                Else
                    aD209(iRow) = ds.Tables(0).Rows(iRow)("KODS").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KOR")) Then
                    aD210_KOR(iRow) = ""
                Else
                    aD210_KOR(iRow) = ds.Tables(0).Rows(iRow)("KOR").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("N_KOR")) Then
                    aD210_N_KOR(iRow) = ""
                Else
                    aD210_N_KOR(iRow) = ds.Tables(0).Rows(iRow)("N_KOR").ToString.Trim
                End If

                ' D211 here comes from ZARUBEZH_SCHET_KODS, whereas the 138I reader fills D211
                ' from KODS_IN_BANK.
                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_KODS")) Then
                    aD211(iRow) = ""
                Else
                    aD211(iRow) = ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_KODS").ToString.Trim
                End If

                ' F211, F212 and F213 come from the three remaining ZARUBEZH_SCHET columns, each
                ' trimmed, with NULL giving an empty string.
                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_NAMEB")) Then
                    aF211(iRow) = ""
                Else
                    aF211(iRow) = ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_NAMEB").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_SWIFT_HP")) Then
                    aF212(iRow) = ""
                Else
                    aF212(iRow) = ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_SWIFT_HP").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_N_SCHET")) Then
                    aF213(iRow) = ""
                Else
                    aF213(iRow) = ds.Tables(0).Rows(iRow)("ZARUBEZH_SCHET_N_SCHET").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PR_PRED_DOC")) Then
                    aD213(iRow) = ""
                Else
                    aD213(iRow) = ds.Tables(0).Rows(iRow)("PR_PRED_DOC").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("KOD_VAL")) Then
                    aD214(iRow) = ""
                Else
                    aD214(iRow) = ds.Tables(0).Rows(iRow)("KOD_VAL").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("PRIM")) Then
                    aD298(iRow) = ""
                Else
                    ' As in the 138I reader, only PRIM passes through ReplaceXml before it is
                    ' stored.
                    aD298(iRow) = ReplaceXml(ds.Tables(0).Rows(iRow)("PRIM").ToString.Trim)
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("REGNB")) Then
                    aOplataREGNB(iRow) = ""
                Else
                    aOplataREGNB(iRow) = ds.Tables(0).Rows(iRow)("REGNB").ToString.Trim
                End If

                If Convert.IsDBNull(ds.Tables(0).Rows(iRow)("DKOR")) Then
                    aOplataDKOR(iRow) = ""
                Else
                    aOplataDKOR(iRow) = ChangeSepDate(Format(ds.Tables(0).Rows(iRow)("DKOR"), "dd.MM.yyyy"))
                End If

            Next

            ' Set only after the loop finishes every row.
            Read_OplataKRInfo_181I_6663U_XML = 0

        Catch exc As Exception
            ' The arrays may be partly filled when this code is returned; strError carries the
            ' full exception text.
            Read_OplataKRInfo_181I_6663U_XML = -16
            strError = exc.ToString
        Finally
            ' Closes the shared connection on every path, including the -4 early exit.
            gConString.Close()
        End Try

    End Function


End Module
