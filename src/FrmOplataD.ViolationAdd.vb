' Inserts selected violation rows from the form's DS_VIOLATIONS table into the current reporting
' period, making one stored-procedure call per row. Each row is first screened by
' VK.IsSelectViolation using its act number and clause. Rows that pass have their values turned
' into SQL literal text and joined into an EXECUTE VIOLATIONS_INSERT command, which a
' SqlDataAdapter runs. The RC column of the returned row decides whether the loop goes on or stops
' with a message. The caller's OPL_ID or PS_ID is sent depending on the row's SPR_TYPE.
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OPL_ID and PS_ID are placed into the command text unquoted, so each must already be a valid
    ''' SQL literal, such as a number. Only one of the two is sent for each row, and the other
    ''' becomes NULL.
    ''' </summary>
    Private Sub ViolationAdd(ByVal OPL_ID As String, _
                             ByVal PS_ID As String)
        '--- в текущий отчетный период добавляются
        '    нарушения НЕ за текущий отчетный период
        '-------------------------------------------
        Dim DS As New DataSet 'Результаты запроса

        ' Read from the first row of the first result table; 0 means success.
        Dim RC As Integer 'Код Возврата
        Dim ERROR_TITLE As String = "Добавление нарушения в текущий отчетный период"
        Dim i As Short

        ' These hold SQL literal text, where "NULL" means a database null; they are set again for
        ' every selected row.
        Dim gPS_ID As String = "" 'Код пассивной операции
        Dim gOPL_ID As String = "" 'Код операции по оплате
        Dim gKOL As String = ""

        Try
            ' Rows are processed in order. An error code or exception leaves the whole Try, so
            ' rows already inserted stay inserted and later rows are skipped.
            For i = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1
                'Отбор нарушений Для вставки. Выбирает и заполняет массив LIST_VIOLATIONS нарушения,
                'с учетом нормы и признака
                '=========================================
                If VK.IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper, _
                                        DS_VIOLATIONS.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper, Me) Then
                    Dim v_D_KONTR As String = "" 'дата контрольная
                    ' A missing control date is sent as unquoted NULL; otherwise it goes through
                    ' dd.MM.yyyy formatting and then FormatDateForSQL.
                    If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR")) Then
                        v_D_KONTR = "NULL"
                    Else
                        v_D_KONTR = Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))
                    End If
                    ' The comparison is case-sensitive and untrimmed, so any other value,
                    ' including an empty one, takes the OPL branch. For example, "PS" sends @PS_ID
                    ' = PS_ID and @OPL_ID = NULL.
                    If DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_TYPE").ToString = "PS" Then
                        'PS
                        gOPL_ID = "NULL"
                        gPS_ID = PS_ID
                    Else
                        'OPL
                        gPS_ID = "NULL"
                        gOPL_ID = OPL_ID
                    End If
                    ' The count is sent unquoted, so a non-null value must be numeric text.
                    If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF")) Then
                        gKOL = "NULL"
                    Else
                        gKOL = DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF").ToString
                    End If
                    ' Text columns are quoted with single quotes doubled, while IDs and the sum go
                    ' in unquoted. The definition date comes from Common.gBaseDate, not from the
                    ' row. The output parameters get placeholder zeros, and the procedure must
                    ' return a result set containing an RC column.
                    Dim DA As New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID" & vbTab & "         = " & BCCAS.Current.Bank.ID & ",  " & _
                                                                             "@UID                 = " & BCCAS.Current.User.UID & ",  " & _
                                                                             "@YEAR                = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("YEAR") & "', " & _
                                                                             " @MONTH               = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("MONTH") & "', " & _
                                                                             " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("DECADE").ToString & ", " & _
                                                                             " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                                                                             " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_ID").ToString & ", " & _
                                                                             " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_TYPE").ToString & ", " & _
                                                                             " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                                                             " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(Common.gBaseDate, "dd.MM.yyyy")) & ", " & _
                                                                             " @N_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR").ToString.Replace("'", "''") & "'") & ", " & _
                                                                             " @D_KONTR             = " & v_D_KONTR & ", " & _
                                                                             " @KOD_VAL             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL")), "NULL", "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL").ToString.Replace("'", "''") & "'") & ", " & _
                                                                             " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION")), "NULL", Common.FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString)) & ", " & _
                                                                             " @SPR_TYPE            = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_TYPE").ToString.Replace("'", "''") & "', " & _
                                                                             " @OPL_ID              = " & gOPL_ID & ", " & _
                                                                             " @PS_ID               = " & gPS_ID & ", " & _
                                                                             " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                                                             " @SPR_COUNT_DIFF      = " & gKOL & ", " & _
                                                                             " @VIOLATION_ID        = 0, " & _
                                                                             " @VIOLATION_NPP       = 0, " & _
                                                                             " @RC                  = 0", _
                                                                             Common.gConString)
                    DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ' DS is reused across iterations. Without Clear, Fill would append to the
                    ' existing table, and Rows(0) would keep returning the first call's RC.
                    DS.Clear()
                    DA.Fill(DS)
                    ' If no row comes back, this line throws, and the Catch below reports the
                    ' error.
                    RC = DS.Tables(0).Rows(0).Item("RC")
                    ' Any code other than 10, 40 or 130 is treated like 0, and the loop continues.
                    Select Case RC
                        Case 0
                        Case 10
                            Common.MsgError("Ошибка при добавлении записи.", ERROR_TITLE)
                            ' Exit Try also ends the For loop, and the Finally block still runs.
                            Exit Try
                        Case 40
                            Common.MsgError("Код валюты отсутствует в справочнике.", ERROR_TITLE)
                            Exit Try
                        Case 130
                            Common.MsgError("Дублирование информации." & vbNewLine & _
                                             "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", ERROR_TITLE)
                            Exit Try
                    End Select
                End If
            Next
        Catch EX As Exception
            ' This covers failures in formatting, in the database call or in reading RC, and it
            ' shows the full exception text.
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbNewLine & EX.ToString, ERROR_TITLE)
        Finally
            ' This runs after normal completion, after Exit Try and after an exception.
            Common.gConString.Close()
        End Try
    End Sub

End Class
