' Resets and validates an entry form for adding one currency operation, and moves focus between
' its fields with the Enter key. ClsFields prepares the form for the next operation: it increments
' the sequence number, clears the per-operation fields and locks the certificate number and dates
' without clearing them. Check runs every field rule in a fixed order. At the first failure it
' beeps, shows a message captioned with the form title, focuses the control at fault and returns
' False; it returns True only when no rule fails. KeyDown handlers form an Enter-key chain from
' field to field, and KeyPress handlers consume the carriage-return character that Enter also
' produces. Date boxes are passed to FiltrInputDate on every change and to FormatInputDate when
' they lose focus.
Partial Public Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

#Region "ClsFields"
    ''' <summary>
    ''' Prepares the form for another operation. The certificate number and both certificate dates
    ''' keep their text but become read-only, so later entries carry the same values. Every
    ''' operation field is emptied.
    ''' </summary>
    Private Sub ClsFields()

        ' Every message box in Check uses Me.Text as its caption, so this title also appears on
        ' the validation warnings.
        Me.Text = "Добавление валютной операции в СВО по форме 117-И"

        tbNumberSpravki.Enabled = False
        tbD_PRED.Enabled = False

        tbD_PRED_BANK.Enabled = False

        Try
            ' Raises the sequence number by one, e.g. "5" becomes "6". If the text is empty, not
            ' numeric or too large for CInt, the conversion throws and the box is emptied; Check
            ' then rejects it as a missing sequence number.
            tbNPP.Text = CStr(CInt(tbNPP.Text) + 1)
        Catch ex As Exception
            tbNPP.Text = ""
        End Try
      
        tbN_UVED.Text = ""

        ' A SelectedIndex of -1 clears the selection. Combos whose text can be typed (cmbKODOP,
        ' cmbVALP, cmbPS) also have their Text set to "" so that no leftover typed text remains.
        cmbNumSchet.SelectedIndex = -1
        tbD_SPR.Text = ""
        cmbDIRECTION.SelectedIndex = -1
        cmbKODOP.Text = ""
        cmbKODOP.SelectedIndex = -1
        cmbVALP.Text = ""
        cmbVALP.SelectedIndex = -1
        tbSUMP.Text = ""
        tbD_ZA.Text = ""
        tbN_ZA.Text = ""
        cmbPS.Text = ""
        cmbPS.SelectedIndex = -1
        cmbVALK.SelectedIndex = -1
        tbSUMK.Text = ""
        tbKKURS.Text = ""
        tbPrim.Text = ""

    End Sub

#End Region

#Region "Check"
    ''' <summary>
    ''' Validates the form and returns True only when every rule passes. Each failure jumps to MET0
    ''' while PASS is still False, so the order of the blocks decides which message the user sees
    ''' first. The unknown operation code is the only case that asks the user instead of failing: OK
    ''' continues with the remaining checks and Cancel returns False.
    ''' </summary>
    Private Function Check() As Boolean

        Dim PASS As Boolean = False

        Dim POB As String
        Dim POB_MSG As String

        With tbNumberSpravki
            ' The certificate number is required. It must also parse as an integer greater than
            ' zero.
            If Len(Trim(.Text)) = 0 Then
                Call Beep()
                MsgBox("Отсутствует номер справки о валютных операциях.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            Else
                ' CInt throws on non-numeric text or a value outside Int32. The Catch gives the
                ' same answer as a number that is zero or negative.
                Try
                    If CInt(.Text.Trim) <= 0 Then
                        Call Beep()
                        MsgBox("Некорректное значение номера справки.", MsgBoxStyle.Exclamation, Me.Text)
                        .Focus()
                        GoTo MET0
                    End If
                Catch ex As Exception
                    Call Beep()
                    MsgBox("Некорректное значение номера справки", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End Try
            End If
        End With

        With tbD_PRED
            If .Text.Trim = "" Then
                Call Beep()
                MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            Else

                ' Every date rule compares the outputs of FormatDateForEqual instead of the raw
                ' dd.MM.yyyy text. Each rule therefore depends on that function returning values
                ' that sort in date order. The current date comes from gBaseDate, not from the
                ' system clock.
                If FormatDateForEqual(.Text.Trim) > FormatDateForEqual((Format(gBaseDate, "dd.MM.yyyy"))) Then
                    Call Beep()
                    MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

                ' The lower bound is inclusive: 15.06.2004 itself passes and 14.06.2004 fails.
                If FormatDateForEqual(.Text.Trim) < "20040615" Then
                    Call Beep()
                    MsgBox("Дата справки меньше 15.06.2004 .", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

                ' The upper bound is exclusive: 30.09.2012 passes and 01.10.2012 is rejected.
                If FormatDateForEqual(.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
                    Call Beep()
                    MsgBox("Дата СВО по форме Инструкции № 117-И должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

            End If
        End With

        'Проверка Дата заполнения справки в Банк
        With tbD_PRED_BANK
            ' The bank date is optional and is checked only when filled in. When present, it may
            ' not be later than gBaseDate, earlier than tbD_PRED or on or after 01.10.2012.
            If .Text.Trim.Length > 0 Then

                If FormatDateForEqual(.Text.Trim) > FormatDateForEqual((Format(gBaseDate, "dd.MM.yyyy"))) Then
                    Call Beep()
                    MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

                ' A bank date equal to tbD_PRED passes. Only a strictly earlier date is rejected.
                If FormatDateForEqual(.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                    Call Beep()
                    MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

                If FormatDateForEqual(.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
                    Call Beep()
                    MsgBox("Дата представления в Банк СВО по форме Инструкции № 117-И должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If

            End If
        End With

        With tbNPP
            ' The sequence number must be present and must parse as a positive integer. Empty
            ' text, "0", "-3" and "abc" are all rejected.
            If .Text.Trim.Length > 0 Then
                Try
                    If CInt(.Text.Trim) <= 0 Then
                        Call Beep()
                        MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                        .Focus()
                        GoTo MET0
                    End If
                Catch ex As Exception
                    Call Beep()
                    MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End Try
            Else
                Call Beep()
                MsgBox("Отсутствует номер п/п.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With cmbKODOP
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует код вида валютной операции.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
            ' FindStringExact looks for an item whose text matches the typed code as a whole. A
            ' code that is not in the list only triggers a warning, so codes outside the list can
            ' still be saved.
            If .Text.Trim.Length > 0 And .FindStringExact(.Text.Trim) < 0 Then

                POB_MSG = ""

                ' The warning text depends on one character of cmbPS. When the trimmed text is
                ' exactly 22 characters long, the character at zero-based index 19 (the 20th) is
                ' used. Any other length falls back to "0". For example, a 22-character value
                ' whose 20th character is "5" selects the credit-agreement wording.
                If cmbPS.Text.Trim.Length = 22 Then POB = cmbPS.Text.Trim.Substring(19, 1) Else POB = "0"

                ' "0" and any unlisted character give the plain message. The characters 1–4 and 9
                ' add the contract wording, and 5 and 6 add the credit-agreement wording.
                Select Case POB
                    Case "0"
                        POB_MSG = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
                    Case "1", "2", "3", "4", "9"
                        POB_MSG = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" & vbCrLf & "для указанного кода вида валютной операции снят признак использования в платежах по ПС (контракты)."
                    Case "5", "6"
                        POB_MSG = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" & vbCrLf & "для указанного кода вида валютной операции снят признак использования в платежах по ПС (кредитные договоры)."
                    Case Else
                        POB_MSG = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
                End Select

                ' OK falls through to the remaining checks with PASS unchanged. Cancel returns
                ' focus to the code combo and exits through MET0 with False. This is the only
                ' prompt in Check that does not beep first.
                If MsgBox(POB_MSG & vbNewLine & vbNewLine & "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then Else : .Focus() : PASS = False : GoTo MET0

            End If
        End With

        With cmbNumSchet
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует номер счёта.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With cmbDIRECTION
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует направление платежа.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With tbD_SPR
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If

        End With
        ' This block relies on the direction check above: the direction text is non-empty, so
        ' Substring(0, 1) cannot fail. Only when the direction text starts with "1" must the
        ' operation date be no later than tbD_PRED and no later than gBaseDate. Other directions
        ' skip both limits.
        If cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" Then

            With tbD_SPR
                If FormatDateForEqual(.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
                    Call Beep()
                    MsgBox("Дата зачисления превышает дату заполнения справки.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If
            End With

            With tbD_SPR
                If FormatDateForEqual(.Text.Trim) > FormatDateForEqual((Format(gBaseDate, "dd.MM.yyyy"))) Then
                    Call Beep()
                    MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End If
            End With

        End If

        With tbD_SPR
            ' The 01.10.2012 upper bound applies to the operation date whatever the direction.
            If FormatDateForEqual(.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
                Call Beep()
                MsgBox("Дата валютной операции должна быть меньше 01.10.2012 - даты вступления в силу Инструкции Банка России № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With cmbVALP
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует код валюты платежа.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With tbSUMP
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует сумма платежа.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            Else
                Try
                    ' CDbl parses with the current culture. Zero and negative sums are rejected,
                    ' and text that cannot be converted throws and is caught with the same
                    ' message.
                    If CDbl(.Text) <= 0 Then
                        Call Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        .Focus()
                        GoTo MET0
                    End If
                Catch ex As Exception
                    Call Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End Try
            End If
        End With

        'Проверка Номер заявления о резервировании

        'Дата заявления о резервировании

        With tbD_ZA
            ' The reservation application date and number must be given together or left out
            ' together. Each block focuses the box that is missing, not the one being checked.
            If .Text.Trim.Length > 0 Then

                If Me.tbN_ZA.Text.Trim.Length = 0 Then
                    Call Beep()
                    MsgBox("Отсутствует номер заявления о резервировании.", MsgBoxStyle.Exclamation, Me.Text)
                    tbN_ZA.Focus()
                    GoTo MET0
                End If

            End If
        End With

        With tbN_ZA
            If .Text.Trim.Length > 0 Then

                If Me.tbD_ZA.Text.Trim.Length = 0 Then
                    Call Beep()
                    MsgBox("Отсутствует дата заявления о резервировании.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_ZA.Focus()
                    GoTo MET0
                End If

            End If
        End With

        'Проверка Цена контракта

        With cmbVALK
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            End If
        End With

        With tbSUMK
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует сумма платежа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            Else

                Try
                    If CDbl(.Text) <= 0 Then
                        Call Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        .Focus()
                        GoTo MET0
                    End If
                Catch ex As Exception
                    Call Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End Try
            End If
        End With

        ' The cross-rate must parse as a number greater than zero. This also guarantees that the
        ' CDbl calls on tbKKURS, tbSUMP and tbSUMK in the comparisons below cannot throw.
        With tbKKURS
            If .Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Не заполнен кросскурс.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                GoTo MET0
            Else

                Try
                    If CDbl(.Text) <= 0 Then
                        Call Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        .Focus()
                        GoTo MET0
                    End If
                Catch ex As Exception
                    Call Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    GoTo MET0
                End Try
            End If
        End With


        ' Currency codes are compared as trimmed text. Identical codes require a cross-rate of
        ' exactly 1, so identical codes with a rate of 0.98 are rejected. The next rule rejects
        ' different codes with a rate of 1.
        If cmbVALP.Text.Trim = cmbVALK.Text.Trim And CDbl(tbKKURS.Text) <> 1 Then
            Call Beep()
            MsgBox("Некорректное значение кросскурса. " & vbNewLine & "Кросскурс должен быть = 1 т.к. код валюты платежа и код валюты цены контракта совпадают.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbKKURS.Focus()
            GoTo MET0
        End If

        If cmbVALP.Text.Trim <> cmbVALK.Text.Trim And CDbl(tbKKURS.Text) = 1 Then
            Call Beep()
            MsgBox("Некорректное значение кросскурса. " & vbNewLine & "Кросскурс не должен быть = 1 т.к. код валюты платежа и код валюты цены контракта не совпадают.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbKKURS.Focus()
            GoTo MET0
        End If

        'Сравнение суммы платежа в валюте платежа и в валюте цены контракта
        If CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim) And CDbl(tbKKURS.Text) <> 1 Then
            Call Beep()
            MsgBox("Одинаковые значения суммы платежа в валюте платежа и в валюте цены контракта при разных валютах и кросскурсе <> 1.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbSUMK.Focus()
            GoTo MET0
        End If

        'Сравнение суммы платежа в валюте платежа и в валюте цены контракта
        If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And CDbl(tbKKURS.Text) = 1 And Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            Call Beep()
            MsgBox("Разные значения суммы платежа в валюте платежа и в валюте цены контракта при одинаковых валютах и кросскурсе = 1.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbSUMK.Focus()
            GoTo MET0
        End If

        'Проверка Уполномоченный представитель клиента - физическое лицо, действующего по "Доверенности №"
        With cmbFIOUpolnomR1
            ' For each client signatory, a position without a name fails, while a name without a
            ' position is accepted. For the bank signatory, name and position must be both filled
            ' or both empty. These three blocks show a message but do not move focus.
            If .Text.Trim.Length = 0 And Me.tbDOLUpolnomR1.Text.Trim.Length > 0 Then
                Call Beep()
                MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo MET0
            End If

        End With

        With cmbFIOUpolnomR2
            If .Text.Trim.Length = 0 And Me.tbDOLUpolnomR2.Text.Trim.Length > 0 Then
                Call Beep()
                MsgBox("Отсутствует Ф.И.О. уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo MET0
            End If

        End With

        With cmbFIOUpolnomB
            If .Text.Trim.Length > 0 And Me.tbDOLUpolnomB.Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Отсутствует должность уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo MET0
            End If
         
            If .Text.Trim.Length = 0 And Me.tbDOLUpolnomB.Text.Trim.Length > 0 Then
                Call Beep()
                MsgBox("Отсутствует Ф.И.О. уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo MET0
            End If

        End With


        ' Reached only when no block above jumped to MET0.
        PASS = True

MET0:

        Return PASS

    End Function

#End Region

#Region "tbD_PRED_TextChanged"
    ''' <summary>
    ''' Passes the box to FiltrInputDate on each text change. tbD_ZA below gets the same pair of
    ''' handlers.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED.TextChanged
        Call FiltrInputDate(Me.tbD_PRED)
    End Sub

