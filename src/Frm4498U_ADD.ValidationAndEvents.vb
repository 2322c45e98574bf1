' Validates and wires up the violation entry form: keyboard navigation, date and sum input
' filtering, currency and contract lookups, document-type grids, and the final field check before
' a violation record is accepted. Field handlers react as the user types or leaves a control, and
' they keep dependent controls in step, such as the currency name, the PS list and the contract
' date. Check is the single gate that runs the rules in a fixed order, switches to the violation
' tab and focuses the first failing control. Selecting a resident resets the PS data and reloads
' it, and resets the document type, which in turn rebuilds the grid tab strip.
Imports BCCAS.Data
Imports ELSANOR.Common
Imports ELSANOR.VK
Imports CrystalDecisions.Shared

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every rule passes. Each failure beeps, shows a message, moves to
    ''' tabVIOLATION, focuses the offending control and exits at once, so only the first problem in
    ''' this order is reported. Two rules only warn: a contract date on or after the violation date,
    ''' and archive files already existing for the period. The user can accept either warning with
    ''' OK, and Cancel makes the check fail.
    ''' </summary>
    Private Function Check() As Boolean
        Check = True


        If cmbResident.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент Банка.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            cmbResident.Focus()
            Check = False
            Exit Function
        End If

        ' The violation date is required, must parse, must not be after today and must be later
        ' than 01.01.1990. The equality in the <= comparison means 01.01.1990 itself is rejected.
        If tbDATE_VIOLATION.Text.Trim.Length > 0 Then
            If Not CheckDate(tbDATE_VIOLATION.Text.Trim) Then
                Beep()
                MsgBox("Некорректное значение даты нарушения.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
            ' CompareDateGTNow returning False is treated as the date lying after the current
            ' system date.
            If Not CompareDateGTNow(tbDATE_VIOLATION.Text.Trim) Then
                Beep()
                MsgBox("Дата нарушения превышает текущую системную дату.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_VIOLATION.Focus()
                Check = False
                Exit Function
            End If

            If FormatDateForEqual(tbDATE_VIOLATION.Text.Trim) <= FormatDateForEqual("01.01.1990") Then
                Beep()
                MsgBox("Дата нарушения должна быть больше 1 января 1990 года.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
        Else
            Beep()
            MsgBox("Отсутствует дата нарушения.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            tbDATE_VIOLATION.Focus()
            Check = False
            Exit Function
        End If

        ' The detection date is optional, but when it is given it gets the same three checks plus
        ' ordering against the violation date, which was already validated above.
        If tbDATE_DEF_VIOLATION.Text.Trim.Length > 0 Then
            If Not CheckDate(tbDATE_DEF_VIOLATION.Text.Trim) Then
                Beep()
                MsgBox("Некорректное значение даты выявления нарушения.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_DEF_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
            If Not CompareDateGTNow(tbDATE_DEF_VIOLATION.Text.Trim) Then
                Beep()
                MsgBox("Дата выявления нарушения превышает текущую системную дату.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_DEF_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
            If FormatDateForEqual(tbDATE_DEF_VIOLATION.Text.Trim) <= FormatDateForEqual("01.01.1990") Then
                Beep()
                MsgBox("Дата выявления нарушения должна быть больше 1 января 1990 года.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_DEF_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
            ' A detection date earlier than the violation date fails. For example, a violation on
            ' 15.03.2021 detected on 10.03.2021 is rejected, while the same day for both passes.
            If FormatDateForEqual(tbDATE_DEF_VIOLATION.Text.Trim) < FormatDateForEqual(tbDATE_VIOLATION.Text.Trim) Then
                Beep()
                MsgBox("Дата нарушения не должна превышать дату выявления нарушения.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_DEF_VIOLATION.Focus()
                Check = False
                Exit Function
            End If
        End If

        Dim ib As Integer

        ib = cmbKOD_VAL.Text.Trim.Length
        ' A blank sum skips this block. When CDbl cannot parse the text, the Catch returns False
        ' with no message and no focus change.
        If tbSUM_VIOLATION.Text.Trim.Length <> 0 Then
            Try
                If CDbl(tbSUM_VIOLATION.Text) < 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    tab4498U_D.SelectedTab = tabVIOLATION
                    tbSUM_VIOLATION.Focus()
                    Check = False
                    Exit Function
                End If
            Catch ex As Exception
                Check = False
                Exit Function
            End Try
        End If

        ' The currency code is required only when a sum is entered. Because this is an ElseIf
        ' chain, the PS number check runs only when the currency rule passes, and it requires a PS
        ' number whenever a PS date is filled in.
        If cmbKOD_VAL.Text.Trim.Length = 0 And tbSUM_VIOLATION.Text.Trim.Length <> 0 Then
            Beep()
            MsgBox("Отсутствует код валюты.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            cmbKOD_VAL.Focus()
            Check = False
            Exit Function
        ElseIf tbD_PS.Text.Trim.Length > 0 And cmbPS.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Номер УК ( ПС ).", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            cmbPS.Focus()
            Check = False
            Exit Function
        End If

        If tbN_ACCEPT_AKT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует номер нормативного правового акта, требования которого были нарушены.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            tbN_ACCEPT_AKT.Focus()
            Check = False
            Exit Function
        End If
        ' The act date is required and must parse and not be in the future. The violation date,
        ' already known to be valid here, may not precede it. For example, an act dated 01.06.2020
        ' with a violation on 01.05.2020 fails.
        If tbD_ACCEPT_AKT.Text.Trim.Length > 0 Then
            If Not CheckDate(Trim(tbD_ACCEPT_AKT.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты нормативного правового акта, требования которого были нарушены.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbD_ACCEPT_AKT.Focus()
                Check = False
                Exit Function
            End If
            If Not CompareDateGTNow(Trim(tbD_ACCEPT_AKT.Text)) Then
                Beep()
                MsgBox("Дата нормативного правового акта превышает текущую системную дату.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbD_ACCEPT_AKT.Focus()
                Check = False
                Exit Function
            End If

            If FormatDateForEqual(tbDATE_VIOLATION.Text.Trim) < FormatDateForEqual(Trim(tbD_ACCEPT_AKT.Text)) Then
                Beep()
                MsgBox("Дата нарушения не может быть раньше даты нормативного правового акта.", MsgBoxStyle.Exclamation, Text)
                tab4498U_D.SelectedTab = tabVIOLATION
                tbDATE_VIOLATION.Focus()
                Check = False
                Exit Function
            End If

        Else
            Beep()
            MsgBox("Отсутствует дата нормативного правового акта, требования которого были нарушены.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            tbD_ACCEPT_AKT.Focus()
            Check = False
            Exit Function
        End If


        If tbN_PUNKT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует подпункт, пункт, часть, статья нормативного правового акта, требования которого были нарушены.", MsgBoxStyle.Exclamation, Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            tbN_PUNKT.Focus()
            Check = False
            Exit Function
        End If

        ' The violation date is known to be non-empty at this point, so only the contract date
        ' gates this block. This rule warns instead of blocking: OK lets validation continue.
        If tbD_KONTR.Text.Trim.Length > 0 And tbDATE_VIOLATION.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_KONTR.Text.Trim) >= FormatDateForEqual(tbDATE_VIOLATION.Text.Trim) Then
                If MsgBox("Дата договора не должна быть позже или равна дате нарушения." & vbCrLf & vbCrLf & "Продолжить выполнение операции?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") <> MsgBoxResult.Ok Then
                    tab4498U_D.SelectedTab = tabVIOLATION
                    tbDATE_VIOLATION.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' The reporting period comes from Frm4498U's Year and Month and from iDecade. The wording
        ' switches between adding and correcting through VIOLATION_EDIT, and Cancel stops the save
        ' without moving focus.
        If Check_ARHOS_EXISTS(gBANK_ID, Frm4498U.Year, Frm4498U.Month, iDecade) Then
            If MsgBox("Обратите внимание !" & vbCrLf & vbCrLf _
                    & "Вы " & IIf(VIOLATION_EDIT = False, "добавляете", "корректируете") & " информацию о нарушении в отчётном периоде:" & vbCrLf _
                    & "год - " & Frm4498U.Year & ", месяц - " & Frm4498U.Month & ", декада - " & iDecade.ToString & "." & vbCrLf _
                    & vbCrLf _
                    & "Но, в Журнале регистрации архивных файлов ЭС уже есть информация о сформированных архивных файлов ЭС за данный отчётный период." & vbCrLf _
                    & vbCrLf _
                    & "Если Вы планируете переформировать ранее сформированные архивные файлы ЭС или сформировать ещё один архивный файл ЭС за данный отчётный период, то Вы можете продолжить выполнение операции." & vbCrLf _
                    & vbCrLf _
                    & "Если Вы не планируете переформировать ранее сформированные архивные файлы ЭС или сформировать ещё один архивный файл ЭС за данный отчётный период, то рекомендуем Вам отразить информацию о данном нарушении в отчётном периоде, по которому ещё не формировались архиные файлы ЭС." & vbCrLf _
                    & vbCrLf _
                    & "Продолжить выполнение операции?",
                            MsgBoxStyle.Information + MsgBoxStyle.OkCancel,
                            "Предупреждающее сообщение") <> MsgBoxResult.Ok Then
                tab4498U_D.SelectedTab = tabVIOLATION
                Check = False
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Resets the violation dates, currency selection, sum and PS selection. The resident, the act
    ''' fields, the PS date and the contract fields are left as they are. It is called when the
    ''' document type matches no known grid.
    ''' </summary>
    Private Sub ClearViolationsRekvizite()

        tbDATE_VIOLATION.Text = ""


        tbDATE_DEF_VIOLATION.Text = ""

        cmbKOD_VAL.SelectedIndex = -1
        tbSUM_VIOLATION.Text = ""

        cmbPS.SelectedIndex = -1
    End Sub
    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' Delegates searching within the resident combo to the shared FindInCmb helper. The button
        ' is enabled only while the combo holds more than one item.
        ELSANOR.REFRESH.FindInCmb(cmbResident, True, True, "RESIDENT", Nothing)
    End Sub


    ''' <summary>
    ''' Opens the violation-type picker seeded with the current act number, point, act date and
    ''' VIOLATION_TYPE. The results are read back before the dialog is disposed.
    ''' </summary>
    Private Sub btnMove_Click(sender As Object, e As EventArgs) Handles btnMove.Click
        Dim frm As Frm4498U_List_TYPES_VIOLATIONS
        frm = New Frm4498U_List_TYPES_VIOLATIONS(tbN_ACCEPT_AKT.Text, tbN_PUNKT.Text, tbD_ACCEPT_AKT.Text, VIOLATION_TYPE, True)
        frm.ShowDialog()

        ' A selection copies the act number, date, point and type into the form. NeedClear is
        ' applied afterwards, so if both flags are set the fields end up empty.
        If frm.IsSelect Then
            tbN_ACCEPT_AKT.Text = frm.pN_ACCEPT_AKT
            tbD_ACCEPT_AKT.Text = frm.pD_ACCEPT_AKT
            tbN_PUNKT.Text = frm.pN_PUNKT
            VIOLATION_TYPE = frm.pVIOLATION_TYPE
        End If
        If frm.NeedClear Then
            tbN_ACCEPT_AKT.Text = ""
            tbD_ACCEPT_AKT.Text = ""
            tbN_PUNKT.Text = ""
            VIOLATION_TYPE = ""
        End If
        frm.Dispose()

    End Sub

    Private Sub cmbDocument_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDocument.KeyDown
        ' Enter moves focus to the next control in tab order instead of being processed by the
        ' combo. This pattern repeats for the other inputs below.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbDocument_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDocument.KeyPress
        ' Swallowing the carriage return in KeyPress complements the KeyDown handler, so Enter
        ' produces no character or system beep in the control.
        If (e.KeyChar = vbCr) Then e.Handled = True
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    Private Sub cmbResident_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResident.SelectedIndexChanged
        ' A resident change invalidates any PS chosen for the previous resident, so the PS combo
        ' and its backing DS_PS are emptied before reloading.
        cmbPS.SelectedIndex = -1
        cmbPS.Items.Clear()

        DS_PS.Clear()

        If cmbResident.Items.Count > 1 Then
            btnFindResident.Enabled = True
        Else
            btnFindResident.Enabled = False
        End If

        If cmbResident.SelectedIndex >= 0 Then

            ' SelectedIndex is used directly as a row index into DS_Residents.Tables(0), which
            ' relies on the combo items being in the same order as the table rows.
            Call FillResident(DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID"))

            ' Setting index 0 raises cmbDocument_SelectedIndexChanged when the index actually
            ' changes, which rebuilds or hides the grid tabs.
            cmbDocument.SelectedIndex = 0
            gbDocForReference.Enabled = True
            ' The PS list is reloaded for the chosen resident, and when the loader returns 0 the
            ' combo is left with no selection.
            If Read_PS_By_Resident(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID")) = 0 Then
                cmbPS.SelectedIndex = -1
            End If
        Else
            ' With no resident selected, the reference-document group is disabled so no document
            ' grid can be used without a resident.
            cmbDocument.SelectedIndex = 0
            gbDocForReference.Enabled = False
        End If
    End Sub

    Private Sub cmbResident_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResident.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbResident_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResident.KeyPress
        If (e.KeyChar = vbCr) Then e.Handled = True
    End Sub

    Private Sub tbDATE_VIOLATION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_VIOLATION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_VIOLATION_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION.LostFocus
        ' Leaving the date box reformats its text, and each edit is filtered through
        ' FiltrInputDate. The same pair of handlers is used for the act, PS and contract dates.
        Common.FormatInputDate(tbDATE_VIOLATION, True)
    End Sub

    Private Sub tbDATE_VIOLATION_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION.TextChanged
        Common.FiltrInputDate(tbDATE_VIOLATION)
    End Sub

    Private Sub cmbKOD_VAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKOD_VAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbKOD_VAL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKOD_VAL.KeyPress
        If (e.KeyChar = vbCr) Then e.Handled = True
    End Sub


    Private Sub cmbKOD_VAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD_VAL.LostFocus
        ' Clearing the currency code also clears the displayed currency name, because
        ' SelectedIndexChanged may not fire for typed text.
        If cmbKOD_VAL.Text.Trim.Length = 0 Then
            tbNameVal.Text = ""
        End If
    End Sub

    Private Sub cmbKOD_VAL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD_VAL.SelectedIndexChanged
        Dim sName As String = ""
        ' VALW_GetName returning 0 means the code was found, and the name fills tbNameVal. Any
        ' other result blanks the name.
        If VALW_GetName(cmbKOD_VAL.Text.Trim(), sName) = 0 Then
            tbNameVal.Text = sName
        Else
            tbNameVal.Text = ""
        End If
    End Sub

    Private Sub cmbKOD_VAL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD_VAL.Validated
        Dim sName As String = ""
        ' Unlike SelectedIndexChanged, this runs for typed codes too. An unknown non-empty code
        ' shows a message and pulls focus back, so the user stays on the combo until the code is
        ' found or cleared.
        If cmbKOD_VAL.Text.Trim.Length > 0 Then
            If VALW_GetName(cmbKOD_VAL.Text.Trim(), sName) = 0 Then
                tbNameVal.Text = sName
            Else
                tbNameVal.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Text)
                cmbKOD_VAL.Focus()
            End If
        End If
    End Sub


    Private Sub tbSUM_VIOLATION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_VIOLATION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbSUM_VIOLATION_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VIOLATION.LostFocus
        ' The sum is reformatted when the box loses focus, and keystrokes are filtered as the text
        ' changes.
        Common.FormatInputSum(tbSUM_VIOLATION, 22)
    End Sub

    Private Sub tbSUM_VIOLATION_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VIOLATION.TextChanged
        Common.FiltrInputSum(tbSUM_VIOLATION)
    End Sub


    Private Sub tbD_ACCEPT_AKT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_AKT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ACCEPT_AKT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_AKT.LostFocus
        Common.FormatInputDate(tbD_ACCEPT_AKT, True)
    End Sub

    Private Sub tbD_ACCEPT_AKT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_AKT.TextChanged
        Common.FiltrInputDate(tbD_ACCEPT_AKT)
    End Sub

    Private Sub Frm4498U_ADD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' A form-level guard that discards carriage returns that reach the form itself.
        If (e.KeyChar = vbCr) Then e.Handled = True
    End Sub

    Private Sub cmbDocument_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocument.SelectedIndexChanged

        ' Choosing any document disables manual PS selection. An empty document text re-enables
        ' it.
        If cmbDocument.Text.Trim.Length > 0 Then
            cmbPS.Enabled = False
        Else
            cmbPS.Enabled = True
        End If

        ' Layout is suspended while the tab strip is emptied and at most one page is re-added,
        ' then resumed without forcing an immediate layout pass.
        TabGrids.SuspendLayout()
        TabGrids.TabPages.Clear()
        TabGrids.Visible = True
        Me.Cursor = Cursors.WaitCursor

        ' Both sides are compared in upper case, so matching ignores the combo text's case. The PS
        ' modification literal is already upper case, so it matches the same way. Both spellings
        ' of the UK/PS document open the same tab and grid.
        Select Case cmbDocument.Text.Trim.ToUpper
            Case "Платеж".ToUpper()
                TabOplata.Text = "Список платежей"
                TabGrids.TabPages.Add(TabOplata)
                FillGridForOplata()
            Case "Справка о валютных операциях".ToUpper()
                TabSPR_VAL_OPR.Text = "Список справок о валютных операциях"
                TabGrids.TabPages.Add(TabSPR_VAL_OPR)
                FillGridForSPR_VAL_OPR()
            Case "Справка о подтверждающих документах".ToUpper()
                TabSPR_CONFIRM.Text = "Список справок о подверждающих документах"
                TabGrids.TabPages.Add(TabSPR_CONFIRM)
                FillGridForSPR_CONFIRM()
            Case "Справка о поступлении валюты РФ".ToUpper()
                TabSPR_RUB.Text = "Список справок о поступлении валюты РФ"
                TabGrids.TabPages.Add(TabSPR_RUB)
                FillGridForSPR_RUB()
            Case "УК".ToUpper(), "УК ( ПС )".ToUpper()
                TabUK.Text = "Список УК ( ПС )"
                TabGrids.TabPages.Add(TabUK)
                FillGridForPS()
            Case "ЗАЯВЛЕНИЕ О ВНЕСЕНИИ ИЗМЕНЕНИЙ В РАЗДЕЛ I ВБК"
                TabPS_MOD.Text = "Список заявлений о внесении изменений в раздел I ВБК / заявлений о переоформлении ПС"
                TabGrids.TabPages.Add(TabPS_MOD)
                FillGridForPS_MOD()
            ' Any unrecognised or empty document text hides the grid area and clears the violation
            ' fields that a grid selection would otherwise have supplied.
            Case Else
                TabGrids.Visible = False
                ClearViolationsRekvizite()
        End Select

        Me.Cursor = Cursors.Default
        TabGrids.ResumeLayout(False)
    End Sub


    Private Sub tbDATE_DEF_VIOLATION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_VIOLATION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_DEF_VIOLATION_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION.LostFocus
        Common.FormatInputDate(tbDATE_DEF_VIOLATION, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION.TextChanged
        Common.FiltrInputDate(tbDATE_DEF_VIOLATION)
    End Sub

    Private Sub tbPRIM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM.KeyDown

        ' Enter in the last field wraps focus back to the start of the form: to the resident combo
        ' when it is editable, otherwise to the violation date.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Not cmbResident.Enabled Then
                tbDATE_VIOLATION.Focus()
            Else
                cmbResident.Focus()
            End If
        End If

    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPS.KeyPress
        If (e.KeyChar = vbCr) Then e.Handled = True
    End Sub

    Private Sub tbD_PS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.TextChanged
        Common.FiltrInputDate(tbD_PS)
    End Sub
    Private Sub tbD_PS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_PS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.LostFocus
        Common.FormatInputDate(tbD_PS, True)
    End Sub

    Private Sub tbD_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.TextChanged
        Common.FiltrInputDate(tbD_KONTR)
    End Sub

    Private Sub tbD_KONTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_KONTR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.LostFocus
        Common.FormatInputDate(tbD_KONTR, True)
    End Sub

    Private Sub tbN_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged

    End Sub

    Private Sub tbN_KONTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        ' Every change of PS selection, including the one made by cmbPS_Validated, refreshes the
        ' fields that depend on the PS.
        Call ChangeValueFieldsFromPS()
    End Sub

    Private Sub cmbPS_TextChanged(sender As Object, e As EventArgs) Handles cmbPS.TextChanged
        ' An emptied PS number also empties its date. This keeps Check's rule that a PS date needs
        ' a PS number from being triggered by leftover text.
        If cmbPS.Text.Trim.Length = 0 Then
            tbD_PS.Text = ""
        End If
    End Sub

    Private Sub cmbPS_Validated(sender As Object, e As EventArgs) Handles cmbPS.Validated
        If cmbPS.Text.Trim.Length > 0 Then

            ' Typed text is matched exactly against the list items. Assigning the found index
            ' raises SelectedIndexChanged, and a miss yields -1, which is reported below.
            cmbPS.SelectedIndex = cmbPS.FindStringExact(cmbPS.Text.Trim)
            If cmbPS.SelectedIndex < 0 Then
                ' An unmatched PS number clears its date and returns focus, so the user stays on
                ' the combo until the number matches an item or is cleared.
                MsgError("УК не найден.", "Сообщение")
                tbD_PS.Text = ""
                cmbPS.Focus()
                Exit Sub
            End If

        Else
            tbD_PS.Text = ""
        End If

    End Sub

    Private Sub btnMonth_DATE_VIOLATION_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_VIOLATION.Click
        Dim frm As FrmMonth
        Dim S As String = tbDATE_VIOLATION.Text.Trim

        ' The month picker is seeded with the current violation date. An empty result from the
        ' dialog keeps the existing text, so closing without a choice changes nothing.
        frm = New FrmMonth(S, False)
        frm.ShowDialog()

        tbDATE_VIOLATION.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_VIOLATION.Text)
        frm.Dispose()

    End Sub
End Class
