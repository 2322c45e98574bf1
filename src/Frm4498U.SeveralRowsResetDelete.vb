' Finds the other GridVIOL rows that describe the same violation as a given row, then either
' passes each one to RESET_D_SENT_PS_IV_I or RESET_D_SENT_PS_IV_II, reports whether any exists, or
' deletes each one through the VIOLATIONS_DELETE stored procedure. The four row functions share
' one matching rule. A row needs non-null criterion cells. Its PR_USER_ADD, N_ACCEPT_AKT, N_PUNKT
' and KOD_VAL text must match after trimming and upper-casing, and its DATE_VIOLATION text after
' trimming. Its RESIDENT_ID and SPR_PS_ID must be numerically equal, and its
' RESIDENT_ID|VIOLATION_ID|VIOLATION_NPP key must differ from the given row's. Each function scans
' rows 0 to Count - 1, and the year and month sent to the database come from cmbYear and cmbMonth.
' Check separately validates the three date-range filters of the form.
Imports System.Data.SqlClient

Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls RESET_D_SENT_PS_IV_I for each matching row of Row that also has a PS_IV_I_ID, stopping
    ''' at the first nonzero return code. Returns that code, or 0 when nothing matched or every call
    ''' returned 0. Row itself is never reset here, because its own key fails the s1 &lt;&gt; s
    ''' test.
    ''' </summary>
    Private Function RESET_D_SENT_PS_IV_I_ForSeveralRow(ByVal Row As DataGridViewRow) As Integer

        Dim n As Integer = 0
        Dim s As String = ""
        Dim s1 As String = ""
        Dim pr_userAdd As String = ""
        Dim n_accept_akt As String = ""
        Dim n_punkt As String = ""
        ' iResident_id and iSPR_PS_ID are Integer but are filled from Convert.ToInt64, so the Long
        ' is narrowed on assignment and an id beyond Integer range throws before any row is
        ' scanned.
        Dim iResident_id As Integer = 0
        Dim iSPR_PS_ID As Integer = 0
        Dim kod_val As String = ""
        Dim dateViol As String = ""
        Dim iRC As Integer = 0
        Dim yearOper As String

        ' Builds a two-digit month from the zero-based combo index: index 2 gives "3", padded to
        ' "03"; index 10 gives "11", left as is. With no selection the index is -1, giving "0" and
        ' then "00".
        Dim s2 As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        yearOper = cmbYear.Text.Trim

        ' Key of the source row, for example "101|7|2"; every grid row producing the same text is
        ' treated as Row itself and skipped.
        s = Row.Cells("RESIDENT_ID").FormattedValue.ToString & "|" & Row.Cells("VIOLATION_ID").FormattedValue.ToString & "|" & Row.Cells("VIOLATION_NPP").FormattedValue.ToString

        ' Criteria are trimmed and upper-cased so " abc" matches "ABC"; DATE_VIOLATION is only
        ' trimmed and is compared as displayed text, not as a date.
        pr_userAdd = Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper
        n_accept_akt = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper
        n_punkt = Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper
        iResident_id = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)
        iSPR_PS_ID = Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue)
        kod_val = Row.Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper
        dateViol = Row.Cells("DATE_VIOLATION").FormattedValue.ToString.Trim

        ' When Count is 0 the loop body never runs and the function returns 0.
        For n = 0 To Count - 1
            With GridVIOL.Rows(n)
                s1 = .Cells("RESIDENT_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_NPP").FormattedValue.ToString
                ' VB And does not short-circuit, so all seven null tests run; keeping them in a
                ' separate outer If stops Convert.ToInt64 below from ever seeing a null cell.
                If Not IsDBNull(.Cells("PR_USER_ADD").Value) And _
                   Not IsDBNull(.Cells("N_ACCEPT_AKT").Value) And _
                   Not IsDBNull(.Cells("N_PUNKT").Value) And _
                   Not IsDBNull(.Cells("RESIDENT_ID").Value) And _
                   Not IsDBNull(.Cells("SPR_PS_ID").Value) And _
                   Not IsDBNull(.Cells("KOD_VAL").Value) And _
                   Not IsDBNull(.Cells("DATE_VIOLATION").Value) Then
                    ' The PS_IV_I_ID null test sits here, so rows without that id are skipped
                    ' quietly; its value is converted only in the call that follows.
                    If .Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = pr_userAdd And _
                       .Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = n_accept_akt And _
                       .Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = n_punkt And _
                       Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue) = iResident_id And _
                       Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue) = iSPR_PS_ID And _
                       Not IsDBNull(.Cells("PS_IV_I_ID").Value) And _
                       .Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper = kod_val And _
                       .Cells("DATE_VIOLATION").FormattedValue.ToString.Trim = dateViol And _
                       s1 <> s Then

                        ' Year text and two-digit month go to every call unchanged; ids are
                        ' converted from the grid's displayed values.
                        iRC = RESET_D_SENT_PS_IV_I(Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue), _
                                                   Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue), _
                                                   Convert.ToInt64(.Cells("PS_IV_I_ID").FormattedValue), _
                                                   Convert.ToInt64(.Cells("VIOLATION_ID").FormattedValue), _
                                                   Convert.ToInt64(.Cells("VIOLATION_NPP").FormattedValue), _
                                                   yearOper, _
                                                   s2)
                        ' Rows already reset before a failing one stay reset, and rows after it
                        ' are not visited.
                        If iRC <> 0 Then
                            Exit For
                        End If
                    End If
                End If
            End With
        Next

        Return iRC

    End Function

    ''' <summary>
    ''' Same scan as RESET_D_SENT_PS_IV_I_ForSeveralRow, but it requires PS_IV_II_ID and calls
    ''' RESET_D_SENT_PS_IV_II; a change to the matching rule has to be repeated in all four row
    ''' functions.
    ''' </summary>
    Private Function RESET_D_SENT_PS_IV_II_ForSeveralRow(ByVal Row As DataGridViewRow) As Integer

        Dim n As Integer = 0
        Dim s As String = ""
        Dim s1 As String = ""
        Dim pr_userAdd As String = ""
        Dim n_accept_akt As String = ""
        Dim n_punkt As String = ""
        Dim iResident_id As Integer = 0
        Dim iSPR_PS_ID As Integer = 0
        Dim kod_val As String = ""
        Dim dateViol As String = ""
        Dim iRC As Integer = 0
        Dim yearOper As String

        Dim s2 As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        yearOper = cmbYear.Text.Trim

        s = Row.Cells("RESIDENT_ID").FormattedValue.ToString & "|" & _
            Row.Cells("VIOLATION_ID").FormattedValue.ToString & "|" & _
            Row.Cells("VIOLATION_NPP").FormattedValue.ToString

        pr_userAdd = Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper
        n_accept_akt = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper
        n_punkt = Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper
        iResident_id = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)
        iSPR_PS_ID = Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue)
        kod_val = Row.Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper
        dateViol = Row.Cells("DATE_VIOLATION").FormattedValue.ToString.Trim

        For n = 0 To Count - 1
            With GridVIOL.Rows(n)
                s1 = .Cells("RESIDENT_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_NPP").FormattedValue.ToString
                If Not IsDBNull(.Cells("PR_USER_ADD").Value) And _
                   Not IsDBNull(.Cells("N_ACCEPT_AKT").Value) And _
                   Not IsDBNull(.Cells("N_PUNKT").Value) And _
                   Not IsDBNull(.Cells("RESIDENT_ID").Value) And _
                   Not IsDBNull(.Cells("SPR_PS_ID").Value) And _
                   Not IsDBNull(.Cells("KOD_VAL").Value) And _
                   Not IsDBNull(.Cells("DATE_VIOLATION").Value) Then
                    ' Only rows carrying a PS_IV_II_ID qualify, and the key test again excludes
                    ' Row itself.
                    If .Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = pr_userAdd And _
                       .Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = n_accept_akt And _
                       .Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = n_punkt And _
                       Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue) = iResident_id And _
                       Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue) = iSPR_PS_ID And _
                       Not IsDBNull(.Cells("PS_IV_II_ID").Value) And _
                       .Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper = kod_val And _
                       .Cells("DATE_VIOLATION").FormattedValue.ToString.Trim = dateViol And _
                       s1 <> s Then

                        ' The PS_IV_II_ID of the matched row is passed, along with the same year
                        ' and month for every row.
                        iRC = RESET_D_SENT_PS_IV_II(Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue), _
                                                    Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue), _
                                                    Convert.ToInt64(.Cells("PS_IV_II_ID").FormattedValue), _
                                                    Convert.ToInt64(.Cells("VIOLATION_ID").FormattedValue), _
                                                    Convert.ToInt64(.Cells("VIOLATION_NPP").FormattedValue), _
                                                    yearOper, _
                                                    s2)
                        ' Stops at the first nonzero code, which becomes the return value.
                        If iRC <> 0 Then
                            Exit For
                        End If
                    End If
                End If
            End With
        Next

        Return iRC

    End Function

    ''' <summary>
    ''' Returns True as soon as one other row matches Row by the shared rule; unlike the reset
    ''' functions it does not require a PS_IV_I_ID or PS_IV_II_ID.
    ''' </summary>
    Private Function Exists_173_FZ_ForSeveralRow(ByVal Row As DataGridViewRow) As Boolean

        Dim n As Integer = 0
        Dim pr_userAdd As String = ""
        Dim n_accept_akt As String = ""
        Dim n_punkt As String = ""
        Dim iResident_id As Integer = 0
        Dim iSPR_PS_ID As Integer = 0
        Dim kod_val As String = ""
        Dim dateViol As String = ""
        Dim bRet As Boolean = False

        Dim s As String = ""
        Dim s1 As String = ""

        '--- Формирование ключа
        s = Row.Cells("RESIDENT_ID").FormattedValue.ToString & "|" & Row.Cells("VIOLATION_ID").FormattedValue.ToString & "|" & Row.Cells("VIOLATION_NPP").FormattedValue.ToString

        '--- Заполняем переменные критериев отбора нарушений 
        pr_userAdd = Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper
        n_accept_akt = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper
        n_punkt = Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper
        iResident_id = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)

        ' Row may have a null SPR_PS_ID here; iSPR_PS_ID then stays 0, so only rows whose
        ' SPR_PS_ID converts to 0 can match.
        If Not IsDBNull(Row.Cells("SPR_PS_ID").Value) Then
            iSPR_PS_ID = Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue)
        End If

        ' With a null KOD_VAL on Row, kod_val stays empty and only rows whose KOD_VAL trims to
        ' empty text match.
        If Not IsDBNull(Row.Cells("KOD_VAL").Value) Then
            kod_val = Row.Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper
        End If

        dateViol = Row.Cells("DATE_VIOLATION").FormattedValue.ToString.Trim

        For n = 0 To Count - 1
            With GridVIOL.Rows(n)

                s1 = .Cells("RESIDENT_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_NPP").FormattedValue.ToString

                If Not IsDBNull(.Cells("PR_USER_ADD").Value) And _
                   Not IsDBNull(.Cells("N_ACCEPT_AKT").Value) And _
                   Not IsDBNull(.Cells("N_PUNKT").Value) And _
                   Not IsDBNull(.Cells("RESIDENT_ID").Value) And _
                   Not IsDBNull(.Cells("SPR_PS_ID").Value) And _
                   Not IsDBNull(.Cells("KOD_VAL").Value) And _
                   Not IsDBNull(.Cells("DATE_VIOLATION").Value) Then

                    ' Identical test to the reset functions, minus the PS id check.
                    If .Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = pr_userAdd And _
                       .Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = n_accept_akt And _
                       .Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = n_punkt And _
                       Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue) = iResident_id And _
                       Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue) = iSPR_PS_ID And _
                       .Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper = kod_val And _
                       .Cells("DATE_VIOLATION").FormattedValue.ToString.Trim = dateViol And _
                       s1 <> s Then

                        ' One match is enough, so the scan ends at the first hit.
                        bRet = True
                        Exit For
                    End If
                End If
            End With
        Next
        Return bRet

    End Function

    ''' <summary>
    ''' Deletes every row matching Row through VIOLATIONS_DELETE, stopping at the first nonzero
    ''' code. It returns 0 on success or when nothing matched. Codes 10 and other unhandled codes
    ''' are returned as they are. Codes 30 and 40 and exceptions leave through Exit Function, which
    ''' also yields 0 because the function's result is never assigned.
    ''' </summary>
    Private Function Delete_173_FZ_ForSeveralRow(ByVal Row As DataGridViewRow) As Integer

        Dim n As Integer
        Dim pr_userAdd As String = ""
        Dim n_accept_akt As String = ""
        Dim n_punkt As String = ""
        Dim iResident_id As Integer = 0
        Dim iSPR_PS_ID As Integer = 0
        Dim kod_val As String = ""
        Dim dateViol As String = ""
        Dim iRC As Integer = 0
        ' One DataSet is reused for every call in the loop.
        Dim ds As New DataSet
        Dim s As String = ""
        Dim s1 As String = ""

        n = 0

        '--- Формирование ключа
        s = Row.Cells("RESIDENT_ID").FormattedValue.ToString & "|" & _
            Row.Cells("VIOLATION_ID").FormattedValue.ToString & "|" & _
            Row.Cells("VIOLATION_NPP").FormattedValue.ToString

        '--- Заполняем переменные критериев отбора нарушений 
        pr_userAdd = Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper
        n_accept_akt = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper
        n_punkt = Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper
        iResident_id = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)
        iSPR_PS_ID = Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue)
        kod_val = Row.Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper
        dateViol = Row.Cells("DATE_VIOLATION").FormattedValue.ToString.Trim

        For n = 0 To Count - 1
            With GridVIOL.Rows(n)

                s1 = .Cells("RESIDENT_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_ID").FormattedValue.ToString & "|" & .Cells("VIOLATION_NPP").FormattedValue.ToString

                If Not IsDBNull(.Cells("PR_USER_ADD").Value) And _
                   Not IsDBNull(.Cells("N_ACCEPT_AKT").Value) And _
                   Not IsDBNull(.Cells("N_PUNKT").Value) And _
                   Not IsDBNull(.Cells("RESIDENT_ID").Value) And _
                   Not IsDBNull(.Cells("SPR_PS_ID").Value) And _
                   Not IsDBNull(.Cells("KOD_VAL").Value) And _
                   Not IsDBNull(.Cells("DATE_VIOLATION").Value) Then

                    If .Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = pr_userAdd And _
                       .Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = n_accept_akt And _
                       .Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = n_punkt And _
                       Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue) = iResident_id And _
                       Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue) = iSPR_PS_ID And _
                       .Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper = kod_val And _
                       .Cells("DATE_VIOLATION").FormattedValue.ToString.Trim = dateViol And _
                       s1 <> s Then

                        ' Year and month are recomputed per matched row, but come from the same
                        ' combos, so each call gets the same values.
                        Dim yearOper As String = cmbYear.Text.Trim
                        Dim monthOper As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))

                        Try
                            ' All values go in as parameters; @RC is passed as the literal 0, and
                            ' the result code is read from the RC column of the returned result
                            ' set instead.
                            Dim da As New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_DELETE " & _
                                                                   " @BANK_ID	       = @BANK_ID, " & _
                                                                   " @YEAR            = @YEAR, " & _
                                                                   " @MONTH           = @MONTH, " & _
                                                                   " @RESIDENT_ID     = @RESIDENT_ID, " & _
                                                                   " @VIOLATION_ID    = @VIOLATION_ID, " & _
                                                                   " @VIOLATION_NPP   = @VIOLATION_NPP, " & _
                                                                   " @RC              = 0", gConString)
                            ' Ids are passed as the displayed strings, so AddWithValue types them
                            ' as string parameters and the server converts them.
                            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                            da.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(yearOper))
                            da.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(monthOper))
                            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", .Cells("RESIDENT_ID").FormattedValue.ToString)
                            da.SelectCommand.Parameters.AddWithValue("@VIOLATION_ID", .Cells("VIOLATION_ID").FormattedValue.ToString)
                            da.SelectCommand.Parameters.AddWithValue("@VIOLATION_NPP", .Cells("VIOLATION_NPP").FormattedValue.ToString)

                            da.SelectCommand.CommandTimeout = gCommandTimeout
                            ' Clearing first makes sure Rows(0) below belongs to this call's
                            ' result and not a previous row's.
                            ds.Clear()
                            da.Fill(ds)
                            ' Assumes at least one table with one row; if there is none, the
                            ' exception goes to the Catch below.
                            iRC = ds.Tables(0).Rows(0)("RC")

                            ' Code 0 moves on to the next row. Code 10 shows an error and then
                            ' stops the loop below with 10 returned. Codes 30 and 40 show a
                            ' message and leave at once.
                            Select Case iRC
                                Case 0
                                    '-- Ok
                                Case 10
                                    MsgError("Ошибка при удалении нарушения.", "Удаление нарушения")
                                Case 30
                                    MsgError("Не найдена информация в перечне норм нормативных правовых актов.", _
                                             "Удаление нарушения")
                                    ' Leaves with 0, the same value as success; rows deleted
                                    ' before this one stay deleted.
                                    Exit Function
                                Case 40
                                    ' Tells the user the violation cannot be deleted while section
                                    ' IV or V holds a record with a transmission date, and that
                                    ' removing its inclusion mark and retrying is needed.
                                    MsgBox("Внимание!" + vbNewLine + vbNewLine + _
                                           "Нарушение 173-ФЗ удалить нельзя." + vbNewLine + _
                                           "По данному нарушению 173-ФЗ в разделе IV ВБК по контракту " + _
                                           "или в разделе V ВБК по кредиту существует запись с датой передачи " + _
                                           "информации в орган валютного контроля." + vbNewLine + vbNewLine + _
                                           "Для удаления данного нарушения 173-ФЗ необходимо выполнить следующие действия:" + vbNewLine + _
                                           "   1.  Снять отметку о включении нарушения в ЭС." + vbNewLine + _
                                           "       При снятии отметки о включении нарушения в ЭС" + vbNewLine + _
                                           "       запись в разделе IV ВБК по контракту или в разделе V ВБК по кредиту с датой передачи" + vbNewLine + _
                                           "       информации в орган валютного контроля будет удалена." + vbNewLine + _
                                           "       Данное нарушение 173-ФЗ будет рекомендовано при" + vbNewLine + _
                                           "       следующем автоматическом выявлении нарушений." + vbNewLine + vbNewLine + _
                                           "   2.  Повторить удаление нарушения.", _
                                           MsgBoxStyle.Exclamation, _
                                           "Удаление нарушения")
                                    Exit Function
                                ' Other nonzero codes show no message but still end the loop below
                                ' and are returned.
                                Case Else
                                    '-- Ok
                            End Select

                            ' Any nonzero code ends the scan so no further rows are deleted after
                            ' a failure.
                            If iRC <> 0 Then
                                Exit For
                            End If

                        Catch ex As Exception
                            ' Shows the full exception text and leaves with 0; an empty result set
                            ' also arrives here.
                            MsgError("Ошибка при удалении нарушения." & vbNewLine + ex.ToString, "Удаление нарушения")
                            Exit Function
                        Finally
                            ' Runs on every path, including the Exit Function calls inside Try.
                            gConString.Close()
                        End Try
                    End If
                End If
            End With
        Next

        ' 0 when no row matched or every delete succeeded, otherwise the first nonzero code.
        Return iRC

    End Function

    ''' <summary>
    ''' Validates the three from/to date filters, each only when both of its boxes are filled.
    ''' Returns Boolean, so Return 0 gives False and Return 1 gives True.
    ''' </summary>
    Private Function Check() As Boolean

        If tbDATE_VIOLATION_C.Text.Trim.Length > 0 And tbDATE_VIOLATION_PO.Text.Trim.Length > 0 Then
            ' The two ends are compared through Common.FormatDateForEqual with >, so equal dates
            ' pass.
            If Common.FormatDateForEqual(tbDATE_VIOLATION_C.Text) > Common.FormatDateForEqual(tbDATE_VIOLATION_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                ' Focus goes to the start box of the bad range, and the check ends there, leaving
                ' later ranges unchecked.
                tbDATE_VIOLATION_C.Focus()
                Return 0
            End If
        End If

        '--- Контроль ДатаОпределенияНарушенияС - ДатаОпределенияНарушенияПо
        If tbDATE_DEF_VIOLATION_C.Text.Trim.Length > 0 And tbDATE_DEF_VIOLATION_PO.Text.Trim.Length > 0 Then
            ' Same rule for the definition-date range.
            If Common.FormatDateForEqual(tbDATE_DEF_VIOLATION_C.Text) > Common.FormatDateForEqual(tbDATE_DEF_VIOLATION_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_DEF_VIOLATION_C.Focus()
                Return 0
            End If
        End If

        ' Same rule for the creation-date range.
        If tbDATE_CRT_VIOLATION_C.Text.Trim.Length > 0 And tbDATE_CRT_VIOLATION_PO.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbDATE_CRT_VIOLATION_C.Text) > Common.FormatDateForEqual(tbDATE_CRT_VIOLATION_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_CRT_VIOLATION_C.Focus()
                Return 0
            End If
        End If

        ' Reached only when no filled range has its start after its end.
        Return 1

    End Function

End Class
