' Runs the save-time warning checks for a confirming document on FrmPDD, plus the control-term
' fields and the signer lists. ControlMsgForDifrMode picks one check by name. It calls a CHECK_*
' function that runs a stored procedure and reads its result row, and when the check fails it asks
' the user whether to go on, passing the answer back through REC. The control-term code keeps
' cmbKONTR_SROK (a four-character day count or code) and tbD_KONTR_SROK (a date) in step in both
' directions, counting from the document date in tbD_DOC. All the database calls share gConString
' and close it in their Finally blocks.
Imports BCCAS.Data
Imports BCCAS
Imports System.Runtime.InteropServices

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Imports ClosedXML.Excel


Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

    ' 7.22.26 Контроли при сохранении экранной формы
    Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)
        ' Filled only through the ByRef arguments of the CHECK_* calls and shown in the messages;
        ' they stay empty when a check is skipped.
        Dim strD_END_PS As String = ""
        Dim strD_CLOSE_PS As String = ""
        Dim strSUMK_PS As String = ""
        Dim strSUM_CONFIRM_PLUS As String = ""
        Dim strSUM_CONFIRM_MINUS As String = ""

        ' TypeMsg is matched without regard to case. An unknown name matches no branch and leaves
        ' REC exactly as the caller passed it.
        Select Case TypeMsg.ToUpper
            Case "CHECK_D_END_PS".ToUpper
                ' Every contract check is skipped when no contract is selected in cmbPS, and REC
                ' is then left untouched.
                If cmbPS.Text.Trim.Length > 0 Then
                    REC = CHECK_D_END_PS(strD_END_PS)
                    ' The prompt only appears when the procedure also returned a date. A failure
                    ' with no date, such as code 10 or an exception that was already reported,
                    ' leaves REC False without asking.
                    If REC = False And strD_END_PS.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text _
                                   & vbCrLf & "превышает дату завершения исполнения" _
                                   & vbCrLf & "обязательств по контракту: " _
                                   & Format(CDate(strD_END_PS.Trim), "dd.MM.yyyy") & "." _
                                   & vbCrLf + vbCrLf + "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            ' OK overrides the failed check so saving can go on. Cancel leaves REC
                            ' False.
                            REC = True
                            Exit Sub
                        Else
                            Exit Sub
                        End If

                    End If
                End If

            Case "CHECK_D_CLOSE_PS".ToUpper
                If cmbPS.Text.Trim.Length > 0 Then
                    REC = CHECK_D_CLOSE_PS(strD_CLOSE_PS)
                    If REC = False And strD_CLOSE_PS.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text _
                                   & vbCrLf & "превышает дату снятия с учета контракта (договора): " _
                                   & Format(CDate(strD_CLOSE_PS.Trim), "dd.MM.yyyy") & "." _
                                   & vbCrLf + vbCrLf + "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                            Exit Sub
                        Else
                            Exit Sub
                        End If

                    End If
                End If

            Case "CHECK_SUMK_PS".ToUpper
                If cmbPS.Text.Trim.Length > 0 Then
                    ' The sum check is skipped for documents marked as not counted in the
                    ' calculation. Unlike the date checks, any False result brings up this prompt,
                    ' even when the sums came back empty after an error.
                    If chkPR_NOT_CALC.Checked = False Then
                        REC = CHECK_SUMK_PS(Mode, strSUMK_PS, strSUM_CONFIRM_PLUS, strSUM_CONFIRM_MINUS)
                        If REC = False Then
                            If MsgBox("Общая сумма подтверждающих документов, " & vbCrLf _
                                       & "с учетом данного подтверждающего документа, " & vbCrLf _
                                       & "превышает сумму учтенного контракта." _
                                       & vbCrLf + vbCrLf _
                                       & "Cумма контракта: " & strSUMK_PS & vbCrLf _
                                       & "Общая сумма предыдущих подтверждающиих документов, " & vbCrLf _
                                       & "с учетом детализации со знаком плюс : " & strSUM_CONFIRM_PLUS _
                                       & vbCrLf _
                                       & "Общая сумма предыдущих подтверждающиих документов, " & vbCrLf _
                                       & "с учетом детализации со знаком минус: " & strSUM_CONFIRM_MINUS _
                                       & vbCrLf _
                                       & vbCrLf + vbCrLf + "Продолжить выполнение операции?" & vbCrLf, _
                                       MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                                REC = True
                                Exit Sub
                            Else
                                Exit Sub
                            End If
                        End If
                    End If
                End If

            Case "CHECK_D_PS".ToUpper
                If cmbPS.Text.Trim.Length > 0 Then
                    ' CHECK_D_PS reuses the strD_END_PS variable to receive the date the contract
                    ' was registered, which is then shown as the lower bound.
                    REC = CHECK_D_PS(strD_END_PS)
                    If REC = False And strD_END_PS.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text _
                                   & vbCrLf & "меньше даты принятия на учет контракта (договора): " _
                                   & Format(CDate(strD_END_PS.Trim), "dd.MM.yyyy") & "." _
                                   & vbCrLf + vbCrLf + "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            ' Only an informational reminder for correction records. REC is never changed here, so
            ' this branch cannot block saving.
            Case "PR_NOT_CALC".ToUpper
                If chkKOR.Checked = True Then
                    MsgBox("Внимание!" & vbCrLf & "Указан признак корректировки записи." _
                               & vbCrLf + vbCrLf _
                               & "Не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом," & vbCrLf _
                               & "указать признак ""Не учитывать в расчёте сальдо / задолженности, формы 0409665 и не показывать в ВБК""" & vbCrLf _
                               , MsgBoxStyle.Information, "Предупреждающее сообщение")
                End If
        End Select
    End Sub

    '7.22.29.6 CHECK_SUMK_PS
    Private Function CHECK_SUMK_PS(ByVal Mode As String, ByRef SUMK_PS As String _
                                   , ByRef SUM_CONFIRM_PLUS As String, ByRef SUM_CONFIRM_MINUS As String) As Boolean
        ' Starts as True, so any RC value other than 10 or 100 counts as a pass.
        Dim OkGet As Boolean
        Dim DS As New DataSet
        Dim RC As Integer
        Dim strPD_ID As String

        OkGet = True
        Try
            ' In ADD mode the record has no id yet, so SQL NULL is sent. Otherwise the current
            ' _pd_id goes in as a number; for example, 42 gives "@PD_ID = 42".
            If Mode = "ADD" Then strPD_ID = "NULL" Else strPD_ID = _pd_id.ToString

            Dim SQLText As String
            ' Output-style arguments are given literal NULL or 0 placeholders. The results are
            ' read from the first row of the first result set, not from output parameters.
            SQLText = "EXECUTE SPR_CONFIRM_CHECK_SUMK " _
                 & " @BANK_ID	            = " & BCCAS.Current.Bank.ID.ToString _
                 & ",  @RESIDENT_ID           = " & _resident_id.ToString _
                 & ",  @PS_ID                 = " & gCurID_PS_ID_Saved.ToString _
                 & ", @VALK_SPR_CONFIRM      = @VALK" _
                 & ",  @SUMK_SPR_CONFIRM      = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) _
                 & ", @KODD_SPR_CONFIRM      = @KODD" _
                 & ",  @DIRECTION_SPR_CONFIRM = NULL" _
                 & ",  @TYPE_SPR_CONFIRM      = NULL" _
                 & ",  @PD_ID                 = " & strPD_ID _
                 & ",  @PR_NOT_CALC           = " & CStr(IIf((chkPR_NOT_CALC.Checked = False), "NULL", "'*'")).ToString _
                 & ", @PR_NOT_SALDO          = " & CStr(IIf((chkPR_NOT_SALDO.Checked = False), "NULL", "'*'")).ToString _
                 & ", @PR_PROC_PLAT          = " & CStr(IIf((chkPR_PROC_PLAT.Checked = False), "NULL", "'*'")).ToString _
                 & ", @SUMK_PS               = NULL" _
                 & ",  @SUM_CONFIRM_PLUS      = NULL" _
                 & ",  @SUM_CONFIRM_MINUS     = NULL" _
                 & ",  @RC                    = 0"


            Dim da As New SqlClient.SqlDataAdapter(SQLText, gConString)
            ' Currency and document code come from free-text combo boxes, so they are bound as
            ' parameters, while the other values are built into the text.
            da.SelectCommand.Parameters.AddWithValue("@VALK", cmbVALK.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@KODD", cmbKODD.Text.Trim)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)

            ' The first table must have at least one row. Otherwise Rows(0) throws, and the Catch
            ' branch fails the check.
            If IsDBNull(DS.Tables(0).Rows(0)("SUMK_PS")) Then
                ' A DBNull sum becomes an empty string, and the caller shows it as blank in the
                ' warning.
                SUMK_PS = ""
            Else
                SUMK_PS = DS.Tables(0).Rows(0)("SUMK_PS").ToString
            End If

            If IsDBNull(DS.Tables(0).Rows(0)("SUM_CONFIRM_PLUS")) Then
                SUM_CONFIRM_PLUS = ""
            Else
                SUM_CONFIRM_PLUS = DS.Tables(0).Rows(0)("SUM_CONFIRM_PLUS").ToString
            End If

            If IsDBNull(DS.Tables(0).Rows(0)("SUM_CONFIRM_MINUS")) Then
                SUM_CONFIRM_MINUS = ""
            Else
                SUM_CONFIRM_MINUS = DS.Tables(0).Rows(0)("SUM_CONFIRM_MINUS").ToString
            End If

            ' The return code decides the outcome: 0 passes, 10 means the contract or currency was
            ' not found and is reported here, and 100 fails quietly so the caller can show the sum
            ' warning.
            RC = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    OkGet = True
                Case 10
                    OkGet = False
                    Common.MsgError("УК ( ПС ) или предыдущее условие контракта" & vbCrLf _
                       & "c указанным кодом валюты не найдены в базе данных.", Text)
                    Exit Function

                Case 100
                    OkGet = False
                    Exit Function
            End Select

        Catch ex As Exception
            OkGet = False
            Common.MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_SUMK." & vbCrLf _
                            & ex.ToString, Text)
        Finally
            ' Exit Function inside Try still passes through this Finally, so every path closes the
            ' connection.
            gConString.Close()
        End Try

        Return OkGet
    End Function

    ''' <summary>
    ''' Fetches the contract's end-of-obligations date for the selected contract and tbD_DOC's date.
    ''' It returns it through D_END and reports pass or fail with the same return-code scheme as
    ''' CHECK_SUMK_PS: 0 passes, 10 reports that the record is missing, and 100 fails quietly.
    ''' </summary>
    Private Function CHECK_D_END_PS(ByRef D_END As String) As Boolean
        Dim OkGet As Boolean
        Dim DS As New DataSet
        Dim RC As Integer

        OkGet = True
        Try
            Dim SQLText As String = "EXECUTE CHECK_D_END " _
                     & " @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString _
                     & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                     & ",  @PS_ID        = " & gCurID_PS_ID_Saved.ToString _
                     & ", @D_OPER       = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) _
                     & ",  @D_END        = NULL " _
                     & ",  @RC           = 0"

            Dim da As New SqlClient.SqlDataAdapter(SQLText, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)

            ' An empty D_END tells ControlMsgForDifrMode not to prompt even when the check failed.
            If IsDBNull(DS.Tables(0).Rows(0)("D_END")) Then
                D_END = ""
            Else
                D_END = DS.Tables(0).Rows(0)("D_END").ToString
            End If

            RC = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    OkGet = True
                Case 10
                    OkGet = False
                    Common.MsgError("УК ( ПС ) не найден в базе данных.", Text)
                    Exit Function

                Case 100
                    OkGet = False
                    Exit Function
            End Select

        Catch ex As Exception
            OkGet = False
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_END." & vbCrLf _
                            & ex.ToString, Text)

        Finally
            gConString.Close()
        End Try

        Return OkGet

    End Function

    ''' <summary>
    ''' Same shape as CHECK_D_END_PS but against the contract's deregistration date, which is
    ''' returned through D_CLOSE for the warning text.
    ''' </summary>
    Private Function CHECK_D_CLOSE_PS(ByRef D_CLOSE As String) As Boolean
        Dim OkGet As Boolean
        Dim DS As New DataSet
        Dim RC As Integer

        OkGet = True
        Try
            Dim SQLText As String = "EXECUTE CHECK_D_CLOSE " _
                     & " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString _
                     & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                     & ",  @PS_ID        = " & gCurID_PS_ID_Saved.ToString _
                     & ", @D_OPER       = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) _
                     & ",  @D_CLOSE      = NULL " _
                     & ",  @RC           = 0"

            Dim da As New SqlClient.SqlDataAdapter(SQLText, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)

            If IsDBNull(DS.Tables(0).Rows(0)("D_CLOSE")) Then
                D_CLOSE = ""
            Else
                D_CLOSE = DS.Tables(0).Rows(0)("D_CLOSE").ToString
            End If

            RC = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    OkGet = True
                Case 10
                    OkGet = False
                    Common.MsgError("УК ( ПС ) не найден в базе данных.", Text)
                    Exit Function

                Case 100
                    OkGet = False
                    Exit Function
            End Select
        Catch ex As Exception
            OkGet = False
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_CLOSE." & vbCrLf _
                            & ex.ToString, Text)

        Finally
            gConString.Close()
        End Try

        Return OkGet

    End Function

    ''' <summary>
    ''' Same shape again, returning through D_PS the date the contract was taken on record. The
    ''' caller uses it to warn when the document date is earlier.
    ''' </summary>
    Private Function CHECK_D_PS(ByRef D_PS As String) As Boolean
        Dim OkGet As Boolean
        Dim DS As New DataSet
        Dim RC As Integer

        OkGet = True
        Try
            Dim SQLText As String = "EXECUTE CHECK_D_PS " _
                     & " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString _
                     & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                     & ",  @PS_ID        = " & gCurID_PS_ID_Saved.ToString _
                     & ", @D_OPER       = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) _
                     & ",  @D_PS         = NULL " _
                     & ",  @RC           = 0"

            Dim da As New SqlClient.SqlDataAdapter(SQLText, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)

            If IsDBNull(DS.Tables(0).Rows(0)("D_PS")) Then
                D_PS = ""
            Else
                D_PS = DS.Tables(0).Rows(0)("D_PS").ToString
            End If

            RC = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    OkGet = True
                Case 10
                    OkGet = False
                    Common.MsgError("УК ( ПС ) не найден в базе данных.", Text)
                    Exit Function

                Case 100
                    OkGet = False
                    Exit Function
            End Select
        Catch ex As Exception
            OkGet = False
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_PS." & vbCrLf _
                            & ex.ToString, Text)

        Finally
            gConString.Close()
        End Try

        Return OkGet

    End Function

    Private Sub ControlDouble(ByVal Mode As String, ByRef REC As Boolean)
    End Sub

    ''' <summary>
    ''' Returns whatever ControlDouble leaves in REC, starting from True, so the result is True
    ''' unless ControlDouble clears it.
    ''' </summary>
    Private Function CheckControlDouble(ByVal Mode As String) As Boolean
        Dim REC As Boolean = True
        Call ControlDouble(Mode, REC)
        Return REC
    End Function

    ' 7.22.12 Заполнение значениями КОДД
    Private Sub FillCmbKODD()

        ' The current KODD and direction texts are saved before the list is rebuilt, so they can
        ' be selected again afterwards.
        Dim strKODD As String
        Dim strDIRECTION As String
        Dim Formirovat_VK As String = ""
        Dim strPS As String = ""

        strKODD = cmbKODD.Text
        strDIRECTION = cmbDIRECTION.Text

        ' With a contract selected, the single character at index 19 of its display text filters
        ' the document names. Otherwise strVID_KONTR is used, and if that is empty too the filter
        ' stays an empty string.
        If cmbPS.Text.Trim.Length > 0 Then
            strPS = cmbPS.Text.Substring(19, 1)
        Else
            If strVID_KONTR.Length > 0 Then
                strPS = strVID_KONTR
            End If
        End If


        cmbKODD.Items.Clear()

        ' Uses the earlier date from tbD_PRED when one is entered, otherwise the document date,
        ' along with the selected index of cmbPRIZ_138, to get the value passed to the name
        ' lookup.
        Formirovat_VK = DefProvDate(cmbPRIZ_138.SelectedIndex, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_DOC.Text.Trim))
        ' When the lookup adds nothing, the selection is cleared explicitly.
        If VK.Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC _
                                           , Formirovat_VK _
                                           , strPS) = 0 Then
            cmbKODD.Text = ""
            cmbKODD.SelectedIndex = -1
        End If


        ' FindStringExact gives -1 when the saved code is no longer in the rebuilt list, and that
        ' deselects it.
        cmbKODD.SelectedIndex = cmbKODD.FindStringExact(strKODD)
        cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindStringExact(strDIRECTION)

        ' With no valid KODD there is no direction to choose, so direction is cleared and locked.
        If cmbKODD.SelectedIndex = -1 Then
            cmbDIRECTION.SelectedIndex = -1
            cmbDIRECTION.Enabled = False
        End If
    End Sub

    Private Sub cmbTYPES_CONFIRM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPES_CONFIRM.KeyDown
        ' Enter works like Tab here, moving forward through the tab order and wrapping at the end.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    Private Sub chkPR_NOT_CALC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    Private Sub CalcKONTR_SROK()
        ' Only four-character numeric day counts are turned into a date. The two special text
        ' codes and "0000" leave the date blank, as does an empty document date.
        If cmbKONTR_SROK.Text.Trim.Length = 4 And tbD_DOC.Text.Trim.Length > 0 _
           And cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" _
           And cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then

            Try
                ' A four-character value that is not a number makes Convert throw, and the Catch
                ' blanks the date. A negative value such as "-001" is not greater than 0, so it
                ' blanks the date too.
                If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) > 0 Then
                    Dim dDOC As Date

                    ' Adds the day count to the document date. For example, "0030" with 15.01.2024
                    ' gives 14.02.2024.
                    dDOC = DateAdd(DateInterval.Day, CInt(cmbKONTR_SROK.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim))

                    tbD_KONTR_SROK.Text = Format(dDOC, "dd.MM.yyyy")
                Else
                    tbD_KONTR_SROK.Text = ""
                End If
            Catch ex As Exception
                tbD_KONTR_SROK.Text = ""
            End Try
        Else
            tbD_KONTR_SROK.Text = ""
        End If
    End Sub

    Private Sub TabSPR_CONFIRM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSPR_CONFIRM.SelectedIndexChanged
        ' The control date is refreshed whenever the additional-info tab is opened, so it reflects
        ' a document date that may have changed on another tab.
        If TabSPR_CONFIRM.SelectedTab Is TabDopInfo Then
            Call CalcKONTR_SROK()
        End If
    End Sub

    Private Sub cmbKONTR_SROK_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKONTR_SROK.EnabledChanged
        ' When EnabledChangedByForm returns True, the handler does nothing, so the date field
        ' keeps its own state and nothing is cleared.
        If EnabledChangedByForm() Then Exit Sub
        tbD_KONTR_SROK.Enabled = cmbKONTR_SROK.Enabled
        ' Disabling the term clears both the code and its derived date, so no stale value is
        ' saved.
        If cmbKONTR_SROK.Enabled = False Then
            cmbKONTR_SROK.Text = ""
            tbD_KONTR_SROK.Text = ""
        End If
    End Sub

    Private Sub cmbKONTR_SROK_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKONTR_SROK.TextChanged
        If cmbKONTR_SROK.Text.Trim.Length = 4 Then
            ' Typed codes are uppercased once they reach four characters, so they match the
            ' uppercase special codes.
            cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.ToUpper
        End If
        ' Runs on every change, including changes made by code, so setting cmbKONTR_SROK.Text
        ' anywhere also recomputes tbD_KONTR_SROK.
        Call CalcKONTR_SROK()
    End Sub

    Private Sub cmbKONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKONTR_SROK.LostFocus
        Dim strTemp As String
        ' Short numeric entries are zero-padded to the four characters CalcKONTR_SROK requires.
        ' For example, "30" becomes "0030"; empty text and text of four or more characters are
        ' left as they are.
        If cmbKONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Text.Trim.Length < 4 Then
            strTemp = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
            cmbKONTR_SROK.Text = strTemp

        End If

    End Sub

    Private Sub tbD_KONTR_SROK_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_KONTR_SROK.TextChanged
        Call FiltrInputDate(tbD_KONTR_SROK)
    End Sub

    Private Sub tbD_KONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_KONTR_SROK.LostFocus
        ' The date-format result is kept in RCFortbDATE_KONTR_SROK, and focus is pulled back to
        ' the field while it is invalid.
        RCFortbDATE_KONTR_SROK = FormatInputDateForTab(tbD_KONTR_SROK)
        If RCFortbDATE_KONTR_SROK = False Then
            tbD_KONTR_SROK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The reverse of CalcKONTR_SROK: an entered control date sets the day count. Writing the count
    ''' back to cmbKONTR_SROK fires its TextChanged, which recomputes the same date from it.
    ''' </summary>
    Private Sub tbD_KONTR_SROK_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_KONTR_SROK.Validated
        Dim strTemp As String
        Dim intTemp As Long

        FormatInputDate(tbD_KONTR_SROK)


        If tbD_KONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Enabled = True And tbD_DOC.Text.Trim.Length > 0 Then

            ' Both branches do the same work: the day count is always recomputed from the two
            ' dates, replacing any code that was typed.
            If cmbKONTR_SROK.Text.Trim.Length = 0 Then

                ' The control date must be strictly later than the document date. Equal or earlier
                ' dates are rejected, and the user is sent back to the field on its tab.
                If FormatDateForEqual(tbD_DOC.Text.Trim) < FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    ' For example, 15.01.2024 to 14.02.2024 is 30 days, which is stored as "0030"
                    ' after padding.
                    intTemp = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = intTemp.ToString
                    strTemp = cmbKONTR_SROK.Text.Trim
                    strTemp = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
                    cmbKONTR_SROK.Text = strTemp
                Else
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                End If
            Else
                If FormatDateForEqual(tbD_DOC.Text.Trim) < FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    intTemp = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = intTemp.ToString
                    strTemp = cmbKONTR_SROK.Text.Trim
                    strTemp = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
                    cmbKONTR_SROK.Text = strTemp
                Else
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                End If
            End If
        Else
            ' Clearing the control date also clears a numeric term, but the two special codes and
            ' "0000" are kept, since they never produce a date.
            If tbD_KONTR_SROK.Text.Trim.Length = 0 And cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" _
               And cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
                cmbKONTR_SROK.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter moves from the term to the control date, and from there to tbSPR_GUID.
    ''' </summary>
    Private Sub cmbKONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_KONTR_SROK.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSPR_GUID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the signer combo boxes: bank-side signers into cmbFIOUpolnomB, and the resident's
    ''' signers into both resident slots, so both slots offer the same list. Items are the FIO
    ''' column values, in the order the procedures return them.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim intI As Integer

        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            ' The bank list uses Common.gBANK_ID, while the resident list below uses
            ' BCCAS.Current.Bank.ID together with _resident_id.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & Common.gBANK_ID.ToString _
                        & ",                         @PR_SPR  = '*'" _
                        & ",                         @BLOCK   = '*' ", gConString)

            ' The shared DataSets are cleared before filling, so repeated calls do not pile up
            ' rows from earlier loads.
            DS_UpolnomBID.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomBID, "UPOLNOMB")
            With DS_UpolnomBID
                If .Tables(0).Rows.Count > 0 Then
                    For intI = 0 To .Tables(0).Rows.Count - 1
                        cmbFIOUpolnomB.Items.Add(.Tables(0).Rows(intI).Item("FIO"))
                    Next intI
                End If

            End With
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
            ' A failed bank-side load returns before the resident lists are loaded, so both
            ' resident combo boxes stay empty. The Finally still closes the connection.
            Exit Sub
        Finally
            gConString.Close()
        End Try

        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString _
                        & ",                         @RESIDENT_ID   = " & _resident_id.ToString _
                        & ",                         @BLOCK         = '*' ", gConString)
            DS_UpolnomRID.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomRID, "UPOLNOMR")
            With DS_UpolnomRID
                ' With no resident signers, both resident combo boxes stay empty after the Clear
                ' at the top.
                If .Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If

                For intI = 0 To .Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(.Tables(0).Rows(intI).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(.Tables(0).Rows(intI).Item("FIO"))
                Next intI

            End With
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

End Class
