' Inserts the violations the user selected on this form into the current reporting period by
' running the VIOLATIONS_INSERT stored procedure once per chosen row of DS_VIOLATIONS.
' ViolationAdd reads each row's fields and builds the call from literal values and named
' parameters. It then checks the RC column that the procedure returns. A nonzero known code shows
' a message and stops the loop, and the shared connection gConString is closed on every exit path.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports ELSANOR.BCCAS.Economic.Common.Help

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    Private Sub ViolationAdd(ByVal VO_ID As String)

        Dim DS_tmp As New DataSet
        Dim nRC As Integer
        ' The same title is used for every message box this method shows, including the exception
        ' handler's.
        Dim msgTitle As String = "Добавление нарушения в текущий отчетный период"

        Try

            'МЕНЯЕМ СОСТАВНОЙ КЛЮЧ НА ИДИНТИФИКАТОР НАРУШЕНИЯ 
            'добавляем нарушение в текущем периоде
            Dim _VIOLATION_DATE As String
            For i As Int16 = 0 To DS_VIOLATIONS.Tables(0).Rows.Count - 1 Step 1

                ' Only rows that IsSelectViolation accepts are inserted. It receives the trimmed,
                ' upper-cased N_ACCEPT_AKT and N_PUNKT and the form itself.
                If IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString().Trim.ToUpper(), DS_VIOLATIONS.Tables(0).Rows(i).Item("N_PUNKT").ToString().Trim.ToUpper(), Me) Then

                    _VIOLATION_DATE = ""
                    ' A database null in D_KONTR becomes the SQL keyword NULL in the command text.
                    ' Any other value is formatted as dd.MM.yyyy and handed to FormatDateForSQL.
                    If Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR")) Then
                        _VIOLATION_DATE = "NULL"
                    Else
                        _VIOLATION_DATE = FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))
                    End If

                    ' Bank ID, user UID, resident ID, the three dates and the sum are concatenated
                    ' into the text. The remaining values are bound as parameters below.
                    ' VIOLATION_ID, VIOLATION_NPP and RC go in as 0, and the result code is read
                    ' from the returned result set.
                    Dim mySqlAdapter As New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID	         = " & BCCAS.Current.Bank.ID & ",  " &
                                                           " @UID                 = " & BCCAS.Current.User.UID & ",  " &
                                                           " @YEAR                = @YEAR, " &
                                                           " @MONTH               = @MONTH, " &
                                                           " @DECADE              = @DECADE, " &
                                                           " @RESIDENT_ID         = " & _resident_id.ToString() & ", " &
                                                           " @VIOLATION_ID_ORIGINAL   = @VIOLATION_ID_ORIGINAL, " &
                                                           " @VIOLATION_TYPE      = @VIOLATION_TYPE, " &
                                                           " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " &
                                                           " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " &
                                                           " @N_KONTR             = @N_KONTR, " &
                                                           " @D_KONTR             = " & _VIOLATION_DATE & ", " &
                                                           " @KOD_VAL             = @KOD_VAL, " &
                                                           " @SUM_VIOLATION       = " & IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION")), "NULL", FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString())) & ", " &
                                                           " @SPR_TYPE            = @SPR_TYPE, " &
                                                           " @VO_ID               = @VO_ID, " &
                                                           " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " &
                                                           " @SPR_COUNT_DIFF      = @SPR_COUNT_DIFF, " &
                                                           " @VIOLATION_ID        = 0, " &
                                                           " @VIOLATION_NPP       = 0, " &
                                                           " @RC                  = 0" _
                                        , gConString)

                    With mySqlAdapter.SelectCommand.Parameters
                        .AddWithValue("@YEAR", DS_VIOLATIONS.Tables(0).Rows(i).Item("YEAR").ToString())
                        .AddWithValue("@MONTH", DS_VIOLATIONS.Tables(0).Rows(i).Item("MONTH").ToString())
                        ' N_KONTR and KOD_VAL keep a database null as DBNull.Value. Otherwise they
                        ' are sent as strings.
                        .AddWithValue("@N_KONTR", IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR").ToString()))
                        .AddWithValue("@KOD_VAL", IIf(Convert.IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL").ToString()))
                        .AddWithValue("@SPR_TYPE", DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_TYPE").ToString())
                        ' These values are passed as the raw row objects, so AddWithValue infers
                        ' their SQL types from the column data.
                        .AddWithValue("@DECADE", DS_VIOLATIONS.Tables(0).Rows(i).Item("DECADE"))
                        .AddWithValue("@VIOLATION_ID_ORIGINAL", DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_ID"))
                        .AddWithValue("@VIOLATION_TYPE", DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_TYPE"))
                        .AddWithValue("@VO_ID", VO_ID)
                        .AddWithValue("@SPR_COUNT_DIFF", DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF"))
                    End With

                    mySqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Fill appends to the existing table, so without Clear the Rows(0) read below
                    ' would still hold the first row's result code.
                    DS_tmp.Clear()
                    mySqlAdapter.Fill(DS_tmp)

                    ' If the procedure returns no rows, this indexing throws and the Catch block
                    ' reports it.
                    nRC = DS_tmp.Tables(0).Rows(0).Item("RC")
                    ' For example, RC 40 shows the missing-currency message and leaves the method.
                    ' Rows later in the table are then never sent.
                    Select Case nRC
                        Case 0

                        Case 10
                            MsgError("Ошибка при добавлении записи.", msgTitle)
                            Exit Sub

                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", msgTitle)
                            Exit Sub

                        Case 130
                            MsgError("Дублирование информации." & Chr(13) & Chr(10) & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", msgTitle)
                            Exit Sub

                        ' Codes other than 10, 40 and 130 are not reported, and the loop moves on
                        ' to the next row.
                        Case Else

                    End Select

                End If

            Next

        Catch ex As Exception
            ' The full exception text, stack trace included, is appended to the message.
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & Chr(13) & Chr(10) & ex.ToString(), msgTitle)
        Finally
            ' This runs after normal completion, after each Exit Sub and after an exception.
            gConString.Close()
        End Try

    End Sub

End Class
