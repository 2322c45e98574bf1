' Adds the violations chosen on the form to the current reporting period by calling the
' VIOLATIONS_INSERT stored procedure once for each selected row of DS_VIOLATIONS. Each row's
' dates, amount, currency and references become procedure arguments. The caller's PD_ID or PS_ID
' is attached according to the row's SPR_TYPE. The RC value the procedure returns decides whether
' the loop goes on or stops with an error message. Bank, user and resident identifiers come from
' BCCAS.Current and the form's _resident_id field.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits Form

#Region "Добавление нарушения в отчетный период"
    ''' <summary>
    ''' Inserts rows one at a time, with no rollback. If a later row fails with RC 10, 40 or 130, or
    ''' throws, the rows already inserted stay in the database and the remaining rows are skipped.
    ''' </summary>
    Private Sub ViolationAdd(ByVal PD_ID As String, ByVal PS_ID As String)
        Dim ds As DataSet = New DataSet
        Dim rc As Integer
        Dim strErrorCaption As String = "Добавление нарушения в текущий отчетный период"
        Dim ii As Int16
        Dim strPS_ID As String = ""
        Dim strPD_ID As String = ""
        Try
            For ii = 0 To Me.DS_VIOLATIONS.Tables(0).Rows.Count - 1
                ' Only rows for which VK.IsSelectViolation returns True for the trimmed,
                ' upper-cased act number and clause are inserted. All other rows are passed over.
                If VK.IsSelectViolation(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper(), Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("N_PUNKT").ToString.Trim.ToUpper(), Me) Then
                    Dim strD_KONTR As String = ""
                    ' A missing contract date becomes the bare text NULL, which is spliced into
                    ' the command. It is not sent as a parameter.
                    If IsDBNull(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("D_KONTR")) Then
                        strD_KONTR = "NULL"
                    Else
                        strD_KONTR = Common.FormatDateForSQL(Format(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("D_KONTR"), "dd.MM.yyyy"))
                    End If

                    ' Exactly one of the two links is set. A row whose SPR_TYPE is "PS" gets
                    ' PS_ID. Any other value, including an empty one, gets PD_ID.
                    If Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SPR_TYPE").ToString() = "PS" Then
                        strPD_ID = Nothing
                        strPS_ID = PS_ID
                    Else
                        strPS_ID = Nothing
                        strPD_ID = PD_ID
                    End If

                    ' The command mixes values concatenated into the text with @P_ parameters.
                    ' Dates are formatted dd.MM.yyyy before Common.FormatDateForSQL. The
                    ' definition date always comes from Common.gBaseDate, not from the row.
                    ' VIOLATION_ID, VIOLATION_NPP and RC are passed as 0.
                    Dim reader As SqlDataAdapter = New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID	         = " & BCCAS.Current.Bank.ID & ", " & " @UID                 = " & BCCAS.Current.User.UID & ", " & " @YEAR                = @P_YEAR, " & " @MONTH               = @P_MONTH, " & " @DECADE              = @P_DECADE, " & " @RESIDENT_ID         = " & _resident_id.ToString() & ", " & " @VIOLATION_ID_ORIGINAL   = @P_VIOLATION_ID_ORIGINAL, " & " @VIOLATION_TYPE      = @P_VIOLATION_TYPE, " & " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(Common.gBaseDate, "dd.MM.yyyy")) & ", " & " @N_KONTR             = @P_N_KONTR, " & " @D_KONTR             = " & strD_KONTR & ", " & " @KOD_VAL             = @P_KOD_VAL, " & " @SUM_VIOLATION       = " & IIf(IsDBNull(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SUM_VIOLATION")), "NULL", Common.FormatSumForSQL(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SUM_VIOLATION").ToString())) & ", " & " @SPR_TYPE            = @P_SPR_TYPE, " & " @PD_ID               = @P_PD_ID, " & " @PS_ID               = @P_PS_ID, " & " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & " @SPR_COUNT_DIFF      = @P_SPR_COUNT_DIFF, " & " @VIOLATION_ID        = 0, " & " @VIOLATION_NPP       = 0, " & " @RC                  = 0", Common.gConString)
                    reader.SelectCommand.Parameters.AddWithValue("@P_DECADE", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("DECADE").ToString())
                    reader.SelectCommand.Parameters.AddWithValue("@P_VIOLATION_ID_ORIGINAL", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("VIOLATION_ID").ToString())
                    reader.SelectCommand.Parameters.AddWithValue("@P_VIOLATION_TYPE", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("VIOLATION_TYPE").ToString())
                    ' Nothing is turned into DBNull.Value so the procedure receives SQL NULL for
                    ' the link that does not apply.
                    reader.SelectCommand.Parameters.AddWithValue("@P_PD_ID", IIf(strPD_ID Is Nothing, DBNull.Value, strPD_ID))
                    reader.SelectCommand.Parameters.AddWithValue("@P_PS_ID", IIf(strPS_ID Is Nothing, DBNull.Value, strPS_ID))
                    reader.SelectCommand.Parameters.AddWithValue("@P_SPR_COUNT_DIFF", IIf(IsDBNull(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SPR_COUNT_DIFF")), DBNull.Value, Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SPR_COUNT_DIFF").ToString()))
                    reader.SelectCommand.Parameters.AddWithValue("@P_YEAR", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("YEAR").ToString())
                    reader.SelectCommand.Parameters.AddWithValue("@P_MONTH", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("MONTH").ToString())
                    reader.SelectCommand.Parameters.AddWithValue("@P_N_KONTR", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("N_KONTR").ToString())
                    reader.SelectCommand.Parameters.AddWithValue("@P_KOD_VAL", IIf(IsDBNull(Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("KOD_VAL")), DBNull.Value, Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("KOD_VAL").ToString()))
                    reader.SelectCommand.Parameters.AddWithValue("@P_SPR_TYPE", Me.DS_VIOLATIONS.Tables(0).Rows(ii).Item("SPR_TYPE").ToString())

                    reader.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ' The same DataSet is reused on every pass. Clearing it before Fill makes
                    ' Tables(0).Rows(0) hold only this row's result.
                    ds.Clear()
                    reader.Fill(ds)
                    ' If the procedure returns no rows, Rows(0) throws and control moves to the
                    ' Catch block.
                    rc = ds.Tables(0).Rows(0).Item("RC")
                    Select Case rc
                        ' RC 0 means success, and the loop moves on. Any code not listed below is
                        ' also ignored and the loop continues.
                        Case 0
                        Case 10
                            Common.MsgError("Ошибка при добавлении записи.", strErrorCaption)
                            Exit Sub
                        Case 40
                            Common.MsgError("Код валюты отсутствует в справочнике.", strErrorCaption)
                            Exit Sub
                        Case 130
                            Common.MsgError("Дублирование информации." + ControlChars.CrLf + "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", strErrorCaption)
                            Exit Sub

                    End Select
                End If

            Next

        Catch exc As Exception
            ' Shows the full exception text, then stops processing the rest of the rows.
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & ControlChars.CrLf & exc.ToString(), strErrorCaption)
            Exit Sub
        Finally
            ' Runs on every exit, including each Exit Sub inside the Try block.
            Common.gConString.Close()
        End Try

    End Sub

#End Region

End Class
