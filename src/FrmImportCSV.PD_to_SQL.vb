' Validates one parsed CSV row of string fields and passes it to the SPR_CONFIRM_LOAD stored
' procedure, returning an integer status that the caller reads as the row's outcome. PD_to_SQL
' checks the field count, opens the shared connection gConString and walks the array index by
' index, turning each field into a named SqlParameter. Required fields stop the walk with a
' numeric code, optional ones become DBNull when absent or blank, and dates and sums go through
' the helpers CheckDateFull, Convert_DDdotMMdotYYYY_To_Date and FormatSumForSQL. Only when every
' check passes is the procedure executed, after which its @RC, @WARN_MSG and @ERROR_MSG outputs
' are copied into the return value and into the strWARN_MSG and strERROR_MSG fields. GetParam is a
' separate bounds-checked lookup into such an array.
Imports BCCAS

Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form

    Private Function PD_to_SQL(ByVal data() As String) As Integer

        Dim s_ As New DataSet
        Dim RET As Integer
        Dim cmd As SqlClient.SqlCommand
        ' Highest index of data, not its length: a 25-field row gives 24, and an empty array gives
        ' -1.
        Dim x_UBound As Integer = 0

        RET = 0
        ' The two message fields are cleared before any early return, so a row rejected here never
        ' shows the warnings or errors left by the previous row's procedure call.
        strWARN_MSG = ""
        strERROR_MSG = ""

        ' UBound runs outside the Try, so a Nothing array raises ArgumentNullException to the
        ' caller instead of being turned into code 10.
        x_UBound = UBound(data)

        ' Accepts rows of 25 to 45 fields. For example, a 20-field row has UBound 19 and returns
        ' 2000, and a 46-field row has UBound 45 and returns 2100. Both returns happen before the
        ' connection is opened.
        If (x_UBound < 24) Then
            RET = 2000
            Return RET
        ElseIf (x_UBound > 44) Then
            RET = 2100
            Return RET
        End If

        Try

            ' The connection is opened before validation, so even rejected rows open and then
            ' close it. If Open throws, the Catch returns 10, and the Close in Finally is still
            ' harmless on a closed SqlConnection.
            gConString.Open()


            cmd = New SqlClient.SqlCommand

            ' The command is bound to the shared connection and the global timeout. Because every
            ' input parameter below is added by name, SqlClient matches them to the procedure by
            ' name and the order in which they are added does not matter.
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "SPR_CONFIRM_LOAD"

            cmd.Connection = gConString
            cmd.CommandTimeout = gCommandTimeout

            ' The three output parameters are declared first and read back after execution. The
            ' VarChar outputs need an explicit size, here 8000, or SqlClient rejects them when the
            ' command runs.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@WARN_MSG", SqlDbType.VarChar, 8000, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

            ' Each required field is tested for Nothing before Trim is called. Calling Trim on
            ' Nothing would throw, and the outer Catch would then report the generic 10 instead of
            ' the field's own code.
            If IsNothing(data(0)) Then
                RET = 2200
                GoTo Exit_Try_PD_to_SQL
            End If

            ' A value made only of spaces counts as missing. Accepted text is sent trimmed.
            If data(0).Trim.Length = 0 Then
                RET = 2200
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_BASE_NUMBER", data(0).Trim))
            End If

            If IsNothing(data(1)) Then
                RET = 2300
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(1).Trim.Length = 0 Then
                RET = 2300
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@N_PS", data(1).Trim))
            End If

            If IsNothing(data(2)) Then
                RET = 2400
                GoTo Exit_Try_PD_to_SQL
            End If

            ' Unlike the other required fields, data(2) has no separate blank check, so an empty
            ' string is judged only by CheckDateFull. Code 2400 is for a missing field and 2500 is
            ' for a date that fails the check.
            If CheckDateFull(data(2), True) = False Then
                RET = 2500
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED", Convert_DDdotMMdotYYYY_To_Date(data(2))))
            End If

            ' The document date may be missing only when the code in data(4), after trimming, is
            ' "01_3" or "01_4". For example, data(3) = "" with data(4) = " 01_4 " sends @D_DOC as
            ' NULL and jumps to Step_KODD. The same empty date with data(4) = "02_1", or with
            ' data(4) Nothing, returns 2600.
            If IsNothing(data(3)) Then
                If Not IsNothing(data(4)) Then
                    If data(4).Trim = "01_3" Or data(4).Trim = "01_4" Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_DOC", DBNull.Value))
                        GoTo Step_KODD
                    End If
                End If

                RET = 2600
                GoTo Exit_Try_PD_to_SQL
            End If

            ' This repeats the exemption for a blank rather than a Nothing date, so both forms of
            ' a missing date are treated the same way.
            If data(3).Trim.Length = 0 Then
                If Not IsNothing(data(4)) Then
                    If data(4).Trim = "01_3" Or data(4).Trim = "01_4" Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_DOC", DBNull.Value))
                        GoTo Step_KODD
                    End If
                End If

                RET = 2600
                GoTo Exit_Try_PD_to_SQL
            End If

            ' A date that is present must pass CheckDateFull even when data(4) would have allowed
            ' it to be missing. A failing date returns 2700, not 2600.
            If CheckDateFull(data(3), True) = False Then
                RET = 2700
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@D_DOC", Convert_DDdotMMdotYYYY_To_Date(data(3))))
            End If

