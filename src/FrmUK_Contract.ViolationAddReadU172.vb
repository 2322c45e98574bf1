' Within the FrmUK_Contract form, these methods copy violation rows held in the form's datasets
' into the current reporting period and load U172 information into a grid. ViolationAdd and
' ViolationAddMOD walk DS_VIOLATIONS or DS_VIOLATIONS_PS_MOD and call the VIOLATIONS_INSERT stored
' procedure once for each row that VK.IsSelectViolation accepts. Each call uses the shared
' gConString, gCommandTimeout and _resident_id, and reads a single RC code back from the
' procedure. ReadU172 asks dbo.U172_INFO_SELECT for the current bank, resident and _ps_id, and
' binds the result to gridU172Info. The source dataset must be filled before either insert method
' runs, and gConString is closed when each insert method ends.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Imports BCCAS
Imports BCCAS.Common
Imports BCCAS.Data.SqlExtensions.SqlConnectionExtensions
Imports System.Web.UI.HtmlControls
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports ELSANOR.ValueEnterAccess

Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

#Region " Работа с Частичным нарушением "

    ''' <summary>
    ''' Inserts each accepted row of DS_VIOLATIONS with SPR_TYPE 'PS' and the given PS_ID. It stops
    ''' at the first RC code that maps to a message, so rows already inserted before that point stay
    ''' in the database.
    ''' </summary>
    Private Sub ViolationAdd(ByVal PS_ID As String)

        Dim Action As String
        Dim ds_temp As New DataSet
        Dim RC As Integer
        Dim ErrorMess As String

        ' Action is the second argument of every Common.MsgError call in this method, on both the
        ' RC path and the exception path.
        Action = "Добавление нарушения в текущий отчетный период"

        Try

            Dim i As Int16
            For i = 0 To (DS_VIOLATIONS.Tables(0).Rows.Count - 1)

                ' Only rows for which VK.IsSelectViolation returns True for the trimmed,
                ' upper-cased N_ACCEPT_AKT and N_PUNKT are sent; the form itself is passed as the
                ' third argument.
                If VK.IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper, DS_VIOLATIONS.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper, Me) = True Then

                    ' Bank, user, decade, resident, the original violation id, type, dates, sum,
                    ' PS_ID and the check fields are written into the command text. YEAR, MONTH,
                    ' N_KONTR and KOD_VAL are bound below as @P_ parameters. DATE_DEF_VIOLATION is
                    ' always Common.gBaseDate, not a value from the row. VIOLATION_ID,
                    ' VIOLATION_NPP and RC are sent as 0, and the outcome is read from the
                    ' returned result set instead.
                    Dim da_value As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID" & vbTab & "            = " & BCCAS.Current.Bank.ID & ",  @UID                 = " & BCCAS.Current.User.UID & ",  @YEAR                = @P_YEAR, " & _
                                                                 " @MONTH               = @P_MONTH, " & _
                                                                 " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("DECADE").ToString & ", " & _
                                                                 " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                                                                 " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_ID").ToString & ", " & _
                                                                 " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_TYPE").ToString & ", " & _
                                                                 " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                                                 " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(Common.gBaseDate, "dd.MM.yyyy")) & ", " & _
                                                                 " @N_KONTR             = @P_N_KONTR, " & _
                                                                 " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR")), "NULL", Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                                                                 " @KOD_VAL             = @P_KOD_VAL, " & _
                                                                 " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION")), "NULL", Common.FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString)) & ", " & _
                                                                 " @SPR_TYPE            = '" & "PS" & "', " & _
                                                                 " @PS_ID               = " & PS_ID & ", " & _
                                                                 " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                                                 " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF").ToString & ", " & _
                                                                 " @VIOLATION_ID        = 0, " & _
                                                                 " @VIOLATION_NPP       = 0, " & _
                                                                 " @RC                  = 0", gConString)
                    ' The adapter uses gCommandTimeout rather than the provider default.
                    da_value.SelectCommand.CommandTimeout = gCommandTimeout
                    With da_value.SelectCommand.Parameters
                        .AddWithValue("@P_YEAR", DS_VIOLATIONS.Tables(0).Rows(i).Item("YEAR").ToString)
                        .AddWithValue("@P_MONTH", DS_VIOLATIONS.Tables(0).Rows(i).Item("MONTH").ToString)
                        ' A null N_KONTR or KOD_VAL is bound as DBNull.Value, so the procedure
                        ' receives SQL NULL rather than an empty string. D_KONTR and SUM_VIOLATION
                        ' get the same treatment above as a literal NULL in the text.
                        .AddWithValue("@P_N_KONTR", IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR").ToString))
                        .AddWithValue("@P_KOD_VAL", IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL")), DBNull.Value, DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL").ToString))
                    End With
                    ' The same ds_temp is reused for every row. Clearing it first makes Rows(0)
                    ' the row just returned; without this, the RC from the first insert would be
                    ' read again on every pass.
                    ds_temp.Clear()
                    da_value.Fill(ds_temp)
                    ' Fill opens and closes gConString itself when the connection is closed; RC
                    ' comes from the first row of the first result table.
                    RC = ds_temp.Tables(0).Rows(0).Item("RC")
                    ' Code 0 continues with the next row. Codes 10, 40 and 130 each set a message
                    ' and leave the loop. Any other code matches no case, so the loop also
                    ' continues silently.
                    Select Case RC
                        Case Is = 0
                        Case Is = 10
                            ErrorMess = "Ошибка при добавлении записи."
                            ' For example, if RC is 40 on the third of five accepted rows, the
                            ' first two inserts remain, the currency message is shown once, and
                            ' rows four and five are never sent.
                            GoTo MsgError
                        Case Is = 40
                            ErrorMess = "Код валюты отсутствует в справочнике."
                            GoTo MsgError
                        Case Is = 130
                            ErrorMess = "Дублирование информации." & Chr(13) & Chr(10) & _
                                        "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта."
                            GoTo MsgError
                    End Select

                End If

            Next

            ' The success path leaves here so that it skips the MsgError label; Finally still
            ' runs.
            Exit Sub

MsgError:
            Common.MsgError(ErrorMess, Action)

        Catch ex As Exception
            ' Any exception from building or running a command, including a missing RC column or
            ' an empty result, lands here and shows the full exception text.
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & Chr(13) & Chr(10) & _
                            ex.ToString, Action)
        Finally
            ' Runs on success, on an RC error and on an exception alike.
            gConString.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Same flow as ViolationAdd, but it reads DS_VIOLATIONS_PS_MOD, sends SPR_TYPE 'PS_MOD' and
    ''' passes both PS_ID and MOD_ID to the procedure.
    ''' </summary>
    Private Sub ViolationAddMOD(ByVal PS_ID As String, ByVal MOD_ID As String)

        Dim Action As String
        Dim ds_temp As New DataSet
        Dim RC As Integer
        Dim ErrorMess As String

        Action = "Добавление нарушения в текущий отчетный период"

        Try

            Dim i As Int16
            For i = 0 To (DS_VIOLATIONS_PS_MOD.Tables(0).Rows.Count - 1)

                If VK.IsSelectViolation(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper, DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper, Me) = True Then

                    ' Apart from @SPR_TYPE and the extra @MOD_ID, this command text is built the
                    ' same way as the one in ViolationAdd, so a change to the parameter list
                    ' usually has to be made in both methods.
                    Dim da_value As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID" & vbTab & "            = " & BCCAS.Current.Bank.ID & ",  @UID                 = " & BCCAS.Current.User.UID & ",  @YEAR                = @P_YEAR, " & _
                                                                 " @MONTH               = @P_MONTH, " & _
                                                                 " @DECADE              = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("DECADE").ToString & ", " & _
                                                                 " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                                                                 " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("VIOLATION_ID").ToString & ", " & _
                                                                 " @VIOLATION_TYPE      = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("VIOLATION_TYPE").ToString & ", " & _
                                                                 " @DATE_VIOLATION      = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                                                 " @DATE_DEF_VIOLATION  = " & Common.FormatDateForSQL(Format(Common.gBaseDate, "dd.MM.yyyy")) & ", " & _
                                                                 " @N_KONTR             = @P_N_KONTR, " & _
                                                                 " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("D_KONTR")), "NULL", Common.FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                                                                 " @KOD_VAL             = @P_KOD_VAL, " & _
                                                                 " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("SUM_VIOLATION")), "NULL", Common.FormatSumForSQL(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString)) & ", " & _
                                                                 " @SPR_TYPE            = '" & "PS_MOD" & "', " & _
                                                                 " @PS_ID               = " & PS_ID & ", " & _
                                                                 " @MOD_ID              = " & MOD_ID & ", " & _
                                                                 " @SPR_D_CHECK         = " & Common.FormatDateForSQL(Format(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                                                 " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("SPR_COUNT_DIFF").ToString & ", " & _
                                                                 " @VIOLATION_ID        = 0, " & _
                                                                 " @VIOLATION_NPP       = 0, " & _
                                                                 " @RC                  = 0", gConString)
                    da_value.SelectCommand.CommandTimeout = gCommandTimeout
                    With da_value.SelectCommand.Parameters
                        .AddWithValue("@P_YEAR", DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("YEAR").ToString)
                        .AddWithValue("@P_MONTH", DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("MONTH").ToString)
                        .AddWithValue("@P_N_KONTR", IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("N_KONTR")), DBNull.Value, DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("N_KONTR").ToString))
                        .AddWithValue("@P_KOD_VAL", IIf(IsDBNull(DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("KOD_VAL")), DBNull.Value, DS_VIOLATIONS_PS_MOD.Tables(0).Rows(i).Item("KOD_VAL").ToString))
                    End With
                    ds_temp.Clear()
                    da_value.Fill(ds_temp)
                    ' The RC codes and their handling match ViolationAdd.
                    RC = ds_temp.Tables(0).Rows(0).Item("RC")
                    Select Case RC
                        Case Is = 0
                        Case Is = 10
                            ErrorMess = "Ошибка при добавлении записи."
                            GoTo MsgError
                        Case Is = 40
                            ErrorMess = "Код валюты отсутствует в справочнике."
                            GoTo MsgError
                        Case Is = 130
                            ErrorMess = "Дублирование информации." & Chr(13) & Chr(10) & _
                                        "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта."
                            GoTo MsgError
                    End Select

                End If

            Next

            ' This line is reached only when every row went through without a mapped error code or
            ' an exception, because GoTo MsgError and the Catch both skip it. On failure the
            ' pending rows are kept, so a later call would send them all again, including the ones
            ' already inserted.
            [GLOBAL].DS_VIOLATIONS_PS_MOD.Clear()

            Exit Sub

MsgError:
            Common.MsgError(ErrorMess, Action)

        Catch ex As Exception
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & Chr(13) & Chr(10) & _
                            ex.ToString, Action)
        Finally
            gConString.Close()
        End Try


    End Sub
#End Region

#Region "Считать информацию о предоставлении в  ФТС России информации о соблюдении порядка оплаты поставки газа"

    ''' <summary>
    ''' Reads the U172 records for the current bank, _resident_id and _ps_id and shows them in
    ''' gridU172Info. Those two fields must be set before this is called.
    ''' </summary>
    Private Sub ReadU172()
        ' Читаем 
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.U172_INFO_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        ' The command is run through BCCAS.Security.Sql.ExecuteQuery, which returns a status, an
        ' error and a data table instead of throwing.
        Dim result = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' Any nonzero status shows the error with the form caption as context and returns, leaving
        ' the grid with whatever data it held before.
        If result.Status <> 0 Then
            BCCAS.Message.Error("Произошла ошибка при считывании данных о представлении в ФТС России информации о соблюдении порядка оплаты поставки природного газа.", result.Error, Me.Text)
            Return
        End If
        ' Only a zero status reaches this line, so the grid is replaced only with a successful
        ' result.
        gridU172Info.UpdateDataSource(result.DT)
    End Sub

#End Region

End Class