#End Region

#Region "tbD_PRED_LostFocus"
    ''' <summary>
    ''' Passes the box to FormatInputDate with True when it loses focus, so the text is reformatted
    ''' before Check reads it.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        Call FormatInputDate(Me.tbD_PRED, True)
    End Sub

#End Region

#Region "tbD_ZA_TextChanged"
    Private Sub tbD_ZA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ZA.TextChanged
        Call FiltrInputDate(Me.tbD_ZA)
    End Sub

#End Region

#Region "tbD_ZA_LostFocus"
    Private Sub tbD_ZA_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ZA.LostFocus
        Call FormatInputDate(Me.tbD_ZA, True)
    End Sub

#End Region

#Region "tbNumberSpravki_KeyDown"
    ''' <summary>
    ''' Enter moves focus along a fixed chain: tbNumberSpravki, tbD_PRED, tbD_PRED_BANK. A second
    ''' chain runs tbNPP, tbN_UVED, cmbNumSchet, tbD_SPR, cmbDIRECTION, cmbKODOP, cmbVALP, tbSUMP,
    ''' tbD_ZA, tbN_ZA, cmbPS, cmbVALK. A third runs tbSUMK, tbKKURS, tbPrim. To change the order,
    ''' edit the handler of the field before the one that moves.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PRED.Focus()
        End If

    End Sub