' Both the normal path and the exempt-date path reach here with @D_DOC already added, so data(4)
' is still checked and required as @KODD even after it was used for the exemption.
Step_KODD:
            If IsNothing(data(4)) Then
                RET = 2800
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(4).Trim.Length = 0 Then
                RET = 2800
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@KODD", data(4).Trim))
            End If

            If IsNothing(data(5)) Then
                RET = 2900
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(5).Trim.Length = 0 Then
                RET = 2900
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@N_GTD", data(5).Trim))
            End If

            ' Indexes 5, 6 and 7 are required in turn, with codes 2900, 3000 and 3100. The amount
            ' in data(7) is passed to FormatSumForSQL instead of being sent as raw text.
            If IsNothing(data(6)) Then
                RET = 3000
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(6).Trim.Length = 0 Then
                RET = 3000
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VALP", data(6).Trim))
            End If

            If IsNothing(data(7)) Then
                RET = 3100
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(7).Trim.Length = 0 Then
                RET = 3100
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMP", FormatSumForSQL(data(7))))
            End If

            ' Indexes 8 to 20 are optional. A Nothing or whitespace-only value is sent as
            ' DBNull.Value, so the column is explicitly NULL, and any other value is trimmed
            ' first. None of these fields can reject the row except the bank date at index 13.
            If IsNothing(data(8)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@VALK", DBNull.Value))
            Else
                If data(8).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@VALK", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@VALK", data(8).Trim))
                End If
            End If

            If IsNothing(data(9)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK", DBNull.Value))
            Else
                If data(9).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK", FormatSumForSQL(data(9))))
                End If
            End If

            If IsNothing(data(10)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@KOR", DBNull.Value))
            Else
                If data(10).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@KOR", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@KOR", data(10).Trim))
                End If
            End If

            If IsNothing(data(11)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM", DBNull.Value))
            Else
                If data(11).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM", DBNull.Value))
                Else
                    ' Notes longer than 500 characters after trimming are cut to their first 500,
                    ' so a 620-character note is sent as characters 0 to 499 and the rest is
                    ' dropped without a warning.
                    If data(11).Trim.Length > 500 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM", data(11).Trim.Substring(0, 500)))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM", data(11).Trim))
                    End If

                End If
            End If

            If IsNothing(data(12)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DIRECTION", DBNull.Value))
            Else
                If data(12).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DIRECTION", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DIRECTION", data(12).Trim))
                End If
            End If

            If IsNothing(data(13)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_BANK", DBNull.Value))
            Else
                If data(13).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_BANK", DBNull.Value))
                Else
                    ' The bank date is validated only when it is present. A blank field becomes
                    ' NULL, while non-blank text that fails CheckDateFull returns 3200.
                    If CheckDateFull(data(13), True) = False Then
                        RET = 3200
                        GoTo Exit_Try_PD_to_SQL
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_BANK", Convert_DDdotMMdotYYYY_To_Date(data(13).Trim)))
                    End If
                End If
            End If

            If IsNothing(data(14)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR1", DBNull.Value))
            Else
                If data(14).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR1", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR1", data(14).Trim))
                End If
            End If

            If IsNothing(data(15)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR1", DBNull.Value))
            Else
                If data(15).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR1", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR1", data(15).Trim))
                End If
            End If

            If IsNothing(data(16)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR2", DBNull.Value))
            Else
                If data(16).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR2", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMR2", data(16).Trim))
                End If
            End If

            If IsNothing(data(17)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR2", DBNull.Value))
            Else
                If data(17).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR2", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMR2", data(17).Trim))
                End If
            End If

            If IsNothing(data(18)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMB", DBNull.Value))
            Else
                If data(18).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMB", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@FIO_UPOLNOMB", data(18).Trim))
                End If
            End If

            If IsNothing(data(19)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMB", DBNull.Value))
            Else
                If data(19).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMB", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@DOL_UPOLNOMB", data(19).Trim))
                End If
            End If

            If IsNothing(data(20)) Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@U_ISB_ID", DBNull.Value))
            Else
                If data(20).Trim.Length = 0 Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@U_ISB_ID", DBNull.Value))
                Else
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@U_ISB_ID", data(20).Trim))
                End If
            End If

            ' Indexes 21, 22 and 23 are required again, with codes 3300, 3400 and 3800.
            If IsNothing(data(21)) Then
                RET = 3300
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(21).Trim.Length = 0 Then
                RET = 3300
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@SPR_NUMBER", data(21).Trim))
            End If

            If IsNothing(data(22)) Then
                RET = 3400
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(22).Trim.Length = 0 Then
                RET = 3400
                GoTo Exit_Try_PD_to_SQL
            Else
                ' The CType conversion of data(22) to Integer is not guarded locally. Text such as
                ' "12a" throws into the outer Catch and yields 10 with an error box, not 3400,
                ' which covers only an absent or blank value.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@NPP", CType(data(22).Trim, Integer)))
            End If

            If IsNothing(data(23)) Then
                RET = 3800
                GoTo Exit_Try_PD_to_SQL
            End If

            If data(23).Trim.Length = 0 Then
                RET = 3800
                GoTo Exit_Try_PD_to_SQL
            Else
                cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIZ_138", data(23).Trim))
            End If

            ' From here on each column is optional and also guarded by the field count. The
            ' parameter for index k is added only when x_UBound is at least k + 1, and otherwise
            ' it is not sent at all rather than sent as NULL. For example, a 45-field row (UBound
            ' 44) passes every guard up to the one for index 43.
            If x_UBound >= 25 Then
                If IsNothing(data(24)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_IZM_FOR_KOR", DBNull.Value))
                Else
                    If data(24).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_IZM_FOR_KOR", DBNull.Value))
                    Else
                        ' Codes 3500, 3600, 3700, 3900, 4000, 4100, 4200 and 4400 follow the same
                        ' rule for the later date columns: an absent or blank value gives NULL,
                        ' and only non-blank text that fails CheckDateFull rejects the row.
                        If CheckDateFull(data(24), True) = False Then
                            RET = 3500
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_IZM_FOR_KOR", Convert_DDdotMMdotYYYY_To_Date(data(24).Trim)))
                        End If
                    End If
                End If
            End If

            If x_UBound >= 26 Then
                If IsNothing(data(25)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIZ_POST", DBNull.Value))
                Else
                    If data(25).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIZ_POST", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIZ_POST", data(25).Trim))
                    End If
                End If
            End If

            If x_UBound >= 27 Then
                If IsNothing(data(26)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_OZHID", DBNull.Value))
                Else
                    If data(26).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_OZHID", DBNull.Value))
                    Else
                        ' This is the only date check called with False as its second argument
                        ' where the others pass True. What the flag changes is decided inside
                        ' CheckDateFull.
                        If CheckDateFull(data(26), False) = False Then
                            RET = 3600
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_OZHID", Convert_DDdotMMdotYYYY_To_Date(data(26).Trim)))
                        End If
                    End If
                End If
            End If

            If x_UBound >= 28 Then
                If IsNothing(data(27)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@KODS", DBNull.Value))
                Else
                    If data(27).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@KODS", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@KODS", data(27).Trim))
                    End If
                End If
            End If

            If x_UBound >= 29 Then
                If IsNothing(data(28)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM_VBK", DBNull.Value))
                Else
                    If data(28).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM_VBK", DBNull.Value))
                    Else
                        ' The bank-side note is truncated to 500 characters after trimming, the
                        ' same limit as @PRIM.
                        If data(28).Trim.Length > 500 Then
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM_VBK", data(28).Trim.Substring(0, 500)))
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@PRIM_VBK", data(28).Trim))
                        End If
                    End If
                End If
            End If


            If x_UBound >= 30 Then
                If IsNothing(data(29)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_ACCEPT", DBNull.Value))
                Else
                    If data(29).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_ACCEPT", DBNull.Value))
                    Else
                        If CheckDateFull(data(29), True) = False Then
                            RET = 3700
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_ACCEPT", Convert_DDdotMMdotYYYY_To_Date(data(29).Trim)))
                        End If
                    End If
                End If
            End If

            If x_UBound >= 31 Then
                If IsNothing(data(30)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMP_OZHID", DBNull.Value))
                Else
                    If data(30).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMP_OZHID", DBNull.Value))
                    Else
                        ' Expected sums at indexes 30 and 31 use the same FormatSumForSQL
                        ' conversion as the required sum at index 7, but they are optional.
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMP_OZHID", FormatSumForSQL(data(30))))
                    End If
                End If
            End If

            If x_UBound >= 32 Then
                If IsNothing(data(31)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK_OZHID", DBNull.Value))
                Else
                    If data(31).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK_OZHID", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@SUMK_OZHID", FormatSumForSQL(data(31))))
                    End If
                End If
            End If

            If x_UBound >= 33 Then
                If IsNothing(data(32)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_911", DBNull.Value))
                Else
                    If data(32).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_911", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_911", data(32).Trim))
                    End If
                End If
            End If

            If x_UBound >= 34 Then
                If IsNothing(data(33)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_134", DBNull.Value))
                Else
                    If data(33).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_134", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_134", data(33).Trim))
                    End If
                End If
            End If

            If x_UBound >= 35 Then
                If IsNothing(data(34)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_VVOZ_TOV", DBNull.Value))
                Else
                    If data(34).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_VVOZ_TOV", DBNull.Value))
                    Else
                        If CheckDateFull(data(34), True) = False Then
                            RET = 3900
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_VVOZ_TOV", Convert_DDdotMMdotYYYY_To_Date(data(34).Trim)))
                        End If
                    End If
                End If
            End If


            If x_UBound >= 36 Then
                If IsNothing(data(35)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_TAX", DBNull.Value))
                Else
                    If data(35).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_TAX", DBNull.Value))
                    Else
                        If CheckDateFull(data(35), True) = False Then
                            RET = 4000
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_TAX", Convert_DDdotMMdotYYYY_To_Date(data(35).Trim)))
                        End If
                    End If
                End If
            End If

            If x_UBound >= 37 Then
                If IsNothing(data(36)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_TAX", DBNull.Value))
                Else
                    If data(36).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_TAX", DBNull.Value))
                    Else
                        If CheckDateFull(data(36), True) = False Then
                            RET = 4100
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_TAX", Convert_DDdotMMdotYYYY_To_Date(data(36).Trim)))
                        End If
                    End If
                End If
            End If

            If x_UBound >= 38 Then
                If IsNothing(data(37)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_STAT", DBNull.Value))
                Else
                    If data(37).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_STAT", DBNull.Value))
                    Else
                        If CheckDateFull(data(37), True) = False Then
                            RET = 4200
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_STAT", Convert_DDdotMMdotYYYY_To_Date(data(37).Trim)))
                        End If
                    End If
                End If

            End If

            If x_UBound >= 39 Then

                If IsNothing(data(38)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PDT", DBNull.Value))
                Else
                    If data(38).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PDT", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PDT", data(38).Trim))
                    End If
                End If
            End If

            If x_UBound >= 40 Then
                ' v_N_KOR is declared inside this block, so it exists only when the row has enough
                ' fields to reach index 39.
                Dim v_N_KOR As Integer

                If IsNothing(data(39)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@N_KOR", DBNull.Value))
                Else
                    If data(39).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@N_KOR", DBNull.Value))
                    Else
                        ' The implicit conversion of text to Integer is wrapped in its own Try, so
                        ' bad text returns the dedicated code 4300 instead of 10. For example, "7"
                        ' becomes 7, while "abc" returns 4300. The GoTo leaves the inner Catch for
                        ' the label at the end of the outer Try.
                        Try
                            v_N_KOR = data(39).Trim
                        Catch ex As Exception
                            RET = 4300
                            GoTo Exit_Try_PD_to_SQL
                        End Try

                        cmd.Parameters.Add(New SqlClient.SqlParameter("@N_KOR", v_N_KOR))
                    End If
                End If

            End If

            If x_UBound >= 41 Then
                If IsNothing(data(40)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@D_SPR_PREV", DBNull.Value))
                Else
                    If data(40).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@D_SPR_PREV", DBNull.Value))
                    Else
                        If CheckDateFull(data(40), True) = False Then
                            RET = 4400
                            GoTo Exit_Try_PD_to_SQL
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_SPR_PREV", Convert_DDdotMMdotYYYY_To_Date(data(40).Trim)))
                        End If
                    End If

                End If
            End If


            If x_UBound >= 42 Then
                If IsNothing(data(41)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PROC_PLAT", DBNull.Value))
                Else
                    If data(41).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PROC_PLAT", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_PROC_PLAT", data(41).Trim))
                    End If
                End If
            End If


            If x_UBound >= 43 Then
                If IsNothing(data(42)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_NEVOZVR", DBNull.Value))
                Else
                    If data(42).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_NEVOZVR", DBNull.Value))
                    Else
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_NEVOZVR", data(42).Trim))
                    End If
                End If
            End If


            If x_UBound >= 44 Then
                If IsNothing(data(43)) Then
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@VEKSEL", DBNull.Value))
                Else
                    If data(43).Trim.Length = 0 Then
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@VEKSEL", DBNull.Value))
                    Else
                        ' The bill field has a lower limit than the notes: anything over 100
                        ' characters after trimming is cut to its first 100.
                        If data(43).Trim.Length > 100 Then
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@VEKSEL", data(43).Trim.Substring(0, 100)))
                        Else
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@VEKSEL", data(43).Trim))
                        End If
                    End If
                End If

            End If


            ' The bank identifier comes from the global gBANK_ID rather than from the row, and it
            ' is added on every call that gets this far.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))

            ' The output parameters hold their values only after ExecuteNonQuery returns, so the
            ' reads below must stay after it.
            cmd.ExecuteNonQuery()
            ' The procedure's @RC becomes the return value. A value outside the Int16 range, or a
            ' NULL @RC, makes Convert.ToInt16 throw, so the row is reported as 10.
            RET = Convert.ToInt16(cmd.Parameters("@RC").Value)

            strWARN_MSG = CType(cmd.Parameters("@WARN_MSG").Value, String)
            strERROR_MSG = CType(cmd.Parameters("@ERROR_MSG").Value, String)

' The label is the last statement in the Try, so each validation GoTo skips execution and the
' output reads. The code set before the jump is returned, the message fields stay empty, and
' Finally still closes the connection.
Exit_Try_PD_to_SQL:

        Catch ex As Exception
            ' Exceptions are shown to the user through MsgError, and code 10 marks the row as
            ' not loaded.
            MsgError("  Ошибка при загрузке данных   " + vbNewLine + ex.ToString)
            RET = 10
        Finally
            ' This runs on every path inside the Try, including validation exits through the
            ' label, so gConString is closed whether or not the procedure ran.
            gConString.Close()
        End Try

        Return RET

    End Function

    ''' <summary>
    ''' Returns the field at index, or Nothing when index is at or past the end, so a short row
    ''' reads as a missing value instead of throwing. A negative index is not guarded and still
    ''' throws.
    ''' </summary>
    Private Function GetParam(ByVal data() As String, ByVal index As Integer) As Object
        If index < data.Length Then
            Return data(index)
        End If

        Return Nothing
    End Function

End Class
