' Validates the currency-operation certificate form before it is saved, and returns True only when
' every rule passes. Check runs one fixed sequence of rules over the form's text boxes and combo
' boxes: the certificate number and dates, the payment sign and account fields, the document and
' operation data, the operation code, correction data, amounts and currencies, contract references
' and authorized signers. A rule either blocks with a beep and message box, or asks through
' Message.Question and goes on only when the user answers Yes. On a refusal the code usually
' selects the tab that holds the field, focuses that control and exits with the False set at the
' start. Dates are compared after passing through FormatDateForEqual, and several rules depend on
' earlier rules having already rejected empty or non-numeric fields.
Imports BCCAS

Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller should treat False as a reason not to save. The function stops at the first rule
    ''' that fails, so the user fixes one problem per attempt. Order matters: rules that take
    ''' Substring(0, 1) of cmbDIRECTION, or CDbl of the two amounts, come after the checks that rule
    ''' out empty or non-numeric text in those fields.
    ''' </summary>
    Private Function Check() As Boolean
        ' Default result. Every Exit Function below returns this False, and only the last
        ' assignment, after all rules, sets True.
        Check = False


        ' The certificate number is mandatory and must read as a positive integer.
        If Len(Trim(tbNumberSpravki.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер справки о валютных операциях.", MsgBoxStyle.Exclamation, Text)
            tbNumberSpravki.Focus()
            Exit Function
        Else

            Try

                ' CInt sends '0' or '-3' to the <= 0 branch. Text such as 'abc', or a number
                ' beyond Integer range, throws and lands in the Catch, which shows the same
                ' message.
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

        ' The certificate date is mandatory because most later date rules compare against it.
        If tbD_PRED.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        End If

        'Дата справки
        If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            ' Reached when the certificate date is later than gBaseDate. FormatDateForEqual
            ' results are compared with > and <, so they must sort in date order.
            Beep()
            MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        End If
        '
        If FormatDateForEqual(tbD_PRED.Text.Trim) < "20040615" Then
            ' This lower bound compares the converted date with a literal written as year, month
            ' and day digits. That only works if FormatDateForEqual returns the same eight-digit
            ' form.
            Beep()
            MsgBox("Дата справки меньше 15.06.2004 .", MsgBoxStyle.Exclamation, Text)
            tbD_PRED.Focus()
            Exit Function
        End If

        ' Дата представления справки в Банк
        If tbD_PRED_BANK.Text.Trim.Length > 0 Then
            ' The bank-submission date is optional. When given, it must not be after gBaseDate,
            ' not before the certificate date and not before a fixed cutoff.
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            '
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                ' Fires when the submission date comes before the certificate date. For example, a
                ' certificate dated one day after its submission is rejected.
                Beep()
                MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If

            ' The cutoff literal also goes through FormatDateForEqual, so both sides of the
            ' comparison share one format.
            If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < FormatDateForEqual("01.10.2012") Then

                Beep()
                MsgBox("Дата представления в Банк СВО по форме Инструкции № 138-И не может быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function

            End If
        End If

        ' Дата принятия справки
        If tbD_ACCEPT.Text.Trim.Length > 0 Then
            ' When the acceptance date is filled, it is checked against the system clock
            ' (Date.Now), not gBaseDate. It must then come no earlier than the submission date and
            ' the certificate date.
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия справки превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
            '******************************
            If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                ' An acceptance date needs a submission date, so this rule runs before the
                ' comparison with that date.
                Beep()
                MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED_BANK.Focus()
                Exit Function
            End If
            '******************************
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(tbD_PRED_BANK.Text.Trim) Then
                Beep()
                MsgBox("Дата принятия справки меньше Даты представления справки в Банк.", MsgBoxStyle.Exclamation, Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
            '
            If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата принятия справки меньше Даты справки.", MsgBoxStyle.Exclamation, Text)
                tbD_ACCEPT.Focus()
                Exit Function
            End If
        End If


        ' Признак платежа
        If cmbDIRECTION.Text.Trim.Length = 0 Then
            ' The payment sign is mandatory. Later rules read its first character with
            ' Substring(0, 1), which would throw on empty text, so this check must stay ahead of
            ' them.
            Beep()
            MsgBox("Отсутствует Признак платежа.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbDIRECTION.Focus()
            Exit Function
        End If

        '**************************
        ' Номер счета/код страны

        If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "2" And cmbNumSchet.Text.Trim.Length = 0 And
            cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
            ' Soft rule: for sign 2 with neither an account number nor a non-resident bank country
            ' code, the user may confirm and continue. Any answer other than Yes aborts and
            ' focuses the account field.
            If Message.Question("Для Признака платежа 2 необходимо указать Номер счёта или Код страны банка-нерезидента.",
                                "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbNumSchet.Focus()
                Exit Function
            End If
        End If

        ' An account number is allowed only when the sign starts with 1 or 2. For example, a sign
        ' starting with 7 together with a filled account is rejected.
        If cmbDIRECTION.Text.Trim.Substring(0, 1) <> "1" And
           cmbDIRECTION.Text.Trim.Substring(0, 1) <> "2" And
           cmbNumSchet.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Номер счёта может быть указан только для признаков платежа 1 или 2.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbNumSchet.Focus()
            Exit Function
        End If

        ' The account number and the country code may not both be filled.
        If cmbNumSchet.Text.Trim.Length > 0 And cmbKODS_IN_BANK.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Одновременное заполнение Номера счёта и Кода страны банка-нерезидента недопустимо.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbNumSchet.Focus()
            Exit Function
        End If
        '******************************

        ' Номер п/п
        If tbNPP.Text.Trim.Length > 0 Then
            ' The payment order number is mandatory. Like the certificate number, it must be a
            ' positive integer, and non-numeric text ends up in the Catch.
            Try

                If CInt(tbNPP.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbNPP.Focus()
                    Exit Function
                End If

            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbNPP.Focus()
                Exit Function
            End Try
        Else
            Beep()
            MsgBox("Отсутствует номер п/п.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbNPP.Focus()
            Exit Function
        End If

        ' Номер расчётного или иного документа
        If tbN_UVED.Text.Trim.Length = 0 Then
            ' The settlement document number and its date are both mandatory. The date is needed
            ' for the sign-1 and other-bank comparisons that follow.
            Beep()
            MsgBox("Отсутствует Номер расчётного или иного документа.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbN_UVED.Focus()
            Exit Function
        End If

        ' Дата расчётного или иного документа
        If tbD_UVED.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата расчётного или иного документа.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_UVED.Focus()
            Exit Function
        End If

        '*************************************************
        If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "1" Then
            ' Only for sign 1: the settlement document date may not be after the certificate date
            ' or after today.
            If FormatDateForEqual(tbD_UVED.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата расчётного или иного документа при зачислении превышает Дату заполнения справки.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_UVED.Focus()
                Exit Function
            End If
            '
            If FormatDateForEqual(tbD_UVED.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата расчётного или иного документа при зачислении превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_UVED.Focus()
                Exit Function
            End If
        End If

        ' Дата принятия СВО другим банком
        If tbD_SPR_DR_BANK.Text.Trim.Length > 0 Then
            ' When the other-bank acceptance date is present, it may not be in the future and may
            ' not be earlier than the settlement document date.
            If FormatDateForEqual(tbD_SPR_DR_BANK.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия СВО другим банком превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_SPR_DR_BANK.Focus()
                Exit Function
            End If

            If tbD_SPR_DR_BANK.Text.Trim.Length > 0 And tbD_UVED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_SPR_DR_BANK.Text.Trim) < FormatDateForEqual(tbD_UVED.Text.Trim) Then
                    Beep()
                    MsgBox("Дата принятия СВО другим банком не может быть меньше Даты расчётного или иного документа.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_SPR_DR_BANK.Focus()
                    Exit Function
                End If
            End If

        End If

        ' Дата принятия СВО другим банком
        'Дата принятия СВО другим банком. Признак платежа 8 или 9, Дата приема СВО другим банком отсутствует 
        If tbD_SPR_DR_BANK.Enabled AndAlso tbD_SPR_DR_BANK.Text.Trim.Length = 0 AndAlso (cmbDIRECTION.Text.Trim.Substring(0, 1) = "8" Or
           cmbDIRECTION.Text.Trim.Substring(0, 1) = "9") Then

            ' A warning only when this field is enabled, empty and the sign starts with 8 or 9.
            ' The sign digit is put into the message text.
            If Message.Question("Не заполнена Дата принятия СВО другим банком при указанном Признаке платежа " & cmbDIRECTION.Text.Trim.Substring(0, 1) & ".", "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_SPR_DR_BANK.Focus()
                Exit Function
            End If

        End If

        ' Дата сделки
        If tbD_SPR.Text.Trim.Length = 0 Then
            ' The operation date is mandatory. For sign 1 without the correction flag, it also may
            ' not be after the certificate date or after today.
            Beep()
            MsgBox("Отсутствует Дата операции.", MsgBoxStyle.Exclamation, Text)
            tbD_SPR.Focus()
            Exit Function
        End If

        If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "1" And Not chkKOR.Checked Then

            If FormatDateForEqual(tbD_SPR.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата операции при зачислении превышает Дату заполнения справки.", MsgBoxStyle.Exclamation, Text)
                tbD_SPR.Focus()
                Exit Function
            End If

            If FormatDateForEqual(tbD_SPR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата операции превышает текущую дату.", MsgBoxStyle.Exclamation, Text)
                tbD_SPR.Focus()
                Exit Function
            End If

        End If

        ' Код вида валютной операции
        If cmbKODOP.Text.Trim.Length = 0 Then
            ' The operation code is mandatory before it is looked up below.
            Beep()
            MsgBox("Отсутствует код вида валютной операции.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbKODOP.Focus()
            Exit Function
        End If

        ' проверим на наличие кода в справочнике
        If cmbKODOP.Text.Trim.Length > 0 AndAlso cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
            ' FindStringExact returns a negative index when the typed code matches none of the
            ' combo's list items. The user is warned, not blocked.
            Dim mess = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов."


            ' The message wording depends on one character of cmbPS. That character is read only
            ' when the text is exactly 22 characters long, so Substring(19, 1) stays in range. Any
            ' other length keeps the default message.
            If cmbPS.Text.Length = 22 Then

                ' Characters 1 to 4 and 9 choose the contracts wording, 5 and 6 choose the
                ' credit-agreements wording, and anything else keeps the default.
                Select Case cmbPS.Text.Substring(19, 1)

                    Case "1", "2", "3", "4", "9"
                        mess = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов или" & vbCrLf &
                               "для указанного кода вида валютной операции снят признак использования в Справках по ПС (контракты)."
                    Case "5", "6"

                        mess = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов или" & vbCrLf &
                               "для указанного кода вида валютной операции снят признак использования в Справках по ПС (кредитные договоры)."


                    Case Else
                        mess = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов."

                End Select

            End If

            ' Not ... = Yes aborts on any answer other than Yes, just like the <> Yes form used
            ' elsewhere.
            If Not Message.Question(mess, "Продолжить выполнение операции?", Text, True) = Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbKODOP.Focus()
                Exit Function
            End If
        End If

        '
        '********************************
        If Read_RESIDENTS_REKV_by_ID(_resident_id, "PR_REZ").ToString = "R" AndAlso
            CheckDIR_AND_KODOP(Mid(cmbDIRECTION.Text.Trim, 1, 1), cmbKODOP.Text.Trim, True) = False Then

            ' Reached when the resident's PR_REZ attribute reads 'R' and CheckDIR_AND_KODOP
            ' rejects the pairing of the sign's first character with the operation code. The user
            ' can still override it.
            If Not Message.Question("Недопустимое сочетание Признака платежа и Кода вида валютной операции.",
                                                   "Продолжить выполнение операции?", Text, True) = Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbKODOP.Focus()
                Exit Function
            End If

        End If
        '******************************

        If chkKOR.Checked And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
            ' With the correction flag set, a missing correction-basis date is only a warning.
            If Message.Question("Отсутствует Дата документа-основания корректировки ВО.", "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If

        If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа-основания корректировки ВО больше текущей даты.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_IZM_FOR_KOR.Focus()
            Exit Function
        End If

        ' A correction-basis date earlier than the operation date is a warning, and it is tested
        ' only when both dates are filled.
        If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_SPR.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) < FormatDateForEqual(tbD_SPR.Text.Trim) Then
                If Message.Question("Дата документа-основания корректировки меньше Даты операции.", "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_IZM_FOR_KOR.Focus()
                    Exit Function
                End If
            End If
        End If

        ' The correction serial number may be empty here, but if typed it must be a positive
        ' integer. These messages use Message.Information and do not switch tabs.
        If tbN_KOR.Text.Trim.Length > 0 Then
            Try
                If CInt(tbN_KOR.Text.Trim) <= 0 Then
                    Message.Information("Некорректное значение порядкового номера корректировки.", "", Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Message.Information("Некорректное значение порядкового номера корректировки.", "", Text)
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If

        ' For a new certificate (_spr_id = 0), or for an edit, with the correction flag set, a
        ' serial number becomes mandatory once the reference date reaches a fixed cutoff. The
        ' reference date is the bank-submission date when that is filled, otherwise the
        ' certificate date. For example, with no submission date, a certificate date on or after
        ' the cutoff and no number, the check stops here.
        If (((_userOperation = Action.Insert And _spr_id = 0) Or _userOperation = Action.Edit) And chkKOR.Checked) Then
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) >= FormatDateForEqual("28.12.2015") And
                   tbN_KOR.Text.Trim.Length = 0 Then

                    Message.Information("Для справки с признаком корректировки и датой представления справки в банк, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Else
                If tbD_PRED.Text.Trim.Length > 0 Then
                    If FormatDateForEqual(tbD_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") And
                       tbN_KOR.Text.Trim.Length = 0 Then

                        Message.Information("Для справки с признаком корректировки и датой справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Text)
                        tbN_KOR.Focus()
                        Exit Function
                    End If
                End If

            End If
        End If
        ' On an edit, a serial number that differs from prevN_KOR needs confirmation. The message
        ' says the new number will be applied to every operation in this certificate.
        If _userOperation = Action.Edit AndAlso chkKOR.Checked AndAlso prevN_KOR.Trim <> tbN_KOR.Text.Trim Then
            If Message.Question("Внимание!" & vbCrLf &
                                "Был изменён порядковый номер корректировки " & Chr(34) & prevN_KOR & Chr(34) & ". Указанный порядковый номер корректировки будет изменён у всех валютных операций, входящих в данную справку.",
                                "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                tbN_KOR.Focus()
                Exit Function
            End If
        End If


        ' Код валюты операции
        If cmbVALP.Text.Trim.Length = 0 Then
            ' The operation currency is mandatory. A difference from the account currency in
            ' tbKodValwSchet is only a warning.
            Beep()
            MsgBox("Отсутствует код валюты операции.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If

        If tbKodValwSchet.Text.Trim.Length > 0 And cmbVALP.Text.Trim.Length > 0 Then
            If Not tbKodValwSchet.Text.Trim = cmbVALP.Text.Trim Then
                If Message.Question("Код валюты операции не соответствует Коду валюты счёта.",
                                    "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    cmbVALP.Focus()
                    Exit Function
                End If
            End If
        End If

        ' Сумма операции в валюте операции
        If tbSUMP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма операции.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        Else
            Try

                ' tbSUMP.Text is compared with 0 by converting the string at run time. For
                ' example, '0' or '-5' reaches the <= 0 branch, while text that cannot be read as
                ' a number throws and is caught with the same message.
                If tbSUMP.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End Try
        End If

        ' Код валюты цены контракта 
        If cmbVALK.Text.Trim.Length = 0 Then
            ' The contract-price currency and amount are mandatory. The amount goes through the
            ' same positive-number test as the operation amount.
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbVALK.Focus()
            Exit Function
        End If

        ' Сумма в валюте цены контракта 
        If tbSUMK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма в валюте цены контракта (кредитного договора).", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbSUMK.Focus()
            Exit Function
        Else
            Try

                If tbSUMK.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbSUMK.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMK.Focus()
                Exit Function
            End Try
        End If

        ' Проверки "Сумма операции в валюте операции" и "Сумма в валюте цены контракта" на соответствие значения суммы и кода валюты
        ' 30.03.2011

        If (CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim <> cmbVALP.Text.Trim) AndAlso Not CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then
            ' Reached when both amounts are equal, the currency codes differ and CheckKLIR_VAL
            ' does not accept the pair. Below 1 this is a warning, otherwise an error: '0.5' in
            ' both fields with different codes can be confirmed, while '100' in both is rejected.
            ' The amounts were already read as numbers by the checks above.
            If tbSUMP.Text.Trim < 1 Then
                If Message.Question("Одинаковые значения суммы в валюте цены контракта и в валюте операции при разных валютах.",
                                    "Продолжить выполнение операции?", Text, True) <> Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            Else
                Check = False
                Beep()
                MsgBox("Одинаковые значения суммы в валюте цены контракта и в валюте операции при разных валютах.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End If

        End If

        ' The opposite rule: the same currency code with different amounts, such as 100 and 99.5,
        ' is an error with no option to continue.
        If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim = cmbVALP.Text.Trim Then
            Check = False
            Beep()
            MsgBox("Разные значения суммы в валюте цены контракта и в валюте операции при одинаковых валютах.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        End If
        '
        ' обязательное заполнение даты ожидаемого срока исполнения обязательств нерезидентом по договору (контракту)

        If cmbPS.Text.Trim.Length > 0 And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "1" And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "7" And
           Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "8" Then

            ' The expected performance date is required when cmbPS is filled, the sign starts with
            ' neither 1, 7 nor 8, and the operation code is 11100, 21100, 23100 or 23110. All four
            ' cases act the same.
            Select Case cmbKODOP.Text.Trim
                Case "11100"
                    If tbD_OZHID.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует Ожидаемый срок исполнения нерезидентом обязательств по контракту.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbD_OZHID.Focus()
                        Exit Function
                    End If
                Case "21100"
                    If tbD_OZHID.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует Ожидаемый срок исполнения нерезидентом обязательств по контракту.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbD_OZHID.Focus()
                        Exit Function
                    End If
                Case "23100"
                    If tbD_OZHID.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует Ожидаемый срок исполнения нерезидентом обязательств по контракту.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbD_OZHID.Focus()
                        Exit Function
                    End If
                Case "23110"
                    If tbD_OZHID.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует Ожидаемый срок исполнения нерезидентом обязательств по контракту.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbD_OZHID.Focus()
                        Exit Function
                    End If
            End Select
        End If

        ' может не быть заполнено
        If Not (cmbPS.Text.Trim.Length > 0 And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "1" And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "7" And
           Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "8" And (cmbKODOP.Text.Trim = "11100" Or cmbKODOP.Text.Trim = "21100" Or
           cmbKODOP.Text.Trim = "23100" Or cmbKODOP.Text.Trim = "23110")) And tbD_OZHID.Text.Trim.Length > 0 Then

            ' This is the negation of the same condition, so an expected date entered in any other
            ' situation is rejected. Together with the block above, the field is filled exactly
            ' when that condition holds. For example, sign 1 with an expected date fails here.
            Beep()
            MsgBox("Ожидаемый срок указывается только для ВО по УК с признаком платежа 2, 9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_OZHID.Focus()
            Exit Function
        End If

        If tbD_OZHID.Text.Trim.Length > 0 And tbD_SPR.Text.Trim.Length > 0 Then

            ' The expected date may not come before the operation date.
            If FormatDateForEqual(tbD_OZHID.Text.Trim) < FormatDateForEqual(tbD_SPR.Text.Trim) Then
                Beep()
                MsgBox("Ожидаемый срок раньше Даты операции.", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        If tbD_OZHID.Text.Trim.Length > 0 And cmbPS.Text.Trim.Length > 0 Then
            Dim D_END As String = ""
            ' Check_DATE_and_D_END returns False when the date goes past the contract's end of
            ' obligations. The message appends whatever D_END holds after the call, and it starts
            ' empty each time.
            If Not Check_DATE_and_D_END(D_END, tbD_OZHID.Text.Trim) Then   ' Проверка на дату контракта
                Beep()
                MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & D_END & ".", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If
        ' Срок возврата аванса 
        If tbD_AVANS.Enabled AndAlso tbD_AVANS.Text.Trim.Length > 0 Then

            ' When the advance-return date is enabled and filled, an expected date must also be
            ' present.
            If tbD_OZHID.Text.Trim.Length = 0 Then
                Message.Information("Не указан ожидаемый срок при указании срока возврата аванса.", "", Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        If tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length > 0 AndAlso
            FormatDateForEqual(tbD_AVANS.Text.Trim) < FormatDateForEqual(tbD_OZHID.Text.Trim) Then
            ' Here the advance-return date is earlier than the expected date. This test runs
            ' whether or not tbD_AVANS is enabled.
            Message.Information("Ожидаемый срок превышает срок возврата аванса.", "", Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_OZHID.Focus()
            Exit Function
        End If

        If tbD_AVANS.Text.Trim.Length > 0 And cmbPS.Text.Trim.Length > 0 Then
            Dim D_END As String = ""

            ' Applies to the advance-return date the same contract end-date test used for the
            ' expected date.
            If Not Check_DATE_and_D_END(D_END, tbD_AVANS.Text.Trim) Then   ' Проверка на дату контракта
                Beep()
                MsgBox("Срок возврата аванса превышает дату завершения исполнения обязательств " & D_END & ".", MsgBoxStyle.Exclamation, Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_AVANS.Focus()
                Exit Function
            End If
        End If

        'Предупреждение о незаполнении реквизита "Номер и дата договора (контракта)" или реквизита "Примечание" - для справок без ПС. Контроль только при сохранении.
        If cmbPS.Text.Trim.Length = 0 And tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length = 0 And tbPrim.Text.Trim.Length = 0 Then
            ' With no cmbPS, no contract number or date and an empty note, the user gets a warning
            ' they can confirm. Declining moves focus to cmbPS.
            If Not Message.Question("Внимание!" & vbCrLf &
                                    "Не указан Номер УК или Номер и дата договора (контракта) или не заполнено поле Примечание.",
                                    "Продолжить выполнение операции?", Text, True) = Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbPS.Focus()
                Exit Function
            End If

        End If

        ' cmbPS excludes the contract number and contract date, so filling either of them together
        ' with cmbPS is an error.
        If cmbPS.Text.Trim.Length > 0 And (tbN_DOG.Text.Trim.Length > 0 Or tbD_DOG.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Необходимо указать либо Номер УК, либо Номер и дату договора (контракта).", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbPS.Focus()
            Exit Function
        End If

        If (tbN_DOG.Text.Trim.Length > 0 Or tbD_DOG.Text.Trim.Length > 0) And cmbPS.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Необходимо указать либо Номер УК, либо Номер и дату договора (контракта).", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbPS.Focus()
            Exit Function
        End If

        ' The contract number and contract date must be given together. Per its message, a
        ' contract with no number takes a placeholder value.
        If tbN_DOG.Text.Trim.Length > 0 And tbD_DOG.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата договора (контракта).", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_DOG.Focus()
            Exit Function
        End If

        If tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Номер договора (контракта). При отсутствии номера указывается БН.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbN_DOG.Focus()
            Exit Function
        End If

        ' Признак представления документов
        If cmbPS.Text.Trim.Length > 0 Then
            ' With cmbPS filled, the documents sign must be non-empty and must not start with 1 or
            ' 5. The length test uses untrimmed text, and AndAlso stops Substring(0, 1) from
            ' running on empty text.
            If cmbPR_PRED_DOC.Text.Length = 0 Or
                  (cmbPR_PRED_DOC.Text.Length > 0 AndAlso (cmbPR_PRED_DOC.Text.Substring(0, 1) = "1" Or cmbPR_PRED_DOC.Text.Substring(0, 1) = "5")) Then
                Message.Information("В признаке представления документов необходимо указать одно из следующих значений: 2, 3, 4.", Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbPR_PRED_DOC.Focus()
                Exit Function
            End If
        End If

        If cmbPS.Text.Trim.Length = 0 AndAlso cmbPR_PRED_DOC.Text.Length = 0 Then
            ' Without cmbPS, an empty documents sign is a warning. This one aborts only when the
            ' answer is No.
            If Message.Question("Не указан признак представления документов.", "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbPR_PRED_DOC.Focus()
                Exit Function
            End If

        End If


        ' Уполномоченные лица клиента
        ' Ф.И.О. Уполномоченного лица клиента с правом первой подписи
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            ' For each client signer, a position without a full name is an error, while a name
            ' without a position passes.
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomR1.Focus()
            Exit Function
        End If

        ' Ф.И.О. Уполномоченного лица клиента с правом второй подписи
        If cmbFIOUpolnomR2.Text.Trim.Length = 0 And tbDOLUpolnomR2.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomR2.Focus()
            Exit Function
        End If

        ' Должность Ф.И.О. Уполномоченного лица Банка
        If cmbFIOUpolnomB.Text.Trim.Length > 0 And tbDOLUpolnomB.Text.Trim.Length = 0 Then
            ' For the bank's authorized person the pairing is checked both ways: a name needs a
            ' position, and a position needs a name.
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            tbDOLUpolnomB.Focus()
            Exit Function
        End If

        ' Ф.И.О. Уполномоченного лица Банка
        If cmbFIOUpolnomB.Text.Trim.Length = 0 And tbDOLUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If

        ' Reached only after every rule has passed or been confirmed by the user.
        Check = True
    End Function

End Class
