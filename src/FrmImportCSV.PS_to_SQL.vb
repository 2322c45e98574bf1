' Turns one parsed CSV row of pension account data into a call of the PS_LOAD stored procedure and
' returns a numeric result code for that row. The method first checks the field count. It then
' fills the command's parameters one field at a time through the MakeParameter helpers, and stops
' at the first required field whose helper reports a problem, with a code specific to that field
' and outcome. The form-level strWARN_MSG and strERROR_MSG are cleared on entry and filled from
' the procedure's outputs only after a completed call. The shared connection gConString is opened
' only after every parameter is built, and it is closed once the Try block has been entered.
Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form

#Region " Пенсионные счета "

    Private Function PS_to_SQL(ByVal data As String(), ByVal intI As Integer) As Integer

        Dim intCD As Integer = 0

        ' Both messages are cleared first, so an early exit or an exception does not leave the
        ' previous row's messages for the caller to read.
        strWARN_MSG = ""
        strERROR_MSG = ""

        ' UBound returns the last index, so the field count is one more than intCD. A row of 23
        ' fields gives 22 and returns 2000, a row of 24 gives 23 and passes, and a row of 56 gives
        ' 55 and returns 2100. Only rows of 24 to 55 fields go on, and these two exits come before
        ' the Try, so Finally does not run for them.
        intCD = UBound(data)
        If intCD < 23 Then
            PS_to_SQL = 2000
            Exit Function
        End If
        If intCD > 54 Then
            PS_to_SQL = 2100
            Exit Function
        End If

        Try
            ' The command is bound to the shared connection. The three output parameters are
            ' declared before any input, so they exist whichever path later reaches
            ' ExecuteNonQuery.
            Dim cmd As New SqlClient.SqlCommand("PS_LOAD", gConString)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = CInt(gCommandTimeout)
            cmd.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.Parameters.Add(New SqlClient.SqlParameter("@WARN_MSG", SqlDbType.VarChar, 8000)).Direction = ParameterDirection.Output
            cmd.Parameters.Add(New SqlClient.SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)).Direction = ParameterDirection.Output

            ' The same constant 5 is sent for every row loaded by this method.
            cmd.Parameters.AddWithValue("@SYSTEM_TYPE_LOAD", 5)
            ' For required fields, any nonzero helper result ends the row with a code unique to
            ' that field. An Exit Function inside the Try still runs Finally, which closes a
            ' connection that has not yet been opened.
            If MakeParameterString_FromString(cmd, "@RESIDENT_BASE_NUMBER", data(0), True, False, 40) <> 0 Then
                PS_to_SQL = 2200
                Exit Function
            End If
            If MakeParameterString_FromString(cmd, "@NAMEB_OFORM", data(1), True, False, 300) <> 0 Then
                PS_to_SQL = 2300
                Exit Function
            End If
            ' A date helper result of 0 falls through the Select. Results 1, 2 and 3 map to three
            ' consecutive codes, here 2400, 2500 and 2600. Any other value also falls through, and
            ' loading continues.
            Select Case MakeParameterDateTime_FromString(cmd, "@D_PS", data(2), True, True)
                Case 1
                    PS_to_SQL = 2400
                    Exit Function
                Case 2
                    PS_to_SQL = 2500
                    Exit Function
                Case 3
                    PS_to_SQL = 2600
                    Exit Function
            End Select
            If MakeParameterString_FromString(cmd, "@N_PS", data(3), True, False, 22) <> 0 Then
                PS_to_SQL = 2700
                Exit Function
            End If
            ' These optional fields ignore the helper's result, so a value the helper rejects does
            ' not stop the row.
            Call MakeParameterString_FromString(cmd, "@NAMER", data(4), False, False, 300)
            Call MakeParameterString_FromString(cmd, "@INN", data(5), False, False, 12)
            Call MakeParameterString_FromString(cmd, "@KPP", data(6), False, False, 9)
            Call MakeParameterString_FromString(cmd, "@OGRN", data(7), False, False, 15)

            Call MakeParameterString_FromString(cmd, "@SUB", data(8), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@REGION", data(9), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@CITY", data(10), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@PUNKT", data(11), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@STREET", data(12), False, False, 250)
            Call MakeParameterString_FromString(cmd, "@HOUSE", data(13), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@KORPUS", data(14), False, False, 50)
            Call MakeParameterString_FromString(cmd, "@OFFICE", data(15), False, False, 50)

            If MakeParameterString_FromString(cmd, "@NAMEP", data(16), True, False, 300) <> 0 Then
                PS_to_SQL = 2800
                Exit Function
            End If
            If MakeParameterString_FromString(cmd, "@KODS", data(17), True, False, 3) <> 0 Then
                PS_to_SQL = 2900
                Exit Function
            End If
            If MakeParameterString_FromString(cmd, "@N_KONTR", data(18), True, False, 100) <> 0 Then
                PS_to_SQL = 3000
                Exit Function
            End If
            Select Case MakeParameterDateTime_FromString(cmd, "@D_KONTR", data(19), True, True)
                Case 1
                    PS_to_SQL = 3100
                    Exit Function
                Case 2
                    PS_to_SQL = 3200
                    Exit Function
                Case 3
                    PS_to_SQL = 3300
                    Exit Function
            End Select
            If MakeParameterString_FromString(cmd, "@KVALK", data(20), True, False, 3) <> 0 Then
                PS_to_SQL = 3400
                Exit Function
            End If
            ' The decimal helper's result is ignored here and for every other decimal field.
            Call MakeParameterDecimal_FromString(cmd, "@SUMK", data(21), False) ' НСПО - Таблица 5.5 Столбец 3
            Select Case MakeParameterDateTime_FromString(cmd, "@D_END", data(22), True, False) ' Таблица 5.1 столбец 9
                Case 1
                    PS_to_SQL = 3500
                    Exit Function
                Case 2
                    PS_to_SQL = 3600
                    Exit Function
                Case 3
                    PS_to_SQL = 3700
                    Exit Function
            End Select
            ' From index 23 on, fields are read through GetParam rather than direct indexing. The
            ' count check accepts rows whose last index is anywhere from 23 to 54, so an
            ' expression such as data(24) could be out of range.
            Call MakeParameterDecimal_FromString(cmd, "@R3_G7", GetParam(data, 23), False) ' НСПО - Таблица 5.2 столбец 3
            Call MakeParameterDecimal_FromString(cmd, "@F2_R3_G8", GetParam(data, 24), False) ' НСПО - Таблица 5.2 столбец 4
            Call MakeParameterString_FromString(cmd, "@F2_R3_1_G9", GetParam(data, 25), False, False, 1) ' НСПО - Таблица 5.2 столбец 5
            Call MakeParameterString_FromString(cmd, "@N_PS_DR", GetParam(data, 26), False, False, 22) ' НСПО другого гражданина - Таблица 5.3 столбец 1
            Call MakeParameterString_FromString(cmd, "@TYPE_DOC_PRED", GetParam(data, 27), False, False, 1) ' НСПО другого гражданина - Таблица 5.3 столбец 2
            ' For this and the other optional dates below, only results 2 and 3 abort. Any other
            ' result, including 1, lets loading continue.
            Select Case MakeParameterDateTime_FromString(cmd, "@DATE_DOC_PRED", GetParam(data, 28), False, True) ' НСПО другого гражданина - Таблица 5.3 столбец 3
                Case 2
                    PS_to_SQL = 3800
                    Exit Function
                Case 3
                    PS_to_SQL = 3900
                    Exit Function
            End Select
            Call MakeParameterString_FromString(cmd, "@TYPE_PS_NAPRAV", GetParam(data, 29), False, False, 1) ' НСПО - Таблица 5.4 столбец 1
            Select Case MakeParameterDateTime_FromString(cmd, "@DATE_PS_NAPRAV", GetParam(data, 30), False, False) ' НСПО - Таблица 5.4 столбец 2
                Case 2
                    PS_to_SQL = 4000
                    Exit Function
                Case 3
                    PS_to_SQL = 4100
                    Exit Function
            End Select
            Call MakeParameterString_FromString(cmd, "@F2_R8_1_G1", GetParam(data, 31), False, False, 250) ' НСПО - Таблица 5.5 Столбец 4
            Call MakeParameterString_FromString(cmd, "@F2_R8_1_G2", GetParam(data, 32), False, False, 6) ' НСПО - Таблица 5.5 Столбец 5
            Call MakeParameterString_FromString(cmd, "@F2_R8_1_G3", GetParam(data, 33), False, False, 250) ' НСПО - Таблица 5.5 Столбец 6
            Call MakeParameterString_FromString(cmd, "@F2_R8_1_G4", GetParam(data, 34), False, False, 250) ' НСПО - Таблица 5.5 Столбец 7
            Call MakeParameterString_FromString(cmd, "@F2_R8_2", GetParam(data, 35), False, False, 250) ' НСПО - Таблица 5.5 Столбец 8
            Call MakeParameterString_FromString(cmd, "@F2_R8_3_G1", GetParam(data, 36), False, False, 3) ' НСПО - Таблица 5.5 Столбец 9
            Call MakeParameterDecimal_FromString(cmd, "@F2_R8_3_G2", GetParam(data, 37), False) ' НСПО - Таблица 5.5 Столбец 10
            Select Case MakeParameterDateTime_FromString(cmd, "@F2_R8_3_G3_DATE", GetParam(data, 38), False, True) ' НСПО - Таблица 5.5 Столбец 11
                Case 2
                    PS_to_SQL = 4200
                    Exit Function
                Case 3
                    PS_to_SQL = 4300
                    Exit Function
            End Select
            Call MakeParameterString_FromString(cmd, "@F2_R9_1_1", GetParam(data, 39), False, False, 1) ' Особенности инвестирования НГП - Таблица 5.5 
            Call MakeParameterString_FromString(cmd, "@F2_R9_1_2", GetParam(data, 40), False, False, 1) ' Особенности инвестирования НГП - Таблица 5.6
            Call MakeParameterString_FromString(cmd, "@F2_R9_3_INVEST", GetParam(data, 41), False, False, 1) ' Особенности инвестирования СНО - Таблица 5.9 
            Call MakeParameterDecimal_FromString(cmd, "@F2_R9_4_SUM", GetParam(data, 42), False) '  НСПО - Общая сумма произведенных расходов 5.6
            Call MakeParameterString_FromString(cmd, "@PRIM", GetParam(data, 43), False, False, 500) '  Примечание трехстороннего договора - Таблица 5.7
            Call MakeParameterString_FromString(cmd, "@FIO_UPOLNOMR1", GetParam(data, 44), False, False, 100) ' Довереннух лиц R1 - 6.1
            Call MakeParameterString_FromString(cmd, "@DOL_UPOLNOMR1", GetParam(data, 45), False, False, 100) ' Довереннух лиц R1 - 6.2
            Select Case MakeParameterDateTime_FromString(cmd, "@D_UPOLNOMR1", GetParam(data, 46), False, True) ' Довереннух лиц R1 - 6.3
                Case 2
                    PS_to_SQL = 4400
                    Exit Function
                Case 3
                    PS_to_SQL = 4500
                    Exit Function
            End Select
            Call MakeParameterString_FromString(cmd, "@FIO_UPOLNOMR2", GetParam(data, 47), False, False, 100) ' Довереннух лиц R2 - 7.1
            Call MakeParameterString_FromString(cmd, "@DOL_UPOLNOMR2", GetParam(data, 48), False, False, 100) ' Довереннух лиц R2 - 7.2
            Select Case MakeParameterDateTime_FromString(cmd, "@D_UPOLNOMR2", GetParam(data, 49), False, True) ' Довереннух лиц R2 - 7.3
                Case 2
                    PS_to_SQL = 4600
                    Exit Function
                Case 3
                    PS_to_SQL = 4700
                    Exit Function
            End Select
            Call MakeParameterString_FromString(cmd, "@FIO_UPOLNOMB", GetParam(data, 50), False, False, 100) ' Дов лица Фонд R3 - 8.1
            Call MakeParameterString_FromString(cmd, "@DOL_UPOLNOMB", GetParam(data, 51), False, False, 100) ' Дов лица Фонд R3 - 8.2
            Select Case MakeParameterDateTime_FromString(cmd, "@D_UPOLNOMB", GetParam(data, 52), False, True) ' Дов лица Фонд R3 - 8.3
                Case 2
                    PS_to_SQL = 4800
                    Exit Function
                Case 3
                    PS_to_SQL = 4900
                    Exit Function
            End Select
            Select Case MakeParameterDateTime_FromString(cmd, "@DGR", GetParam(data, 53), False, True) ' ДГР - Таблица 5.5 Столбец 1
                Case 2
                    PS_to_SQL = 5000
                    Exit Function
                Case 3
                    PS_to_SQL = 5100
                    Exit Function
            End Select

            ' The bank identifier is appended last, from the global gBANK_ID, rather than from the
            ' row.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            ' The connection is opened only once all row fields have passed the local checks.
            ' Because of this, none of the early exits above ever opens it.
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()

            ' Helper failures and the procedure's own @RC come back through the same integer. A
            ' caller therefore tells them apart only by value: local codes from 2000 to 2100 and
            ' 2200 to 5100, exceptions as 10, anything else from the procedure.
            PS_to_SQL = CInt(cmd.Parameters("@RC").Value)
            ' The messages are read only on this path. After an early exit or an exception, they
            ' remain as the empty strings set on entry.
            strWARN_MSG = CStr(cmd.Parameters("@WARN_MSG").Value)
            strERROR_MSG = CStr(cmd.Parameters("@ERROR_MSG").Value)


        Catch ex As Exception
            ' The exception is shown to the user and not rethrown. A nonzero return code marks the
            ' row as not loaded.
            MsgError("  Ошибка при загрузке данных из строки № " & intI & vbNewLine & ex.Message.ToString)
            ' The value 10 lies outside the local range starting at 2000, so an exception can be
            ' told apart from a field check failure.
            PS_to_SQL = 10
        Finally
            ' Finally runs after a normal completion, after each Exit Function inside the Try, and
            ' after the Catch. As a result, the shared connection is closed for every row that
            ' reached the Try, whether or not it was opened.
            gConString.Close()
        End Try


    End Function

#End Region

End Class
