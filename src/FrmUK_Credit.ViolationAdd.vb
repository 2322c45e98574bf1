' Copies the violation rows the user selected into the VIOLATIONS table, with one call of the
' VIOLATIONS_INSERT stored procedure per row. ViolationAdd walks DS_VIOLATIONS, which
' CheckViolations fills, and tags each insert with SPR_TYPE 'PS' and the given PS_ID.
' ViolationAddMOD walks DS_VIOLATIONS_PS_MOD and also passes MOD_ID with SPR_TYPE 'PS_MOD'. A row
' is sent only when IsSelectViolation accepts its N_ACCEPT_AKT and N_PUNKT pair, and the RC code
' the procedure returns decides whether the loop goes on. Both methods use the shared gConString
' connection and close it when they finish.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    '' ID резидента

    'Добавление записи в таблицу VIOLATIONS - ссылка на один пункт
    Private Sub ViolationAdd(ByVal PS_ID As String)
        ' MyRow holds the RC code returned by the procedure, not a row index. MyDataSet is reused
        ' for every call in the loop.
        Dim MyDataSet As New DataSet, MyRow As Integer
        Dim MsgTitle As String = "Добавление нарушения в текущий отчетный период"

        ' Any exception, such as a failed conversion or a result with no rows, ends the whole
        ' loop. Rows inserted by earlier calls are not undone here.
        Try

            ' An empty table gives an upper bound of -1, so the body never runs. The bound is cast
            ' to Int16, so a table of more than 32768 rows throws and goes to the Catch.
            For MyRow1 As Int16 = 0 To CType(DS_VIOLATIONS.Tables(0).Rows.Count - 1, Int16)

                ' Both keys are trimmed and upper-cased first, so values that differ only in case
                ' or surrounding spaces reach the check as the same key.
                If IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper(), _
                             DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("N_PUNKT").ToString.Trim.ToUpper(), Me) Then

                    ' Fill appends to the table that already exists. Without this Clear, Rows(0)
                    ' below would still hold the RC of the first call.
                    MyDataSet.Clear()


                    ' Values are spliced into the EXECUTE text. A DBNull becomes the literal NULL,
                    ' and text is quoted with apostrophes doubled, so AB'12 becomes 'AB''12'.
                    ' Dates are formatted as dd.MM.yyyy before FormatDateForSQL.
                    ' DATE_DEF_VIOLATION comes from gBaseDate, not from the row. PS_ID goes in
                    ' unquoted, so it must be numeric text or NULL. VIOLATION_ID, VIOLATION_NPP
                    ' and RC are sent as literal zeros.
                    Dim AdapterVIOLATIONS_INSERT As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT " & _
                                "@BANK_ID" & vbTab & "            = " & Current.Bank.ID & ",  " & _
                               "@UID                 = " & Current.User.UID & ",  " & _
                               "@YEAR                = '" & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("YEAR") & "', " & _
                               " @MONTH               = '" & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("MONTH") & "', " & _
                                              " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("DECADE").ToString & ", " & _
                               " @RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                               " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("VIOLATION_ID").ToString & ", " & _
                                 " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("VIOLATION_TYPE").ToString & ", " & _
                                 " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                               " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & _
                              " @N_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("N_KONTR")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("N_KONTR").ToString.Replace("'", "''") & "'") & ", " & _
                               " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("D_KONTR")), "NULL", FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                               " @KOD_VAL             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("KOD_VAL")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("KOD_VAL").ToString.Replace("'", "''") & "'") & ", " & _
                               " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("SUM_VIOLATION")), "NULL", FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("SUM_VIOLATION").ToString)) & ", " & _
                               " @SPR_TYPE            = '" & "PS" & "', " & _
                               " @PS_ID               = " & PS_ID & ", " & _
                               " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                               " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(MyRow1).Item("SPR_COUNT_DIFF").ToString & ", " & _
                                " @VIOLATION_ID        = 0, " & _
                                " @VIOLATION_NPP       = 0, " & _
                               " @RC                  = 0", gConString)


                    AdapterVIOLATIONS_INSERT.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Fill opens gConString if it is closed and leaves it in the state it found
                    ' it.
                    AdapterVIOLATIONS_INSERT.Fill(MyDataSet)

                    ' Only the first row of the first result table is read, and a result without
                    ' rows throws. The RC value is converted to Integer implicitly because Option
                    ' Strict is Off.
                    MyRow = MyDataSet.Tables(0).Rows(0).Item("RC")

                    ' Code 0 moves on to the next row. Codes 10, 20, 30, 40 and 130 show a message
                    ' and use Exit For, so no later selected row is inserted while earlier ones
                    ' stay. Any other code is passed over without a message.
                    Select Case MyRow

                        ' An RC of 0 falls through to the next selected row without a message.
                        Case 0
                        Case 10
                            MsgError("Ошибка при добавлении записи.", MsgTitle)
                            Exit For
                        Case 20
                            MsgError("Ошибка при добавлении записи в перечень видов нарушений.", MsgTitle)
                            Exit For
                        Case 30
                            MsgError("Ошибка при коррекции нормативного правового акта в перечне типов нарушений.", MsgTitle)
                            Exit For
                        ' Code 40 is reported as a currency code missing from the reference list.
                        ' It concerns the KOD_VAL value sent above.
                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", MsgTitle)
                            Exit For
                        ' Code 130 is reported as a duplicate: this violation already has a record
                        ' with the same legal norm.
                        Case 130
                            MsgError("Дублирование информации." & vbNewLine & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", MsgTitle)
                            Exit For
                    End Select

                End If

            Next

        Catch ex As Exception
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbCrLf & ex.ToString, MsgTitle)
        Finally
            ' Runs on every exit path, including Exit For and exceptions. Closing a connection
            ' that is already closed has no effect.
            gConString.Close()
        End Try

    End Sub


    'Добавление записи в таблицу VIOLATIONS - ссылка на внутренний раздел(надпункт)
    Private Sub ViolationAddMOD(ByVal PS_ID As String, ByVal MOD_ID As String)
        Dim MyDataSet As New DataSet, MyRow As Integer
        Dim MsgTitle As String = "Добавление нарушения в текущий отчетный период"

        Try

            ' This method uses DS_VIOLATIONS_PS_MOD as its source. The Int16 bound and the
            ' empty-table case behave as in ViolationAdd.
            For MyRow1 As Int16 = 0 To CType(DS_VIOLATIONS_PS_MOD.Tables(0).Rows.Count - 1, Int16)

                If IsSelectViolation(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper(), _
                             DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("N_PUNKT").ToString.Trim.ToUpper(), Me) Then

                    ' Cleared for the same reason as in ViolationAdd: Fill appends, and Rows(0)
                    ' must hold this call's result.
                    MyDataSet.Clear()


                    ' The call differs from ViolationAdd only in its source rows, SPR_TYPE
                    ' 'PS_MOD' and the extra MOD_ID. Like PS_ID, MOD_ID is inserted unquoted, so
                    ' it must be numeric text or NULL.
                    Dim AdapterVIOLATIONS_INSERT As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT " & _
                                "@BANK_ID" & vbTab & "            = " & Current.Bank.ID & ",  " & _
                               "@UID                 = " & Current.User.UID & ",  " & _
                               "@YEAR                = '" & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("YEAR") & "', " & _
                               " @MONTH               = '" & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("MONTH") & "', " & _
                                              " @DECADE              = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("DECADE").ToString & ", " & _
                               " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                               " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("VIOLATION_ID").ToString & ", " & _
                                 " @VIOLATION_TYPE      = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("VIOLATION_TYPE").ToString & ", " & _
                                 " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                               " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & _
                              " @N_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("N_KONTR")), "NULL", "'" & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("N_KONTR").ToString.Replace("'", "''") & "'") & ", " & _
                               " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("D_KONTR")), "NULL", FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                               " @KOD_VAL             = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("KOD_VAL")), "NULL", "'" & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("KOD_VAL").ToString.Replace("'", "''") & "'") & ", " & _
                               " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("SUM_VIOLATION")), "NULL", FormatSumForSQL(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("SUM_VIOLATION").ToString)) & ", " & _
                               " @SPR_TYPE            = '" & "PS_MOD" & "', " & _
                               " @PS_ID               = " & PS_ID & ", " & _
                                " @MOD_ID              = " & MOD_ID & ", " & _
                               " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                               " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(MyRow1).Item("SPR_COUNT_DIFF").ToString & ", " & _
                                " @VIOLATION_ID        = 0, " & _
                                " @VIOLATION_NPP       = 0, " & _
                               " @RC                  = 0", gConString)


                    AdapterVIOLATIONS_INSERT.SelectCommand.CommandTimeout = gCommandTimeout
                    AdapterVIOLATIONS_INSERT.Fill(MyDataSet)

                    MyRow = MyDataSet.Tables(0).Rows(0).Item("RC")

                    ' Only 10, 40 and 130 stop the loop here. Any other code, including 20 and 30,
                    ' lets the loop continue without a message.
                    Select Case MyRow

                        Case 0
                        Case 10
                            MsgError("Ошибка при добавлении записи.", MsgTitle)
                            Exit For
                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", MsgTitle)
                            Exit For
                        Case 130
                            MsgError("Дублирование информации." & vbNewLine & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", MsgTitle)
                            Exit For
                    End Select

                End If

            Next

        Catch ex As Exception
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbCrLf & ex.ToString, MsgTitle)
        Finally
            ' Closes the shared connection however the loop ended.
            gConString.Close()
        End Try

    End Sub

End Class