#End Region

#Region "tbD_PRED_KeyDown"
    Private Sub tbD_PRED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PRED_BANK.Focus()
        End If

    End Sub

#End Region

#Region "tbNPP_KeyDown"
    Private Sub tbNPP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbN_UVED.Focus()
        End If

    End Sub

#End Region

#Region "tbN_UVED_LostFocus"
    ''' <summary>
    ''' Collapses any selection when the box loses focus; tbN_ZA does the same.
    ''' </summary>
    Private Sub tbN_UVED_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_UVED.LostFocus
        Me.tbN_UVED.SelectionLength = 0
    End Sub
#End Region

#Region "tbN_UVED_KeyDown"
    Private Sub tbN_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbNumSchet.Focus()
        End If
    End Sub

#End Region

#Region "cmbNumSchet_KeyDown"
    Private Sub cmbNumSchet_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNumSchet.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_SPR.Focus()
        End If

    End Sub

#End Region

#Region "tbD_SPR_GotFocus"
    ''' <summary>
    ''' Collapses the selection on entry, so typing inserts characters instead of replacing
    ''' highlighted text.
    ''' </summary>
    Private Sub tbD_SPR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.GotFocus
        Me.tbD_SPR.SelectionLength = 0
    End Sub
#End Region

#Region "tbD_SPR_KeyDown"
    Private Sub tbD_SPR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbDIRECTION.Focus()
        End If
    End Sub

#End Region

#Region "cmbDIRECTION_KeyDown"
    Private Sub cmbDIRECTION_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbKODOP.Focus()
        End If

    End Sub

#End Region

#Region "cmbKODOP_KeyDown"
    Private Sub cmbKODOP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbVALP.Focus()
        End If

    End Sub

#End Region

#Region "cmbVALP_KeyDown"
    Private Sub cmbVALP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbSUMP.Focus()
        End If

    End Sub

#End Region

#Region "tbSUMP_KeyDown"
    Private Sub tbSUMP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_ZA.Focus()
        End If

    End Sub

#End Region

#Region "tbN_ZA_LostFocus"
    Private Sub tbN_ZA_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_ZA.LostFocus
        Me.tbN_ZA.SelectionLength = 0
    End Sub
#End Region

#Region "tbN_ZA_KeyDown"
    Private Sub tbN_ZA_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_ZA.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbPS.Focus()
        End If

    End Sub


#End Region

#Region "cmbPS_KeyDown"
    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbVALK.Focus()
        End If

    End Sub

#End Region

#Region "tbSUMK_KeyDown"
    Private Sub tbSUMK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbKKURS.Focus()
        End If

    End Sub

#End Region

#Region "tbKKURS_KeyDown"
    Private Sub tbKKURS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKKURS.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbPrim.Focus()
        End If

    End Sub

#End Region

#Region "tbD_ZA_KeyDown"
    Private Sub tbD_ZA_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ZA.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbN_ZA.Focus()
        End If

    End Sub

#End Region

#Region "ControlKeyPress"
    ''' <summary>
    ''' Enter is already used by the KeyDown handlers for navigation, so the carriage-return
    ''' character that follows is marked handled and goes no further. The form and the combo boxes
    ''' listed below each do this.
    ''' </summary>
    Private Sub FrmSPR_VAL_OPRD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True
    End Sub

    Private Sub cmbNumSchet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumSchet.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True

    End Sub

    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True

    End Sub

    Private Sub cmbKODOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODOP.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True

    End Sub


    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True

    End Sub

    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then e.Handled = True

    End Sub

#End Region

End Class
