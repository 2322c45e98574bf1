' Validates the operation entry form and wires up its keyboard, focus and selection events. Check
' walks the fields in a fixed order: client, sequence number, dates, currency and amounts,
' operation code, then payment details. It stops at the first failure, beeping, showing a message,
' switching to the tab that holds the field and focusing that field. Field handlers filter date
' and amount text as it is typed and format it when the field is left, while Enter in most fields
' moves focus onward instead of being processed by the control. Choosing a client reloads its
' accounts and partner data, and choosing a document type refills the document grid or clears it
' along with the operation fields.
Imports BCCAS

Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every rule passes. The early checks leave through Exit Function,
    ''' which returns the Boolean default False because nothing has been assigned to the function
    ''' yet. The checks from the operation code onward instead set Ok and fall through to Return Ok.
    ''' </summary>
    Private Function Check() As Boolean
        Dim Ok As Boolean = True
        Dim err As Exception
        If cmbResident.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            cmbResident.Focus()
            Ok = False
            Exit Function
        ElseIf tbNUMB_P.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует № п/п сведений.", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            tbNUMB_P.Focus()
            Ok = False
            Exit Function
        Else
            ' CDbl parses with the current culture, and non-numeric text throws. The Catch then
            ' returns False without any message. Zero or negative numbers, for example "0" or
            ' "-3", are rejected with a message.
            Try
                If CDbl(tbNUMB_P.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение № п/п сведений.", MsgBoxStyle.Exclamation, Me.Text)
                    tab321P.SelectedTab = tabOPER_OSN
                    tbNUMB_P.Focus()
                    Ok = False
                    Exit Function
                End If
            Catch err
                Ok = False
                Exit Function
            End Try
        End If

        'Дата операции
        If tbDATA.Text.Trim.Length > 0 Then
            If Not CheckDate(tbDATA.Text.Trim) Then
                Beep()
                MsgBox("Некорректное значение даты операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATA.Focus()
                Ok = False
                Exit Function
            ElseIf Not CompareDateGTNow(tbDATA.Text.Trim) Then
                Beep()
                MsgBox("Дата операции превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATA.Focus()
                Ok = False
                Exit Function
            End If
        Else
            Beep()
            MsgBox("Отсутствует дата операции.", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            tbDATA.Focus()
            Ok = False
            Exit Function
        End If

        'Дата выявления операции
        If tbDATE_DEF_OPER.Text.Trim.Length > 0 Then
            If Not CheckDate(tbDATE_DEF_OPER.Text.Trim) Then
                Beep()
                MsgBox("Некорректное значение даты выявления операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATE_DEF_OPER.Focus()
                Ok = False
                Exit Function
            ElseIf Not CompareDateGTNow(tbDATE_DEF_OPER.Text.Trim) Then
                Beep()
                MsgBox("Дата выявления операции превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATE_DEF_OPER.Focus()
                Ok = False
                Exit Function
            ElseIf FormatDateForEqual(tbDATE_DEF_OPER.Text.Trim) < FormatDateForEqual(tbDATA.Text.Trim) Then
                Beep()
                MsgBox("Дата операции не должна превышать дату выявления операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATE_DEF_OPER.Focus()
                Ok = False
                Exit Function
            End If
        End If


        If cmbKVALW.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты операции.", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            cmbKVALW.Focus()
            Ok = False
            Exit Function
        ElseIf tbSUM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма операции.", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            tbSUM.Focus()
            Ok = False
            Exit Function
        ElseIf tbSUM.Text.Trim.Length > 17 Then
            Beep()
            MsgBox("Некорректное значение суммы, количество символов больше 17 (структура DBF-файла).", MsgBoxStyle.Exclamation, Me.Text)
            tab321P.SelectedTab = tabOPER_OSN
            tbSUM.Focus()
            Ok = False
            Exit Function
        Else
            Try
                ' Uses the same parsing rule as the sequence number: non-numeric text fails
                ' without a message, and zero or negative fails with one.
                If CDbl(tbSUM.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    tab321P.SelectedTab = tabOPER_OSN
                    tbSUM.Focus()
                    Ok = False
                    Exit Function
                End If
            Catch err
                Ok = False
                Exit Function
            End Try
            'сумма в рублях
            If tbSUM_RUB.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует сумма операции в рублях.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbSUM_RUB.Focus()
                Ok = False
                Exit Function
            ElseIf tbSUM_RUB.Text.Trim.Length > 17 Then
                Beep()
                MsgBox("Некорректное значение суммы, количество символов больше 17 (структура DBF-файла).", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbSUM_RUB.Focus()
                Ok = False
                Exit Function
            Else
                Try
                    If CDbl(tbSUM_RUB.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        tab321P.SelectedTab = tabOPER_OSN
                        tbSUM_RUB.Focus()
                        Ok = False
                        Exit Function
                    End If
                Catch err
                    Ok = False
                    Exit Function
                End Try
                ' The two amounts are compared as trimmed strings, not as numbers, so they must be
                ' formatted identically. For code 643 the strings must match. For any other code
                ' identical strings are rejected, so "100.00" in both fields fails unless the code
                ' is 643.
                If cmbKVALW.Text.Trim = "643" Then
                    If tbSUM.Text.Trim <> tbSUM_RUB.Text.Trim Then
                        Beep()
                        MsgBox("Cумма операции должна быть равна сумме операции в рублях.", MsgBoxStyle.Exclamation, Me.Text)
                        tab321P.SelectedTab = tabOPER_OSN
                        tbSUM_RUB.Focus()
                        Ok = False
                        Exit Function
                    End If
                Else
                    If tbSUM.Text.Trim = tbSUM_RUB.Text.Trim Then
                        Beep()
                        MsgBox("Cумма операции должна быть равна сумме операции в рублях, если код валюты 643.", MsgBoxStyle.Exclamation, Me.Text)
                        tab321P.SelectedTab = tabOPER_OSN
                        cmbKVALW.Focus()
                        Ok = False
                        Exit Function
                    End If
                End If
            End If
            ' From here the checks form one ElseIf chain without Exit Function. The first failing
            ' condition reports and sets Ok to False, so at most one message appears. The
            ' operation code is taken as the first four characters of the combo text.
            If cmbVO.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Код вида операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                cmbVO.Focus()
                Ok = False
            ElseIf tbDOP_V.Text.Trim.Length > 0 AndAlso tbDOP_V.Text.IndexOf(cmbVO.Text.Substring(0, 4)) >= 0 Then
                Beep()
                MsgBox("Код вида операции не должен входить в состав дополнительных кодов операций.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDOP_V.Focus()
                Ok = False
            ElseIf (cmbVO.Text.Trim.Length > 0 And tbDATE_DEF_OPER.Text.Trim.Length = 0) AndAlso
                    (cmbVO.Text.Substring(0, 4) = "6001" Or cmbVO.Text.Substring(0, 4) = "5003" _
                        Or cmbVO.Text.Substring(0, 4) = "5007" Or cmbVO.Text.Substring(0, 4) = "8001") Then
                Beep()
                MsgBox("Отсутствует Дата выявления операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                tbDATE_DEF_OPER.Focus()
                Ok = False
            ElseIf cmbVO.Text.Trim.Length > 0 AndAlso (cmbVO.Text.Substring(0, 4) = "6001" And tbDOP_V.Text.IndexOf("7001") >= 0) Then
                Beep()
                MsgBox("Более высокий приоритет при выборе кода имеют операции с кодом группы 70.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                cmbVO.Focus()
                Ok = False
            ElseIf tbPRIM.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует назначение платежа, основание проведения операции.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = TabOPER_DOP
                tbPRIM.Focus()
                Ok = False
            ElseIf (cmbVO.Text.Trim.Length > 0) AndAlso (cmbVO.Text.Substring(0, 4) = "6001" And tbDESCR.Text.Trim.Length = 0) Then
                Beep()
                MsgBox("Необходимо заполнение дополнительной информации для кодов группы операций - 60.", MsgBoxStyle.Exclamation, Me.Text)
                tab321P.SelectedTab = TabOPER_DOP
                tbDESCR.Focus()
                Ok = False
            Else
                ' When CurrentGrid equals "Send", an empty tbDESCR only raises an OK/Cancel prompt
                ' asking for the replace/delete reason. Cancel returns False through Exit
                ' Function, and OK lets the remaining checks run.
                If CurrentGrid = "Send" And tbDESCR.Text.Trim.Length = 0 Then
                    Beep()
                    If MsgBox("При замене/удалении записи необходимо указать причину замены/удаления записи." & vbCrLf & "Продолжить выполнение операции ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                        tab321P.SelectedTab = TabOPER_DOP
                        tbDESCR.Focus()
                        Ok = False
                        Exit Function
                    End If
                End If
                ' The payment order number and the account are limited to 12 and 34 characters,
                ' the widths of their DBF columns. These are the last checks, so passing them
                ' leaves Ok True.
                If tbNUM_PAY_D.Text.Trim.Length > 12 Then
                    Beep()
                    MsgBox("Номер платежного поручения должен быть не более 12 символов (структура DBF файла).", MsgBoxStyle.Exclamation, Me.Text)
                    tab321P.SelectedTab = TabOPER_DOP
                    tbNUM_PAY_D.Focus()
                    Ok = False
                ElseIf cmbACC_B0.Text.Trim.Length > 34 Then
                    Beep()
                    MsgBox("Некорректное значение Номера счёта." & vbCrLf & "Номер счёта может быть не более 34 символов (структура DBF файла).", MsgBoxStyle.Exclamation, Me.Text)
                    tab321P.SelectedTab = TabOPER_DOP
                    cmbACC_B0.Focus()
                    Ok = False
                End If
            End If
        End If

        Return Ok
    End Function

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' The button is enabled only while the resident list holds more than one entry, as set in
        ' cmbResident_SelectedIndexChanged.
        ELSANOR.REFRESH.FindInCmb(CType(cmbResident, Object), True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' The tooltip shows the full item text only when the trimmed combo text equals an item
    ''' exactly. Otherwise the tooltip is emptied so an earlier description does not linger.
    ''' </summary>
    Private Sub cmbVO_MouseEnter(sender As Object, e As EventArgs) Handles cmbVO.MouseEnter
        Dim VO As String
        VO = cmbVO.Text.Trim
        If cmbVO.Items.IndexOf(VO) >= 0 Then
            ToolTipVIDOP.SetToolTip(cmbVO, CStr(cmbVO.Items.Item(cmbVO.Items.IndexOf(VO))))
        Else
            ToolTipVIDOP.SetToolTip(cmbVO, "")
        End If
    End Sub

    Private Sub cmbVO_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmbVO.MouseMove
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop (forward, including nested controls, wrapping at the
    ''' end) instead of being handled by the control. The same pattern repeats in the KeyDown
    ''' handlers below.
    ''' </summary>
    Private Sub cmbDocument_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbDocument.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Return character in KeyPress as well, so the combo does not act on the Enter
    ''' that KeyDown already used to move focus.
    ''' </summary>
    Private Sub cmbDocument_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbDocument.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then e.Handled = True
    End Sub
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On a client change, the find button stays usable only when there is more than one client.
    ''' The account list is emptied every time before it is reloaded.
    ''' </summary>
    Private Sub cmbResident_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbResident.SelectedIndexChanged
        If cmbResident.Items.Count > 1 Then
            btnFindResident.Enabled = True
        Else
            btnFindResident.Enabled = False
        End If
        cmbACC_B0.SelectedIndex = -1
        cmbACC_B0.Items.Clear()
        ' Setting cmbDocument to its first item raises cmbDocument_SelectedIndexChanged only if
        ' the index actually changes; that handler refills or clears the document grid.
        If cmbResident.SelectedIndex >= 0 Then
            cmbDocument.SelectedIndex = 0
            gbDocForReference.Enabled = True
            ' The resident id is read from the DS_Residents row at the same position as the combo
            ' selection, so the combo items must stay in the table's row order. A result of 0 from
            ' Read_Schet_For_Otchet leaves no account selected.
            If Read_Schet_For_Otchet(cmbACC_B0, CInt(DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID"))) = 0 Then
                cmbACC_B0.SelectedIndex = -1
            End If
            ' The partner list and partner fields are filled after the accounts, for the newly
            ' chosen client.
            FillCmbIn_Partner()
            FillFieldsIn_Partner()
        Else
            ' With no client selected, the document reference group is disabled and the partner
            ' selection is cleared.
            cmbDocument.SelectedIndex = 0
            gbDocForReference.Enabled = False
            cmbListInPartner.SelectedIndex = -1
        End If
    End Sub
    Private Sub cmbResident_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbResident.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbResident_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbResident.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub tbDATE_VIOLATION_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDATA.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_VIOLATION_LostFocus(sender As Object, e As System.EventArgs) Handles tbDATA.LostFocus
        ' FormatInputDate normalises the entry when the field is left, while TextChanged filters
        ' characters during typing. Check therefore sees the formatted text.
        FormatInputDate(tbDATA, True)
    End Sub

    Private Sub tbDATE_VIOLATION_TextChanged(sender As Object, e As System.EventArgs) Handles tbDATA.TextChanged
        FiltrInputDate(tbDATA)
    End Sub

    Private Sub cmbKOD_VAL_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALW.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKOD_VAL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbKVALW.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub cmbKOD_VAL_LostFocus(sender As Object, e As System.EventArgs) Handles cmbKVALW.LostFocus
        ' Clears the currency name only when the code is empty. A non-empty code keeps the name
        ' set by SelectedIndexChanged or Validated.
        If cmbKVALW.Text.Trim.Length = 0 Then tbNameVal.Text = ""
    End Sub
    Private Sub cmbKOD_VAL_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbKVALW.SelectedIndexChanged
        Dim ValName As String
        ValName = ""
        ' VALW_GetName returns 0 when the code is found and fills ValName by reference. Any other
        ' result blanks the name.
        If VALW_GetName(cmbKVALW.Text.Trim(), ValName) = 0 Then
            tbNameVal.Text = ValName
        Else
            tbNameVal.Text = ""
        End If
    End Sub
    Private Sub cmbKOD_VAL_Validated(sender As Object, e As System.EventArgs) Handles cmbKVALW.Validated
        Dim ValName As String
        ValName = ""
        ' An unknown typed code blanks the name, shows a message and returns focus to the combo.
        ' An empty code is left for Check to report.
        If cmbKVALW.Text.Trim().Length > 0 Then
            If VALW_GetName(cmbKVALW.Text.Trim(), ValName) = 0 Then
                tbNameVal.Text = ValName
            Else
                tbNameVal.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALW.Focus()
            End If
        End If
    End Sub
    Private Sub tbSUM_VIOLATION_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSUM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUM_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUM.LostFocus
        ' The amount is formatted first and only then copied. For currency 643 the ruble field
        ' thus receives exactly the formatted text that Check's string comparison expects.
        FormatInputSum(tbSUM, 16)
        If cmbKVALW.Text.Trim = "643" Then tbSUM_RUB.Text = tbSUM.Text
    End Sub

    Private Sub tbSUM_VIOLATION_TextChanged(sender As Object, e As System.EventArgs) Handles tbSUM.TextChanged
        FiltrInputSum(tbSUM)
    End Sub

    Private Sub GridDoc_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        ' Reselects the current row on every repaint so the grid keeps it highlighted. A negative
        ' CurrentRowIndex skips the call.
        If GridDoc.CurrentRowIndex >= 0 Then GridDoc.Select(GridDoc.CurrentRowIndex)
    End Sub

    Private Sub ClearViolationsRekvizite()
        ' Resets the operation fields when no known document type is chosen. cmbDIRECTION is
        ' re-enabled here because cmbDocument_SelectedIndexChanged disables it.
        cmbDIRECTION.Enabled = True
        cmbDIRECTION.SelectedIndex = -1
        tbDATA.Text = ""
        tbDATE_DEF_OPER.Text = ""
        cmbKVALW.SelectedIndex = -1
        tbNameVal.Text = ""
        tbSUM.Text = ""
        tbSUM_RUB.Text = ""
        chkPR_CON.Checked = False
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_OPER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_LostFocus(sender As Object, e As System.EventArgs) Handles tbDATE_DEF_OPER.LostFocus
        FormatInputDate(tbDATE_DEF_OPER, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_TextChanged(sender As Object, e As System.EventArgs) Handles tbDATE_DEF_OPER.TextChanged
        FiltrInputDate(tbDATE_DEF_OPER)
    End Sub

    Private Sub tbSUM_RUB_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_RUB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUM_RUB_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUM_RUB.LostFocus
        ' Formats the ruble amount with the same width argument as tbSUM. Nothing is copied back
        ' to the operation sum.
        FormatInputSum(tbSUM_RUB, 16)
    End Sub

    Private Sub tbSUM_RUB_TextChanged(sender As Object, e As System.EventArgs) Handles tbSUM_RUB.TextChanged
        FiltrInputSum(tbSUM_RUB)
    End Sub

    Private Sub cmbTERROR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbTERROR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVO_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbVO.KeyDown
        ' Enter in the operation code jumps to the pay date on TabOPER_DOP rather than to the next
        ' tab stop. tbDOP_V behaves the same way.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tab321P.SelectedTab = TabOPER_DOP
            tbDATE_PAY_DAY.Focus()
        End If
    End Sub

    Private Sub chklbPRIZ6001_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chklbPRIZ6001.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDOP_V_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDOP_V.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tab321P.SelectedTab = TabOPER_DOP
            tbDATE_PAY_DAY.Focus()
        End If
    End Sub

    Private Sub tbDATE_PAY_DAY_TextChanged(sender As Object, e As System.EventArgs) Handles tbDATE_PAY_DAY.TextChanged
        FiltrInputDate(tbDATE_PAY_DAY)
    End Sub

    Private Sub tbDATE_PAY_DAY_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_PAY_DAY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_PAY_DAY_LostFocus(sender As Object, e As System.EventArgs) Handles tbDATE_PAY_DAY.LostFocus
        FormatInputDate(tbDATE_PAY_DAY, True)
    End Sub

    Private Sub tbNUM_PAY_D_TextChanged(sender As Object, e As System.EventArgs) Handles tbNUM_PAY_D.TextChanged

    End Sub

    Private Sub tbNUM_PAY_D_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_PAY_D.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVP_0_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbVP_0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbACC_COR_B0_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbACC_COR_B0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDESCR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDESCR.KeyDown
        ' Enter in the description moves on to the partner tab and focuses its list.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tab321P.SelectedTab = TabIN_PART
            cmbListInPartner.Focus()
        End If
    End Sub

    Private Sub cmbDocument_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbDocument.SelectedIndexChanged
        ' Disables cmbDIRECTION for every choice, then matches the document name
        ' case-insensitively by upper-casing both sides. It refills the grid for the matching
        ' document type. An empty or unknown name clears the grid and the operation fields, which
        ' re-enables cmbDIRECTION.
        cmbDIRECTION.Enabled = False
        Select Case cmbDocument.Text.Trim.ToUpper
            Case "Платеж".ToUpper
                FillGridForOplata()
            Case "Справка о валютных операциях".ToUpper
                FillGridForSPR_VAL_OPR()
            Case "Справка о подтверждающих документах".ToUpper
                FillGridForSPR_CONFIRM()
            Case "Справка о поступлении валюты РФ".ToUpper
                FillGridForSPR_RUB()
            Case "Паспорт сделки".ToUpper
                FillGridForPS()
            Case Else
                ClearGrid()
                ClearViolationsRekvizite()
        End Select
    End Sub

    Private Sub ClearGrid()
        Dim D_Set As New DataSet
        ' Removes the grid's table styles and data source, and resets the shared GridCount to 0.
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = Nothing
        GridCount = 0
    End Sub
End Class
