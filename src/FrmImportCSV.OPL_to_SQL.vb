' Loads one parsed row of an operations import file into SQL Server by calling the stored
' procedure OPLATA_LOAD. OPL_to_SQL first checks how many fields the row has. It then reads the
' fields by fixed position and turns each one into a named parameter. A blank required field stops
' the load with a numeric code, and a blank optional field becomes DBNull. A date must pass
' CheckDateFull before Convert_DDdotMMdotYYYY_To_Date turns it into a date, and an amount is
' passed through FormatSumForSQL. Fields from index 49 on are added only when the row is long
' enough to reach them, and the procedure hands back its code and two message texts through output
' parameters. The messages are stored in the form fields strWARN_MSG and strERROR_MSG, and the
' shared connection Common.gConString is opened and closed within the one call.
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.OleDb

Imports System.Data.SqlClient
Imports BCCAS.BCCASRef
Imports ELSANOR.cls_SPR_DR_BANK_OUT
Imports ELSANOR.cls_OPERLIST_OUT
Imports ELSANOR.cls_DR_OPER
Imports ELSANOR.SvMsg

Partial Public Class FrmImportCSV
    Inherits Form

#Region "Загрузка операций в SQL"

    Private Function OPL_to_SQL(ByVal data As String(), ByVal intI As Integer) As Integer
        Dim rsTmp As DataSet
        Dim mySQLcmd As SqlCommand
        Dim iCol_Count As Integer = 0
        ' Every exit path assigns Result before returning: a validation code, the procedure's @RC,
        ' or 10 from the catch. This starting value of 0 is therefore never what the caller
        ' receives.
        Dim Result As Integer = 0
        rsTmp = New DataSet
        ' The two message fields belong to the form and outlive this call. They are cleared here,
        ' before any check, so a row rejected with a validation code leaves them empty instead of
        ' carrying the texts from the previous row's procedure call.
        strWARN_MSG = ""
        strERROR_MSG = ""

        ' UBound returns the highest index, which is one less than the field count. A row of 50
        ' fields gives 49 and passes, while 49 fields give 48 and return 2000. A row of 80 fields
        ' gives 79 and passes, while 81 fields give 80 and return 2100. Both checks run before the
        ' connection is opened, so these two codes never touch the database. The same value is
        ' tested again further down to decide which tail fields exist.
        iCol_Count = UBound(data)
        If iCol_Count < 49 Then
            Result = 2000 '2000 - Не все обязательные поля заполнены
            Return Result
        ElseIf iCol_Count > 79 Then
            Result = 2100 '2100 - Количество полей в файле не соответствует формату импорта
            Return Result
        End If

        Try
            ' The shared connection is opened before any field is checked. Every early return
            ' below therefore happens inside the Try, and the Finally closes the connection again.
            ' If the connection is already open when this runs, Open throws, the catch shows the
            ' message and the row gets 10.
            Common.gConString.Open()

            ' A new command is built for every row, so no parameter from the previous row can
            ' carry over into this call.
            mySQLcmd = New SqlCommand

            ' With CommandType.StoredProcedure, SqlClient binds parameters by name, so the order
            ' of the Add calls below does not matter; each name only has to match a parameter of
            ' the procedure. A parameter that is never added, as with the tail fields of a short
            ' row, falls back on the procedure's declared default. If the procedure declares no
            ' default for it, the call fails and ends in the catch with 10.
            mySQLcmd.CommandType = CommandType.StoredProcedure
            mySQLcmd.CommandText = "OPLATA_LOAD"
            mySQLcmd.Connection = Common.gConString
            ' Common.gCommandTimeout is a number of seconds. A procedure that runs longer fails
            ' with a SqlException, which the catch turns into 10.
            mySQLcmd.CommandTimeout = Common.gCommandTimeout
            ' The three output parameters are added first and read back only after
            ' ExecuteNonQuery. @RC is a 4-byte int, and the two message parameters are declared as
            ' VarChar of 8000 characters each.
            mySQLcmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            mySQLcmd.Parameters.Add(New SqlParameter("@WARN_MSG", SqlDbType.VarChar, 8000, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            mySQLcmd.Parameters.Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            ' Required-field pattern. IsNothing is tested first because calling Trim on Nothing
            ' would throw. A value that is missing or only whitespace returns the field's code at
            ' once, here 2200. No later field is looked at, the procedure is not called, and the
            ' Finally still closes the connection. The same shape, each with its own code, guards
            ' data(1), data(3), data(4), data(5), data(12) and data(48).
            If IsNothing(data(0)) Then
                Result = 2200
                Return Result
            ElseIf data(0).Trim.Length = 0 Then
                Result = 2200
                Return Result
            Else
                ' Values are sent trimmed, so a cell read as " 0123 " reaches the procedure as
                ' "0123".
                mySQLcmd.Parameters.Add(New SqlParameter("@RESIDENT_BASE_NUMBER", data(0).Trim))
            End If

            If IsNothing(data(1)) Then
                Result = 2300
                Return Result
            ElseIf data(1).Trim.Length = 0 Then
                Result = 2300
                Return Result
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@DIRECTION", data(1).Trim))
            End If

            ' Optional-field pattern. Nothing and a whitespace-only value both become DBNull, so a
            ' column holding only spaces is stored as NULL rather than as spaces or an empty
            ' string. Any other value is sent as trimmed text, and the server converts it to the
            ' procedure's parameter type where the two differ.
            If IsNothing(data(2)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_SCHET", System.DBNull.Value))
            ElseIf data(2).Trim().Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_SCHET", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@N_SCHET", data(2).Trim))
            End If

            If IsNothing(data(3)) Then
                Result = 2400
                Return Result
            ElseIf data(3).Trim.Length = 0 Then
                Result = 2400
                Return Result
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KODOP", data(3).Trim))
            End If

            If IsNothing(data(4)) Then
                Result = 2500
                Return Result
            ElseIf data(4).Trim.Length = 0 Then
                Result = 2500
                Return Result
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@VALP", data(4).Trim))
            End If


            ' The required amount returns 2600 when blank. The blank test uses the trimmed value,
            ' but FormatSumForSQL receives data(5) untrimmed, so any surrounding spaces reach that
            ' function.
            If IsNothing(data(5)) Then
                Result = 2600
                Return Result
            ElseIf data(5).Trim.Length = 0 Then
                Result = 2600
                Return Result
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@SUMP", FormatSumForSQL(data(5))))
            End If


            ' VALK and SUMK are optional and independent of each other. Either one can be DBNull
            ' while the other is filled, and no check here ties them together.
            If IsNothing(data(6)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VALK", System.DBNull.Value))
            ElseIf data(6).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VALK", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@VALK", data(6).Trim))
            End If

            If IsNothing(data(7)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SUMK", System.DBNull.Value))
            ElseIf data(7).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SUMK", System.DBNull.Value))
            Else
                ' SUMK, when filled, goes through the same FormatSumForSQL step as SUMP, with the
                ' untrimmed field as input.
                mySQLcmd.Parameters.Add(New SqlParameter("@SUMK", FormatSumForSQL(data(7))))
            End If

            If IsNothing(data(8)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS", System.DBNull.Value))
            ElseIf data(8).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS", data(8).Trim))
            End If

            If IsNothing(data(9)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PS", System.DBNull.Value))
            ElseIf data(9).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PS", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PS", data(9).Trim))
            End If

            ' Optional-date pattern. A blank D_PLAT becomes DBNull, but a filled one must pass
            ' CheckDateFull or the whole row stops with 2800. A malformed optional date therefore
            ' blocks the load, while a missing one does not.
            If IsNothing(data(10)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_PLAT", System.DBNull.Value))
            ElseIf data(10).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_PLAT", System.DBNull.Value))
            Else
                If Not (CheckDateFull(data(10).Trim, True)) Then
                    Result = 2800
                    Return Result
                Else
                    ' Convert_DDdotMMdotYYYY_To_Date is reached only after CheckDateFull has
                    ' accepted the same trimmed text, so it is never called on a value the check
                    ' rejected.
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_PLAT", Convert_DDdotMMdotYYYY_To_Date(data(10).Trim)))
                End If
            End If

            If IsNothing(data(11)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PLAT", System.DBNull.Value))
            ElseIf data(11).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PLAT", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@N_PLAT", data(11).Trim))
            End If

            ' D_REFER is the only field that is both required and a date, and it has two codes. It
            ' returns 2900 when missing or blank and 3000 when present but rejected by
            ' CheckDateFull. The caller can therefore tell an absent date from a badly written
            ' one.
            If IsNothing(data(12)) Then
                Result = 2900
                Return Result
            ElseIf data(12).Trim.Length = 0 Then
                Result = 2900
                Return Result
            Else
                If Not (CheckDateFull(data(12).Trim, True)) Then
                    Result = 3000
                    Return Result
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_REFER", Convert_DDdotMMdotYYYY_To_Date(data(12).Trim)))
                End If
            End If

            If IsNothing(data(13)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_REFER", System.DBNull.Value))
            ElseIf data(13).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@N_REFER", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@N_REFER", data(13).Trim))
            End If

            ' PRIZ_OUT is passed as plain trimmed text, and any rule about which values are valid
            ' is left to the procedure.
            If IsNothing(data(14)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_OUT", System.DBNull.Value))
            ElseIf data(14).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_OUT", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_OUT", data(14).Trim))
            End If

            ' These branches test for a non-empty value before the blank case, the reverse of the
            ' other optional fields, but the result is the same: Nothing or whitespace gives
            ' DBNull.
            If IsNothing(data(16)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM", System.DBNull.Value))
            ElseIf data(16).Trim.Length > 0 Then
                ' The cut applies only above 500 characters and keeps 500 of them. A 600-character
                ' note is sent as its first 500 characters, and a note of exactly 500 characters
                ' is sent whole.
                If data(16).Trim.Length > 500 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM", data(16).Trim().Substring(0, 500)))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM", data(16).Trim))
                End If
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM", System.DBNull.Value))
            End If

            If IsNothing(data(17)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE", System.DBNull.Value))
            ElseIf data(17).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE", data(17).Trim))
            End If

            If IsNothing(data(18)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_99010", System.DBNull.Value))
            ElseIf data(18).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_99010", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_99010", data(18).Trim))
            End If

            If IsNothing(data(19)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS_IN_BANK", System.DBNull.Value))
            ElseIf data(19).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS_IN_BANK", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KODS_IN_BANK", data(19).Trim))
            End If

            If IsNothing(data(20)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEP", System.DBNull.Value))
            ElseIf data(20).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEP", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEP", data(20).Trim))
            End If

            If IsNothing(data(21)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEB", System.DBNull.Value))
            ElseIf data(21).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEB", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@NAMEB", data(21).Trim))
            End If

            If IsNothing(data(22)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK", System.DBNull.Value))
            ElseIf data(22).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK", data(22).Trim))
            End If

            If IsNothing(data(23)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SWIFT", System.DBNull.Value))
            ElseIf data(23).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SWIFT", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@SWIFT", data(23).Trim))
            End If

            If IsNothing(data(24)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@HP", System.DBNull.Value))
            ElseIf data(24).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@HP", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@HP", data(24).Trim))
            End If

            If IsNothing(data(25)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@U_ISB_ID", System.DBNull.Value))
            ElseIf data(25).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@U_ISB_ID", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@U_ISB_ID", data(25).Trim))
            End If

            If IsNothing(data(26)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@INNP", System.DBNull.Value))
            ElseIf data(26).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@INNP", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@INNP", data(26).Trim))
            End If

            ' D_VAL follows the optional-date shape with code 3100. It passes False as
            ' CheckDateFull's second argument, where D_PLAT passes True. False is also passed for
            ' D_OZHID, D_AVANS, D_CASH_SCHET_KASSA and D_CASH_IMPORT, and every other date passes
            ' True. What that flag changes is decided inside CheckDateFull.
            If IsNothing(data(27)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_VAL", System.DBNull.Value))
            ElseIf data(27).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_VAL", System.DBNull.Value))
            Else
                If Not (CheckDateFull(data(27).Trim, False)) Then
                    Result = 3100
                    Return Result
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_VAL", Convert_DDdotMMdotYYYY_To_Date(data(27).Trim)))
                End If
            End If

            If IsNothing(data(28)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KOD_VAL", System.DBNull.Value))
            ElseIf data(28).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KOD_VAL", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KOD_VAL", data(28).Trim))
            End If

            ' SUM_VAL, when filled, goes through FormatSumForSQL like the other amounts. The
            ' neighbouring KOD_VAL is sent as plain trimmed text.
            If IsNothing(data(29)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SUM_VAL", System.DBNull.Value))
            ElseIf data(29).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@SUM_VAL", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@SUM_VAL", FormatSumForSQL(data(29))))
            End If

            If IsNothing(data(30)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_USLUG", System.DBNull.Value))
            ElseIf data(30).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_USLUG", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_USLUG", data(30).Trim))
            End If

            If IsNothing(data(31)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_DIRECTION", System.DBNull.Value))
            ElseIf data(31).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_DIRECTION", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@VID_DIRECTION", data(31).Trim))
            End If

            If IsNothing(data(32)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG", System.DBNull.Value))
            ElseIf data(32).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG", data(32).Trim))
            End If

            If IsNothing(data(33)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_BANK", System.DBNull.Value))
            ElseIf data(33).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_BANK", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_BANK", data(33).Trim))
            End If

            ' D_SPR_PRED is an optional date that returns 3200 when present but rejected.
            If IsNothing(data(34)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_PRED", System.DBNull.Value))
            ElseIf data(34).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_PRED", System.DBNull.Value))
            Else
                If Not (CheckDateFull(data(34).Trim, True)) Then
                    Result = 3200
                    Return Result
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_PRED", Convert_DDdotMMdotYYYY_To_Date(data(34).Trim)))
                End If
            End If

            If IsNothing(data(35)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODSP", System.DBNull.Value))
            ElseIf data(35).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODSP", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KODSP", data(35).Trim))
            End If

            ' TYPE_SCHET is the only field turned into a number here rather than sent as text.
            If IsNothing(data(36)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_SCHET", System.DBNull.Value))
            ElseIf data(36).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_SCHET", System.DBNull.Value))
            Else
                ' CInt parses the trimmed string, so "7" becomes 7. Text such as "A1", or a number
                ' too large for Integer such as "3000000000", throws. The row then ends in the
                ' catch with 10 instead of a validation code.
                mySQLcmd.Parameters.Add(New SqlParameter("@TYPE_SCHET", CInt(data(36).Trim)))
            End If

            If IsNothing(data(37)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODV_SCHET", System.DBNull.Value))
            ElseIf data(37).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@KODV_SCHET", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@KODV_SCHET", data(37).Trim))
            End If

            If IsNothing(data(38)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK_UPOLNOMB", System.DBNull.Value))
            ElseIf data(38).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK_UPOLNOMB", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@BIK_UPOLNOMB", data(38).Trim))
            End If

            ' D_OPEN_SCHET is an optional date that returns 3300 when present but rejected.
            If IsNothing(data(39)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_OPEN_SCHET", System.DBNull.Value))
            ElseIf data(39).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_OPEN_SCHET", System.DBNull.Value))
            Else
                If Not (CheckDateFull(data(39).Trim, True)) Then
                    Result = 3300
                    Return Result
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_OPEN_SCHET", Convert_DDdotMMdotYYYY_To_Date(data(39).Trim)))
                End If
            End If

            If IsNothing(data(40)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@F402_KODOP", System.DBNull.Value))
            ElseIf data(40).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@F402_KODOP", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@F402_KODOP", data(40).Trim))
            End If

            If IsNothing(data(41)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS", System.DBNull.Value))
            ElseIf data(41).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS", data(41).Trim))
            End If

            If IsNothing(data(42)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_GOAL", System.DBNull.Value))
            ElseIf data(42).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_GOAL", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_GOAL", data(42).Trim))
            End If

            If IsNothing(data(43)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP1", System.DBNull.Value))
            ElseIf data(43).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP1", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP1", data(43).Trim))
            End If

            If IsNothing(data(44)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP2", System.DBNull.Value))
            ElseIf data(44).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP2", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_USLUG_DOP2", data(44).Trim))
            End If

            ' Codes are not in field order: D_REFER_FIRST at data(45) reports 3900, while PRIZ_138
            ' at data(48) reports 3400. The tail dates use 3500 to 3800 and 4000 to 4200. To trace
            ' a code back to its column, look it up by value rather than by position.
            If IsNothing(data(45)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_REFER_FIRST", System.DBNull.Value))
            ElseIf data(45).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@D_REFER_FIRST", System.DBNull.Value))
            Else
                If Not (CheckDateFull(data(45).Trim, True)) Then
                    Result = 3900
                    Return Result
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_REFER_FIRST", Convert_DDdotMMdotYYYY_To_Date(data(45).Trim)))
                End If
            End If

            If IsNothing(data(46)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@DIRECTION_FIRST", System.DBNull.Value))
            ElseIf data(46).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@DIRECTION_FIRST", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@DIRECTION_FIRST", data(46).Trim))
            End If

            If IsNothing(data(47)) Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_IN_PART_BANK_USLUG", System.DBNull.Value))
            ElseIf data(47).Trim.Length = 0 Then
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_IN_PART_BANK_USLUG", System.DBNull.Value))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_IN_PART_BANK_USLUG", data(47).Trim))
            End If

            ' PRIZ_138 at data(48) is the last required field and the reason a row needs an upper
            ' bound of at least 49. Like the other required fields, a blank value returns 3400
            ' before any tail field is examined.
            If IsNothing(data(48)) Then
                Result = 3400
                Return Result
            ElseIf data(48).Trim.Length = 0 Then
                Result = 3400
                Return Result
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_138", data(48).Trim))
            End If

            ' Fields from data(49) on belong to longer rows. Each block is entered only when
            ' iCol_Count reaches the value tested in that block. When a block is skipped, its
            ' parameter is not added at all, which differs from the DBNull sent for a blank value
            ' inside an entered block.
            If iCol_Count >= 50 Then
                If IsNothing(data(49)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_OZHID", System.DBNull.Value))
                ElseIf data(49).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_OZHID", System.DBNull.Value))
                Else
                    ' D_OZHID uses the False flag and returns 3500 when rejected.
                    If Not (CheckDateFull(data(49), False)) Then
                        Result = 3500
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_OZHID", Convert_DDdotMMdotYYYY_To_Date(data(49).Trim)))
                    End If
                End If
            End If
            If iCol_Count >= 51 Then
                If IsNothing(data(50)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@SUMS", System.DBNull.Value))
                ElseIf data(50).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@SUMS", System.DBNull.Value))
                Else
                    ' SUMS, when filled, goes through FormatSumForSQL like the other amounts.
                    mySQLcmd.Parameters.Add(New SqlParameter("@SUMS", FormatSumForSQL(data(50))))
                End If
            End If
            If iCol_Count >= 52 Then
                If IsNothing(data(51)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", System.DBNull.Value))
                ElseIf data(51).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", System.DBNull.Value))
                Else
                    ' D_SPR_DR_BANK is an optional date that returns 3600 when present but
                    ' rejected.
                    If Not (CheckDateFull(data(51), True)) Then
                        Result = 3600
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_SPR_DR_BANK", Convert_DDdotMMdotYYYY_To_Date(data(51).Trim)))
                    End If
                End If
            End If
            If iCol_Count >= 53 Then
                If IsNothing(data(52)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@U_KONTR_ISB_ID", System.DBNull.Value))
                ElseIf data(52).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@U_KONTR_ISB_ID", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@U_KONTR_ISB_ID", data(52).Trim))
                End If
            End If
            If iCol_Count >= 54 Then
                If IsNothing(data(53)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@N_KONTR", System.DBNull.Value))
                ElseIf data(53).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@N_KONTR", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@N_KONTR", data(53).Trim))
                End If
            End If
            If iCol_Count >= 55 Then
                If IsNothing(data(54)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_KONTR", System.DBNull.Value))
                ElseIf data(54).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_KONTR", System.DBNull.Value))
                Else
                    ' D_KONTR is an optional date that returns 3700 when present but rejected.
                    If Not (CheckDateFull(data(54), True)) Then
                        Result = 3700
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_KONTR", Convert_DDdotMMdotYYYY_To_Date(data(54).Trim)))
                    End If
                End If
            End If
            If iCol_Count >= 56 Then
                If IsNothing(data(55)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@FIO_OPER", System.DBNull.Value))
                ElseIf data(55).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@FIO_OPER", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@FIO_OPER", data(55).Trim))
                End If
            End If
            If iCol_Count >= 57 Then
                If IsNothing(data(56)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_ACCEPT", System.DBNull.Value))
                ElseIf data(56).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_ACCEPT", System.DBNull.Value))
                Else
                    ' D_ACCEPT is checked on its trimmed value and returns 3800 when rejected.
                    If Not (CheckDateFull(data(56).Trim, True)) Then
                        Result = 3800
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_ACCEPT", Convert_DDdotMMdotYYYY_To_Date(data(56).Trim)))
                    End If
                End If
            End If
            If iCol_Count >= 58 Then
                If IsNothing(data(57)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_FIX", System.DBNull.Value))
                ElseIf data(57).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_FIX", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_FIX", data(57).Trim))
                End If
            End If
            If iCol_Count >= 59 Then
                If IsNothing(data(58)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_BCARD", System.DBNull.Value))
                ElseIf data(58).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_BCARD", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIZ_BCARD", data(58).Trim))
                End If
            End If
            If iCol_Count >= 60 Then
                If IsNothing(data(59)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_NAME_DOLG", System.DBNull.Value))
                ElseIf data(59).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_NAME_DOLG", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_NAME_DOLG", data(59).Trim))
                End If
            End If
            If iCol_Count >= 61 Then
                If IsNothing(data(60)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS_DOLG", System.DBNull.Value))
                ElseIf data(60).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS_DOLG", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_KODS_DOLG", data(60).Trim))
                End If
            End If
            If iCol_Count >= 62 Then
                If IsNothing(data(61)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_INN_DOLG", System.DBNull.Value))
                ElseIf data(61).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_INN_DOLG", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PRIM_INN_DOLG", data(61).Trim))
                End If
            End If
            If iCol_Count >= 63 Then
                If IsNothing(data(62)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_AVANS", System.DBNull.Value))
                ElseIf data(62).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_AVANS", System.DBNull.Value))
                Else
                    ' D_AVANS uses the False flag and returns 4000 when rejected.
                    If Not (CheckDateFull(data(62), False)) Then
                        Result = 4000
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_AVANS", Convert_DDdotMMdotYYYY_To_Date(data(62).Trim)))
                    End If
                End If
            End If
            If iCol_Count >= 64 Then
                If IsNothing(data(63)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@KODOP_FIRST", System.DBNull.Value))
                ElseIf data(63).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@KODOP_FIRST", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@KODOP_FIRST", data(63).Trim))
                End If
            End If

            ' The same block pattern holds for the remaining fields. All of them are sent as
            ' trimmed text except the two dates D_CASH_SCHET_KASSA and D_CASH_IMPORT.
            If iCol_Count >= 65 Then
                If IsNothing(data(64)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NO_DOCUMENTS", System.DBNull.Value))
                ElseIf data(64).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NO_DOCUMENTS", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NO_DOCUMENTS", data(64).Trim))
                End If
            End If

            If iCol_Count >= 66 Then
                If IsNothing(data(65)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_PRED_DOC", System.DBNull.Value))
                ElseIf data(65).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_PRED_DOC", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_PRED_DOC", data(65).Trim))
                End If
            End If

            If iCol_Count >= 67 Then
                If IsNothing(data(66)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NOT_BANK_UK", System.DBNull.Value))
                ElseIf data(66).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NOT_BANK_UK", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_NOT_BANK_UK", data(66).Trim))
                End If
            End If

            If iCol_Count >= 68 Then
                If IsNothing(data(67)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@REGNB_NOT_BANK_UK", System.DBNull.Value))
                ElseIf data(67).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@REGNB_NOT_BANK_UK", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@REGNB_NOT_BANK_UK", data(67).Trim))
                End If
            End If

            If iCol_Count >= 69 Then
                If IsNothing(data(68)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_CASH", System.DBNull.Value))
                ElseIf data(68).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_CASH", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@PR_CASH", data(68).Trim))
                End If
            End If

            If iCol_Count >= 70 Then
                If IsNothing(data(69)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_SCHET_KASSA", System.DBNull.Value))
                ElseIf data(69).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_SCHET_KASSA", System.DBNull.Value))
                Else
                    ' D_CASH_SCHET_KASSA uses the False flag and returns 4100 when rejected.
                    If Not (CheckDateFull(data(69), False)) Then
                        Result = 4100
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_SCHET_KASSA", Convert_DDdotMMdotYYYY_To_Date(data(69).Trim)))
                    End If
                End If
            End If


            If iCol_Count >= 71 Then
                If IsNothing(data(70)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@CASH_PRIZ_OUT", System.DBNull.Value))
                ElseIf data(70).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@CASH_PRIZ_OUT", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@CASH_PRIZ_OUT", data(70).Trim))
                End If
            End If

            If iCol_Count >= 72 Then
                If IsNothing(data(71)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_IMPORT", System.DBNull.Value))
                ElseIf data(71).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_IMPORT", System.DBNull.Value))
                Else
                    ' D_CASH_IMPORT uses the False flag and returns 4200, the highest validation
                    ' code this method produces.
                    If Not (CheckDateFull(data(71), False)) Then
                        Result = 4200
                        Return Result
                    Else
                        mySQLcmd.Parameters.Add(New SqlParameter("@D_CASH_IMPORT", Convert_DDdotMMdotYYYY_To_Date(data(71).Trim)))
                    End If
                End If
            End If

            ' The four ZARUBEZH_SCHET fields are independent optional values. A row can fill the
            ' SWIFT without the account number, for example. Each missing value is sent as DBNull,
            ' or left out entirely when the row is too short to reach its block.
            If iCol_Count >= 73 Then
                If IsNothing(data(72)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_NAMEB", System.DBNull.Value))
                ElseIf data(72).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_NAMEB", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_NAMEB", data(72).Trim))
                End If
            End If

            If iCol_Count >= 74 Then
                If IsNothing(data(73)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_KODS", System.DBNull.Value))
                ElseIf data(73).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_KODS", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_KODS", data(73).Trim))
                End If
            End If


            If iCol_Count >= 75 Then
                If IsNothing(data(74)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_N_SCHET", System.DBNull.Value))
                ElseIf data(74).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_N_SCHET", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_N_SCHET", data(74).Trim))
                End If
            End If

            If iCol_Count >= 76 Then
                If IsNothing(data(75)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_SWIFT", System.DBNull.Value))
                ElseIf data(75).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_SWIFT", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@ZARUBEZH_SCHET_SWIFT", data(75).Trim))
                End If
            End If

            ' The three THIRD_PARTY fields follow the same rule, and no check requires the name,
            ' code and INN to be filled together.
            If iCol_Count >= 77 Then
                If IsNothing(data(76)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_NAME", System.DBNull.Value))
                ElseIf data(76).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_NAME", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_NAME", data(76).Trim))
                End If
            End If

            If iCol_Count >= 78 Then
                If IsNothing(data(77)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_KODS", System.DBNull.Value))
                ElseIf data(77).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_KODS", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_KODS", data(77).Trim))
                End If
            End If

            ' THIRD_PARTY_INN is the last field block. It is reached only by rows at the largest
            ' upper bound, 79, that the opening check allows.
            If iCol_Count >= 79 Then
                If IsNothing(data(78)) Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_INN", System.DBNull.Value))
                ElseIf data(78).Trim.Length = 0 Then
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_INN", System.DBNull.Value))
                Else
                    mySQLcmd.Parameters.Add(New SqlParameter("@THIRD_PARTY_INN", data(78).Trim))
                End If
            End If


            ' @BANK_ID does not come from the file. It is the same gBANK_ID value for every row of
            ' the import.
            mySQLcmd.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))

            ' The checkbox is read on every row, so @CHECK_402_COMPLETE is 1 or 0 according to its
            ' state when this row is loaded. It is never DBNull.
            If chkCheck_F402_Complete.Checked = True Then
                mySQLcmd.Parameters.Add(New SqlParameter("@CHECK_402_COMPLETE", 1))
            Else
                mySQLcmd.Parameters.Add(New SqlParameter("@CHECK_402_COMPLETE", 0))
            End If

            ' The procedure runs only here, and SqlClient fills the output parameters once it
            ' returns. An error raised by the server arrives as a SqlException and is handled by
            ' the catch, which gives 10 instead of any @RC.
            mySQLcmd.ExecuteNonQuery()

            ' The int output is narrowed to Int16 before being widened back into the Integer
            ' result. A code between -32768 and 32767 passes through unchanged; for example, 0
            ' stays 0. A value such as 40000 throws, and the row ends in the catch with 10.
            Result = Convert.ToInt16(mySQLcmd.Parameters.Item("@RC").Value)
            ' The procedure's texts are copied into the form's fields after the code has been
            ' read. A failure converting either one ends in the catch, which replaces the code
            ' just read with 10.
            strWARN_MSG = CType(mySQLcmd.Parameters.Item("@WARN_MSG").Value, String)
            strERROR_MSG = CType(mySQLcmd.Parameters.Item("@ERROR_MSG").Value, String)

        Catch ex As Exception
            ' The exception is not rethrown. The caller sees the returned code 10, which marks the
            ' row as not loaded, plus this message naming row intI.
            MsgError("  Ошибка при загрузке данных из строки № " & intI & vbNewLine & ex.Message.ToString)
            Result = 10
        Finally
            ' This runs on every exit, including each validation return and the catch, so the
            ' shared connection is closed however the call ends. Closing a SqlConnection that is
            ' already closed, for example when Open itself failed, does not throw.
            Common.gConString.Close()
        End Try

        ' Only two paths reach this point: the procedure ran, or the catch set 10. The validation
        ' codes have already left through their own Return statements.
        Return Result
    End Function

#End Region

End Class
