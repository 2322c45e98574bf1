' Runs the CRP_VBK_OPLATA_138 stored procedure for one resident, transaction passport and
' calculation date, and unpacks each returned payment row into parallel string arrays passed by
' reference, one array per output field. Row n of the first result table lands at index n of every
' array, so callers must read the arrays together by index. Null columns become empty strings.
' Dates are formatted dd.MM.yyyy and passed through Common.ChangeSepDate, amounts go through
' Common.FormatSumForXML, and the note goes through ReplaceXml. The Integer result is 0 on
' success, -4 when no rows come back and -16 on any exception, with the exception text in
' strError.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO.Compression
Imports System.Math
Imports System.Reflection
Imports CrystalDecisions.Shared

Partial Module VK

    '######################################################################################################################################
    ''' ''Для 181-И на конкретную дату C 1 Июля 2022 года

    Function Read_OplataInfo_181I_6663U_XML(ByVal intRESIDENT_ID As Integer _
                    , ByVal intPS_ID As Integer _
                    , ByVal sD_CALC As String _
                    , ByRef aD201() As String _
                    , ByRef aD202() As String _
                    , ByRef aD203() As String _
                    , ByRef aF203() As String _
                    , ByRef aD204() As String _
                    , ByRef aF204() As String _
                    , ByRef aD205() As String _
                    , ByRef aD206() As String _
                    , ByRef aD207() As String _
                    , ByRef aD208() As String _
                    , ByRef aD209_D_AVANS() As String _
                    , ByRef aD209_D_OZHID() As String _
                    , ByRef aD210() As String _
                    , ByRef aD211_KOR() As String _
                    , ByRef aD211_N_KOR() As String _
                    , ByRef aD212() As String _
                    , ByRef aF212() As String _
                    , ByRef aF213() As String _
                    , ByRef aF214() As String _
                    , ByRef aD213() As String _
                    , ByRef aD214() As String _
                    , ByRef aD298() As String _
                    , ByRef aOplataREGNB() As String _
                    , ByRef aOplataDKOR() As String _
                    , ByRef aFIXPL() As String _
                    , ByRef strError As String) As Integer

        'Read_Oplata по RESIDENT_ID

        Dim sSQL As String
        ' Fill puts the procedure's result sets into this DataSet, and only Tables(0) is read
        ' below.
        Dim ds As New DataSet
        Dim da As SqlDataAdapter

        ' n is both the row index in Tables(0) and the slot index in every output array, which
        ' keeps the arrays aligned with the rows.
        Dim n As Integer

        ' An empty date is passed to the procedure as the bare SQL keyword NULL rather than a
        ' value. Any other text is converted by Common.FormatDateForSQL before it is spliced into
        ' the command text.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = Common.FormatDateForSQL(sD_CALC)
        End If

        Try

            strError = ""
            ' The function name holds the return code, so the -4 path below, which leaves through
            ' Exit Try, returns whatever was last assigned here or there.
            Read_OplataInfo_181I_6663U_XML = 0

            ' Every array is reset to a single empty slot before the query runs. A caller
            ' therefore never sees data from an earlier call, even when the procedure returns no
            ' rows or fails.
            ReDim aD201(0)
            ReDim aD202(0)
            ReDim aD203(0)
            ReDim aF203(0)

            ReDim aD204(0)
            ReDim aF204(0)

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
            ReDim aF212(0)
            ReDim aF213(0)
            ReDim aF214(0)

            ReDim aD213(0)

            ReDim aD214(0)

            ReDim aD298(0)

            ReDim aOplataREGNB(0)
            ReDim aOplataDKOR(0)

            ReDim aFIXPL(0)

            ' The command is a plain EXECUTE string built by concatenation. BANK_ID comes from the
            ' global Common.gBANK_ID, not from a parameter, and D_CALC is either NULL or the
            ' formatted date.
            sSQL = "EXECUTE CRP_VBK_OPLATA_138 " _
                            & "        @BANK_ID     = " & Common.gBANK_ID.ToString _
                            & ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString _
                            & ",         @PS_ID       = " & intPS_ID.ToString _
                            & ",         @D_CALC      = " & sD_CALC

            ' The adapter is given a connection string and opens and closes its own connection
            ' around Fill. CommandTimeout uses the shared gCommandTimeout so long runs of the
            ' procedure are not cut off at the default.
            da = New SqlDataAdapter(sSQL, Common.gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' With zero rows the arrays stay at one empty element each, and the function reports
            ' -4 instead of 0.
            If ds.Tables(0).Rows.Count > 0 Then
                For n = 0 To ds.Tables(0).Rows.Count - 1
                    ' All 25 arrays grow together on every row to row count + 1 elements: the last
                    ' slot stays unset, as the writers (For … To UBound - 1) expect.
                    ' Adding a field means adding its ReDim here and at the reset above.
                    ReDim Preserve aD201(n + 1)
                    ReDim Preserve aD202(n + 1)
                    ReDim Preserve aD203(n + 1)
                    ReDim Preserve aF203(n + 1)
                    ReDim Preserve aD204(n + 1)
                    ReDim Preserve aF204(n + 1)
                    ReDim Preserve aD205(n + 1)
                    ReDim Preserve aD206(n + 1)
                    ReDim Preserve aD207(n + 1)
                    ReDim Preserve aD208(n + 1)
                    ReDim Preserve aD209_D_AVANS(n + 1)
                    ReDim Preserve aD209_D_OZHID(n + 1)
                    ReDim Preserve aD210(n + 1)
                    ReDim Preserve aD211_KOR(n + 1)
                    ReDim Preserve aD211_N_KOR(n + 1)
                    ReDim Preserve aD212(n + 1)
                    ReDim Preserve aF212(n + 1)
                    ReDim Preserve aF213(n + 1)
                    ReDim Preserve aF214(n + 1)
                    ReDim Preserve aD213(n + 1)
                    ReDim Preserve aD214(n + 1)
                    ReDim Preserve aD298(n + 1)
                    ReDim Preserve aOplataREGNB(n + 1)
                    ReDim Preserve aOplataDKOR(n + 1)
                    ReDim Preserve aFIXPL(n + 1)

                    ' The sequence number is 1-based text, so the first row (n = 0) gets "1" and
                    ' the third row gets "3".
                    aD201(n) = (n + 1).ToString

                    If TypeOf ds.Tables(0).Rows(n)("D_REFER") Is DBNull Then
                        aD202(n) = ""
                    Else
                        ' A null D_REFER gives an empty string. Otherwise the value is formatted
                        ' day-first, then the separator is handled by Common.ChangeSepDate. The
                        ' same pattern is used for D_AVANS, D_OZHID and DKOR.
                        aD202(n) = Common.ChangeSepDate(Format(ds.Tables(0).Rows(n)("D_REFER"), "dd.MM.yyyy"))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("DIRECTION") Is DBNull Then
                        aD203(n) = ""
                    Else
                        aD203(n) = ds.Tables(0).Rows(n)("DIRECTION").ToString.Trim
                    End If

                    ' The third-party reference is filled only when both columns are non-null; if
                    ' either is null the field is empty. Only the NPP part is trimmed, so NPP " 3
                    ' " with KODS "840" gives "3/840".
                    If TypeOf ds.Tables(0).Rows(n)("PS_THIRD_PARTY_NPP") Is DBNull _
                   Or TypeOf ds.Tables(0).Rows(n)("PS_THIRD_PARTY_KODS") Is DBNull Then
                        aF203(n) = ""
                    Else
                        aF203(n) = ds.Tables(0).Rows(n)("PS_THIRD_PARTY_NPP").ToString.Trim & "/" & ds.Tables(0).Rows(n)("PS_THIRD_PARTY_KODS")
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("KODOP") Is DBNull Then
                        aD204(n) = ""
                    Else

                        ' The operation code is trimmed before matching. For 35010 and 35020 a
                        ' non-null TYPE_35010_35020 is appended after an underscore, so KODOP
                        ' "35010" with type 2 gives "35010_2". For 99010 the suffix comes from
                        ' TYPE_99010 instead. Any other code, or a null type, is copied as is, and
                        ' the suffix itself is not trimmed.
                        Select Case ds.Tables(0).Rows(n)("KODOP").ToString.Trim


                            Case "35010"
                                If TypeOf ds.Tables(0).Rows(n)("TYPE_35010_35020") Is DBNull Then
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim
                                Else
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(n)("TYPE_35010_35020").ToString
                                End If

                            Case "35020"
                                If TypeOf ds.Tables(0).Rows(n)("TYPE_35010_35020") Is DBNull Then
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim
                                Else
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(n)("TYPE_35010_35020").ToString
                                End If

                            Case "99010"

                                If TypeOf ds.Tables(0).Rows(n)("TYPE_99010") Is DBNull Then
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim
                                Else
                                    aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim & "_" & ds.Tables(0).Rows(n)("TYPE_99010").ToString
                                End If

                            Case Else
                                aD204(n) = ds.Tables(0).Rows(n)("KODOP").ToString.Trim

                        End Select

                    End If

                    If TypeOf ds.Tables(0).Rows(n)("VID_USLUG") Is DBNull Then
                        aF204(n) = ""
                    Else
                        aF204(n) = ds.Tables(0).Rows(n)("VID_USLUG").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("VALP") Is DBNull Then
                        aD205(n) = ""
                    Else
                        aD205(n) = ds.Tables(0).Rows(n)("VALP").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("SUMP") Is DBNull Then
                        aD206(n) = ""
                    Else
                        ' SUMP is converted to Decimal before formatting. A value that cannot
                        ' convert throws, which sends the whole call to the -16 path with the
                        ' arrays partly filled. SUMK below follows the same rule.
                        aD206(n) = Common.FormatSumForXML(System.Convert.ToDecimal(ds.Tables(0).Rows(n)("SUMP")))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("VALK") Is DBNull Then
                        aD207(n) = ""
                    Else
                        aD207(n) = ds.Tables(0).Rows(n)("VALK").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("SUMK") Is DBNull Then
                        aD208(n) = ""
                    Else
                        aD208(n) = Common.FormatSumForXML(System.Convert.ToDecimal(ds.Tables(0).Rows(n)("SUMK")))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("D_AVANS") Is DBNull Then
                        aD209_D_AVANS(n) = ""
                    Else
                        aD209_D_AVANS(n) = Common.ChangeSepDate(Format(ds.Tables(0).Rows(n)("D_AVANS"), "dd.MM.yyyy"))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("D_OZHID") Is DBNull Then
                        aD209_D_OZHID(n) = ""
                    Else
                        aD209_D_OZHID(n) = Common.ChangeSepDate(Format(ds.Tables(0).Rows(n)("D_OZHID"), "dd.MM.yyyy"))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("KODS") Is DBNull Then
                        aD210(n) = ""
                    Else
                        aD210(n) = ds.Tables(0).Rows(n)("KODS").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("KOR") Is DBNull Then
                        aD211_KOR(n) = ""
                    Else
                        aD211_KOR(n) = ds.Tables(0).Rows(n)("KOR").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("N_KOR") Is DBNull Then
                        aD211_N_KOR(n) = ""
                    Else
                        aD211_N_KOR(n) = ds.Tables(0).Rows(n)("N_KOR").ToString.Trim
                    End If

                    ' The four ZARUBEZH_SCHET columns fill aD212, aF212, aF213 and aF214. Each
                    ' column is trimmed on its own, so one can be empty while the others are set.
                    If TypeOf ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_KODS") Is DBNull Then
                        aD212(n) = ""
                    Else
                        aD212(n) = ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_KODS").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_NAMEB") Is DBNull Then
                        aF212(n) = ""
                    Else
                        aF212(n) = ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_NAMEB").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_SWIFT_HP") Is DBNull Then
                        aF213(n) = ""
                    Else
                        aF213(n) = ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_SWIFT_HP").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_N_SCHET") Is DBNull Then
                        aF214(n) = ""
                    Else
                        aF214(n) = ds.Tables(0).Rows(n)("ZARUBEZH_SCHET_N_SCHET").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("PR_PRED_DOC") Is DBNull Then
                        aD213(n) = ""
                    Else
                        aD213(n) = ds.Tables(0).Rows(n)("PR_PRED_DOC").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("KOD_VAL") Is DBNull Then
                        aD214(n) = ""
                    Else
                        aD214(n) = ds.Tables(0).Rows(n)("KOD_VAL").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("PRIM") Is DBNull Then
                        aD298(n) = ""
                    Else
                        ' PRIM is the only column passed through ReplaceXml. Every other text
                        ' field is only trimmed before it is returned.
                        aD298(n) = ReplaceXml(ds.Tables(0).Rows(n)("PRIM").ToString.Trim)
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("REGNB") Is DBNull Then
                        aOplataREGNB(n) = ""
                    Else
                        aOplataREGNB(n) = ds.Tables(0).Rows(n)("REGNB").ToString.Trim
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("DKOR") Is DBNull Then
                        aOplataDKOR(n) = ""
                    Else
                        ' DKOR uses the same day-first format and separator step as the other
                        ' dates, so all date fields reach the caller in one form.
                        aOplataDKOR(n) = Common.ChangeSepDate(Format(ds.Tables(0).Rows(n)("DKOR"), "dd.MM.yyyy"))
                    End If

                    If TypeOf ds.Tables(0).Rows(n)("FIXPL") Is DBNull Then
                        aFIXPL(n) = ""
                    Else
                        aFIXPL(n) = ds.Tables(0).Rows(n)("FIXPL").ToString.Trim
                    End If

                Next n

            Else
                ' Exit Try skips the Return 0 below but still runs the Finally block. Execution
                ' then continues after End Try, and the function returns the -4 held in its name.
                Read_OplataInfo_181I_6663U_XML = -4
                Exit Try
            End If


            ' Return 0 is reached only after every row has been copied. The Finally block still
            ' runs before control goes back to the caller.
            Return 0

        Catch ex As Exception

            ' Arrays already grown and filled for earlier rows are left as they are. A caller that
            ' gets -16 should not trust their contents. ex.ToString gives the exception type,
            ' message and stack trace, not just the message.
            Read_OplataInfo_181I_6663U_XML = -16
            strError = ex.ToString

        Finally

            ' Finally runs on all three exits, 0, -4 and -16, so gConString.Close is called
            ' whichever way the Try block ends.
            gConString.Close()

        End Try

        ' This line is reached only on the -4 and -16 paths, because Return 0 leaves the function
        ' straight after the Finally block.
        gConString.Close()

    End Function


End Module
