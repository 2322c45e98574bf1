' Validates one already-split delimited row and hands it to the stored procedure SPR_VAL_OPR_LOAD,
' returning an integer status for that row. The row length is checked first, then each field by
' its fixed position: required fields stop the row with a field-specific code, and blank optional
' fields are sent as DBNull. Only once every parameter is built is the procedure run; its @RC
' output becomes the return value, and its two message outputs are copied into strWARN_MSG and
' strERROR_MSG. The shared connection gConString is opened inside the Try and closed in Finally,
' so each call opens and closes it once.
Imports System.Data.SqlClient
Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------
    Private Function ValOpr_to_SQL(ByVal data() As String) As Int32
        '---------------------------------------------------------------------------
        Dim ds As New DataSet
        Dim sql_com As SqlCommand
        ' Col_Razd holds UBound, which is the last index and not the field count, so a row of 27
        ' fields gives 26 here and a row of 40 fields gives 39.
        Dim Col_Razd As Integer = 0
        ValOpr_to_SQL = 0
        ' Both message fields are cleared before any check, so a row rejected by validation never
        ' shows the warnings or errors left from the previous row.
        strWARN_MSG = ""
        strERROR_MSG = ""
        Col_Razd = UBound(data)

        ' Indexes 0 through 25 are read unconditionally below, so at least 27 fields (UBound 26)
        ' are needed; 2000 is returned before the connection is opened, so no Finally is involved.
        If Col_Razd < 26 Then
            ValOpr_to_SQL = 2000
            Exit Function
        End If

        ' More than 40 fields (UBound above 39) is rejected with 2100, also before any database
        ' work.
        If Col_Razd > 39 Then
            ValOpr_to_SQL = 2100
            Exit Function
        End If

        ValOpr_to_SQL = 0
        Try
            ' The connection is a shared global; every exit from here on, including Exit Try, Exit
            ' Function and the Catch, passes through Finally, where it is closed again.
            gConString.Open()
            sql_com = New SqlCommand
            ' With CommandType.StoredProcedure, SqlClient binds parameters by their names, so the
            ' order of the Add calls below does not have to follow the procedure's parameter
            ' order.
            sql_com.CommandType = CommandType.StoredProcedure
            sql_com.CommandText = "SPR_VAL_OPR_LOAD"
            sql_com.Connection = gConString
            sql_com.CommandTimeout = gCommandTimeout
            ' @RC is an output Int that carries the procedure's result code, which becomes this
            ' function's return value after ExecuteNonQuery.
            sql_com.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, _
                                    4, System.Data.ParameterDirection.Output, _
                                    False, CType(10, Byte), CType(0, Byte), "", _
                                    System.Data.DataRowVersion.Current, Nothing))

            ' The bank identifier comes from the global gBANK_ID rather than from the row, so
            ' every row of the file is loaded under the same bank.
            sql_com.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            ' Warning text returned by the procedure, up to 8000 characters, later copied into
            ' strWARN_MSG.
            sql_com.Parameters.Add(New SqlParameter("@WARN_MSG", SqlDbType.VarChar, _
                                        8000, System.Data.ParameterDirection.Output, _
                                        False, CType(10, Byte), CType(0, Byte), "", _
                                        System.Data.DataRowVersion.Current, Nothing))
            ' Error text returned by the procedure, later copied into strERROR_MSG; both outputs
            ' are only read after a successful execute.
            sql_com.Parameters.Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, _
                            8000, System.Data.ParameterDirection.Output, _
                            False, CType(10, Byte), CType(0, Byte), "", _
                            System.Data.DataRowVersion.Current, Nothing))

            '-------------------------------------------------------
            'Данные из верних строк
            If IsNothing(data(0)) Then
                ' Required fields all use this guard: the Nothing check must come before Trim,
                ' because Trim on Nothing would throw and end in the general Catch with code 10
                ' instead of the field's own code.
                ValOpr_to_SQL = 2200
                Exit Try
            End If
            ' A field of only spaces counts as missing, so " " for index 0 gives 2200 just as
            ' Nothing does.
            If data(0).Trim.Length = 0 Then
                ValOpr_to_SQL = 2200
                Exit Try
            End If

            ' Values are trimmed before being sent, so " 123 " reaches the procedure as "123".
            sql_com.Parameters.Add(New SqlParameter("@RESIDENT_BASE_NUMBER", data(0).Trim))

            If IsNothing(data(1)) Then
                ValOpr_to_SQL = 2300
                Exit Try
            End If
            If data(1).Trim.Length = 0 Then
                ValOpr_to_SQL = 2300
                Exit Try
            End If
            ' A missing, blank or invalid date all share code 2300; the caller cannot tell which
            ' of the three failed from the code alone.
            If CheckDateFull(data(1).Trim, True) = False Then
                ValOpr_to_SQL = 2300
                Exit Try
            End If
            ' Conversion happens only after CheckDateFull accepted the trimmed text, so the
            ' converter is never given a string that failed the check.
            sql_com.Parameters.Add(New SqlParameter("@D_PRED", Convert_DDdotMMdotYYYY_To_Date(data(1).Trim)))
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(2)) Then
                ' Optional fields follow this pattern: Nothing or blank text is sent explicitly as
                ' DBNull rather than as an empty string.
                sql_com.Parameters.Add(New SqlParameter("@D_PRED_BANK", System.DBNull.Value))
            Else
                If data(2).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@D_PRED_BANK", System.DBNull.Value))
                Else

                    ' An optional date that is present but fails CheckDateFull rejects the whole
                    ' row with 2400; it is not quietly replaced by DBNull.
                    If CheckDateFull(data(2).Trim, True) = False Then
                        ValOpr_to_SQL = 2400
                        Exit Try
                    End If
                    sql_com.Parameters.Add(New SqlParameter("@D_PRED_BANK", Convert_DDdotMMdotYYYY_To_Date(data(2).Trim)))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(3)) Then
                sql_com.Parameters.Add(New SqlParameter("@N_SCHET", System.DBNull.Value))
            Else
                If data(3).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@N_SCHET", System.DBNull.Value))
                Else

                    ' Account number is passed as trimmed text with no format check here.
                    sql_com.Parameters.Add(New SqlParameter("@N_SCHET", data(3).Trim))
                End If
            End If
            '-------------------------------------------------------------------
            If IsNothing(data(4)) Then
                ValOpr_to_SQL = 2500
                Exit Try
            End If
            If data(4).Trim.Length = 0 Then
                ValOpr_to_SQL = 2500
                Exit Try
            End If
            ' Same three-way rejection as index 1, under code 2500.
            If CheckDateFull(data(4).Trim, True) = False Then
                ValOpr_to_SQL = 2500
                Exit Try
            End If
            ' Fields from index 5 onward describe the operation itself, while indexes 0 to 4
            ' describe the header part of the row.
            sql_com.Parameters.Add(New SqlParameter("@D_SPR", Convert_DDdotMMdotYYYY_To_Date(data(4).Trim)))
            'Данные из строк
            '-------------------------------------------------------------------
            If IsNothing(data(5)) Then
                ValOpr_to_SQL = 2600
                Exit Try
            End If
            If data(5).Trim.Length = 0 Then
                ValOpr_to_SQL = 2600
                Exit Try
            End If
            ' Indexes 5, 6 and 7 are required text fields with no format check, failing with 2600,
            ' 2700 and 2800 respectively.
            sql_com.Parameters.Add(New SqlParameter("@DIRECTION", data(5).Trim))
            '-------------------------------------------------------------------
            If IsNothing(data(6)) Then
                ValOpr_to_SQL = 2700
                Exit Try
            End If
            If data(6).Trim.Length = 0 Then
                ValOpr_to_SQL = 2700
                Exit Try
            End If
            sql_com.Parameters.Add(New SqlParameter("@KODOP", data(6).Trim))
            '-------------------------------------------------------------------
            If IsNothing(data(7)) Then
                ValOpr_to_SQL = 2800
                Exit Try
            End If
            If data(7).Trim.Length = 0 Then
                ValOpr_to_SQL = 2800
                Exit Try
            End If
            sql_com.Parameters.Add(New SqlParameter("@VALP", data(7).Trim))
            '-------------------------------------------------------------------
            If IsNothing(data(8)) Then
                ' The amount is required; a missing or blank value gives 2900.
                ValOpr_to_SQL = 2900
                Exit Try
            End If
            If data(8).Trim.Length = 0 Then
                ValOpr_to_SQL = 2900
                Exit Try
            End If
            ' FormatSumForSQL receives the raw untrimmed text, and its result, not the original
            ' string, is what gets bound to @SUMP.
            sql_com.Parameters.Add(New SqlParameter("@SUMP", FormatSumForSQL(data(8))))
            '--------------------------------------------------------------------
            'Необязательный

            If IsNothing(data(9)) Then
                sql_com.Parameters.Add(New SqlParameter("@D_ZA", System.DBNull.Value))
            Else
                If data(9).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@D_ZA", System.DBNull.Value))
                Else

                    ' Optional date at index 9; a bad value gives 3000.
                    If CheckDateFull(data(9).Trim, True) = False Then
                        ValOpr_to_SQL = 3000
                        Exit Try
                    End If
                    sql_com.Parameters.Add(New SqlParameter("@D_ZA", Convert_DDdotMMdotYYYY_To_Date(data(9).Trim)))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(10)) Then
                sql_com.Parameters.Add(New SqlParameter("@N_ZA", System.DBNull.Value))
            Else
                If data(10).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@N_ZA", System.DBNull.Value))
                Else

                    sql_com.Parameters.Add(New SqlParameter("@N_ZA", data(10).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(11)) Then
                sql_com.Parameters.Add(New SqlParameter("@N_PS", System.DBNull.Value))
            Else
                If data(11).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@N_PS", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@N_PS", data(11).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(12)) Then
                sql_com.Parameters.Add(New SqlParameter("@N_UVED", System.DBNull.Value))
            Else
                If data(12).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@N_UVED", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@N_UVED", data(12).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(13)) Then
                sql_com.Parameters.Add(New SqlParameter("@VALK", System.DBNull.Value))
            Else
                If data(13).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@VALK", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@VALK", data(13).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(14)) Then
                sql_com.Parameters.Add(New SqlParameter("@SUMK", System.DBNull.Value))
            Else
                If data(14).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@SUMK", System.DBNull.Value))
                Else
                    ' The second amount is optional but, when present, goes through the same
                    ' FormatSumForSQL conversion as @SUMP.
                    sql_com.Parameters.Add(New SqlParameter("@SUMK", FormatSumForSQL(data(14))))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(15)) Then
                sql_com.Parameters.Add(New SqlParameter("@PRIM", System.DBNull.Value))
            Else
                ' The note field is the only one with a length limit here: trimmed text longer
                ' than 500 characters is cut, so a 620-character note sends its first 500
                ' characters and drops the last 120.
                If data(15).Trim.Length > 0 Then
                    If data(15).Trim.Length > 500 Then
                        ' Substring is applied to the trimmed text, so leading spaces do not use
                        ' up any of the 500 characters.
                        sql_com.Parameters.Add(New SqlParameter("@PRIM", data(15).Trim.Substring(0, 500)))
                    Else
                        sql_com.Parameters.Add(New SqlParameter("@PRIM", data(15).Trim))
                    End If

                Else
                    sql_com.Parameters.Add(New SqlParameter("@PRIM", System.DBNull.Value))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(16)) Then
                ' Indexes 16 to 22 are optional free text passed through trimmed, with blanks sent
                ' as DBNull.
                sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR1", System.DBNull.Value))
            Else
                If data(16).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR1", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR1", data(16).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(17)) Then
                sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR1", System.DBNull.Value))
            Else
                If data(17).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR1", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR1", data(17).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(18)) Then
                sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR2", System.DBNull.Value))
            Else
                If data(18).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR2", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMR2", data(18).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(19)) Then
                sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR2", System.DBNull.Value))
            Else
                If data(19).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR2", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMR2", data(19).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(20)) Then
                sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMB", System.DBNull.Value))
            Else
                If data(20).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMB", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@FIO_UPOLNOMB", data(20).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(21)) Then
                sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMB", System.DBNull.Value))
            Else
                If data(21).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMB", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@DOL_UPOLNOMB", data(21).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            'Необязательный
            If IsNothing(data(22)) Then
                sql_com.Parameters.Add(New SqlParameter("@U_ISB_ID", System.DBNull.Value))
            Else
                If data(22).Trim.Length = 0 Then
                    sql_com.Parameters.Add(New SqlParameter("@U_ISB_ID", System.DBNull.Value))
                Else
                    sql_com.Parameters.Add(New SqlParameter("@U_ISB_ID", data(22).Trim))
                End If
            End If
            '--------------------------------------------------------------------
            If IsNothing(data(23)) Then
                ' Indexes 23, 24 and 25 are the last fields every row must have; they fail with
                ' 3100, 3200 and 3300.
                ValOpr_to_SQL = 3100
                Exit Try
            End If
            If data(23).Trim.Length = 0 Then
                ValOpr_to_SQL = 3100
                Exit Try
            End If
            sql_com.Parameters.Add(New SqlParameter("@SPR_NUMBER", data(23).Trim))
            '--------------------------------------------------------------------
            If IsNothing(data(24)) Then
                ValOpr_to_SQL = 3200
                Exit Try
            End If
            If data(24).Trim.Length = 0 Then
                ValOpr_to_SQL = 3200
                Exit Try
            End If
            sql_com.Parameters.Add(New SqlParameter("@NPP", data(24).Trim))
            '--------------------------------------------------------------------
            If IsNothing(data(25)) Then
                ValOpr_to_SQL = 3300
                Exit Try
            End If
            If data(25).Trim.Length = 0 Then
                ValOpr_to_SQL = 3300
                Exit Try
            End If
            ' Index 25 is the highest index the minimum row length of 27 fields guarantees, so it
            ' is read without checking Col_Razd.
            sql_com.Parameters.Add(New SqlParameter("@PRIZ_138", data(25).Trim))
            '--------------------------------------------------------------------
            'Необязательный 26
            If Col_Razd >= 27 Then
                ' From here each optional field at index k is added only when Col_Razd is at least
                ' k + 1; when the condition is false no parameter is added at all, which differs
                ' from the blank case that sends DBNull.
                If IsNothing(data(26)) Then
                    sql_com.Parameters.Add(New SqlParameter("@KODS_IN_BANK", System.DBNull.Value))
                Else
                    If data(26).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@KODS_IN_BANK", System.DBNull.Value))
                    Else
                        sql_com.Parameters.Add(New SqlParameter("@KODS_IN_BANK", data(26).Trim))
                    End If
                End If
            End If

            'Необязательный 27
            If Col_Razd >= 28 Then
                ' Example: with Col_Razd of 28, the index 26 and index 27 blocks run and every
                ' later block is skipped.
                If IsNothing(data(27)) Then
                    sql_com.Parameters.Add(New SqlParameter("@KOR", System.DBNull.Value))
                Else
                    If data(27).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@KOR", System.DBNull.Value))
                    Else
                        sql_com.Parameters.Add(New SqlParameter("@KOR", data(27).Trim))
                    End If
                End If
            End If

            'Необязательный 28
            If Col_Razd >= 29 Then
                If IsNothing(data(28)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_IZM_FOR_KOR", System.DBNull.Value))
                Else
                    If data(28).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_IZM_FOR_KOR", System.DBNull.Value))
                    Else
                        ' Index 28 is checked without trimming but converted after trimming; a
                        ' failed check gives 3400.
                        If CheckDateFull(data(28), True) = False Then
                            ValOpr_to_SQL = 3400
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_IZM_FOR_KOR", Convert_DDdotMMdotYYYY_To_Date(data(28).Trim)))
                    End If
                End If
            End If


            'Необязательный 29
            If Col_Razd >= 30 Then
                If IsNothing(data(29)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_UVED", System.DBNull.Value))
                Else
                    If data(29).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_UVED", System.DBNull.Value))
                    Else
                        ' Optional date at index 29; a bad value gives 3500.
                        If CheckDateFull(data(29), True) = False Then
                            ValOpr_to_SQL = 3500
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_UVED", Convert_DDdotMMdotYYYY_To_Date(data(29).Trim)))
                    End If
                End If
            End If

            'Необязательный 30
            If Col_Razd >= 31 Then
                If IsNothing(data(30)) Then
                    sql_com.Parameters.Add(New SqlParameter("@N_DOG", System.DBNull.Value))
                Else
                    If data(30).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@N_DOG", System.DBNull.Value))
                    Else

                        ' Contract number is passed as trimmed text without any check.
                        sql_com.Parameters.Add(New SqlParameter("@N_DOG", data(30).Trim))
                    End If
                End If
            End If
            'Необязательный 31
            If Col_Razd >= 32 Then
                If IsNothing(data(31)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_DOG", System.DBNull.Value))
                Else
                    If data(31).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_DOG", System.DBNull.Value))
                    Else
                        ' Optional date at index 31; a bad value gives 3600.
                        If CheckDateFull(data(31), True) = False Then
                            ValOpr_to_SQL = 3600
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_DOG", Convert_DDdotMMdotYYYY_To_Date(data(31).Trim)))
                    End If
                End If
            End If

            'Необязательный 32
            If Col_Razd >= 33 Then
                If IsNothing(data(32)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_OZHID", System.DBNull.Value))
                Else
                    If data(32).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_OZHID", System.DBNull.Value))
                    Else
                        ' Unlike the other dates, this one and index 36 call CheckDateFull with
                        ' False as the second argument, so they are validated under a different
                        ' setting of that flag.
                        If CheckDateFull(data(32), False) = False Then
                            ValOpr_to_SQL = 3700
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_OZHID", Convert_DDdotMMdotYYYY_To_Date(data(32).Trim)))
                    End If
                End If
            End If

            'Необязательный 33
            If Col_Razd >= 34 Then
                If IsNothing(data(33)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_ACCEPT", System.DBNull.Value))
                Else
                    If data(33).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_ACCEPT", System.DBNull.Value))
                    Else
                        ' Indexes 33 and 34 are optional dates failing with 3800 and 3900.
                        If CheckDateFull(data(33), True) = False Then
                            ValOpr_to_SQL = 3800
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_ACCEPT", Convert_DDdotMMdotYYYY_To_Date(data(33).Trim)))
                    End If
                End If
            End If

            'Необязательный 34
            If Col_Razd >= 35 Then
                If IsNothing(data(34)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", System.DBNull.Value))
                Else
                    If data(34).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", System.DBNull.Value))
                    Else
                        If CheckDateFull(data(34), True) = False Then
                            ValOpr_to_SQL = 3900
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", Convert_DDdotMMdotYYYY_To_Date(data(34).Trim)))
                    End If
                End If
            End If

            'Необязательный 35
            If Col_Razd >= 36 Then
                If IsNothing(data(35)) Then
                    sql_com.Parameters.Add(New SqlParameter("@N_KOR", System.DBNull.Value))
                Else
                    If data(35).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@N_KOR", System.DBNull.Value))
                    Else
                        ' Index 35 is the only field converted to a number here, so the procedure
                        ' receives an Int32 rather than text.
                        Dim l_N_KOR As Int32
                        Try
                            ' CType from String uses Visual Basic conversion rules: "7" gives 7,
                            ' "1.5" is rounded to 2, and text such as "abc" or a value beyond the
                            ' Int32 range throws.
                            l_N_KOR = CType(data(35).Trim, Int32)
                        Catch ex As Exception
                            ' A failed conversion is caught locally so that it returns 4000 for
                            ' this field instead of falling through to the outer Catch and code
                            ' 10.
                            ValOpr_to_SQL = 4000
                            ' Exit Function leaves from inside the outer Try, so Finally still
                            ' closes the connection before the function returns.
                            Exit Function
                        End Try

                        sql_com.Parameters.Add(New SqlParameter("@N_KOR", l_N_KOR))
                    End If
                End If
            End If
            'Необязательный 36
            If Col_Razd >= 37 Then
                If IsNothing(data(36)) Then
                    sql_com.Parameters.Add(New SqlParameter("@D_AVANS", System.DBNull.Value))
                Else
                    If data(36).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@D_AVANS", System.DBNull.Value))
                    Else
                        ' Optional date at index 36, checked with the False flag like index 32; a
                        ' bad value gives 4100.
                        If CheckDateFull(data(36), False) = False Then
                            ValOpr_to_SQL = 4100
                            Exit Try
                        End If

                        sql_com.Parameters.Add(New SqlParameter("@D_AVANS", Convert_DDdotMMdotYYYY_To_Date(data(36).Trim)))
                    End If
                End If
            End If
            'Необязательный 37
            If Col_Razd >= 38 Then
                If IsNothing(data(37)) Then
                    sql_com.Parameters.Add(New SqlParameter("@PR_PRED_DOC", System.DBNull.Value))
                Else
                    If data(37).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@PR_PRED_DOC", System.DBNull.Value))
                    Else

                        ' Indexes 37 and 38 are optional text fields, passed trimmed, with no
                        ' check.
                        sql_com.Parameters.Add(New SqlParameter("@PR_PRED_DOC", data(37).Trim))
                    End If
                End If
            End If
            'Необязательный 38
            If Col_Razd >= 39 Then
                If IsNothing(data(38)) Then
                    sql_com.Parameters.Add(New SqlParameter("@PRIZ_REASON_KOR", System.DBNull.Value))
                Else
                    If data(38).Trim.Length = 0 Then
                        sql_com.Parameters.Add(New SqlParameter("@PRIZ_REASON_KOR", System.DBNull.Value))
                    Else

                        sql_com.Parameters.Add(New SqlParameter("@PRIZ_REASON_KOR", data(38).Trim))
                    End If
                End If
            End If
            ' This point is reached only when every check passed; any Exit Try above skips the
            ' execute, leaves the field-specific code as the return value and goes straight to
            ' Finally.
            sql_com.ExecuteNonQuery()
            ' The output is read as Int16 and widened to the Int32 return, so the procedure's own
            ' result code replaces the 0 set before the Try.
            ValOpr_to_SQL = Convert.ToInt16(sql_com.Parameters("@RC").Value)
            ' The message outputs are copied only after a successful execute; on any earlier exit
            ' they stay as the empty strings set at the start.
            strWARN_MSG = sql_com.Parameters("@WARN_MSG").Value
            strERROR_MSG = sql_com.Parameters("@ERROR_MSG").Value
        Catch ex As Exception
            ' Any exception from opening the connection, building parameters or executing is shown
            ' to the user here and is not rethrown. Code 10 marks the row as not loaded.
            MsgError("  Ошибка при загрузке данных   " & vbCrLf & ex.Message.ToString)
            ValOpr_to_SQL = 10

        Finally
            ' Closing here covers every path out of the Try, including the case where Open itself
            ' threw, since Close on a connection that is not open does not raise an error.
            gConString.Close()
        End Try


    End Function
End Class
