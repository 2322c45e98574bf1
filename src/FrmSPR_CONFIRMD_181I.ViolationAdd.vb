' Copies the violation rows the user selected on this form into the current reporting period by
' calling the VIOLATIONS_INSERT stored procedure once per row. Rows come from the first table of
' DS_VIOLATIONS, and IsSelectViolation decides which rows are taken. Each row's SPR_TYPE decides
' whether the new record is linked to the PS_ID or the PD_ID passed in. The RC value returned by
' the procedure is checked after each insert. The listed error codes show a message and skip all
' remaining rows.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

#Region "Дополнительные функции (Добавление, сохранение, проверка данных записи)"
    ''' <summary>
    ''' PD_ID and PS_ID are alternative link targets; each inserted row gets exactly one of them,
    ''' and the other is sent as NULL.
    ''' </summary>
    Private Sub ViolationAdd(ByVal PD_ID As String, ByVal PS_ID As String)

        ' DS is reused for every row: it is cleared before each Fill, and row 0 of its first table
        ' must carry an RC column.
        Dim DS As DataSet = New DataSet()

        Dim ret As Integer
        Dim caption As String = "Добавление нарушения в текущий отчетный период"

        Dim I As Int16
        Dim v_PS_ID As String = ""
        Dim v_PD_ID As String = ""

        Try

            For I = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1

                ' Both keys are trimmed and upper-cased before IsSelectViolation checks them
                ' against this form's selection, so differences in case or padding do not matter.
                If IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(I)("N_ACCEPT_AKT").ToString.Trim.ToUpper, DS_VIOLATIONS.Tables(0).Rows(I)("N_PUNKT").ToString.Trim.ToUpper, Me) Then

                    Dim D_KONTR As String = ""
                    ' A missing control date becomes the literal text NULL spliced into the SQL.
                    ' Otherwise the date is formatted as dd.MM.yyyy and then passed through
                    ' FormatDateForSQL.
                    If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I).Item("D_KONTR")) Then
                        D_KONTR = "NULL"
                    Else
                        D_KONTR = FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I).Item("D_KONTR"), "dd.MM.yyyy"))
                    End If

                    ' Only the exact string "PS" links the row to PS_ID. Any other SPR_TYPE,
                    ' including an empty one, links it to PD_ID. For example, "PD" gives v_PS_ID =
                    ' "NULL" and v_PD_ID = PD_ID.
                    If DS_VIOLATIONS.Tables(0).Rows(I)("SPR_TYPE").ToString = "PS" Then
                        v_PD_ID = "NULL"
                        v_PS_ID = PS_ID
                    Else
                        v_PS_ID = "NULL"
                        v_PD_ID = PD_ID
                    End If

                    ' Bank, user, resident, the three dates and the sum are concatenated into the
                    ' text, while the remaining values are bound as @p_ parameters. VIOLATION_ID,
                    ' VIOLATION_NPP and RC are sent as 0, and DATE_DEF_VIOLATION is always
                    ' gBaseDate.
                    Dim adapter = New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID	         = " & Current.Bank.ID & ", " & _
                                " @UID                 = " & Current.User.UID & ", " & " @YEAR                = @p_YEAR, " & _
                                " @MONTH               = @p_MONTH, " & " @DECADE              = @p_DECADE, " & _
                                " @RESIDENT_ID         = " & _resident_id.ToString & ", " & " @VIOLATION_ID_ORIGINAL   = @p_VIOLATION_ID_ORIGINAL, " & _
                                " @VIOLATION_TYPE      = @p_VIOLATION_TYPE, " & " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I)("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & " @N_KONTR             = @p_N_KONTR, " & _
                                " @D_KONTR             = " & D_KONTR & ", " & " @KOD_VAL             = @p_KOD_VAL, " & _
                                " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("SUM_VIOLATION")), "NULL", FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(I)("SUM_VIOLATION").ToString)) & ", " & _
                                " @SPR_TYPE            = @p_SPR_TYPE, " & " @PD_ID               = @p_PD_ID, " & _
                                " @PS_ID               = @p_PS_ID, " & " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(I)("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                " @SPR_COUNT_DIFF      = @p_SPR_COUNT_DIFF, " & _
                                " @VIOLATION_ID        = 0, " & _
                                " @VIOLATION_NPP       = 0, " & _
                                " @RC                  = 0", gConString)
                    adapter.SelectCommand.Parameters.AddWithValue("@p_YEAR", DS_VIOLATIONS.Tables(0).Rows(I)("YEAR").ToString)
                    adapter.SelectCommand.Parameters.AddWithValue("@p_MONTH", DS_VIOLATIONS.Tables(0).Rows(I)("MONTH").ToString)
                    adapter.SelectCommand.Parameters.AddWithValue("@p_N_KONTR", DS_VIOLATIONS.Tables(0).Rows(I)("N_KONTR").ToString)
                    ' A DBNull currency code is passed on as DBNull rather than as an empty
                    ' string.
                    adapter.SelectCommand.Parameters.AddWithValue("@p_KOD_VAL", IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(I)("KOD_VAL")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(I)("KOD_VAL").ToString))
                    adapter.SelectCommand.Parameters.AddWithValue("@p_SPR_TYPE", DS_VIOLATIONS.Tables(0).Rows(I)("SPR_TYPE").ToString)
                    adapter.SelectCommand.Parameters.AddWithValue("@p_DECADE", DS_VIOLATIONS.Tables(0).Rows(I)("DECADE"))
                    adapter.SelectCommand.Parameters.AddWithValue("@p_VIOLATION_ID_ORIGINAL", DS_VIOLATIONS.Tables(0).Rows(I)("VIOLATION_ID"))
                    adapter.SelectCommand.Parameters.AddWithValue("@p_VIOLATION_TYPE", DS_VIOLATIONS.Tables(0).Rows(I)("VIOLATION_TYPE"))
                    ' The "NULL" marker string set above is turned into a real DBNull parameter
                    ' value.
                    adapter.SelectCommand.Parameters.AddWithValue("@p_PD_ID", IIf(v_PD_ID = "NULL", DBNull.Value, v_PD_ID))
                    adapter.SelectCommand.Parameters.AddWithValue("@p_PS_ID", IIf(v_PS_ID = "NULL", DBNull.Value, v_PS_ID))
                    adapter.SelectCommand.Parameters.AddWithValue("@p_SPR_COUNT_DIFF", DS_VIOLATIONS.Tables(0).Rows(I)("SPR_COUNT_DIFF"))
                    adapter.SelectCommand().CommandTimeout = gCommandTimeout
                    DS.Clear()
                    adapter.Fill(DS)

                    ret = DS.Tables(0).Rows(0).Item("RC")
                    ' Only codes 10, 40 and 130 stop the loop. Any other non-zero RC is silently
                    ' ignored, and the next selected row is still inserted.
                    Select Case ret

                        ' процедура выполнена успешно
                        Case 0
                        Case 10
                            MsgError("Ошибка при добавлении записи.", caption)
                            Exit For
                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", caption)
                            Exit For

                        Case 130
                            MsgError("Дублирование информации." + vbCrLf + "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", caption)
                            Exit For

                    End Select

                End If
            Next I

        Catch ex As Exception
            ' Any exception, including a missing RC row, ends the whole loop and shows the full
            ' exception text.
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." + vbCrLf + ex.ToString, caption)
        Finally
            ' gConString is closed whether the loop finished, stopped on an RC code or threw.
            gConString.Close()
        End Try

    End Sub
#End Region

End Class
