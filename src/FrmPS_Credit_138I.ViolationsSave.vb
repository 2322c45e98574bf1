' Loads and checks data for one PS of a chosen resident through SQL Server stored procedures. Each
' call builds EXECUTE text with the values concatenated in, fills a DataSet through SqlDataAdapter
' on the shared gConString, and closes gConString in Finally. CheckViolations fills the form-level
' DS_VIOLATIONS, sets three rule flags from the returned codes and may open a violations list
' dialog. ViolationAdd then walks DS_VIOLATIONS table 0, so it only sees what the last
' CheckViolations call left there. cmbSave_Click sends the save to PS_ADD or PS_EDIT, depending on
' the current operation.
Imports System.Data.SqlClient
Imports BCCAS
Imports VK.CAlias

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------


    '-------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------
    Private Sub Read_Last_Pereof_PS()
        'Читаем информацию из PS_MOD о переоформлении последней ПС на группу
        Dim ds As DataSet

        ds = New DataSet
        Try
            Dim CmdStr As String

            ' Bank, resident and PS ids are concatenated as bare numbers. The procedure returns
            ' the latest PS_MOD row for that combination.
            CmdStr = "EXECUTE PS_MOD_SELECT_LAST @BANK_ID     = " & Current.Bank.ID.ToString & ", " & _
                                              "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                                               "@PS_ID       = " & _ps_id.ToString

            Dim adapt_PS_MOD As New SqlDataAdapter(CmdStr, gConString)
            adapt_PS_MOD.SelectCommand.CommandTimeout = gCommandTimeout

            adapt_PS_MOD.Fill(ds)

            ' With no row, all five boxes are cleared so values from a previously shown PS don't
            ' stay on screen. When several rows come back, only the first is used.
            If ds.Tables(0).Rows.Count <= 0 Then
                tbN_PS_MOD.Text = ""
                tbD_PS_MOD.Text = ""
                tbD_SIGN_PEREOF.Text = ""
                tbD_PRED_PEREOF.Text = ""
                tbN_DOC_PEREOF.Text = ""
            Else
                ' Each column is checked for DBNull on its own, so a missing value blanks just
                ' that box and the others are still filled.
                If IsDBNull(ds.Tables(0).Rows(0).Item("N_PS_MOD")) Then
                    tbN_PS_MOD.Text = ""
                Else
                    tbN_PS_MOD.Text = ds.Tables(0).Rows(0).Item("N_PS_MOD").ToString.Trim
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("D_PS_MOD")) Then
                    tbD_PS_MOD.Text = ""
                Else
                    ' Dates are shown as two-digit day, two-digit month and four-digit year,
                    ' separated by dots. CheckViolations later passes tbD_PS_MOD.Text to
                    ' FormatDateForSQL, so this is the text form that call receives.
                    tbD_PS_MOD.Text = Format(ds.Tables(0).Rows(0).Item("D_PS_MOD"), "dd.MM.yyyy").ToString
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("D_SIGN_PEREOF")) Then
                    tbD_SIGN_PEREOF.Text = ""
                Else
                    tbD_SIGN_PEREOF.Text = Format(ds.Tables(0).Rows(0).Item("D_SIGN_PEREOF"), "dd.MM.yyyy").ToString
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("D_PRED_PEREOF")) Then
                    tbD_PRED_PEREOF.Text = ""
                Else
                    tbD_PRED_PEREOF.Text = Format(ds.Tables(0).Rows(0).Item("D_PRED_PEREOF"), "dd.MM.yyyy").ToString
                End If

                If IsDBNull(ds.Tables(0).Rows(0).Item("N_DOC_PEREOF")) Then
                    tbN_DOC_PEREOF.Text = ""
                Else
                    tbN_DOC_PEREOF.Text = ds.Tables(0).Rows(0).Item("N_DOC_PEREOF").ToString.Trim
                End If
            End If

        Catch ex As Exception
            ' A failure shows the full exception text. Boxes filled before the failing column keep
            ' their new values, and the rest keep their old ones.
            MsgError("Ошибка чтения информации из таблицы PS_MOD." & vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ViolationAdd(ByVal PS_ID As String)
        'ДОБАВЛЕНИЕ В ТЕКУЩИЙ ОТЧЕТНЫЙ ПЕРИОД НАРУШЕНИЯ, ВЫЯВЛЕННОГО ПРИ ПРОВЕДЕНИИ АНАЛИЗА
        Dim ds As DataSet
        Dim sMsg As String
        Dim rc As Integer

        ' Title used for every message box in this method.
        sMsg = "Добавление нарушения в текущий отчетный период"

        ds = New DataSet
        Try
            Dim i As Int16
            ' Table 0 of DS_VIOLATIONS holds the violation rows that PS_CHECK_VIOLATIONS returned
            ' in CheckViolations.
            For i = 0 To CInt(DS_VIOLATIONS.Tables(0).Rows.Count - 1)

                ' Only rows that IsSelectViolation accepts for their trimmed, upper-cased act
                ' number and clause are inserted. Other rows are skipped without a message.
                If IsSelectViolation(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper, _
                                     DS_VIOLATIONS.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper, _
                                     Me) Then

                    ' N_KONTR and KOD_VAL are quoted with their apostrophes doubled, and null
                    ' columns go as the literal NULL. The definition date is always gBaseDate,
                    ' SPR_TYPE is fixed to 'PS', and PS_ID is inserted unquoted, so the caller
                    ' must pass ready SQL text. The last three parameters are sent as 0, and RC
                    ' comes back in the result set.
                    Dim adapt = New SqlDataAdapter("EXECUTE VIOLATIONS_INSERT @BANK_ID	            = " & Current.Bank.ID & ", " & _
                                                                             " @UID                 = " & Current.User.UID & ", " & _
                                                                             " @YEAR                = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("YEAR") & "', " & _
                                                                             " @MONTH               = '" & DS_VIOLATIONS.Tables(0).Rows(i).Item("MONTH") & "', " & _
                                                                             " @DECADE              = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("DECADE").ToString & ", " & _
                                                                             " @RESIDENT_ID         = " & _resident_id.ToString & ", " & _
                                                                             " @VIOLATION_ID_ORIGINAL   = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_ID").ToString & ", " & _
                                                                             " @VIOLATION_TYPE      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("VIOLATION_TYPE").ToString & ", " & _
                                                                             " @DATE_VIOLATION      = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("DATE_VIOLATION"), "dd.MM.yyyy")) & ", " & _
                                                                             " @DATE_DEF_VIOLATION  = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")) & ", " & _
                                                                             " @N_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR")), _
                                                                                                         "NULL", _
                                                                                                         "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("N_KONTR").ToString.Replace("'", "''") & "'") & ", " & _
                                                                             " @D_KONTR             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR")), _
                                                                                                            "NULL", _
                                                                                                            FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))) & ", " & _
                                                                             " @KOD_VAL             = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL")), _
                                                                                                              "NULL", _
                                                                                                              "'" & DS_VIOLATIONS.Tables(0).Rows(i).Item("KOD_VAL").ToString.Replace("'", "''") & "'") & ", " & _
                                                                             " @SUM_VIOLATION       = " & IIf(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION")), _
                                                                                                              "NULL", _
                                                                                                              FormatSumForSQL(DS_VIOLATIONS.Tables(0).Rows(i).Item("SUM_VIOLATION").ToString)) & ", " & _
                                                                             " @SPR_TYPE            = '" & "PS" & "', " & _
                                                                             " @PS_ID               = " & PS_ID & ", " & _
                                                                             " @SPR_D_CHECK         = " & FormatDateForSQL(Format(DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_D_CHECK"), "dd.MM.yyyy")) & ", " & _
                                                                             " @SPR_COUNT_DIFF      = " & DS_VIOLATIONS.Tables(0).Rows(i).Item("SPR_COUNT_DIFF").ToString & ", " & _
                                                                             " @VIOLATION_ID        = 0, " & _
                                                                             " @VIOLATION_NPP       = 0, " & _
                                                                             " @RC                  = 0", gConString)
                    adapt.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Clearing first makes row 0 of table 0 belong to this insert rather than to
                    ' the previous iteration.
                    ds.Clear()
                    adapt.Fill(ds)
                    ' If the procedure returns no row, this line throws and the Catch below
                    ' reports it.
                    rc = CInt(ds.Tables(0).Rows(0).Item("RC"))

                    'ПРОВЕРКА ВОЗВРАЩАЕМОГО КОДА. В ЗАВИСИМОСТИ ОТ ЗНАЧЕНИЯ ВЫВОД СООТВЕТСТВУЮЩЕГО СООБЩЕНИЯ
                    Select Case rc
                        ' Code 0, and any code not listed here, moves on to the next row. Codes
                        ' 10, 40 and 130 show a message and stop the loop. Rows already inserted
                        ' stay, and later rows are not tried: a 130 on the third selected row
                        ' keeps the first two.
                        Case 0
                            'БЕЗ ОШИБОК
                        Case 10
                            MsgError("Ошибка при добавлении записи.", sMsg)
                            Exit For
                        Case 40
                            MsgError("Код валюты отсутствует в справочнике.", sMsg)
                            Exit For
                        Case 130
                            MsgError("Дублирование информации." & vbCrLf & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", sMsg)
                            Exit For
                    End Select
                End If
            Next
        Catch ex As Exception
            ' An exception also ends the loop, with the earlier inserts kept.
            MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbCrLf + ex.ToString, sMsg)
        Finally
            gConString.Close()
        End Try
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Function CheckViolations() As Integer
        'ПРОВЕРКА СФОРМИРОВАННОЙ ИНФОРМАЦИИ НА НАРУШЕНИЯ ТРЕБОВАНИЙ НОРМАТИВНЫХ ДОКУМЕНТОВ
        Dim IsError As Boolean = False
        ' Result returned to the caller. It stays 0 unless the violations dialog is shown.
        Dim Rez As Integer
        Dim PS_ID As String

        'Сброс значений-флагов
        FLAG_138_6_12_1 = False
        FLAG_138_6_12_4 = False
        FLAG_138_14_2 = False

        'Возвращаем код 0 - если нарушение не выявлено
        '               1 - выявлены спорные нарушения
        Rez = 0

        Try
            ' A PS that is being added has no id yet, so the procedure receives NULL.
            If _userOperation = Action.Add Then
                PS_ID = "NULL"
            Else
                PS_ID = _ps_id.ToString
            End If

            Dim D_OFORM_PEREVOD = ""
            Dim D_CLOSE = ""
            Dim O_CLOSE = ""
            ' The grid values are read only when it has more than one row. That keeps Rows.Count -
            ' 2 at zero or above: with 3 rows it reads index 1, the row above the last.
            If GridPerevod.Rows.Count > 1 Then
                ' Takes the formatted D_OFORM_PEREVOD of the first row whose PR_PS cell is not
                ' blank. With no such row, FirstOrDefault gives Nothing and If turns it into an
                ' empty string.
                D_OFORM_PEREVOD = If(GridPerevod.Rows.
                    Cast(Of DataGridViewRow).
                    Where(Function(r) Not String.IsNullOrWhiteSpace(Convert.ToString(r.Cells("PR_PS").Value))).
                    Select(Function(r) Convert.ToString(r.Cells("D_OFORM_PEREVOD").FormattedValue)).
                    FirstOrDefault, "")
                ' D_CLOSE and O_CLOSE come from the same row, as displayed text.
                D_CLOSE = GridPerevod.Item("D_CLOSE", GridPerevod.Rows.Count - 2).FormattedValue.ToString.Trim
                O_CLOSE = GridPerevod.Item("O_CLOSE", GridPerevod.Rows.Count - 2).FormattedValue.ToString.Trim
            End If

            Dim CmdStr As String
            ' Each date box that is blank after Trim is sent as NULL, and otherwise goes through
            ' FormatDateForSQL. O_CLOSE is quoted after FormatApostropheForSQL. The three manual
            ' flags from [GLOBAL] become 1 for True and 0 for False, and the RC parameters are
            ' sent as 0 for the procedure to report on.
            CmdStr = "EXECUTE PS_CHECK_VIOLATIONS  @BANK_ID	    = " & Current.Bank.ID.ToString & ", " & _
                                                 " @RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                                                 " @PS_ID         = " & PS_ID & ", " & _
                                                 " @DECADE        = " & DefCurrentDecade().ToString & ", " & _
                                                 "@D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, _
                                                                            "NULL", _
                                                                            FormatDateForSQL(tbD_PRED.Text.Trim)) & ", " & _
                                                 " @D_PS          = " & IIf(tbD_PS.Text.Trim.Length = 0, _
                                                                            "NULL", _
                                                                            FormatDateForSQL(tbD_PS.Text.Trim)) & ", " & _
                                                 " @D_PS_MOD      = " & IIf(tbD_PS_MOD.Text.Trim.Length = 0, _
                                                                            "NULL", _
                                                                            FormatDateForSQL(tbD_PS_MOD.Text.Trim)) & ", " & _
                                                 " @D_UPOLNOMR1   = " & IIf(tbDatePodpisiR1.Text.Trim.Length = 0, _
                                                                            "NULL", _
                                                                            FormatDateForSQL(tbDatePodpisiR1.Text.Trim)) & ", " & _
                                                 " @DOG_ID        = " & _dog_id.ToString & "," & _
                                                 " @DOG_NPP       = " & _dog_npp.ToString & "," & _
                                                 " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0,
                                            "NULL", FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," &
                                            " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0,
                                            "NULL", FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," &
                                                " @D_OFORM_PEREVOD    = " & FormatDateForSQL(D_OFORM_PEREVOD) & "," &
                                                 " @D_CLOSE            = " & FormatDateForSQL(D_CLOSE) & "," &
                                                 " @O_CLOSE            = " & IIf(O_CLOSE.Trim.Length = 0,
                                            "NULL", "'" & FormatApostropheForSQL(O_CLOSE.Trim) & "'") & "," &
                                                 " @FLAG_138_6_12_1    = " & Convert.ToInt16([GLOBAL].bln138_6_12_1_HANDE) & ", " & _
                                                 " @FLAG_138_6_12_4    = " & Convert.ToInt16([GLOBAL].bln138_6_12_4_HANDE) & ", " & _
                                                 " @FLAG_138_14_2      = " & Convert.ToInt16([GLOBAL].bln138_14_2_HANDE) & ", " &
                                                 " @RC_181_5_10 = 0" & ", " &
                                                 " @RC_181_12_1 = 0" & ", " & _
                                                 " @RC_138_6_12_1     = 0" & ", " & _
                                                 " @RC_138_6_12_4     = 0" & ", " & _
                                                 " @RC_138_14_2       = 0"

            Dim adapt As New SqlDataAdapter(CmdStr, gConString)
            adapt.SelectCommand.CommandTimeout = gCommandTimeout
            ' Old rows are cleared so the two result tables hold only this check. Table 0 is the
            ' violation list that ViolationAdd reads, and row 0 of table 1 holds the per-rule
            ' return codes.
            DS_VIOLATIONS.Clear()
            adapt.Fill(DS_VIOLATIONS)

            'ЕСЛИ НЕ НАЙДЕНА НОРМА - ВЫВОДИТ СООБЩЕНИЕ ОБ ОШИБКЕ
            'И БЛОКИРУЮТСЯ КНОПКИ НАРУШЕНИЙ В РАЗДЕЛЕ - В методе PS_InitButton
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_1").ToString
                    Case "10"
                        FLAG_138_6_12_1 = True
                    Case "30"
                        IsError = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_6_12_4").ToString
                    Case "10"
                        FLAG_138_6_12_4 = True
                    Case "30"
                        IsError = True
                End Select
            End If
            If Not IsDBNull(DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2")) Then
                Select Case DS_VIOLATIONS.Tables(1).Rows(0).Item("RC_138_14_2").ToString
                    Case "10"
                        FLAG_138_14_2 = True
                    Case "30"
                        IsError = True
                End Select
            End If

            ' One message covers all three rules. It does not stop the check, so flags set by the
            ' other rules can still open the dialog.
            If IsError Then
                MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf & _
                        "выбранных в Настройке выявления нарушений -" & vbCrLf & _
                        "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf & _
                        "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf & _
                        "Обратитесь к администраторам системы или разработчикам для " & vbCrLf & _
                        "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If

            ' The dialog opens only when at least one rule flag is set, not for IsError alone. Rez
            ' takes the DialogResult as an Integer, where OK is 1 and Cancel is 2.
            If FLAG_138_6_12_1 Or FLAG_138_6_12_4 Or FLAG_138_14_2 Then
                Dim _viol_ps = New FrmListViolations_PS()
                ' The dialog receives this form's Name.
                _viol_ps.NameFormFrom = Name
                Rez = _viol_ps.ShowDialog()
            End If
        Catch ex As Exception
            ' An exception thrown before the dialog returns leaves Rez at 0, which the caller
            ' can't tell apart from finding no violations.
            MsgError("Ошибка при выполнении процедуры PS_CHECK_VIOLATIONS." & vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

        CheckViolations = Rez
    End Function
    '------------------------------------------------------------------------------------------------------

    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmbSave.Click

        ' A zero or negative resident id means no bank client is chosen, so nothing is saved.
        If _resident_id <= 0 Or _resident_id = 0 Then
            MsgBox("Выберите Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
        Else

            ' The same button serves both modes. _userOperation decides between the insert path
            ' and the edit path.
            If _userOperation = Action.Add Then
                PS_ADD()
            Else
                PS_EDIT()
            End If
        End If

    End Sub
End Class
