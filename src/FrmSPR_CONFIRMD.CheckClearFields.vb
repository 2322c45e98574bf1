' Validates and resets the entry form for one supporting document under a certificate tied to a
' deal passport. Check goes through the fields in a fixed order and stops at the first rule that
' fails. On a failure it beeps, shows a message box and usually moves focus to the control at
' fault; it returns True only when every rule passes. ClsFields prepares the form for the next
' document under the same certificate, and the event handlers filter and format dates, refresh
' dependent combos and move focus forward on Enter.
Imports BCCAS.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form
    Private Function Check() As Boolean
        ' isOK is set to True only at the very end, so every early Exit Function returns False.
        Dim isOK As Boolean = False
        ' An empty passport number skips this rule; a non-empty one must be accepted by
        ' VK.IsNumberPSKontract. This failure moves no focus.
        If LN_PS.Text.Trim.Length > 0 AndAlso VK.IsNumberPSKontract(LN_PS.Text.Trim) = False Then
            Beep()
            MsgBox("Выбранный Паспорт сделки" & vbNewLine & LN_PS.Text.Trim & vbNewLine & "не является контрактным." & vbNewLine & _
                                 "Указанная операция не может быть выполнена.", MsgBoxStyle.Exclamation, Text)
            Exit Function
        End If
        ' The certificate number is required and must be a positive integer. CInt throws on text
        ' such as "abc" or on a value too large for Integer; the Catch reports that the same way
        ' as "0" or "-5".
        If Len(Trim(tbNumberSpravki.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер справки о подтверждающих документах.", MsgBoxStyle.Exclamation, Text)
            tbNumberSpravki.Focus()
            Exit Function
        Else
            Try
                If CInt(tbNumberSpravki.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера справки.", MsgBoxStyle.Exclamation, Text)
                    tbNumberSpravki.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера справки", MsgBoxStyle.Exclamation, Text)
                tbNumberSpravki.Focus()
                Exit Function
            End Try
        End If
        ' The filling date is required. It then must pass three range checks in order: not after
        ' gBaseDate, not before the lower bound, and strictly before the cutoff.
        If Len(tbD_PRED.Text.Trim) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        ' Both sides go through FormatDateForEqual, and the results are compared with the plain
        ' relational operators. The ordering is only correct if that function yields values that
        ' sort like dates; gBaseDate is first formatted as dd.MM.yyyy text to match the form
        ' fields.
        If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата справки превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbD_PRED.Text.Trim) < "20040615" Then
            Beep()
            MsgBox("Дата справки меньше 15.06.2004 .", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbD_PRED.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
            Beep()
            MsgBox("Дата СПД по форме Положения № 258-П должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        End If

        ' The bank submission date is optional. When it is given, it must not be after gBaseDate,
        ' must not be earlier than the filling date (the same day passes), and must be before the
        ' cutoff.
        If Len(tbD_PRED_BANK.Text.Trim) > 0 Then
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            ElseIf FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            ElseIf FormatDateForEqual(tbD_PRED_BANK.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Дата представления в Банк СПД по форме Положения № 258-П должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
        End If

        ' The row number is required and uses the same parse-and-positive rule as the certificate
        ' number. An empty field takes the Else branch and a bad value takes the Catch.
        If Len(Trim(tbNPP.Text)) > 0 Then
            Try
                If CInt(tbNPP.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Text)
                    tbNPP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Text)
                tbNPP.Focus()
                Exit Function
            End Try
        Else
            Beep()
            MsgBox("Отсутствует номер п/п.", MsgBoxStyle.Exclamation, Text)
            tbNPP.Focus()
            Exit Function
        End If
        ' The document date is required and must not be after gBaseDate. When chkKOR is checked,
        ' the rule that the document date must not exceed the filling date is skipped; the cutoff
        ' rule still applies.
        If Len(Trim(tbD_DOC.Text)) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbD_DOC.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа д.б. не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
            Exit Function
        ElseIf Not chkKOR.Checked AndAlso FormatDateForEqual(tbD_DOC.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
            Beep()
            MsgBox("Дата оформления подтверждающего  документа превышает дату заполнения справки.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
            Exit Function
        ElseIf FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
            Beep()
            MsgBox("Дата подтверждающего документа должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
            Exit Function
        End If
        If Len(Trim(cmbKODD.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код вида документа.", MsgBoxStyle.Exclamation, Text)
            cmbKODD.Focus()
            Exit Function
        Else
            ' Codes 01, 02, 04 and 14 need a detail in cmbDIRECTION, but only while that combo is
            ' enabled. A disabled, empty cmbDIRECTION passes.
            Select Case cmbKODD.Text.Trim
                Case "01", "02", "04", "14"
                    If Len(cmbDIRECTION.Text.Trim) = 0 And cmbDIRECTION.Enabled = True Then
                        Beep()
                        MsgBox("Отсутствует детализация кода вида документа.", MsgBoxStyle.Exclamation, Text)
                        cmbDIRECTION.Focus()
                        Exit Function
                    End If
            End Select
            ' Which codes need a customs declaration number depends on the filling date. Before
            ' the threshold literal, codes 01, 02 and 03 need it; from the threshold on, only 01
            ' does. Any other code skips the declaration rule entirely.
            If FormatDateForEqual(tbD_PRED.Text) < FormatDateForEqual("28.10.2008") Then
                If (cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" Or cmbKODD.Text.Trim = "03") Then
                    If Len(tbN_GTD.Text.Trim) = 0 Then
                        Beep()
                        MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Text)
                        tbN_GTD.Focus()
                        Exit Function
                    Else
                        ' A non-empty declaration number must also pass CheckGTD. On failure, only
                        ' focus is moved here; no beep or message is raised at this point.
                        If Not CheckGTD(tbN_GTD.Text.Trim) Then
                            tbN_GTD.Focus()
                            Exit Function
                        End If
                    End If
                End If
            ElseIf cmbKODD.Text.Trim = "01" Then
                If Len(tbN_GTD.Text.Trim) = 0 Then
                    Beep()
                    MsgBox("Отсутствует номер таможенной декларации.", MsgBoxStyle.Exclamation, Text)
                    tbN_GTD.Focus()
                    Exit Function
                Else
                    If Not CheckGTD(tbN_GTD.Text.Trim) Then
                        tbN_GTD.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If
        ' The document currency must have a code, and the paired name combo must not be empty.
        ' That combo follows cmbVALP by index, so a typed code that matches no list item leaves
        ' the name blank. The amount must then parse with CDbl and be greater than zero.
        If Len(Trim(cmbVALP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты документа.", MsgBoxStyle.Exclamation, Text)
            cmbVALP.Focus()
            Exit Function
        ElseIf Len(Trim(cmbNameVALP.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
            cmbVALP.Focus()
            Exit Function
        ElseIf Len(Trim(tbSUMP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма по документу.", MsgBoxStyle.Exclamation, Text)
            tbSUMP.Focus()
            Exit Function
        Else
            Try
                If CDbl(tbSUMP.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                tbSUMP.Focus()
                Exit Function
            End Try
        End If
        ' The contract currency and its amount follow the same rules as the document currency. The
        ' cross rate is checked only after both amounts have passed.
        If Len(Trim(cmbVALK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Text)
            cmbVALK.Focus()
            Exit Function
        ElseIf Len(Trim(cmbNameVALK.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
            cmbVALK.Focus()
            Exit Function
        ElseIf Len(Trim(tbSUMK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
            tbSUMK.Focus()
            Exit Function
        Else
            Try
                If CDbl(tbSUMK.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                tbSUMK.Focus()
                Exit Function
            End Try
            ' The cross rate is required and must parse as a number greater than zero.
            If tbKKURS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не заполнен кросскурс.", MsgBoxStyle.Exclamation, Text)
                tbKKURS.Focus()
                Exit Function
            Else
                Try
                    If CDbl(tbKKURS.Text.Trim) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение кросскурса.", MsgBoxStyle.Exclamation, Text)
                        tbKKURS.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение кросскурса.", MsgBoxStyle.Exclamation, Text)
                    tbKKURS.Focus()
                    Exit Function
                End Try
                ' The rate must agree with the two currency codes. Equal codes require a rate of
                ' exactly 1, and different codes forbid it. Example: both codes equal with a rate
                ' of 1.5 fails here; different codes with a rate of 1 fails in the next branch.
                ' The non-short-circuit And evaluates every CDbl, which cannot throw here because
                ' each value has already parsed.
                If cmbVALP.Text.Trim = cmbVALK.Text.Trim And CDbl(tbKKURS.Text.Trim) <> 1 Then
                    Beep()
                    MsgBox("Некорректное значение кросскурса." & vbNewLine & "Кросскурс должен быть равен 1 т.к." & vbNewLine & _
                            "код валюты подтверждающего документа" & vbNewLine & "и код валюты цены контракта совпадают.", MsgBoxStyle.Exclamation, Text)
                    tbKKURS.Focus()
                    Exit Function
                ElseIf cmbVALP.Text.Trim <> cmbVALK.Text.Trim And CDbl(tbKKURS.Text.Trim) = 1 Then
                    Beep()
                    MsgBox("Некорректное значение кросскурса." & vbNewLine & "Кросскурс не должен быть равен 1 т.к." & vbNewLine & _
                            "код валюты подтверждающего документа" & vbNewLine & "и код валюты цены контракта не совпадают.", MsgBoxStyle.Exclamation, Text)
                    tbKKURS.Focus()
                    Exit Function
                ElseIf CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim) And _
                        CDbl(tbKKURS.Text.Trim) <> 1 Then
                    Beep()
                    MsgBox("Одинаковые значения суммы подтверждающего документа" & vbNewLine & _
                            "в валюте подтверждающего документа и в валюте цены контракта" & vbNewLine & _
                            "при разных валютах и кросскурсе не равном 1.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK.Focus()
                    Exit Function
                ElseIf CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And _
                        CDbl(tbKKURS.Text.Trim) = 1 And cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                    Beep()
                    MsgBox("Разные значения суммы подтверждающего документа" & vbNewLine & _
                            "в валюте подтверждающего документа" & vbNewLine & _
                            "и в валюте цены контракта при одинаковых валютах" & vbNewLine & _
                            "и кросскурсе равном 1.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK.Focus()
                    Exit Function

                End If
            End If
        End If
        'Тип вх.док.
        If tbN_PS_DR.Text.Trim.Length > 0 And cmbTYPES_CONFIRM.Enabled = True And tbD_DOC.Text.Trim.Length > 0 And (cmbKODD.Text.Trim = "01") And FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual(constant.sDateBeginInputTypesConfirm) And cmbTYPES_CONFIRM.Text.Trim.Length = 0 Then
            ' This is a warning, not a hard rule. It appears only for code 01 when tbN_PS_DR is
            ' filled, the type combo is enabled, the document date is on or after
            ' constant.sDateBeginInputTypesConfirm, and no type is chosen. OK lets the check
            ' continue; anything else stops it with focus on the combo.
            If MsgBox("Не указан тип подтверждающего документа." & vbNewLine & vbNewLine & _
                 "Продолжить выполнение операции?", MsgBoxStyle.Information + vbOKCancel, "Предупреждающее сообщение") <> MsgBoxResult.Ok Then
                cmbTYPES_CONFIRM.Focus()
                Exit Function
            End If
        End If
        ' For each client signer, a position without a name fails, while a name without a position
        ' is allowed. The bank signer needs both or neither. None of these failures moves focus.
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomR2.Text.Trim.Length = 0 And tbDOLUpolnomR2.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length > 0 And tbDOLUpolnomB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует должность уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length = 0 And tbDOLUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        ' An empty term passes. The three listed codes are accepted as they are, and the
        ' comparison ignores case because of ToUpper. Any other text must convert to a positive
        ' Int32; on failure, TabDopInfo is selected before the combo gets focus.
        If cmbKONTR_SROK.Text.Trim.Length > 0 Then
            Select Case cmbKONTR_SROK.Text.Trim.ToUpper
                Case "НДАН", "СВТР", "0000"
                Case Else
                    Try
                        If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение Контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                            TabSPR_CONFIRM.SelectedTab = TabDopInfo
                            cmbKONTR_SROK.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение Контрактного срока по ПД.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_CONFIRM.SelectedTab = TabDopInfo
                        cmbKONTR_SROK.Focus()
                        Exit Function
                    End Try
            End Select
        End If
        isOK = True
        Return isOK
    End Function
    ''' <summary>
    ''' Resets the form for adding another document under the same certificate. The number and both
    ''' certificate dates keep their values but are disabled. The row number steps on: "3" becomes
    ''' "4". Empty or non-numeric text makes CInt throw, and the field is left blank.
    ''' </summary>
    Private Sub ClsFields()
        Me.Text = "Добавление подтверждающего документа"
        tbNumberSpravki.Enabled = False 'просто очищаем поля
        tbD_PRED.Enabled = False
        tbD_PRED_BANK.Enabled = False
        'это делается, чтобы при добаоении документы выдавался следующий номер
        Try
            tbNPP.Text = CInt(tbNPP.Text) + 1
        Catch ex As Exception
            tbNPP.Text = ""
        End Try
        tbD_DOC.Text = ""
        ' Setting SelectedIndex to -1 clears the selection. For cmbVALP, its SelectedIndexChanged
        ' handler then copies -1 to cmbNameVALP, so the currency name clears as well.
        cmbKODD.SelectedIndex = -1
        tbN_GTD.Text = ""
        cmbVALP.Text = ""
        cmbVALP.SelectedIndex = -1
        tbSUMP.Text = ""
        tbSUMK.Text = ""
        tbKKURS.Text = ""
        tbPrim.Text = ""
        chkKOR.Checked = False
        chkPR_NOT_CALC.Checked = False

        'Тип документа - Ин-138
        If cmbTYPES_CONFIRM.Enabled = True Then cmbTYPES_CONFIRM.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each keystroke passes the filling date through FiltrInputDate. The full formatting waits for
    ''' focus to leave.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub
    ''' <summary>
    ''' FillCmbKODD runs after FormatInputDate, so the kind-of-document list is rebuilt from the
    ''' final, formatted filling date.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        FormatInputDate(tbD_PRED, True)

        'Тип документа - Ин-138
        FillCmbKODD()
    End Sub
    ''' <summary>
    ''' DefEnabledcmbTYPES_CONFIRM is called while typing once the text reaches 10 characters, the
    ''' length of a full dd.MM.yyyy date. It is called again on leaving the field, after formatting.
    ''' </summary>
    Private Sub tbD_DOC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.TextChanged
        FiltrInputDate(tbD_DOC)

        'Тип вх.док.
        If tbD_DOC.Text.Trim.Length = 10 Then
            DefEnabledcmbTYPES_CONFIRM()
        End If
    End Sub
    Private Sub tbD_DOC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.LostFocus
        FormatInputDate(tbD_DOC, True)

        'Тип вх.док.
        DefEnabledcmbTYPES_CONFIRM()
    End Sub

    ''' <summary>
    ''' Enter moves along a fixed chain: certificate number, filling date, bank date. A second chain
    ''' runs from the row number through document date, kind code, detail or declaration number,
    ''' currency and amount.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = Keys.Enter Then tbD_PRED.Focus()
    End Sub
    Private Sub tbD_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then tbD_PRED_BANK.Focus()
    End Sub
    Private Sub tbNPP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNPP.GotFocus
    End Sub
    Private Sub tbNPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then tbD_DOC.Focus()
    End Sub
    ''' <summary>
    ''' Clearing the selection on focus keeps the first keystroke from replacing the whole date.
    ''' </summary>
    Private Sub tbD_DOC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.GotFocus
        tbD_DOC.SelectionLength = 0
    End Sub
    Private Sub tbD_DOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then cmbKODD.Focus()
    End Sub
    ''' <summary>
    ''' Enter goes to the detail combo only while it is enabled; otherwise it skips straight to the
    ''' declaration number.
    ''' </summary>
    Private Sub cmbKODD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbDIRECTION.Enabled Then
                cmbDIRECTION.Focus()
            Else
                tbN_GTD.Focus()
            End If
        End If
    End Sub
    Private Sub tbN_GTD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_GTD.GotFocus
        tbN_GTD.SelectionLength = 0
    End Sub
    Private Sub tbN_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then cmbVALP.Focus()
    End Sub
    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then tbSUMP.Focus()
    End Sub
    ''' <summary>
    ''' Marks the Enter character as handled so the combo does not process it. The focus move itself
    ''' happens in the KeyDown handler.
    ''' </summary>
    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The code and name combos must hold their items in the same order, because only the index is
    ''' copied from one to the other. An index of -1 clears the name.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        'Заполняем наименование валюты
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub
End Class
