' Runs one stored procedure for a given resident and record and spreads each returned row across a
' set of parallel string arrays, one array per output field, so that index i of every array
' describes result row i. Each column value is turned into text: nulls become empty strings, dates
' get a fixed day-month-year format, amounts go through Common.FormatSumForXML, and free text goes
' through ReplaceXml. The document-code field gets a suffix chosen from the DIRECTION column, from
' the 20th character of the record number, or from the TYPE column, in that order of precedence.
' Callers read the integer result first (0, -4 or -16) and then read the arrays, whose last slot
' is always left unset.
Partial Module VK

    ''' <summary>
    ''' Returns 0 when at least one row was read, -4 when the procedure returned no rows, and -16
    ''' when anything threw, with the exception text in strError. Every ByRef array, the optional
    ''' ones included, is rebuilt here, so any content the caller passed in is discarded. After n
    ''' rows each array has upper bound n: slots 0 to n-1 hold the rows and slot n stays Nothing.
    ''' </summary>
    Public Function ReadPDInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                  ByVal intPS_ID As Integer, _
                                  ByVal strN_PS As String, _
                                  ByVal N_RAZDEL As String, _
                                  ByVal sD_CALC As String, _
                                  ByRef aD301() As String, _
                                  ByRef aD302() As String, _
                                  ByRef aD303() As String, _
                                  ByRef aD304() As String, _
                                  ByRef aD305() As String, _
                                  ByRef aD306() As String, _
                                  ByRef aD307() As String, _
                                  ByRef aD308() As String, _
                                  ByRef aD309() As String, _
                                  ByRef aD310() As String, _
                                  ByRef aD311() As String, _
                                  ByRef aD312() As String, _
                                  ByRef aD398() As String, _
                                  ByRef aPR_911() As String, _
                                  ByRef aPR_134() As String, _
                                  ByRef aPD_REGNB() As String, _
                                  ByRef aPD_DKOR() As String, _
                                  ByRef aPD_TYPE_DR_PS() As String, _
                                  ByRef strError As String, _
                                  Optional ByRef aPR_265FZ() As String = Nothing, _
                                  Optional ByRef aSUM1_265FZ() As String = Nothing, _
                                  Optional ByRef aSUM1_N_265FZ() As String = Nothing, _
                                  Optional ByRef aSUM2_265FZ() As String = Nothing, _
                                  Optional ByRef aSUM2_N_265FZ() As String = Nothing, _
                                  Optional ByRef aF304() As String = Nothing) As Integer

        Dim cmd As SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        Dim intIndex As Integer
        ' Mid is 1-based, so this takes the 20th character of strN_PS. A shorter string gives "",
        ' which then matches no case in the suffix selection below.
        Dim sTypeDrPS As String = Mid(strN_PS, 20, 1)
        Dim strKODD As String = "" ' код документа
        Dim strProiz As String = "" ' признак принадлежности

        ' Stays DBNull when sD_CALC is empty, so the @D_CALC parameter is sent as SQL NULL rather
        ' than as a date.
        Dim objD_CALC As Object = DBNull.Value

        strError = ""
        ReadPDInfo_138I_XML = 0

        ' Each array is reset to a single empty slot before the query runs, so on the -4 and -16
        ' paths the caller still gets valid arrays rather than leftovers from an earlier call. On
        ' -16, rows filled before the exception remain in place.
        ReDim aD301(0)
        ReDim aD302(0)
        ReDim aD303(0)
        ReDim aD304(0)
        ReDim aF304(0)
        ReDim aD305(0)
        ReDim aD306(0)
        ReDim aD307(0)
        ReDim aD308(0)
        ReDim aD309(0)
        ReDim aD310(0)
        ReDim aD311(0)
        ReDim aD312(0)
        ReDim aD398(0)
        ReDim aPR_911(0)
        ReDim aPR_134(0)
        ReDim aPD_REGNB(0)
        ReDim aPD_DKOR(0)
        ReDim aPD_TYPE_DR_PS(0)
        ReDim aPR_265FZ(0)
        ReDim aSUM1_265FZ(0)
        ReDim aSUM1_N_265FZ(0)
        ReDim aSUM2_265FZ(0)
        ReDim aSUM2_N_265FZ(0)

        Try

            ' A Nothing sD_CALC throws here and is caught below as -16. Text that CDate cannot
            ' parse under the current culture fails the same way.
            If sD_CALC.Length <> 0 Then
                objD_CALC = CDate(sD_CALC)
            End If

            ' The bank, resident and record ids are integers written into the command text. The
            ' section flag and the calculation date are bound as parameters on the next lines.
            cmd = New SqlClient.SqlDataAdapter("EXECUTE CRP_VBK_CONFIRM_138 " & _
                                        "        @BANK_ID			= " & Common.gBANK_ID.ToString & "," & _
                                        "        @RESIDENT_ID		= " & intRESIDENT_ID.ToString & "," & _
                                        "        @PS_ID			    = " & intPS_ID.ToString & ", " & _
                                        "		 @PR_N_RAZDEL_VBK	= @PR_N_RAZDEL_VBK," & _
                                        "        @D_CALC            = @D_CALC", Common.gConString)

            cmd.SelectCommand.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", N_RAZDEL)
            cmd.SelectCommand.Parameters.AddWithValue("@D_CALC", objD_CALC)

            ' The shared timeout is applied before Fill, because Fill is the call that opens the
            ' connection and executes the procedure.
            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            cmd.Fill(ds)

            ' Only the first result table is read. Any further tables the procedure returns are
            ' ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                For intIndex = 0 To ds.Tables(0).Rows.Count - 1
                    ' The arrays grow one slot per row while keeping earlier values, which keeps
                    ' the spare trailing slot. With 3 rows the final upper bound is 3, rows use
                    ' slots 0 to 2, and slot 3 stays Nothing.
                    ReDim Preserve aD301(intIndex + 1)
                    ReDim Preserve aD302(intIndex + 1)
                    ReDim Preserve aD303(intIndex + 1)
                    ReDim Preserve aD304(intIndex + 1)
                    ReDim Preserve aF304(intIndex + 1)
                    ReDim Preserve aD305(intIndex + 1)
                    ReDim Preserve aD306(intIndex + 1)
                    ReDim Preserve aD307(intIndex + 1)
                    ReDim Preserve aD308(intIndex + 1)
                    ReDim Preserve aD309(intIndex + 1)
                    ReDim Preserve aD310(intIndex + 1)
                    ReDim Preserve aD311(intIndex + 1)
                    ReDim Preserve aD312(intIndex + 1)
                    ReDim Preserve aD398(intIndex + 1)
                    ReDim Preserve aPR_911(intIndex + 1)
                    ReDim Preserve aPR_134(intIndex + 1)
                    ReDim Preserve aPD_REGNB(intIndex + 1)
                    ReDim Preserve aPD_DKOR(intIndex + 1)
                    ReDim Preserve aPD_TYPE_DR_PS(intIndex + 1)
                    ReDim Preserve aPR_265FZ(intIndex + 1)
                    ReDim Preserve aSUM1_265FZ(intIndex + 1)
                    ReDim Preserve aSUM1_N_265FZ(intIndex + 1)
                    ReDim Preserve aSUM2_265FZ(intIndex + 1)
                    ReDim Preserve aSUM2_N_265FZ(intIndex + 1)

                    ' Sequence number counted from 1: row 0 gets "1" and row 4 gets "5".
                    aD301(intIndex) = (intIndex + 1).ToString
                    ' Of all the text columns, only N_GTD and PRIM_VBK are passed through
                    ' ReplaceXml. The other columns are only trimmed.
                    aD302(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("N_GTD")), "", ReplaceXml(ds.Tables(0).Rows(intIndex).Item("N_GTD").ToString.Trim))
                    ' Dates are first formatted as dd.MM.yyyy and then passed to
                    ' Common.ChangeSepDate. The same two steps are used for D_OZHID and DKOR
                    ' below.
                    aD303(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("D_DOC")), "", Common.ChangeSepDate(Format(ds.Tables(0).Rows(intIndex).Item("D_DOC"), "dd.MM.yyyy")))
                    If IsDBNull(ds.Tables(0).Rows(intIndex).Item("KODD")) Then
                        aD304(intIndex) = ""
                    Else
                        strKODD = ds.Tables(0).Rows(intIndex).Item("KODD").ToString.Trim
                        ' Only codes 01, 02, 04 and 14 ever get a suffix. Any other trimmed code,
                        ' such as "03", is stored exactly as read at the outer Else.
                        If strKODD = "01" Or strKODD = "02" Or strKODD = "04" Or strKODD = "14" Then

                            ' A non-null DIRECTION takes precedence over both record type and
                            ' TYPE: a KODD of "02" with a DIRECTION of "1" gives "02_1" without
                            ' looking at sTypeDrPS.
                            If Not IsDBNull(ds.Tables(0).Rows(intIndex).Item("DIRECTION")) Then
                                aD304(intIndex) = strKODD & "_" & ds.Tables(0).Rows(intIndex).Item("DIRECTION").ToString.Trim
                            Else
                                ' TYPE is read only on this branch, and only type "9" below
                                ' actually uses it. It is not trimmed, so " 1" would match no
                                ' case.
                                If IsDBNull(ds.Tables(0).Rows(intIndex).Item("TYPE")) Then
                                    strProiz = ""
                                Else
                                    strProiz = ds.Tables(0).Rows(intIndex).Item("TYPE").ToString
                                End If

                                ' For 01, 02 and 04, types 1 and 3 map to the _2 suffix and types
                                ' 2 and 4 map to _1. Example: KODD "04" with the 20th character
                                ' "3" gives "04_2".
                                Select Case strKODD

                                    Case "01"

                                        Select Case sTypeDrPS
                                            'Платеж "КОМПЕНСАЦИОННЫЙ" в пользу - юр.лица-нерезидента
                                            Case "1"
                                                strKODD = "01_2"
                                            Case "2"
                                                strKODD = "01_1"
                                                'Платеж "КОМПЕНСАЦИОННЫЙ" от физ.лица-нерезидента в пользу юр.лица-резидента
                                            Case "3"
                                                strKODD = "01_2"
                                            Case "4"
                                                strKODD = "01_1"

                                                ' Прочие
                                            Case "9"
                                                ' For type "9" the suffix comes from TYPE using the
                                                ' same 1/3 versus 2/4 split. Any other TYPE value
                                                ' leaves the bare code, such as "01".
                                                Select Case strProiz
                                                    Case "1"
                                                        strKODD = "01_2"
                                                    Case "2"
                                                        strKODD = "01_1"
                                                    Case "3"
                                                        strKODD = "01_2"
                                                    Case "4"
                                                        strKODD = "01_1"
                                                End Select

                                            ' An unmatched record type, including the "" that
                                            ' comes from a short strN_PS, leaves strKODD as the
                                            ' two-digit code with no suffix.
                                            Case Else
                                                'Сведения не определены
                                        End Select

                                    Case "02"

                                        Select Case sTypeDrPS
                                            'Платеж "КОМПЕНСАЦИОННЫЙ" в пользу - юр.лица-нерезидента
                                            Case "1"
                                                strKODD = "02_2"
                                            Case "2"
                                                strKODD = "02_1"
                                                'Платеж "КОМПЕНСАЦИОННЫЙ" от физ.лица-нерезидента в пользу юр.лица-резидента
                                            Case "3"
                                                strKODD = "02_2"
                                            Case "4"
                                                strKODD = "02_1"

                                                ' Прочие
                                            Case "9"
                                                Select Case strProiz
                                                    Case "1"
                                                        strKODD = "02_2"
                                                    Case "2"
                                                        strKODD = "02_1"
                                                    Case "3"
                                                        strKODD = "02_2"
                                                    Case "4"
                                                        strKODD = "02_1"
                                                End Select

                                            Case Else
                                                'Сведения не определены
                                        End Select

                                    Case "04"

                                        Select Case sTypeDrPS
                                            'Платеж "КОМПЕНСАЦИОННЫЙ" в пользу - юр.лица-нерезидента
                                            Case "1"
                                                strKODD = "04_2"
                                            Case "2"
                                                strKODD = "04_1"
                                                'Платеж "КОМПЕНСАЦИОННЫЙ" от физ.лица-нерезидента в пользу юр.лица-резидента
                                            Case "3"
                                                strKODD = "04_2"
                                            Case "4"
                                                strKODD = "04_1"

                                                ' Прочие
                                            Case "9"
                                                Select Case strProiz
                                                    Case "1"
                                                        strKODD = "04_2"
                                                    Case "2"
                                                        strKODD = "04_1"
                                                    Case "3"
                                                        strKODD = "04_2"
                                                    Case "4"
                                                        strKODD = "04_1"
                                                End Select

                                            Case Else
                                                'Сведения не определены
                                        End Select

                                    Case "14"

                                        ' Code 14 uses the reverse mapping: types 1 and 3 give
                                        ' "14_1" and types 2 and 4 give "14_2". Example: type "9"
                                        ' with TYPE "2" gives "14_2".
                                        Select Case sTypeDrPS
                                            'Платеж "КОМПЕНСАЦИОННЫЙ" в пользу - юр.лица-нерезидента
                                            Case "1"
                                                strKODD = "14_1"
                                            Case "2"
                                                strKODD = "14_2"
                                                'Платеж "КОМПЕНСАЦИОННЫЙ" от физ.лица-нерезидента в пользу юр.лица-резидента
                                            Case "3"
                                                strKODD = "14_1"
                                            Case "4"
                                                strKODD = "14_2"

                                                ' Прочие
                                            Case "9"
                                                Select Case strProiz
                                                    Case "1"
                                                        strKODD = "14_1"
                                                    Case "2"
                                                        strKODD = "14_2"
                                                    Case "3"
                                                        strKODD = "14_1"
                                                    Case "4"
                                                        strKODD = "14_2"
                                                End Select

                                            Case Else
                                                'Сведения не определены
                                        End Select

                                    Case Else
                                        strKODD = strKODD

                                End Select

                                ' strKODD is shared across loop iterations, but it is reassigned
                                ' from the current row before every use, so no earlier row's code
                                ' reaches this slot.
                                aD304(intIndex) = strKODD

                            End If
                        Else
                            aD304(intIndex) = strKODD
                        End If

                    End If
                    ' № смежного ПС, КПП
                    If IsDBNull(ds.Tables(0).Rows(intIndex).Item("PS_THIRD_PARTY_NPP")) Or IsDBNull(ds.Tables(0).Rows(intIndex).Item("PS_THIRD_PARTY_KODS")) Then
                        ' Both the number and the code must be present; if either is null the
                        ' field is empty. Otherwise the value is the trimmed number, a slash and
                        ' the code exactly as stored, with no trim.
                        aF304(intIndex) = ""
                    Else
                        aF304(intIndex) = ds.Tables(0).Rows(intIndex).Item("PS_THIRD_PARTY_NPP").ToString.Trim & "/" & ds.Tables(0).Rows(intIndex).Item("PS_THIRD_PARTY_KODS")
                    End If
                    aD305(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("VALP")), "", ds.Tables(0).Rows(intIndex).Item("VALP").ToString.Trim)
                    ' The amount is empty when SUMP is null. When an expected amount is also
                    ' present, both formatted amounts are joined with a slash, giving
                    ' "sum/expected"; otherwise only the first amount is written. SUMK and
                    ' SUMK_OZHID on the next field follow the same rule.
                    aD306(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUMP")), "", If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUMP_OZHID")), Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMP"))), Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMP"))) & "/" & Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMP_OZHID")))))
                    aD307(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("VALK")), "", ds.Tables(0).Rows(intIndex).Item("VALK").ToString.Trim)
                    aD308(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUMK")), "", If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUMK_OZHID")), Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMK"))), Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMK"))) & "/" & Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUMK_OZHID")))))
                    aD309(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("PRIZ_POST")), "", ds.Tables(0).Rows(intIndex).Item("PRIZ_POST").ToString.Trim)
                    aD310(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("D_OZHID")), "", Common.ChangeSepDate(Format(ds.Tables(0).Rows(intIndex).Item("D_OZHID"), "dd.MM.yyyy")))

                    ' The field is empty only when both columns are null. Codes 22_3 and 22_4 read
                    ' KOR_VBK and every other code reads KOR. If the chosen column is the null
                    ' one, DBNull.ToString puts empty text here.
                    If IsDBNull(ds.Tables(0).Rows(intIndex).Item("KOR")) And IsDBNull(ds.Tables(0).Rows(intIndex).Item("KOR_VBK")) Then
                        aD311(intIndex) = ""
                    ElseIf aD304(intIndex) = "22_3" Or aD304(intIndex) = "22_4" Then
                        aD311(intIndex) = ds.Tables(0).Rows(intIndex).Item("KOR_VBK").ToString.Trim
                    Else
                        aD311(intIndex) = ds.Tables(0).Rows(intIndex).Item("KOR").ToString.Trim
                    End If

                    aD312(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("KODS")), "", ds.Tables(0).Rows(intIndex).Item("KODS").ToString.Trim)
                    aD398(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("PRIM_VBK")), "", ReplaceXml(ds.Tables(0).Rows(intIndex).Item("PRIM_VBK").ToString.Trim))
                    ' Only an exact "*" is kept. A null column converts to empty text, so it falls
                    ' to "" like any other value. PR_134 on the next line works the same way.
                    aPR_911(intIndex) = If(ds.Tables(0).Rows(intIndex).Item("PR_911").ToString = "*", "*", "")
                    aPR_134(intIndex) = If(ds.Tables(0).Rows(intIndex).Item("PR_134").ToString = "*", "*", "")
                    aPD_REGNB(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("REGNB")), "", ds.Tables(0).Rows(intIndex).Item("REGNB").ToString.Trim)
                    aPD_DKOR(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("DKOR")), "", Common.ChangeSepDate(Format(ds.Tables(0).Rows(intIndex).Item("DKOR"), "dd.MM.yyyy")))
                    aPD_TYPE_DR_PS(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("TYPE_DR_PS")), "", ds.Tables(0).Rows(intIndex).Item("TYPE_DR_PS").ToString.Trim)
                    ' This flag and the four amounts below always get values, even when the caller
                    ' left these optional arrays at their default.
                    aPR_265FZ(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("PR_265FZ")), "", ds.Tables(0).Rows(intIndex).Item("PR_265FZ").ToString.Trim)
                    ' A zero amount is written as the literal "0" instead of going through
                    ' Common.FormatSumForXML, and a null amount gives "". The other three 265FZ
                    ' amounts follow the same rule.
                    aSUM1_265FZ(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUM1_265FZ")), "", If(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM1_265FZ")) = 0, "0", Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM1_265FZ")))))
                    aSUM1_N_265FZ(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUM1_N_265FZ")), "", If(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM1_N_265FZ")) = 0, "0", Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM1_N_265FZ")))))
                    aSUM2_265FZ(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUM2_265FZ")), "", If(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM2_265FZ")) = 0, "0", Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM2_265FZ")))))
                    aSUM2_N_265FZ(intIndex) = If(IsDBNull(ds.Tables(0).Rows(intIndex).Item("SUM2_N_265FZ")), "", If(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM2_N_265FZ")) = 0, "0", Common.FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(intIndex).Item("SUM2_N_265FZ")))))
                Next
                ReadPDInfo_138I_XML = 0
            Else
                ' An empty result is reported as -4 and is not an exception, so strError stays
                ' empty and each array holds its single unset slot.
                ReadPDInfo_138I_XML = -4
            End If

        Catch ex As Exception
            ' The full exception text, including the stack trace, is returned to the caller
            ' through strError.
            ReadPDInfo_138I_XML = -16
            strError = ex.ToString
        Finally
            ' Runs on every path, success, no rows or exception alike, so Common.gConString is
            ' closed before control returns to the caller.
            Common.gConString.Close()
        End Try

    End Function

End Module
