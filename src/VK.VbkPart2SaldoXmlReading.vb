' Pulls violation rows and saldo rows from three stored procedures and turns each result row into
' one slot of several parallel string arrays, ready to be written as XML values. Every function
' follows the same path: prepare the calculation date, reset the ByRef arrays, build an EXECUTE
' statement with the global gBANK_ID, fill a DataSet through gConString with gCommandTimeout, then
' walk Tables(0) row by row. Amounts become text through FormatSumForXML and dates through Format
' plus ChangeSepDate, while a SQL NULL becomes an empty string. Each function returns 0 on
' success, -4 when no rows come back, and -16 with the exception text in strError.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Partial Module VK


#Region "Interfaces_55M_XML"

    ''' <summary>
    ''' Fills eleven parallel arrays from VIOLATIONS_VBK_IV_II_SELECT. Element i of every array
    ''' describes result row i, so callers can index all of them together with one counter.
    ''' </summary>
    Public Function ReadVBK_IV_II_Info_138I_XML( _
                        ByVal intRESIDENT_ID As Integer, _
                        ByVal intPS_ID As Integer, _
                        ByVal strN_PS As String, _
                        ByVal sD_CALC As String, _
                        ByRef aD421() As String, _
                        ByRef aD422() As String, _
                        ByRef aD423() As String, _
                        ByRef aD424() As String, _
                        ByRef aD425() As String, _
                        ByRef aD426() As String, _
                        ByRef aD427() As String, _
                        ByRef aD428() As String, _
                        ByRef aD429() As String, _
                        ByRef aPD_REGNB() As String, _
                        ByRef aPD_DKOR() As String, _
                        ByRef strError As String) As Integer

        Dim tblViolations_IV_IIs As New DataSet
        Dim sqlDA As SqlDataAdapter
        Dim i As Integer

        ' An empty date is sent as the bare SQL keyword NULL, so the procedure gets a null
        ' @D_CALC. Any other value goes through FormatDateForSQL and is pasted into the statement
        ' with no quotes added here, so that helper's output must already be a usable SQL literal.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""

        ' Preset to 0. The Catch branch overwrites this with -16, and because the Catch has no
        ' Return, that assignment is the value the function ends with.
        ReadVBK_IV_II_Info_138I_XML = 0

        ' Each array is reset to a single element holding Nothing. A failure before the loop
        ' therefore leaves one-slot arrays rather than whatever the caller passed in, while an
        ' exception part way through the loop leaves the rows already filled.
        ReDim aD421(0)
        ReDim aD422(0)
        ReDim aD423(0)
        ReDim aD424(0)
        ReDim aD425(0)
        ReDim aD426(0)
        ReDim aD427(0)
        ReDim aD428(0)
        ReDim aD429(0)
        ReDim aPD_REGNB(0)
        ReDim aPD_DKOR(0)

        Try
            sqlDA = New SqlDataAdapter("EXECUTE VIOLATIONS_VBK_IV_II_SELECT " & _
                        "        @BANK_ID     = " & gBANK_ID.ToString & ", " & _
                        "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
                        "        @PS_ID       = " & intPS_ID.ToString & ", " & _
                        "        @D_CALC      = " & sD_CALC, _
                                       gConString)
            ' Fill opens gConString itself when it is closed. The Finally block below closes it on
            ' every exit.
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tblViolations_IV_IIs)

            ' Only the first result set is read. Zero rows returns -4 with the one-slot arrays
            ' from above, and the Finally block still runs on this early Return. If the procedure
            ' returns no result set at all, Tables(0) throws and the call reports -16 instead.
            If tblViolations_IV_IIs.Tables(0).Rows.Count <= 0 Then
                Return -4
            End If

            ' aD421 gets the 1-based position, not a column value, so the third row gets "3".
            ' ReDim Preserve grows every array by one slot per row, so after n rows each array has
            ' n elements (0 to n-1) and all lengths stay equal.
            For i = 0 To tblViolations_IV_IIs.Tables(0).Rows.Count - 1
                ReDim Preserve aD421(i)
                ReDim Preserve aD422(i)
                ReDim Preserve aD423(i)
                ReDim Preserve aD424(i)
                ReDim Preserve aD425(i)
                ReDim Preserve aD426(i)
                ReDim Preserve aD427(i)
                ReDim Preserve aD428(i)
                ReDim Preserve aD429(i)
                ReDim Preserve aPD_REGNB(i)
                ReDim Preserve aPD_DKOR(i)

                'ROZD421
                aD421(i) = (i + 1).ToString

                'ROZD422
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DATE_VIOLATION")) Then
                    ' A NULL column gives an empty string rather than Nothing, here and for every
                    ' column below, so a fully read row never leaves a Nothing element.
                    aD422(i) = ""

                Else
                    ' Format with dd.MM.yyyy yields a two-digit day, a two-digit month and a
                    ' four-digit year joined by dots, and that text is then handed to
                    ' ChangeSepDate.
                    aD422(i) = ChangeSepDate(Format(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy"))

                End If

                'ROZD423
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("KOD_VAL")) Then
                    aD423(i) = ""
                Else
                    ' KOD_VAL is kept as text and only trimmed of surrounding spaces.
                    aD423(i) = tblViolations_IV_IIs.Tables(0).Rows(i).Item("KOD_VAL").ToString.Trim
                End If

                'ROZD424
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_OZHID")) Then
                    aD424(i) = ""
                Else
                    ' Convert.ToDecimal throws on a value it cannot read as a number. That lands
                    ' in the Catch and turns the whole call into -16; otherwise FormatSumForXML
                    ' renders the decimal.
                    aD424(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_OZHID")))
                End If

                'ROZD425
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_IN")) Then
                    aD425(i) = ""
                Else
                    aD425(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_IN")))
                End If

                'ROZD426
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_VOZV")) Then
                    aD426(i) = ""
                Else
                    aD426(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_VOZV")))
                End If

                'ROZD427
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_ISPOLNEN")) Then
                    aD427(i) = ""
                Else
                    aD427(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_ISPOLNEN")))
                End If


                'ROZD428
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_VIOLATION")) Then
                    aD428(i) = ""
                Else
                    aD428(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_IV_IIs.Tables(0).Rows(i).Item("SUM_VIOLATION")))

                End If

                'ROZD429
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DATE_CRT_VIOLATION")) Then
                    aD429(i) = ""

                Else
                    aD429(i) = ChangeSepDate(Format(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DATE_CRT_VIOLATION"), "dd.MM.yyyy"))
                End If

                'N_VI_II
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("REGNB")) Then
                    aPD_REGNB(i) = ""
                Else
                    ' The registration value is trimmed text, like the currency code.
                    aPD_REGNB(i) = tblViolations_IV_IIs.Tables(0).Rows(i).Item("REGNB").ToString.Trim
                End If

                'D_V_II
                If Convert.IsDBNull(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DKOR")) Then
                    aPD_DKOR(i) = ""
                Else
                    ' DKOR uses the same dd.MM.yyyy and ChangeSepDate formatting as the other two
                    ' dates.
                    aPD_DKOR(i) = ChangeSepDate(Format(tblViolations_IV_IIs.Tables(0).Rows(i).Item("DKOR"), "dd.MM.yyyy"))
                End If


            Next


            ' Success leaves every array with exactly one element per result row.
            Return 0


        Catch ex As Exception
            ' ex.ToString carries the exception type, message and stack trace, not just the
            ' message.
            ReadVBK_IV_II_Info_138I_XML = -16
            strError = ex.ToString
        Finally
            ' This runs after both Return statements as well as after the Catch, so the shared
            ' connection is closed on every exit.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same flow as the IV_II reader, against VIOLATIONS_VBK_V_II_SELECT, but with ten arrays.
    ''' There is no SUM_VOZV column here, so from aD526 on each array holds the column that sits one
    ''' step later in the IV_II reader: aD526 is SUM_ISPOLNEN, whereas aD426 is SUM_VOZV.
    ''' </summary>
    Public Function ReadVBK_V_II_Info_XML( _
                       ByVal intRESIDENT_ID As Integer, _
                       ByVal intPS_ID As Integer, _
                       ByVal strN_PS As String, _
                       ByVal sD_CALC As String, _
                       ByRef aD521() As String, _
                       ByRef aD522() As String, _
                       ByRef aD523() As String, _
                       ByRef aD524() As String, _
                       ByRef aD525() As String, _
                       ByRef aD526() As String, _
                       ByRef aD527() As String, _
                       ByRef aD528() As String, _
                       ByRef aV_II_REGNB() As String, _
                       ByRef aV_II_DKOR() As String, _
                       ByRef strError As String) As Integer

        Dim tblViolations_V_IIs As New DataSet
        Dim sqlDA As SqlDataAdapter
        Dim i As Integer

        ' Same date rule as above: empty text becomes SQL NULL, anything else goes through
        ' FormatDateForSQL.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""

        ReadVBK_V_II_Info_XML = 0

        ' One-slot reset, so the -4 path and an early exception both hand back single-element
        ' arrays.
        ReDim aD521(0)
        ReDim aD522(0)
        ReDim aD523(0)
        ReDim aD524(0)
        ReDim aD525(0)
        ReDim aD526(0)
        ReDim aD527(0)
        ReDim aD528(0)
        ReDim aV_II_REGNB(0)
        ReDim aV_II_DKOR(0)

        Try
            sqlDA = New SqlDataAdapter("EXECUTE VIOLATIONS_VBK_V_II_SELECT " & _
                        "        @BANK_ID     = " & gBANK_ID.ToString & ", " & _
                        "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
                        "        @PS_ID       = " & intPS_ID.ToString & ", " & _
                        "        @D_CALC      = " & sD_CALC, _
                                       gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tblViolations_V_IIs)

            ' No rows gives -4, and the connection is still closed by Finally.
            If tblViolations_V_IIs.Tables(0).Rows.Count <= 0 Then
                Return -4
            End If


            ' As in the IV_II reader, each pass grows all ten arrays by one slot, keeping their
            ' indices aligned with the row number.
            For i = 0 To tblViolations_V_IIs.Tables(0).Rows.Count - 1
                ReDim Preserve aD521(i)
                ReDim Preserve aD522(i)
                ReDim Preserve aD523(i)
                ReDim Preserve aD524(i)
                ReDim Preserve aD525(i)
                ReDim Preserve aD526(i)
                ReDim Preserve aD527(i)
                ReDim Preserve aD528(i)
                ReDim Preserve aV_II_REGNB(i)
                ReDim Preserve aV_II_DKOR(i)

                'ROZD521
                aD521(i) = (i + 1).ToString

                'ROZD522
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("DATE_VIOLATION")) Then
                    aD522(i) = ""

                Else
                    aD522(i) = ChangeSepDate(Format(tblViolations_V_IIs.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy"))

                End If

                'ROZD523
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("KOD_VAL")) Then
                    aD523(i) = ""
                Else
                    aD523(i) = tblViolations_V_IIs.Tables(0).Rows(i).Item("KOD_VAL").ToString.Trim
                End If

                'ROZD524
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_OZHID")) Then
                    aD524(i) = ""
                Else
                    aD524(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_OZHID")))
                End If

                'ROZD525
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_IN")) Then
                    aD525(i) = ""
                Else
                    aD525(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_IN")))
                End If

                'ROZD526
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_ISPOLNEN")) Then
                    aD526(i) = ""
                Else
                    ' SUM_ISPOLNEN lands in aD526 here, one slot earlier than in the IV_II reader
                    ' because SUM_VOZV is absent.
                    aD526(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_ISPOLNEN")))
                End If

                'ROZD527
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_VIOLATION")) Then
                    aD527(i) = ""
                Else
                    aD527(i) = FormatSumForXML(Convert.ToDecimal(tblViolations_V_IIs.Tables(0).Rows(i).Item("SUM_VIOLATION")))

                End If

                'ROZD528
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("DATE_CRT_VIOLATION")) Then
                    aD528(i) = ""

                Else
                    ' The creation date of the violation fills the last numbered array, aD528.
                    aD528(i) = ChangeSepDate(Format(tblViolations_V_IIs.Tables(0).Rows(i).Item("DATE_CRT_VIOLATION"), "dd.MM.yyyy"))
                End If

                'N_VI_II
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("REGNB")) Then
                    aV_II_REGNB(i) = ""
                Else
                    aV_II_REGNB(i) = tblViolations_V_IIs.Tables(0).Rows(i).Item("REGNB").ToString.Trim
                End If

                'D_V_II
                If Convert.IsDBNull(tblViolations_V_IIs.Tables(0).Rows(i).Item("DKOR")) Then
                    aV_II_DKOR(i) = ""
                Else
                    ' A NULL DKOR gives an empty string; any other value is formatted like the
                    ' other dates.
                    aV_II_DKOR(i) = ChangeSepDate(Format(tblViolations_V_IIs.Tables(0).Rows(i).Item("DKOR"), "dd.MM.yyyy"))
                End If

            Next


            ' Reached only when every row converted without an exception.
            Return 0


        Catch ex As Exception
            ' The -16 stays the function value because the Catch has no Return.
            ReadVBK_V_II_Info_XML = -16
            strError = ex.ToString
        Finally
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Reads PS_SALDO_138 into eight parallel arrays, one element per balance row, with the same
    ''' date handling, return codes and connection close as the violation readers. Unlike them it
    ''' adds no running row number, and its single text column goes through ReplaceXml.
    ''' </summary>
    Public Function ReadSaldoInfo_138I_XML( _
                        ByVal intRESIDENT_ID As Integer, _
                        ByVal intPS_ID As Integer, _
                        ByVal sD_CALC As String, _
                        ByRef aD502() As String, _
                        ByRef aD503() As String, _
                        ByRef aD504() As String, _
                        ByRef aD505() As String, _
                        ByRef aD506() As String, _
                        ByRef aD507() As String, _
                        ByRef aD508() As String, _
                        ByRef aD509() As String, _
                        ByRef strError As String) As Integer

        Dim tblSaldoInfos As New DataSet
        Dim i As Integer

        ' Empty date means SQL NULL for @D_CALC; any other value is converted by FormatDateForSQL.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""

        ReadSaldoInfo_138I_XML = 0

        ' Single-element reset so the -4 and early -16 paths hand back one-slot arrays.
        ReDim aD502(0)
        ReDim aD503(0)
        ReDim aD504(0)
        ReDim aD505(0)
        ReDim aD506(0)
        ReDim aD507(0)
        ReDim aD508(0)
        ReDim aD509(0)

        Try
            ' The adapter is declared inside Try here, so it exists only within this block.
            Dim sqlDA As New SqlDataAdapter("EXECUTE PS_SALDO_138 " & _
                       "          @BANK_ID     = " & gBANK_ID.ToString & ", " & _
                       "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
                       "        @PS_ID       = " & intPS_ID.ToString & ", " & _
                       "        @D_CALC      = " & sD_CALC, _
                                       gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tblSaldoInfos)

            ' An empty saldo result returns -4 after the Finally close.
            If tblSaldoInfos.Tables(0).Rows.Count <= 0 Then
                Return -4
            End If


            ' Each pass adds one slot to all eight arrays, so index i always refers to result row
            ' i.
            For i = 0 To tblSaldoInfos.Tables(0).Rows.Count - 1
                ReDim Preserve aD502(i)
                ReDim Preserve aD503(i)
                ReDim Preserve aD504(i)
                ReDim Preserve aD505(i)
                ReDim Preserve aD506(i)
                ReDim Preserve aD507(i)
                ReDim Preserve aD508(i)
                ReDim Preserve aD509(i)


                'ROZD502
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("KVALK_G2")) Then
                    aD502(i) = ""
                Else
                    ' Only this column passes through ReplaceXml after trimming. The amount
                    ' columns below go straight from Convert.ToDecimal to FormatSumForXML.
                    aD502(i) = ReplaceXml(tblSaldoInfos.Tables(0).Rows(i).Item("KVALK_G2").ToString.Trim)
                End If

                'ROZD503
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_OPL_G3")) Then
                    aD503(i) = ""
                Else
                    ' A non-numeric amount makes Convert.ToDecimal throw, which ends the whole
                    ' call with -16 and leaves rows read so far in the arrays.
                    aD503(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_OPL_G3")))
                End If

                'ROZD504
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_OPL_G4")) Then
                    aD504(i) = ""
                Else
                    aD504(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_OPL_G4")))

                End If

                'ROZD505
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G5")) Then
                    aD505(i) = ""
                Else
                    aD505(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G5")))
                End If

                'ROZD506
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G6")) Then
                    aD506(i) = ""
                Else
                    aD506(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G6")))
                End If

                'ROZD507
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G7")) Then
                    aD507(i) = ""
                Else
                    aD507(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G7")))

                End If

                'ROZD508
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G8")) Then
                    aD508(i) = ""
                Else
                    aD508(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_PD_G8")))
                End If

                'ROZD509
                If Convert.IsDBNull(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_SALDO")) Then
                    aD509(i) = ""

                Else
                    ' SUM_SALDO fills aD509, the last of the eight arrays.
                    aD509(i) = FormatSumForXML(Convert.ToDecimal(tblSaldoInfos.Tables(0).Rows(i).Item("SUM_SALDO")))
                End If

            Next

            ' Success: every array has one element per saldo row.
            Return 0

        Catch ex As Exception
            ' Set as the function value, since the Catch does not Return.
            ReadSaldoInfo_138I_XML = -16
            strError = ex.ToString
        Finally
            ' Closes the shared connection whether the call returned 0, -4 or failed.
            gConString.Close()
        End Try

    End Function


#End Region

End Module
