' Checks the fields of a currency-operations certificate form and decides whether saving may go
' on. The checks run in a fixed order and stop at the first one that fails. On a failure the code
' beeps or shows a message, brings forward the tab that holds the field, focuses that field and
' returns False. Some rules only ask a question through BCCAS.Message.Question, and answering Yes
' lets the checks continue. Date checks pass every value through FormatDateForEqual, and the
' deeper rules use form state (_userOperation, _spr_id, prevN_KOR, _resident_id) and the helpers
' CheckDIR_AND_KODOP, CheckKLIR_VAL and Check_DATE_and_D_END.
Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    'проверка правильности заполнения справки
    Private Function Check() As Boolean
        ' The result starts as False, so every Exit Function below returns False. Only the last
        ' line sets True. Later checks rely on earlier ones having passed, so reordering blocks
        ' can expose unchecked or empty values.
        Check = False
        With tbNumberSpravki
            ' An empty or all-space certificate number stops the check before CInt is attempted.
            If Len(Trim(.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует номер справки о валютных операциях.", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                Exit Function
            End If
            Try
                ' CInt throws on non-numeric text or a value outside the Int32 range, and the
                ' Catch gives the same message. Parsable values such as "0" or "-5" fail through
                ' the explicit test instead.
                If CInt(.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера справки.", MsgBoxStyle.Exclamation, Me.Text)
                    .Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера справки", MsgBoxStyle.Exclamation, Me.Text)
                .Focus()
                Exit Function
            End Try
        End With
        ' The certificate date is required because the bank-submission, acceptance, document and
        ' operation date rules below all compare against it.
        If tbD_PRED.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Некорректное значение даты.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED.Focus()
            Exit Function
        Else
            ' Both sides go through FormatDateForEqual. gBaseDate is first formatted as
            ' dd.MM.yyyy, so it enters in the same shape as the typed text.
            If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED.Focus()
                Exit Function
            End If

            ' The formatted date is compared as a string with an eight-digit literal. The check
            ' therefore depends on FormatDateForEqual returning text in the same year-month-day
            ' digit form, so that string order matches date order.
            If FormatDateForEqual(tbD_PRED.Text.Trim) < "20040615" Then
                Beep()
                MsgBox("Дата справки меньше 15.06.2004 .", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED.Focus()
                Exit Function
            End If

            ' The bank-submission date is optional. When present it must not be after gBaseDate,
            ' not be earlier than the certificate date, and not be earlier than the cutoff
            ' literal. For example, a certificate date of 10.03 with a bank date of 09.03 fails at
            ' the second test.
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                    Beep()
                    MsgBox("Дата заполнения справки превышает дату представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) < FormatDateForEqual("01.10.2012") Then
                    Beep()
                    MsgBox("Дата представления в Банк СВО по форме Инструкции № 138-И не может быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
            End If
            ' The acceptance date is checked against Date.Now rather than gBaseDate. It may be
            ' filled only when a bank-submission date exists, and it must not be earlier than
            ' either the bank-submission date or the certificate date.
            If tbD_ACCEPT.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_ACCEPT.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата принятия справки превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_ACCEPT.Focus()
                    Exit Function
                End If
                If tbD_PRED_BANK.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Дата принятия справки заполняется в том случае, если заполнена Дата представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_BANK.Focus()
                    Exit Function
                End If
                If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(tbD_PRED_BANK.Text.Trim) Then
                    Beep()
                    MsgBox("Дата принятия справки меньше Даты представления справки в Банк.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_ACCEPT.Focus()
                    Exit Function
                End If
                If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(tbD_PRED.Text.Trim) Then
                    Beep()
                    MsgBox("Дата принятия справки меньше Даты справки.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_ACCEPT.Focus()
                    Exit Function
                End If
            End If
        End If
        ' An empty direction stops here. The whole Else branch and every later Substring(0, 1)
        ' call on cmbDIRECTION run only with non-empty text, so they cannot throw on an empty
        ' string.
        If cmbDIRECTION.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Признак платежа.", MsgBoxStyle.Exclamation, Me.Text)
            ' The tab is switched before Focus so that the page holding the control is shown when
            ' focus is requested.
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbDIRECTION.Focus()
            Exit Function
        Else
            ' Direction code 2 with neither an account number nor a bank country code is only a
            ' warning. Answering Yes continues with the account left empty.
            If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "2" And cmbNumSchet.Text.Trim.Length = 0 And cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
                If BCCAS.Message.Question("Для Признака платежа 2 необходимо указать Номер счёта или Код страны банка-нерезидента.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    cmbNumSchet.Focus()
                    Exit Function
                End If
            End If
            'проверка Номер счёта
            If cmbDIRECTION.Text.Trim.Substring(0, 1) <> "1" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "2" And cmbNumSchet.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Номер счёта может быть указан только для признаков платежа 1 или 2.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbNumSchet.Focus()
                Exit Function
            End If
            ' The account number and the country code are mutually exclusive. Together with the
            ' warning above, direction 2 ends up with at most one of them.
            If cmbNumSchet.Text.Trim.Length > 0 And cmbKODS_IN_BANK.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Одновременное заполнение Номера счёта и Кода страны банка-нерезидента недопустимо.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbNumSchet.Focus()
                Exit Function
            End If
        End If

        ' The payment-order number is required, and it must parse as an Int32 greater than zero.
        ' The empty case is handled in the Else branch, and parse errors are caught like the
        ' certificate number's.
        If tbNPP.Text.Trim.Length > 0 Then
            Try
                If CInt(tbNPP.Text.Trim) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbNPP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение номера п/п", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbNPP.Focus()
                Exit Function
            End Try
        Else
            Beep()
            MsgBox("Отсутствует номер п/п.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbNPP.Focus()
            Exit Function
        End If
        ' The settlement document number and date are both required regardless of direction.
        If tbN_UVED.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Номер расчётного или иного документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbN_UVED.Focus()
            Exit Function
        End If
        If tbD_UVED.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата расчётного или иного документа.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_UVED.Focus()
            Exit Function
        End If
        ' Only for direction 1 is the document date limited: it must not be later than the
        ' certificate date or later than the current date.
        If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "1" Then
            'дата расчётного или иного документа при зачислении должна быть меньше Даты заполнения справки
            If FormatDateForEqual(tbD_UVED.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата расчётного или иного документа при зачислении превышает Дату заполнения справки.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_UVED.Focus()
                Exit Function
            End If
            'дата расчётного или иного документа при зачислении должна быть меньше текущей даты
            If FormatDateForEqual(tbD_UVED.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата расчётного или иного документа при зачислении превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_UVED.Focus()
                Exit Function
            End If
        End If

        'проверка Дата принятия СВО другим банком
        If tbD_SPR_DR_BANK.Text.Trim.Length > 0 Then

            ' The other-bank acceptance date is optional. When given, it must not be after today
            ' or earlier than the document date, which is already known to be filled.
            If FormatDateForEqual(tbD_SPR_DR_BANK.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия СВО другим банком превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_SPR_DR_BANK.Focus()
                Exit Function
            End If

            If tbD_SPR_DR_BANK.Text.Trim.Length > 0 And tbD_UVED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_SPR_DR_BANK.Text.Trim) < FormatDateForEqual(tbD_UVED.Text.Trim) Then
                    Beep()
                    MsgBox("Дата принятия СВО другим банком не может быть меньше Даты расчётного или иного документа.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_SPR_DR_BANK.Focus()
                    Exit Function
                End If
            End If
        End If
        ' AndAlso stops evaluation early, so the direction prefix is read only for an enabled,
        ' empty field. For directions 8 or 9 an empty field asks for confirmation instead of
        ' failing.
        If tbD_SPR_DR_BANK.Enabled AndAlso tbD_SPR_DR_BANK.Text.Trim.Length = 0 AndAlso (cmbDIRECTION.Text.Trim.Substring(0, 1) = "8" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "9") Then
            If BCCAS.Message.Question("Не заполнена Дата принятия СВО другим банком при указанном Признаке платежа " & cmbDIRECTION.Text.Trim.Substring(0, 1) & ".", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_SPR_DR_BANK.Focus()
                Exit Function
            End If
        End If
        ' The operation date is required for every direction.
        If tbD_SPR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата операции.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_SPR.Focus()
            Exit Function
        End If
        ' For direction 1, only when the correction box is unchecked, the operation date may not
        ' follow the certificate date or today. Correction certificates skip both limits.
        If Mid(cmbDIRECTION.Text.Trim, 1, 1) = "1" And chkKOR.Checked = False Then
            'дата операции при зачислении должна быть меньше Даты заполнения справки
            If FormatDateForEqual(tbD_SPR.Text.Trim) > FormatDateForEqual(tbD_PRED.Text.Trim) Then
                Beep()
                MsgBox("Дата операции при зачислении превышает Дату заполнения справки.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_SPR.Focus()
                Exit Function
            End If
            'дата операции при зачислении должна быть меньше текущей даты
            If FormatDateForEqual(tbD_SPR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата операции превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_SPR.Focus()
                Exit Function
            End If
        End If

        ' The operation code is required before the list-membership and direction-compatibility
        ' checks below.
        If cmbKODOP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код вида валютной операции.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbKODOP.Focus()
            Exit Function
        End If
        'Если введённый код вылютной операции отсутствует в списке вылютных операций
        '(в комбо-боксе), то спрашиваем пользователя, продолжать ли выполнение сохранения справки
        If cmbKODOP.Text.Trim.Length > 0 Then
            ' FindStringExact returns -1 when the typed code matches no list item exactly. This is
            ' a warning, so a code outside the list can still be saved after Yes.
            If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
                Dim varstr As String = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов."
                ' The warning wording depends on the 20th character (index 19) of a 22-character
                ' cmbPS value. For example, a "5" there selects the credit-agreement wording,
                ' while any other length keeps the default text.
                If cmbPS.Text.Length = 22 Then
                    Select Case cmbPS.Text.Substring(19, 1)
                        Case "1", "2", "3", "4", "9"
                            varstr = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов или" & vbNewLine & _
                            "для указанного кода вида валютной операции снят признак использования в Справках по ПС (контракты)."
                        Case "5", "6"
                            varstr = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов или" & vbNewLine & _
                            "для указанного кода вида валютной операции снят признак использования в Справках по ПС (кредитные договоры)."
                        Case Else
                            varstr = "Код вида валютной операции отсутствует в Перечне валютных и иных операций резидентов и нерезидентов."
                    End Select
                End If
                If BCCAS.Message.Question(varstr, "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    cmbKODOP.Focus()
                    Exit Function
                End If
            End If
        End If
        ' The direction-code compatibility question is asked only when
        ' VK.Read_RESIDENTS_REKV_by_ID returns "R" for the PR_REZ attribute of _resident_id.
        If VK.Read_RESIDENTS_REKV_by_ID(Me._resident_id, "PR_REZ").ToString = "R" Then
            If CheckDIR_AND_KODOP(Mid(cmbDIRECTION.Text.Trim, 1, 1), cmbKODOP.Text.Trim, True) = False Then
                If BCCAS.Message.Question("Недопустимое сочетание Признака платежа и Кода вида валютной операции.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    cmbKODOP.Focus()
                    Exit Function
                End If
            End If
        End If
        ' A correction certificate without the basis-document date only triggers a question.
        If chkKOR.Checked = True And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
            If BCCAS.Message.Question("Отсутствует Дата документа-основания корректировки ВО.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_IZM_FOR_KOR.Focus()
                Exit Function
            End If
        End If
        ' The correction basis date is compared with today whether or not the correction box is
        ' checked.
        If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата документа-основания корректировки ВО больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_IZM_FOR_KOR.Focus()
            Exit Function
        End If

        ' A basis date earlier than the operation date is allowed after confirmation. The test
        ' runs only when both fields are filled.
        If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_SPR.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) < FormatDateForEqual(tbD_SPR.Text.Trim) Then
                If BCCAS.Message.Question("Дата документа-основания корректировки меньше Даты операции.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_IZM_FOR_KOR.Focus()
                    Exit Function
                End If
            End If
        End If
        ' The correction number is optional, but if typed it must be a positive Int32. These
        ' failures use BCCAS.Message.Information rather than Beep and MsgBox, yet they still
        ' return False.
        If tbN_KOR.Text.Trim.Length > 0 Then
            Try
                If CInt(tbN_KOR.Text.Trim) <= 0 Then
                    BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                BCCAS.Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                tbN_KOR.Focus()
                Exit Function
            End Try
        End If
        ' In VB, And binds tighter than Or. The condition reads as ((Insert with _spr_id = 0) or
        ' Edit) and the correction box checked, so inserts with a non-zero _spr_id skip this rule.
        If (_userOperation = Action.Insert And _spr_id = 0 Or _userOperation = Action.Edit) And chkKOR.Checked = True Then
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                ' When a bank-submission date exists, it alone decides whether the cutoff applies,
                ' and the certificate date is ignored. For example, a bank date on or after the
                ' cutoff with an empty correction number is rejected.
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) >= FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Для справки с признаком корректировки и датой представления справки в банк, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            ElseIf tbD_PRED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") And tbN_KOR.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Для справки с признаком корректировки и датой справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                ElseIf tbD_AVANS.Text.Trim.Length > 0 And tbN_KOR.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Для справки с признаком корректировки и датой справки меньше даты вступления в силу указания Банка России № 3865-У, если заполнен cрок возврата аванса, следует указать порядковый номер корректировки.", "", Me.Text)
                    tbN_KOR.Focus()
                    Exit Function
                End If
            End If
        End If
        ' When editing a correction, a correction number that differs from prevN_KOR asks for
        ' confirmation. The message warns that the number will change for every operation in the
        ' certificate.
        If _userOperation = Action.Edit Then
            If chkKOR.Checked = True Then
                If prevN_KOR.Trim <> tbN_KOR.Text.Trim Then
                    If BCCAS.Message.Question("Внимание!" & vbNewLine & _
                                              "Был изменён порядковый номер корректировки """ & prevN_KOR & """. Указанный порядковый номер корректировки будет изменён у всех валютных операций, входящих в данную справку.", _
                                              "Продолжить выполнение операции?", Me.Text, True) <> DialogResult.Yes Then
                        tbN_KOR.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If
        ' The advance-return term rules apply only while tbD_AVANS is enabled. They use the same
        ' choice as above: the bank-submission date first, otherwise the certificate date.
        If tbD_AVANS.Enabled Then
            If tbD_PRED_BANK.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED_BANK.Text.Trim) >= FormatDateForEqual("28.12.2015") And tbD_AVANS.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Для авансовых валютных операций с датой представления справки в банк, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать срок возврата аванса.", "", Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_AVANS.Focus()
                    Exit Function
                End If
            ElseIf tbD_PRED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") And tbD_AVANS.Text.Trim.Length = 0 Then
                    BCCAS.Message.Information("Для авансовых валютных операций с датой справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать срок возврата аванса.", "", Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_AVANS.Focus()
                    Exit Function
                ElseIf tbD_AVANS.Text.Trim.Length = 0 And tbN_KOR.Text.Trim.Length > 0 Then
                    BCCAS.Message.Information("Для авансовых валютных операций с признаком корректировки и датой справки меньше даты вступления в силу указания Банка России № 3865-У, если заполнен порядковый номер корректировки, следует указать cрок возврата аванса.", "", Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbD_AVANS.Focus()
                    Exit Function
                End If
            End If
        End If
        ' With the field enabled, an advance-return term needs an expected term. The ElseIf does
        ' not test Enabled, so two filled dates are compared even when the field is disabled, and
        ' the expected term may not be later than the advance-return term.
        If tbD_AVANS.Enabled AndAlso tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Не указан ожидаемый срок при указании срока возврата аванса.", "", Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_OZHID.Focus()
            Exit Function
        ElseIf tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_AVANS.Text.Trim) < FormatDateForEqual(tbD_OZHID.Text.Trim) Then
                BCCAS.Message.Information("Ожидаемый срок превышает срок возврата аванса.", "", Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If
        ' The limit is checked only when a PS is selected. strDate starts empty and is shown in
        ' the message after the call, which is where Check_DATE_and_D_END is expected to supply
        ' the limit date.
        If tbD_AVANS.Text.Trim.Length > 0 And cmbPS.Text.Trim.Length > 0 Then
            Dim strDate As String = ""
            If Check_DATE_and_D_END(strDate, tbD_AVANS.Text.Trim) = False Then
                Beep()
                MsgBox("Срок возврата аванса превышает дату завершения исполнения обязательств " & strDate & ".", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_AVANS.Focus()
                Exit Function
            End If
        End If
        ' The operation currency is required before it is compared with the account currency and
        ' the contract currency.
        If cmbVALP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты операции.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbVALP.Focus()
            Exit Function
        End If
        'проверка: код валюты счёта должен совпадать с кодом валюты операции
        If tbKodValwSchet.Text.Trim.Length > 0 And cmbVALP.Text.Trim.Length > 0 Then
            If tbKodValwSchet.Text.Trim <> cmbVALP.Text.Trim Then
                If BCCAS.Message.Question("Код валюты операции не соответствует Коду валюты счёта.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    cmbVALP.Focus()
                    Exit Function
                End If
            End If
        End If
        If tbSUMP.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма операции.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbSUMP.Focus()
            Exit Function
        Else
            Try
                ' The text is converted to a number implicitly for the comparison. Non-numeric
                ' input throws and is caught, giving the same message as zero or a negative value.
                If tbSUMP.Text <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End Try
            ' The contract currency and contract sum are checked only inside this branch, after
            ' the operation sum has passed. The contract sum uses the same positive-number test.
            If cmbVALK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbVALK.Focus()
                Exit Function
            End If
            If tbSUMK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует сумма в валюте цены контракта (кредитного договора).", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMK.Focus()
                Exit Function
            Else
                Try
                    If tbSUMK.Text <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbSUMK.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                    tbSUMK.Focus()
                    Exit Function
                End Try
            End If
            ' Both sums have passed numeric checks, so CDbl is safe from bad text here. Equal sums
            ' in different currencies go ahead only if CheckKLIR_VAL returns True. Otherwise, a
            ' sum below 1 (for example 0.50) only asks, while 100 in both fields is rejected.
            If CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim <> cmbVALP.Text.Trim Then
                If CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) = False Then
                    If tbSUMP.Text.Trim < 1 Then
                        If BCCAS.Message.Question("Одинаковые значения суммы в валюте цены контракта и в валюте операции при разных валютах.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                            tbSUMP.Focus()
                            Exit Function
                        End If
                    Else
                        Check = False
                        Beep()
                        MsgBox("Одинаковые значения суммы в валюте цены контракта и в валюте операции при разных валютах.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbSUMP.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' With identical currency codes, any difference between the two sums is always
            ' rejected.
            If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim = cmbVALP.Text.Trim Then
                Check = False
                Beep()
                MsgBox("Разные значения суммы в валюте цены контракта и в валюте операции при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbSUMP.Focus()
                Exit Function
            End If
        End If
        'проверка поля "Ожидаемый срок исполнения нер. обязательств"
        If cmbPS.Text.Trim.Length > 0 And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "1" And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "7" And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "8" Then
            ' An expected term is required when a PS is given, the direction does not start with
            ' 1, 7 or 8, and the code is 11100, 21100, 23100 or 23110.
            Select Case cmbKODOP.Text.Trim
                Case "11100", "21100", "23100", "23110"
                    If tbD_OZHID.Text.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Отсутствует Ожидаемый срок исполнения нерезидентом обязательств по контракту.", MsgBoxStyle.Exclamation, Me.Text)
                        TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                        tbD_OZHID.Focus()
                        Exit Function
                    End If
            End Select
        End If
        ' This condition is the negation of the one above. Together the two blocks make the
        ' expected term required exactly when those conditions hold and forbidden otherwise. For
        ' example, direction 1 with a filled expected term is rejected here.
        If Not (cmbPS.Text.Trim.Length > 0 And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "1" And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "7" And
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "8" And
            (cmbKODOP.Text.Trim = "11100" Or
             cmbKODOP.Text.Trim = "21100" Or
             cmbKODOP.Text.Trim = "23100" Or
             cmbKODOP.Text.Trim = "23110")) Then
            'ОЖИДАЕМЫЙ СРОК -->
            If tbD_OZHID.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Ожидаемый срок указывается только для ВО по ПС с признаком платежа " &
                       "2, 9 или 0 и кодом вида ВО 11100, 21100, 23100 или 23110.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If
        ' When both dates are present, the expected term may not be earlier than the operation
        ' date.
        If tbD_OZHID.Text.Trim.Length > 0 And tbD_SPR.Text.Trim.Length > 0 Then      'Ожидаемый срок исполнения нерезидентами обязательств по контракту
            If FormatDateForEqual(tbD_OZHID.Text.Trim) < FormatDateForEqual(tbD_SPR.Text.Trim) Then
                Beep()
                MsgBox("Ожидаемый срок раньше Даты операции.", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If
        ' As with the advance-return term, the expected term is checked against
        ' Check_DATE_and_D_END only when a PS is selected.
        If tbD_OZHID.Text.Trim.Length > 0 And cmbPS.Text.Trim.Length > 0 Then
            Dim strDate As String = ""
            If Check_DATE_and_D_END(strDate, tbD_OZHID.Text.Trim) = False Then
                Beep()
                MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & strDate & ".", MsgBoxStyle.Exclamation, Me.Text)
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                tbD_OZHID.Focus()
                Exit Function
            End If
        End If

        ' If no PS, contract number, contract date or note is given, the user is only asked to
        ' confirm.
        If cmbPS.Text.Trim.Length = 0 And tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length = 0 And tbPrim.Text.Trim.Length = 0 Then
            If BCCAS.Message.Question("Внимание!" & vbNewLine & "Не указан Номер ПС или Номер и дата договора (контракта) или не заполнено поле Примечание.", "Продолжить выполнение операции?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
                TabSPR_VAL_OPR.SelectedTab = TabOSNOV
                cmbPS.Focus()
                Exit Function
            End If
        End If
        ' A PS and contract details are mutually exclusive. Filling either the contract number or
        ' the contract date alongside a PS is enough to reject.
        If cmbPS.Text.Trim.Length > 0 And (tbN_DOG.Text.Trim.Length > 0 Or tbD_DOG.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Необходимо указать либо Номер ПС, либо Номер и дату договора (контракта).", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbPS.Focus()
            Exit Function
        End If

        If (tbN_DOG.Text.Trim.Length > 0 Or tbD_DOG.Text.Trim.Length > 0) And cmbPS.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Необходимо указать либо Номер ПС, либо Номер и дату договора (контракта).", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            cmbPS.Focus()
            Exit Function
        End If
        ' The contract number and contract date must be filled together. An empty number with a
        ' date asks for a number, as the message explains.
        If tbN_DOG.Text.Trim.Length > 0 And tbD_DOG.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата договора (контракта).", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbD_DOG.Focus()
            Exit Function
        End If
        If tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Номер договора (контракта). При отсутствии номера указывается БН.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            tbN_DOG.Focus()
            Exit Function
        End If
        'уполномоченные лица
        If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomR1.Focus()
            Exit Function
        End If
        If cmbFIOUpolnomR2.Text.Trim.Length = 0 And tbDOLUpolnomR2.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomR2.Focus()
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length > 0 And tbDOLUpolnomB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            tbDOLUpolnomB.Focus()
            Exit Function
        End If
        If cmbFIOUpolnomB.Text.Trim.Length = 0 And tbDOLUpolnomB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица Банка.", MsgBoxStyle.Exclamation, Me.Text)
            TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If
        ' Reached only when every check passed or every warning was confirmed with Yes.
        Check = True
    End Function

End Class  'FrmSPR_VAL_OPRD_138I
