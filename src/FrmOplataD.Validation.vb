' Validates the payment form before it is saved. Check runs a fixed sequence of rules over
' controls on every tab and stops at the first rule the user does not pass: it shows a message,
' switches to the tab holding the control, focuses it and returns False. Some rules are hard
' errors, some are warnings the user may accept, and some accepted prompts edit the form
' themselves. Later rules rely on earlier ones, such as the direction being non-empty before its
' first character is read and both sums being numeric before they are compared, so reordering
' rules can break the rules that follow.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Data.UserValues
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Imports BCCAS.Currency.Directory

Partial Public Class FrmOplataD
    Inherits Form

    ''' <summary>
    ''' Returns True only when every rule below is passed or accepted. A rule that stops sets the
    ''' result to False, leaves the form on the tab and control to correct, and exits, so the user
    ''' sees one problem per run. A True result may follow changes Check itself made to the form: it
    ''' copies a country code, trims the expected date, and can clear the mandatory-sale fields.
    ''' </summary>
    Private Function Check() As Boolean
        ' Holds the warning text for an operation code that is not in the combo list. It is built
        ' only on that path and chooses its wording from the deal passport type.
        Dim KODOP_COMM_LIST As String
        Dim sWho As String
        ' sWho serves as caption or question text in several later prompts. It is worded for
        ' adding a payment in Insert mode and for correcting one in any other mode.
        If _userOperation = Action.Insert Then
            sWho = "Продолжить добавление платежа"
        Else
            sWho = "Продолжить коррекцию платежа"
        End If

        ' Starting from True means a run that gets through every rule without an Exit Function
        ' returns True.
        Check = True

        ' The sequence number is required only when editing; in Insert mode an empty box passes
        ' this rule.
        If _userOperation = Action.Edit And Len(Me.tbNPP.Text.Trim) = 0 Then
            Beep()
            MsgBox("Отсутствует номер по порядку.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            tbNPP.Focus()
            Check = False
            Exit Function
        End If

        ' This rule also protects every later Substring(0, 1) on the direction text, which would
        ' throw on an empty string.
        If cmbDIRECTION.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует направление платежа.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbDIRECTION.Focus()
            Check = False
            Exit Function
        End If

        ' The operation code must be present. Whether it is a known code is decided separately
        ' below, and an unknown code there only warns.
        If Len(Trim(cmbKODOP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код вида валютной операции.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbKODOP.Focus()
            Check = False
            Exit Function
        End If

        If cmbKODOP.Text.Trim.Length > 0 Then
            ' FindStringExact returns -1 when no list item matches the trimmed text, so a typed
            ' code that is not in the list reaches the warning instead of an error.
            If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 Then
                Dim pPriz_138 As String
                ' The wording depends on the 20th character (index 19) of a deal passport number
                ' exactly 22 characters long; any other length counts as "0". For example, a
                ' number whose 20th character is 5 selects the text about credit agreements, 1 to
                ' 4 or 9 the text about contracts, and 0 or anything else the plain text.
                If cmbPS.Text.Trim.Length = 22 Then
                    pPriz_138 = cmbPS.Text.Trim.Substring(19, 1)
                Else
                    pPriz_138 = "0"
                End If

                Select Case pPriz_138
                    Case 0
                        KODOP_COMM_LIST = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
                    Case 1, 2, 3, 4, 9
                        KODOP_COMM_LIST = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" &
                                           vbCrLf & "для указанного кода вида валютной операции снят признак использования в платежах по контрактам, поставленным на учет."
                    Case 5, 6
                        KODOP_COMM_LIST = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков или" &
                                           vbCrLf & "для указанного кода вида валютной операции снят признак использования в платежах по кредитным договорам, поставленным на учет."
                    Case Else
                        KODOP_COMM_LIST = "Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков."
                End Select

                ' Only OK continues with the unknown code. Cancel or closing the box stops the
                ' check and focuses the code combo without switching tabs.
                If MsgBox(KODOP_COMM_LIST & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") <> MsgBoxResult.Ok Then
                    Me.cmbKODOP.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        If Len(Trim(cmbVALP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты платежа.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbVALP.Focus()
            Check = False
            Exit Function
        End If

        ' The sum in the payment currency is required and must convert with CDbl to a value above
        ' zero. For example, "0" and "-5" are refused with the same message as "abc".
        If Len(Trim(tbSUMP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            Me.tbSUMP.Focus()
            Check = False
            Exit Function
        Else
            Try
                ' CDbl reads the text using the current culture's number format, so the decimal
                ' separator typed must match that culture or the text falls into the Catch below.
                If CDbl(tbSUMP.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    Me.tbSUMP.Focus()
                    Check = False
                    Exit Function
                End If
            Catch ex As Exception
                ' A text that CDbl cannot convert ends the check as failed, with the same message
                ' and focus as a value of zero or less.
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                Me.tbSUMP.Focus()
                Check = False
                Exit Function
            End Try
        End If

        If Len(Trim(cmbVALK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbVALK.Focus()
            Check = False
            Exit Function
        End If

        ' The sum in the contract currency follows the same three rules as the payment sum: it
        ' must be present, numeric and above zero.
        If Len(Trim(tbSUMK.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            Me.tbSUMK.Focus()
            Check = False
            Exit Function
        Else
            Try
                If CDbl(tbSUMK.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    Me.tbSUMK.Focus()
                    Check = False
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                Me.tbSUMK.Focus()
                Check = False
                Exit Function
            End Try
        End If

        'Если одинаковые значения суммы и разные валюты
        If CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim <> cmbVALP.Text.Trim Then
            'Метод проверяет является ли валюта клиринговой
            If Not CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then
                'Если сумма не меньше 1, то выдаём сообщение и запрещаем выполнение транзакции
                If CDbl(tbSUMP.Text.Trim) >= 1 Then
                    ' Reached when both sums are equal, the currencies differ, CheckKLIR_VAL
                    ' returned False and the sum is 1 or more. For example, 100 in both fields
                    ' with two different currency codes stops here with no option to continue. The
                    ' CDbl calls above cannot fail at this point because both texts already passed
                    ' the sum checks.
                    Check = False
                    Beep()
                    MsgBox("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    Me.tbSUMP.Focus()
                    Exit Function
                Else
                    ' For sums below 1, for example 0.50 in both fields, the user decides. Any
                    ' answer other than Yes stops on the payment sum.
                    If Message.Question("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.", "Продолжить выполнение операции?", sWho, True) <> DialogResult.Yes Then
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        Me.tbSUMP.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
            End If
        End If
        'Разные значения суммы платежа в валюте цены контракта и в валюте платежа при одинаковых валютах.
        If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And cmbVALK.Text.Trim = cmbVALP.Text.Trim Then
            ' The sums are compared as numbers, so "100" and "100.00" under one currency code
            ' pass. By contrast, 100 against 101 under the same code stops with no option to
            ' continue.
            Check = False
            Beep()
            MsgBox("Разные значения суммы платежа в валюте цены контракта и в валюте платежа при одинаковых валютах.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            Me.tbSUMP.Focus()
            Exit Function
        End If

        ' The operation date is required; the Else branch at the end reports it missing. When
        ' present it must pass CheckDate and must not be later than the base date.
        If Len(Trim(tbD_REFER.Text)) > 0 Then
            If Not CheckDate(Trim(tbD_REFER.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты операции.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                Me.tbD_REFER.Focus()
                Check = False
                Exit Function
            End If
            ' Dates are compared through the values FormatDateForEqual returns. gBaseDate is first
            ' rendered as dd.MM.yyyy, so both sides go through the same conversion from text.
            If FormatDateForEqual(tbD_REFER.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата операции превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                Me.tbD_REFER.Focus()
                Check = False
                Exit Function
            End If
            ' The act chosen in cmbPRIZ_138 must fit the operation date. From 01.03.2018 only
            ' index 2 is accepted; from 01.10.2012 up to that date, index 1 or 2; earlier dates
            ' impose no rule. For example, a date of 15.05.2015 with index 0 stops in the second
            ' branch.
            If FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.03.2018") Then
                If cmbPRIZ_138.SelectedIndex <> 2 Then
                    Beep()
                    MsgBox("Укажите нормативный правовой акт Банка России 181-И.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbPRIZ_138.Focus()
                    Check = False
                    Exit Function
                End If
            ElseIf FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.10.2012") AndAlso FormatDateForEqual(tbD_REFER.Text) < FormatDateForEqual("01.03.2018") Then
                If cmbPRIZ_138.SelectedIndex <> 1 AndAlso cmbPRIZ_138.SelectedIndex <> 2 Then
                    Beep()
                    MsgBox("Укажите нормативный правовой акт Банка России 138-И, либо 181-И.", MsgBoxStyle.Exclamation, Me.Text)
                    cmbPRIZ_138.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        Else
            Beep()
            MsgBox("Не заполнена дата операции.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            tbD_REFER.Focus()
            Check = False
            Exit Function
        End If

        ' pPriz_Cash is the first two characters of the cash-settlement combo, or empty when that
        ' combo is disabled or blank. The cash rules further down run only when it is non-empty
        ' and compare it with "НС" and "НК". The If operator evaluates only the branch it picks,
        ' so Substring is never called on an empty text.
        Dim pPriz_Cash As String = If(cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), "")

        ' A missing bank country code is an error, except for cash settlement. In that case the
        ' counterparty country code from the partner tab is taken instead; when that code is also
        ' empty, the warning explains which fields to fill.
        If cmbKODS.Text.Trim.Length = 0 Then
            If cmbPR_CASH.Enabled And cmbPR_CASH.Text.Length > 0 Then
                If tbKODS_IN_PART.Text.Trim.Length = 0 Then
                    tabOPLATA_D.SelectedTab = tabIN_PART
                    Message.Warning("В случае проведения расчётов в наличной форме:" & vbCrLf & vbCrLf & "- в выпадающем списке выберите нерезидента;" & vbCrLf & "  и (или)" & vbCrLf & "- в поле Код страны банка получателя (отправителя) платежа укажите Код страны регистрации нерезидента." & vbCrLf & vbCrLf & "Наименование банка получателя (отправителя) платежа в этом случае не заполняется.", Me.Text)
                    cmbKODS.Focus()
                    Check = False
                    Exit Function
                Else
                    ' This assignment changes the form, so the record is saved with the partner's
                    ' country code in the bank country code combo.
                    cmbKODS.Text = tbKODS_IN_PART.Text
                End If
            Else
                tabOPLATA_D.SelectedTab = tabIN_PART
                Message.Warning("Отсутствует код страны банка - получателя (отправителя) платежа.", Me.Text)
                cmbKODS.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The payment order date is optional. When given, it must pass CheckDate and not be later
        ' than the base date; both errors lead to the additional-information tab.
        If Len(Trim(tbD_PLAT.Text)) > 0 Then
            If Not CheckDate(Trim(tbD_PLAT.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты платежного поручения.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                Me.tbD_PLAT.Focus()
                Check = False
                Exit Function
            End If
            If FormatDateForEqual(tbD_PLAT.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата платежного поручения превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                Me.tbD_PLAT.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' An old-format deal passport number, when entered, must be exactly 25 characters after
        ' trimming; its content is not examined.
        If Len(Trim(tbN_PS_OLD.Text)) > 0 Then
            If Len(Trim(tbN_PS_OLD.Text)) <> 25 Then
                Beep()
                MsgBox("Некорректный формат номера Паспорта сделки, оформленного до 18 июня 2004 года.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                Me.tbN_PS_OLD.Focus()
                Check = False
                Exit Function
            End If
        End If

        'КОД_ВИДА_ВАЛ_ОПЕРАЦИИ в платеже
        If Len(cmbPS.Text.Trim) = 0 Then
            ' Without a deal passport number, the detailing rules below do not apply, so control
            ' jumps straight to NextMsg.
            GoTo NextMsg
        End If

        ' Codes 35010 and 35020 always need a value chosen in cmbTYPE. Code 99010 needs one in
        ' cmbTYPE_99010 only when the 20th character of the passport number is 5 or 6. The combo
        ' is enabled before it is focused so the user can pick a value straight away.
        If cmbTYPE.SelectedIndex = -1 And (cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020") Then
            Beep()
            MsgBox("Определите детализацию для кода вида валютной операции." & vbCrLf & "Код вида валютной операции " + cmbKODOP.Text.Trim() + " подлежит обязательной детализации для правильного расчёта раздела III.1 формы 0409665 в редакции 1660-У.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbTYPE.Enabled = True
            cmbTYPE.Focus()
            Check = False
            Exit Function
        ElseIf cmbTYPE_99010.SelectedIndex = -1 And cmbKODOP.Text.Trim = "99010" And (Mid(cmbPS.Text, 20, 1) = "5" Or Mid(cmbPS.Text, 20, 1) = "6") Then
            Beep()
            MsgBox("Определите детализацию для кода вида валютной операции." & vbCrLf & "Код вида валютной операции " + cmbKODOP.Text.Trim() + " подлежит обязательной детализации для правильного расчёта разделов  I и II формы 0409665 в редакции 1660-У.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbTYPE_99010.Enabled = True
            cmbTYPE_99010.Focus()
            Check = False
            Exit Function
        End If

NextMsg:
        ' An account number and the flag for settlement through the resident's accounts abroad may
        ' not be set together.
        If (cmbNumSchet.Text.Trim.Length > 0 And chkPRIZ_OUT.Checked) Then
            Beep()
            MsgBox("Одновременно заполнение Номера счёта и Признака проведения расчётов через счета резидента в банках за пределами РФ недопустимо.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            cmbNumSchet.Focus()
            Check = False
            Exit Function
        End If

        ' With index 0 in cmbPRIZ_138, settlement abroad on a passport whose 20th character is 5
        ' or 6 needs the non-resident bank's country code.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            If chkPRIZ_OUT.Checked And (Mid(Me.cmbPS.Text, 20, 1) = "5" Or Mid(Me.cmbPS.Text, 20, 1) = "6") AndAlso Len(cmbKODS_IN_BANK.Text.Trim) = 0 Then
                Beep()
                MsgBox("Отсутствует код страны банка - нерезидента.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbKODS_IN_BANK.Focus()
                Check = False
                Exit Function
            End If
        End If

        'Проверка на соответствие кода валюты с нерезидентами
        If cmbZARUBEZH_SCHET.Enabled And If(cmbZARUBEZH_SCHET.SelectedValue, -1) <> -1 Then
            ' If(SelectedValue, -1) treats a missing selection as -1, so this comparison runs only
            ' for an enabled account combo with a real value. The account's currency is read from
            ' column KODV of the DataRowView behind the selected item and compared with the
            ' payment currency text; an empty KODV skips the prompt.
            Dim pVALUTA As Object = (CType(cmbZARUBEZH_SCHET.SelectedItem, DataRowView))("KODV").ToString()
            If pVALUTA <> "" And cmbVALP.Text <> pVALUTA Then
                tabOPLATA_D.SelectedTab = tabOPLATA

                ' Unlike most questions in this method, only an explicit No stops here; any other
                ' answer continues.
                If Message.Question(String.Format("Валюта платежа {0} не соответствует значению {1} в сведениях о счете в банке-нерезиденте.", cmbVALP.Text, pVALUTA), "Продолжить выполнение операции?", Me.Text, True) = DialogResult.No Then
                    cmbZARUBEZH_SCHET.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' When chkPR_NOT_BANK_UK is checked, neither an account number nor the settlement-abroad
        ' flag may be set. Each conflict stops on the control that has to be cleared.
        If chkPR_NOT_BANK_UK.Checked Then
            If cmbNumSchet.Text.Length > 0 Then
                Message.Information("Одновременное заполнение Номера счёта и Признака проведения расчётов в УБ, отличном от банка УК, недопустимо.", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbNumSchet.Focus()
                Check = False
                Exit Function
            End If

            If chkPRIZ_OUT.Checked Then
                Message.Information("Одновременное заполнение Признака проведения расчётов в УБ, отличном от банка УК, и Признака проведения расчётов через счета резидента в банках за пределами РФ недопустимо.", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                chkPRIZ_OUT.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The settlement bank's registration number is typed in two boxes, and either box being
        ' filled triggers the rules. When CheckBankRegNumber rejects the pair, Check shows no
        ' message of its own; it only switches tab, focuses the first box and fails.
        If tbREGNB_NOT_BANK_UK1.Text.Trim.Length > 0 Or tbREGNB_NOT_BANK_UK2.Text.Length > 0 Then
            If Not CheckBankRegNumber(tbREGNB_NOT_BANK_UK1.Text, tbREGNB_NOT_BANK_UK2.Text) Then
                tabOPLATA_D.SelectedTab = tabOPLATA
                tbREGNB_NOT_BANK_UK1.Focus()
                Check = False
                Exit Function
            End If
            ' The parts are joined as "first/second": "1234" and "5" give "1234/5". The joined
            ' text is compared with the current bank's REGNB, and a match stops the check, because
            ' this field is meant for a bank other than the current one.
            Dim s As String = tbREGNB_NOT_BANK_UK1.Text + "/" + tbREGNB_NOT_BANK_UK2.Text
            If s = Current.Bank.REGNB Then
                Message.Information("Регистрационный номер банка, в котором проведены расчёты, совпадает с регистрационным номером банка УК.", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                tbREGNB_NOT_BANK_UK1.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' Cash-settlement rules. They run only when pPriz_Cash was set above. The crediting and
        ' import dates count only when their boxes are enabled, and the export flag only when it
        ' is enabled and checked, so disabled controls read as empty here.
        If pPriz_Cash <> "" Then
            Dim pDirection As String = cmbDIRECTION.Text.Substring(0, 1)
            Dim prizCash As String = If(tbD_CASH_SCHET_KASSA.Enabled, tbD_CASH_SCHET_KASSA.Text, "")
            Dim pCashPrizOut As Boolean = chkCASH_PRIZ_OUT.Enabled And chkCASH_PRIZ_OUT.Checked
            Dim prizCashImport As String = If(tbD_CASH_IMPORT.Enabled, tbD_CASH_IMPORT.Text, "")

            If chkPRIZ_OUT.Checked Then
                Message.Warning("Одновременное заполнение информации о проведении расчётов с нерезидентами в наличной форме и Признака проведения расчётов через счета резидента в банках за пределами РФ недопустимо.", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                chkPRIZ_OUT.Focus()
                Check = False
                Exit Function
            End If

            ' The documents sign must start with "4"; an empty combo fails too. OrElse keeps
            ' Text(0) from being read on an empty string.
            If cmbPR_PRED_DOC.Text.Length = 0 OrElse cmbPR_PRED_DOC.Text(0) <> "4" Then
                Message.Warning("При указании информации о проведении расчётов с нерезидентами в наличной форме признак представления документов должен иметь значение ""4"".", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbPR_PRED_DOC.Focus()
                Check = False
                Exit Function
            End If

            ' Index 0 of the bank combo passes; any higher index means a bank was chosen, which
            ' cash settlement does not allow.
            If cmbIN_PART_BANK.SelectedIndex >= 1 Then
                Message.Warning("Одновременное заполнение информации о проведении расчётов с нерезидентами в наличной форме (""НС"", ""НК"") и Сведений о банке получателя (отправителя) платежа недопустимо", Me.Text)
                tabOPLATA_D.SelectedTab = tabIN_PART
                cmbIN_PART_BANK.Focus()
                Check = False
                Exit Function
            End If

            ' For "НС" the direction must start with 1. Unless the other-bank flag is checked,
            ' both an account number and the date cash was credited to the account are also
            ' required.
            If pPriz_Cash = "НС" Then
                If pDirection <> "1" Then
                    Message.Warning("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НС"") признак платежа должен иметь значение ""1"".", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbDIRECTION.Focus()
                    Check = False
                    Exit Function
                End If

                If Not chkPR_NOT_BANK_UK.Checked And (cmbNumSchet.Text.Length = 0) Then
                    Message.Warning("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НС"") должны быть указаны сведения о счёте в УБ.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbNumSchet.Focus()
                    Check = False
                    Exit Function
                End If

                If Not chkPR_NOT_BANK_UK.Checked And prizCash.Length = 0 Then
                    Message.Warning("Не указана дата зачисления наличных средств на счёт в УБ.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_CASH_SCHET_KASSA.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            ' For "НК" the other-bank flag must be off and no account number may be given.
            If pPriz_Cash = "НК" Then
                If chkPR_NOT_BANK_UK.Checked Then
                    Message.Warning("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НК"") не может быть указан признак проведения расчётов в УБ, отличном от банка УК.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    chkPR_NOT_BANK_UK.Focus()
                    Check = False
                    Exit Function
                End If
                If cmbNumSchet.Text.Length > 0 Then
                    Message.Warning("При указанном признаке проведения расчётов с нерезидентами в наличной форме (""НК"") сведения о счёте в УБ не указываются.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbNumSchet.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            ' The crediting date may not be later than the base date and, for direction 1, not
            ' earlier than the operation date. The messages start with the caption of label
            ' txtD_CASH_SCHET_KASSA, so they name the field as it appears on screen.
            If prizCash.Length > 0 Then
                If FormatDateForEqual(prizCash) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Message.Warning(txtD_CASH_SCHET_KASSA.Text + " превышает текущую системную дату.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_CASH_SCHET_KASSA.Focus()
                    Check = False
                    Exit Function
                End If
                If pDirection = "1" AndAlso FormatDateForEqual(prizCash) < FormatDateForEqual(tbD_REFER.Text) Then
                    Message.Warning(txtD_CASH_SCHET_KASSA.Text + " ранее даты операции.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_CASH_SCHET_KASSA.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            ' The import date is required when the export flag is in use and the sign is "НС", or
            ' the sign is "НК" with a crediting date. For example, "НК" with the flag checked and
            ' no crediting date passes; with a crediting date it needs the import date.
            If pCashPrizOut And prizCashImport.Length = 0 And (pPriz_Cash = "НС" Or (pPriz_Cash = "НК" And prizCash.Length > 0)) Then
                Message.Warning("Не указана дата ввоза наличных средств на территорию РФ.", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_CASH_IMPORT.Focus()
                Check = False
                Exit Function
            End If

            ' The crediting date may not precede the import date. For example, import on 10.03 and
            ' crediting on 05.03 stops on the import date box.
            If prizCash.Length > 0 AndAlso prizCashImport.Length > 0 AndAlso FormatDateForEqual(prizCash) < FormatDateForEqual(prizCashImport) Then
                Message.Warning(txtD_CASH_SCHET_KASSA.Text + " ранее даты ввоза наличных средств на территорию РФ.", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_CASH_IMPORT.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The rules from here to m_c_1 run only when an act is chosen in cmbPRIZ_138, that is, any
        ' index above 0.
        If cmbPRIZ_138.SelectedIndex > 0 Then
            ' An account number is allowed only for directions 1 and 2. The direction text is
            ' non-empty by the earlier rule, so Substring(0, 1) cannot fail here.
            If cmbDIRECTION.Text.Trim.Substring(0, 1) <> "1" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "2" And cmbNumSchet.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Номер счёта может быть указан только для признаков платежа 1 или 2.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbNumSchet.Focus()
                Check = False
                Exit Function
            ElseIf cmbPRIZ_138.SelectedIndex = 1 AndAlso cmbDIRECTION.Text.Trim.Substring(0, 1) = "9" Then
                If tbD_SPR_DR_BANK.Text.Trim.Length = 0 Then
                    If MsgBox("Не заполнена дата принятия справки о валютных операциях другим банком." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_SPR_DR_BANK.Focus()
                        Check = False
                        Exit Function
                    End If
                Else
                    If FormatDateForEqual(tbD_SPR_DR_BANK.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                        Beep()
                        MsgBox("Дата принятия СВО другим банком превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_SPR_DR_BANK.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
            End If

            ' A correction without the date of its basis document is only a warning; Cancel stops.
            If chkKOR.Checked And tbD_IZM_FOR_KOR.Text.Trim.Length = 0 Then
                If MsgBox("Не заполнена дата документа - основания корректировки." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    tbD_IZM_FOR_KOR.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            ' A basis document dated before the operation date, for example 01.02 against 10.02,
            ' prompts the user; any answer other than Yes stops.
            If tbD_IZM_FOR_KOR.Text.Trim.Length > 0 And tbD_REFER.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_IZM_FOR_KOR.Text.Trim) < FormatDateForEqual(tbD_REFER.Text.Trim) Then
                    If Message.Question("Дата документа-основания корректировки меньше Даты платежа.", "Продолжить выполнение операции?", sWho, True) <> DialogResult.Yes Then
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbD_IZM_FOR_KOR.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
            End If

            ' The correction sequence number, when given, must convert with CInt and be above
            ' zero. A failed conversion and a value of zero or less give the same message.
            If tbN_KOR.Text.Trim.Length > 0 Then
                Try
                    If CInt(tbN_KOR.Text.Trim) <= 0 Then
                        Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                        tabOPLATA_D.SelectedTab = tabOPLATA
                        tbN_KOR.Focus()
                        Check = False
                        Exit Function
                    End If
                Catch ex As Exception
                    Message.Information("Некорректное значение порядкового номера корректировки.", "", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    tbN_KOR.Focus()
                    Check = False
                    Exit Function
                End Try
            End If
            ' From 28.12.2015 a correction needs its sequence number. The operation date decides,
            ' so 27.12.2015 passes without a number and 28.12.2015 does not.
            If cmbPRIZ_138.SelectedIndex > 0 AndAlso
                chkKOR.Checked AndAlso
                tbN_KOR.Text.Trim.Length = 0 AndAlso
                FormatDateForEqual(tbD_REFER.Text.Trim) >= FormatDateForEqual("28.12.2015") Then
                Message.Information("Для Платежей с признаком корректировки и датой, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                tbN_KOR.Focus()
                Check = False
                Exit Function
            End If
            ' A correction with an advance return date needs the sequence number, whatever the
            ' operation date.
            If cmbPRIZ_138.SelectedIndex > 0 AndAlso
                chkKOR.Checked AndAlso
                tbN_KOR.Text.Trim.Length = 0 AndAlso
                tbD_AVANS.Text.Trim.Length > 0 Then
                Message.Information("Для Платежей с признаком корректировки и с заполненным полем Срок возврата аванса, следует указать порядковый номер корректировки.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                tbN_KOR.Focus()
                Check = False
                Exit Function
            End If
            ' The next three rules require the advance return date under index 1 when a passport
            ' number is given and the box is enabled. This one fires for an operation date of
            ' 28.12.2015 or later without a certificate date. The next uses the certificate date
            ' instead, so operation 01.12.2015 with certificate 15.01.2016 is caught there. The
            ' third covers numbered corrections without a certificate date.
            If cmbPRIZ_138.SelectedIndex = 1 AndAlso
                tbD_AVANS.Enabled AndAlso
                cmbPS.Text.Trim.Length > 0 AndAlso
                tbD_AVANS.Text.Trim.Length = 0 AndAlso
                FormatDateForEqual(tbD_REFER.Text.Trim) >= FormatDateForEqual("28.12.2015") AndAlso
                tbD_SPR_PRED.Text.Trim.Length = 0 Then
                Message.Information("Для авансовых Платежей по 138-И с датой, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать cрок возврата аванса.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_AVANS.Focus()
                Check = False
                Exit Function
            End If
            If cmbPRIZ_138.SelectedIndex = 1 AndAlso
                tbD_AVANS.Enabled AndAlso
                cmbPS.Text.Trim.Length > 0 AndAlso
                tbD_AVANS.Text.Trim.Length = 0 AndAlso
                tbD_SPR_PRED.Text.Trim.Length > 0 AndAlso
                FormatDateForEqual(tbD_SPR_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") Then
                Message.Information("Для авансовых Платежей по 138-И с датой представления справки, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать cрок возврата аванса.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_AVANS.Focus()
                Check = False
                Exit Function
            End If
            If cmbPRIZ_138.SelectedIndex = 1 AndAlso
                tbD_AVANS.Enabled AndAlso
                cmbPS.Text.Trim.Length > 0 AndAlso
                tbD_AVANS.Text.Trim.Length = 0 AndAlso
                chkKOR.Checked AndAlso
                tbN_KOR.Text.Trim.Length > 0 AndAlso
                tbD_SPR_PRED.Text.Trim.Length = 0 Then
                Message.Information("Для авансовых Платежей по 138-И с признаком корректировки и с заполненным полем порядковый номер корректировки, следует указать cрок возврата аванса.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_AVANS.Focus()
                Check = False
                Exit Function
            End If

            ' An advance return date needs an expected date when the return date box is enabled.
            If tbD_AVANS.Enabled AndAlso tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length = 0 Then
                Message.Information("Не указан ожидаемый срок при указании срока возврата аванса.", "", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_OZHID.Focus()
                Check = False
                Exit Function
            End If

            ' The expected date may not be later than the return date. For example, return by
            ' 01.06 with an expected date of 15.06 stops.
            If tbD_AVANS.Text.Trim.Length > 0 AndAlso tbD_OZHID.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_AVANS.Text.Trim) < FormatDateForEqual(tbD_OZHID.Text.Trim) Then
                    Message.Information("Ожидаемый срок превышает срок возврата аванса.", "", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_OZHID.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            'Проверка срока возврата аванса по дате завершения исполнения обязательств договора/контракта, на котором проводился платеж
            If (tbD_AVANS.Text.Trim.Length > 0 And (cmbPS.Text.Trim.Length > 0 Or (_dog_id > 0 And _dog_npp > 0))) Then
                ' A passport number, or a contract with both _dog_id and _dog_npp above zero,
                ' counts as identification. sMsg starts empty, Check_DATE_and_D_END decides
                ' whether the date stays within the end of obligations, and sMsg is appended to
                ' the message after the call.
                Dim sMsg = ""
                If Not Check_DATE_and_D_END(sMsg, tbD_AVANS.Text.Trim) Then
                    Beep()
                    MsgBox("Срок возврата аванса превышает дату завершения исполнения обязательств " & sMsg & ".", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_AVANS.Focus()
                    Check = False
                    Exit Function
                End If
            End If

            ' The trim writes back into the box, so the length tests below and the saved value
            ' both see the trimmed text.
            tbD_OZHID.Text = tbD_OZHID.Text.Trim()
            ' The expected-date rules apply to directions 0, 2 and 9 with a code
            ' VK.IsOplataAdvance accepts for 01.10.2012 and a payment identified by passport or
            ' contract. For any other payment the expected date must stay empty, as the Else
            ' branch enforces.
            If (cmbDIRECTION.Text.Trim.Substring(0, 1) = "0" Or
               cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Or
               cmbDIRECTION.Text.Trim.Substring(0, 1) = "9") AndAlso
               VK.IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso
               (cmbPS.Text.Trim.Length > 0 Or (_dog_id > 0 And _dog_npp > 0)) Then
                ' A missing expected date is an error when a passport is given and the code is not
                ' 21300. Otherwise, with code 21300 or contract-only identification, the user may
                ' confirm and go on.
                If tbD_OZHID.Text.Length = 0 Then
                    If cmbPS.Text.Trim.Length > 0 AndAlso cmbKODOP.Text.Trim <> "21300" Then
                        Message.Information("Отсутствует ожидаемый срок.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Check = False
                        Exit Function
                    ElseIf Message.Question("Отсутствует ожидаемый срок.", "Продолжить выполнение операции?", sWho, True) = DialogResult.No Then
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Check = False
                        Exit Function
                    Else
                        ' m_c_1 directly follows the end of the regulatory-act block, so this jump
                        ' only skips the remaining expected-date checks.
                        GoTo m_c_1
                    End If
                Else
                    ' A filled expected date must not precede the operation date and must pass the
                    ' same end-of-obligations check as the advance return date.
                    If FormatDateForEqual(tbD_OZHID.Text) < FormatDateForEqual(tbD_REFER.Text) Then
                        Message.Information("Ожидаемый срок раньше даты платежа.", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Check = False
                        Exit Function
                    End If

                    Dim sMsg = ""
                    If Not Check_DATE_and_D_END(sMsg, tbD_OZHID.Text.Trim) Then
                        Message.Information("Ожидаемый срок превышает дату завершения исполнения обязательств " & sMsg & ".", Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        tbD_OZHID.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
            Else
                If tbD_OZHID.Text.Length > 0 Then
                    Message.Information("Ожидаемый срок указывается для авансовых платежей с признаком 2, 9, 0, идентифицированных на УК, либо на контракт/договор.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_OZHID.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If
' Mandatory-sale data is allowed only for a code in the list, direction 1, a payment currency
' other than "643" and an operation date from 01.01.2022. The code is compared as typed, without
' Trim. The plain And evaluates every operand, including the date conversion, even after one is
' False.
m_c_1:
        'обязательная продажа валюты
        If tbD_VAL_PROD.Text.Length > 0 Or tbSUM_VAL_PROD.Text.Length > 0 Or tbCOUNT_DAYS_VAL_PROD.Text.Length > 0 Or tbPERCENT_VAL_PROD.Text.Length > 0 Or chkNOT_VAL_PROD.Checked Then

            Dim codes As New List(Of String) From {"10100", "10200", "20100", "20200", "20300", "20400", "21500", "22100", "22110", "22200", "22210", "22300"}

            'Если код отличается от указанных и (код валюты или код направления платежа) не соответствуют условию то выводим сообшение(Обязательная продажа не заполняется для этих условий)
            If Not _
               (
                codes.Contains(cmbKODOP.Text) And
                cmbDIRECTION.Text.Substring(0, 1) = "1" And
                cmbVALP.Text <> "643" And
                FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.01.2022")
               ) Then

                ' Yes clears every sale field, hides the percent label and unchecks the
                ' not-for-sale flag, after which the check continues. Any other answer stops on
                ' the sale date.
                If Message.Question("Информация об обязательной продаже иностранной валюты не может быть заполнена для данного платежа.", "Очистить введённую информацию об обязательной продаже иностранной валюты?", Me.Text, True) = DialogResult.Yes Then
                    tbD_VAL_PROD.Text = "" : tbSUM_VAL_PROD.Text = ""
                    lbProcentD_VAL_PROD.Visible = False : tbCOUNT_DAYS_VAL_PROD.Text = ""
                    tbPERCENT_VAL_PROD.Text = "" : chkNOT_VAL_PROD.Checked = False
                Else
                    tabOPLATA_D.SelectedTab = tabDOP_INFO : tbD_VAL_PROD.Focus() : Check = False : Exit Function
                End If


            End If

        End If

        ' With the not-for-sale flag checked, entered sale values must go. Yes clears them but
        ' leaves the flag itself checked.
        If chkNOT_VAL_PROD.Checked Then
            If tbD_VAL_PROD.Text.Length > 0 Or tbSUM_VAL_PROD.Text.Length > 0 Or tbCOUNT_DAYS_VAL_PROD.Text.Length > 0 Or tbPERCENT_VAL_PROD.Text.Length > 0 Then
                If Message.Question("Информация об обязательной продаже иностранной валюты не заполняется при указании признака ""Не подлежит продаже"".", "Очистить введённую информацию об обязательной продаже иностранной валюты?", Me.Text, True) = DialogResult.Yes Then
                    tbD_VAL_PROD.Text = "" : tbSUM_VAL_PROD.Text = ""
                    lbProcentD_VAL_PROD.Visible = False : tbCOUNT_DAYS_VAL_PROD.Text = ""
                    tbPERCENT_VAL_PROD.Text = ""
                Else
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_VAL_PROD.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If
        ' The sale date and sum must be given together. The date may not precede the operation
        ' date, and the sum may not exceed the payment sum: selling 150 from a payment of 100
        ' stops.
        If tbD_VAL_PROD.Text.Length > 0 Or tbSUM_VAL_PROD.Text.Length > 0 Then
            If tbD_VAL_PROD.Text.Length = 0 Then
                Message.Warning("Не указана дата продажи при указании суммы (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_VAL_PROD.Focus()
                Check = False
                Exit Function
            End If
            If FormatDateForEqual(tbD_VAL_PROD.Text) < FormatDateForEqual(tbD_REFER.Text) Then
                Message.Warning("Дата продажи меньше даты платежа (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_VAL_PROD.Focus()
                Check = False
                Exit Function
            End If
            If tbSUM_VAL_PROD.Text.Length = 0 Then
                Message.Warning("Не указана сумма при указании даты продажи (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbSUM_VAL_PROD.Focus()
                Check = False
                Exit Function
            End If
            If CDbl(tbSUM_VAL_PROD.Text) > CDbl(tbSUMP.Text) Then
                Message.Warning("Сумма продажи превышает сумму в валюте платежа (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbSUM_VAL_PROD.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The other term, in days, must convert with CInt and be at least 1; "0" and text that
        ' does not convert give the same message.
        If tbCOUNT_DAYS_VAL_PROD.Text.Length > 0 Then
            Try
                If CInt(tbCOUNT_DAYS_VAL_PROD.Text) < 1 Then
                    Message.Warning("Некорректное значение иного срока (обязательная продажа иностранной валюты).", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbCOUNT_DAYS_VAL_PROD.Focus()
                    Check = False
                    Exit Function
                End If
            Catch ex As Exception
                Message.Warning("Некорректное значение иного срока (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbCOUNT_DAYS_VAL_PROD.Focus()
                Check = False
                Exit Function
            End Try
        End If

        ' The other percentage converts with CDbl and must lie from 1 to 100 inclusive. So 0.5 and
        ' 101 stop, while 1 and 100 pass.
        If tbPERCENT_VAL_PROD.Text.Length > 0 Then
            Try
                Dim iPercent As Double = CDbl(tbPERCENT_VAL_PROD.Text)
                If iPercent < 1 Or iPercent > 100 Then
                    Message.Warning("Некорректное значение иного размера (обязательная продажа иностранной валюты).", Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbPERCENT_VAL_PROD.Focus()
                    Check = False
                    Exit Function
                End If
            Catch ex As Exception
                Message.Warning("Некорректное значение иного размера (обязательная продажа иностранной валюты).", Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbPERCENT_VAL_PROD.Focus()
                Check = False
                Exit Function
            End Try
        End If

        ' When Exist402 returns False, any value left in the services section stops the check.
        ' Every case focuses the service-kind combo rather than the filled field, and fields that
        ' can be disabled count only when enabled.
        If Not Exist402() Then
            Dim sMsg02 As String = "Укажите код вида работ, услуг...или код вида операции, или удалите информацию о расчетах за выполнение работ, оказание услуг, передачу информации...."
            If cmbVID_DIRECTION.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
            If tbD_VAL.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
            If tbD_REFER_FIRST.Enabled AndAlso tbD_REFER_FIRST.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
            If cmbVID_DIRECTION_FIRST.Enabled AndAlso cmbVID_DIRECTION_FIRST.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
            If cmbKODOP_FIRST.Enabled AndAlso cmbKODOP_FIRST.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
            If tbSUM_VAL.Text.Trim.Length > 0 Then
                Message.Warning(sMsg02, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' When the correspondent account currency equals the payment currency, its sum must equal
        ' the payment sum as trimmed text, not as a number. So "100" and "100.00" differ and stop.
        If cmbKOD_VAL.Text.Trim = cmbVALP.Text.Trim() AndAlso
            tbSUM_VAL.Text.Trim.Length > 0 AndAlso
            tbSUM_VAL.Text.Trim() <> tbSUMP.Text.Trim() Then
            Beep()
            MsgBox("Сумма в валюте корреспондентского счёта не соответствует сумме платежа.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabUSLUGI
            tbSUM_VAL.Focus()
            Check = False
            Exit Function
        End If

        ' The same text comparison applies against the contract-currency sum when that currency
        ' matches. The payment-currency rule runs first.
        If cmbKOD_VAL.Text.Trim = cmbVALK.Text.Trim() AndAlso
            tbSUM_VAL.Text.Trim.Length > 0 AndAlso
            tbSUM_VAL.Text.Trim() <> tbSUMK.Text.Trim() Then
            Beep()
            MsgBox("Сумма в валюте корреспондентского счёта не соответствует сумме в валюте цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabUSLUGI
            tbSUM_VAL.Focus()
            Check = False
            Exit Function
        End If

        ' The value date must pass CheckDate; a date after the base date only warns, and Cancel
        ' stops.
        If tbD_VAL.Text.Trim.Length > 0 Then
            If Not CheckDate(Trim(tbD_VAL.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты валютирования (дата зачисления (списания) денежных средств на корреспондентский счёт).", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                tbD_VAL.Focus()
                Check = False
                Exit Function
            End If
            If FormatDateForEqual(tbD_VAL.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                If MsgBox("Дата валютирования превышает текущую системную дату." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    tbD_VAL.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' Service directions 1, 3 and 5 require a main direction starting with 1, 7 or 8. Service
        ' directions 2, 4 and 6 require 2, 9 or 0. For example, service direction 4 with main
        ' direction 1 stops.
        If cmbVID_DIRECTION.Text.Trim.Length > 0 Then
            If (cmbVID_DIRECTION.Text.Trim = "1" Or cmbVID_DIRECTION.Text.Trim = "3" Or cmbVID_DIRECTION.Text.Trim = "5") And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "1" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "7" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "8" Then
                Beep()
                MsgBox("Направление платежа в основной информации не соответствует направлению платежа " & vbCrLf & "в сведениях о расчётах за выполнение работ, оказание услуг, передачу информации....", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_DIRECTION.Focus()
                Check = False
                Exit Function
            End If

            If (cmbVID_DIRECTION.Text.Trim = "2" Or cmbVID_DIRECTION.Text.Trim = "4" Or cmbVID_DIRECTION.Text.Trim = "6") And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "2" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "9" And cmbDIRECTION.Text.Trim.Substring(0, 1) <> "0" Then
                Beep()
                MsgBox("Направление платежа в основной информации не соответствует направлению платежа " & vbCrLf & "в сведениях о расчётах за выполнение работ, оказание услуг, передачу информации....", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_DIRECTION.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The BIK box may be filled only when the correspondent account currency code is "643".
        If cmbKOD_VAL.Text.Trim <> "643" And tbBIK_UPOLNOMB.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("БИК уполномоченного Банка, в котором открыт корреспондентский счёт иностранного банка, заполняется только для счетов в валюте РФ.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabUSLUGI
            tbBIK_UPOLNOMB.Focus()
            Check = False
            Exit Function
        End If

        ' The anchored pattern demands exactly nine digits, so spaces inside or eight digits fail.
        If tbBIK_UPOLNOMB.Text.Trim.Length > 0 Then
            If Not Regex.IsMatch(tbBIK_UPOLNOMB.Text.Trim, "^[0-9]{9}$") Then
                Message.Warning("Некорректное значение БИК банка (должен быть 9 цифр).", "")
                tabOPLATA_D.SelectedTab = tabUSLUGI
                tbBIK_UPOLNOMB.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The certificate submission date must pass CheckDate and must not be later than the base
        ' date.
        If tbD_SPR_PRED.Text.Trim.Length > 0 Then
            If Not CheckDate(Trim(tbD_SPR_PRED.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты представления справки.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_SPR_PRED.Focus()
                Check = False
                Exit Function
            End If
            If FormatDateForEqual(tbD_SPR_PRED.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления справки превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_SPR_PRED.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' For direction 1 the submission date may not precede the operation date.
        If cmbDIRECTION.Text.Trim.Length > 0 And tbD_SPR_PRED.Text.Trim.Length > 0 Then
            If cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" Then
                If FormatDateForEqual(tbD_SPR_PRED.Text.Trim) < FormatDateForEqual(tbD_REFER.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления справки меньше даты платежа.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_SPR_PRED.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' Only calendar years are compared, after Common.Convert_DDdotMMdotYYYY_To_Date converts
        ' both texts. A value date in 2024 against a first operation in 2021 gives 3 and stops,
        ' while 31.12.2021 against 01.01.2023 gives 2 and passes.
        If tbD_REFER_FIRST.Enabled And tbD_REFER_FIRST.Text.Trim.Length > 0 And tbD_VAL.Text.Trim.Length > 0 Then
            If (Year(Common.Convert_DDdotMMdotYYYY_To_Date(tbD_VAL.Text.Trim)) - Year(Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REFER_FIRST.Text.Trim))) > 2 Then
                Beep()
                MsgBox("Год в дате первоначальной операции может быть меньше отчетного года не больше чем на 2 года.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabUSLUGI
                tbD_REFER_FIRST.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' The first-payment direction, when its combo is enabled and filled, must differ from the
        ' service direction.
        If cmbVID_DIRECTION_FIRST.Enabled AndAlso cmbVID_DIRECTION.Text.Trim.Length > 0 And cmbVID_DIRECTION_FIRST.Text.Trim.Length > 0 Then
            If cmbVID_DIRECTION.Text.Trim = cmbVID_DIRECTION_FIRST.Text.Trim Then
                Beep()
                MsgBox("Направление первоначального платежа (зачисления) не может совпадать с направлением возврата платежа (зачисления).", MsgBoxStyle.Exclamation, Me.Text)
                Me.tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_DIRECTION_FIRST.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' For service directions 3 and 4 with a service kind and a correspondent currency other
        ' than "643", two confirmations follow in turn with different wording. Cancel at either
        ' stops, and DefaultButton2 makes Cancel the default button.
        If cmbVID_DIRECTION.Text.Trim.Length > 0 And cmbVID_USLUG.Text.Trim.Length > 0 And (cmbVID_DIRECTION.Text.Trim = "3" Or cmbVID_DIRECTION.Text.Trim = "4") Then
            If cmbKOD_VAL.Text.Trim <> "643" Then
                If MsgBox("Код валюты корреспондентского счёта не равен 643." & vbCrLf & sWho & " ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Cancel Then
                    Me.tabOPLATA_D.SelectedTab = tabUSLUGI
                    Me.cmbKOD_VAL.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        If cmbVID_DIRECTION.Text.Trim.Length > 0 And cmbVID_USLUG.Text.Trim.Length > 0 Then
            If (cmbVID_DIRECTION.Text.Trim = "3" Or cmbVID_DIRECTION.Text.Trim = "4") AndAlso cmbKOD_VAL.Text.Trim <> "643" Then
                Beep()
                ' sWho is rebuilt with the same two values chosen at the start of the method.
                If _userOperation = Action.Insert Then
                    sWho = "Продолжить добавление платежа"
                Else
                    sWho = "Продолжить коррекцию платежа"
                End If
                If MsgBox("Если код направления платежа 3 или 4, то код валюты платежа должен быть 643." & vbCrLf & vbCrLf & sWho & " ?" & vbCrLf, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Cancel Then
                    Me.tabOPLATA_D.SelectedTab = tabUSLUGI
                    Me.cmbKOD_VAL.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' The resident debtor INN, when given, must be 10 or 12 characters long; only its length
        ' is checked.
        If tbPRIM_INN_DOLG.Text.Trim.Length > 0 AndAlso tbPRIM_INN_DOLG.Text.Trim.Length <> 10 And tbPRIM_INN_DOLG.Text.Trim.Length <> 12 Then
            Beep()
            MsgBox("ИНН должника (кредитора) резидента указан не полностью." & vbCrLf & "ИНН должен быть 10 или 12 символов.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabUSLUGI
            tbPRIM_INN_DOLG.Focus()
            Check = False
            Exit Function
        End If

        ' The term accepts the three listed words in any letter case; anything else must convert
        ' to a whole number above zero. "12" passes and "-3" or "abc" stop, while "0000" passes
        ' only because it is listed.
        If cmbKONTR_SROK.Text.Trim.Length > 0 Then
            Select Case cmbKONTR_SROK.Text.Trim.ToUpper
                Case "НДАН", "СВТР", "0000" 'Ок
                Case Else
                    Try
                        If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Me.Text)
                            tabOPLATA_D.SelectedTab = tabDOP_INFO
                            cmbKONTR_SROK.Focus()
                            Check = False
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Me.Text)
                        tabOPLATA_D.SelectedTab = tabDOP_INFO
                        cmbKONTR_SROK.Focus()
                        Check = False
                        Exit Function
                    End Try
            End Select
        End If

        ' The other-document date must pass CheckDate and not be later than the base date. An
        ' operation date before it only warns.
        If Len(Trim(tbD_KONTR_OTHER.Text)) > 0 Then
            If Not CheckDate(Trim(tbD_KONTR_OTHER.Text)) Then
                Beep()
                MsgBox("Некорректное значение даты иного документа.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOGOVOR
                tbD_KONTR_OTHER.Focus()
                Check = False
                Exit Function
            End If

            If FormatDateForEqual(tbD_KONTR_OTHER.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата иного документа превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOGOVOR
                tbD_KONTR_OTHER.Focus()
                Check = False
                Exit Function
            End If

            If tbD_REFER.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_REFER.Text.Trim) < FormatDateForEqual(tbD_KONTR_OTHER.Text.Trim) Then
                Beep()
                If MsgBox("Дата операции раньше даты иного документа." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    tbD_REFER.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' Other-document fields cannot be combined with a passport number or, otherwise, with a
        ' contract number. Focus goes to the number field when it is filled, else to the date
        ' field.
        If ((tbD_KONTR_OTHER.Text.Trim.Length > 0 Or tbN_KONTR_OTHER.Text.Trim.Length > 0) And cmbPS.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Платёж уже идентифицирован на УК.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabDOGOVOR
            If tbN_KONTR_OTHER.Text.Trim.Length > 0 Then
                tbN_KONTR_OTHER.Focus()
            Else
                tbD_KONTR_OTHER.Focus()
            End If
            Check = False
            Exit Function
        ElseIf ((tbD_KONTR_OTHER.Text.Trim.Length > 0 Or tbN_KONTR_OTHER.Text.Trim.Length > 0) And tbN_KONTR.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Платёж уже идентифицирован на Контракт (Договор).", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabDOGOVOR
            If tbN_KONTR_OTHER.Text.Trim.Length > 0 Then
                tbN_KONTR_OTHER.Focus()
            Else
                tbD_KONTR_OTHER.Focus()
            End If
            Check = False
            Exit Function
        End If

        ' The other-document number and date should come as a pair; a missing half only warns, and
        ' Cancel stops on that half.
        If tbD_KONTR_OTHER.Text.Trim.Length > 0 Or tbN_KONTR_OTHER.Text.Trim.Length > 0 Then
            If tbD_KONTR_OTHER.Text.Trim.Length = 0 Then
                If MsgBox("Не соблюдена парность значений. Указан Номер иного документа, но не указана Дата иного документа." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    tabOPLATA_D.SelectedTab = tabDOGOVOR
                    tbD_KONTR_OTHER.Focus()
                    Check = False
                    Exit Function
                End If
            ElseIf tbN_KONTR_OTHER.Text.Trim.Length = 0 Then
                If MsgBox("Не соблюдена парность значений. Указана Дата иного документа, но не указан Номер иного документа." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                    tabOPLATA_D.SelectedTab = tabDOGOVOR
                    tbN_KONTR_OTHER.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' The periodic fixed payment flag needs a passport number.
        If cmbPS.Text.Trim.Length = 0 And chkPRIZ_FIX.Checked Then
            Beep()
            MsgBox("Признак периодического фиксированного платежа может быть указан только для платежа по учтенному контракту, указанному в пункте 8.5 Инструкции Банка России № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            chkPRIZ_FIX.Focus()
            Check = False
            Exit Function
        End If

        ' The passport must also be of a contract kind per IsNumberPSKontract and be accepted by
        ' IsPS_F1_VBK_R7_2_1_PRIZ.
        If cmbPS.Text.Trim.Length > 0 Then
            If Not IsNumberPSKontract(cmbPS.Text.Trim) And chkPRIZ_FIX.Checked Then
                Beep()
                MsgBox("Признак периодического фиксированного платежа может быть указан только для платежа по учтенному контракту (тип 1, 2, 3, 4 или 9), указанному в пункте 8.5 Инструкции Банка России № 181-И.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                chkPRIZ_FIX.Focus()
                Check = False
                Exit Function
            End If
            ' PS_ID is read from the first DS_PS table at the row matching the combo's
            ' SelectedIndex, so that table and the combo items must stay in the same order.
            If chkPRIZ_FIX.Checked AndAlso Not _
                IsPS_F1_VBK_R7_2_1_PRIZ(_resident_id, CInt(Me.DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID")), cmbPS.Text.Trim) Then
                Beep()
                MsgBox("Внимание!" & vbCrLf & "Признак периодического фиксированного платежа может быть указан только для платежа по учтенному контракту, указанному в пункте 8.5 Инструкции Банка России № 181-И." & vbCrLf & vbCrLf & "", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabOPLATA
                chkPRIZ_FIX.Focus()
                Check = False
                Exit Function
            End If
            ' Conversely, an eligible passport with the flag unchecked asks whether to go on; only
            ' No stops. AndAlso keeps the question from appearing for passports that are not
            ' eligible.
            If (Not chkPRIZ_FIX.Checked) AndAlso _
                IsPS_F1_VBK_R7_2_1_PRIZ(_resident_id, CInt(Me.DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID")), cmbPS.Text.Trim) AndAlso _
                Message.Question("Внимание! Платёж идентифицирован на учтенный контракт, указанный в пункте 8.5 Инструкции Банка России № 181-И." & vbCrLf &
                                 "Возможно, Вы забыли установить признак периодического фиксированного платежа.", "Продолжить?", sWho, True) = DialogResult.No Then
                Me.tabOPLATA_D.SelectedTab = Me.tabOPLATA
                chkPRIZ_FIX.Focus()
                Check = False
                Exit Function
            End If

        End If

        ' The flag is also refused for operations dated before 01.10.2012.
        If tbD_REFER.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_REFER.Text) < FormatDateForEqual("01.10.2012") And chkPRIZ_FIX.Checked Then
            Beep()
            MsgBox("Признак периодического фиксированного платежа по учтенному контракту, указанному в пункте 8.5 Инструкции Банка России № 181-И может указываться только для платежа с датой не ранее 01.10.2012.", MsgBoxStyle.Exclamation, Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            chkPRIZ_FIX.Focus()
            Check = False
            Exit Function
        End If

        ' Operation code "ППП" in the services section expects service direction 1 or 2; anything
        ' else only warns.
        If cmbF402_KODOP.Text.Trim = "ППП" And cmbVID_DIRECTION.Text.Trim <> "1" And cmbVID_DIRECTION.Text.Trim <> "2" Then
            If MsgBox("При указании кода вида операции ППП, направление платежа может принимать значение 1 или 2." & vbCrLf & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                Me.tabOPLATA_D.SelectedTab = tabUSLUGI
                Me.cmbVID_DIRECTION.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' An acceptance date needs a submission date, except in Insert mode with
        ' blnTunerOplataDViewMsgCHECK_D_SPR_PRED set to "4" through "7". The acceptance date may
        ' not precede the submission date.
        If tbD_ACCEPT.Text.Trim.Length > 0 Then
            If tbD_SPR_PRED.Text.Trim.Length = 0 And Not (_userOperation = Action.Insert And (blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "4" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "5" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "6" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "7")) Then
                Beep()
                MsgBox("Укажите Дату представления справки.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_SPR_PRED.Focus()
                Check = False
                Exit Function
            ElseIf FormatDateForEqual(tbD_ACCEPT.Text.Trim) > FormatDateForEqual(Format(DateTime.Now, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата принятия справки превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_ACCEPT.Focus()
                Check = False
                Exit Function
            ElseIf tbD_SPR_PRED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbD_ACCEPT.Text.Trim) < FormatDateForEqual(tbD_SPR_PRED.Text.Trim) Then
                    Beep()
                    MsgBox("Дата принятия справки меньше Даты представления справки.", MsgBoxStyle.Exclamation, Me.Text)
                    tabOPLATA_D.SelectedTab = tabDOP_INFO
                    tbD_ACCEPT.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' Only when gBankRegNumber equals this value, the submission date is required for
        ' directions 0, 1 and 9, or when settlement abroad or correction is set.
        If gBankRegNumber = "2440/0000" Then
            If tbD_SPR_PRED.Text.Trim.Length = 0 AndAlso (cmbDIRECTION.Text.Trim.Substring(0, 1) = "0" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "9" Or chkPRIZ_OUT.Checked Or chkKOR.Checked) Then
                Beep()
                MsgBox("Укажите Дату представления справки.", MsgBoxStyle.Exclamation, Me.Text)
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_SPR_PRED.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' VK.OKSMT_GetName sets flag for the partner's country code. When it is set, the user is
        ' warned that the country is on the high-risk list, and Cancel stops on the add-partner
        ' button.
        If tbKODS_IN_PART.Text.Trim.Length > 0 Then
            Dim flag As Boolean = False, str As String = ""
            VK.OKSMT_GetName(tbKODS_IN_PART.Text.Trim, str, flag)
            If flag Then 'Если есть информация в справочнике
                If MsgBox("Внимание!" & vbCrLf & vbCrLf &
                    "Страна получателя платежа (при списании) или плательщика (при зачислении) входит в перечень стран с повышенным уровнем риска." & vbCrLf & vbCrLf & vbCrLf &
                    "Продолжить выполнение операции?" & vbCrLf & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Предупреждающее сообщение") = MsgBoxResult.Cancel Then

                    tabOPLATA_D.SelectedTab = tabIN_PART
                    btnAddInPartner.Focus()
                    Check = False
                    Exit Function
                End If
            End If
        End If

        ' The no-documents flag is refused when a passport number is given.
        If cmbPS.Text.Trim.Length > 0 AndAlso chkPR_NO_DOCUMENTS.Checked Then
            Message.Information("Признак ""без документов"" (Приложение 3 Пункт 3.1 Инструкции №138-И) может быть указан только для платежа не по УК (ПС).", "", Me.Text)
            tabOPLATA_D.SelectedTab = tabOPLATA
            chkPR_NO_DOCUMENTS.Focus()
            Check = False
            Exit Function
        End If

        ' With index 2 and a passport, the documents sign must be present and must not start with
        ' 1 or 5. Signs starting with 2, 3 or 4 pass.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            If cmbPS.Text.Trim.Length > 0 Then
                If cmbPR_PRED_DOC.Text.Length = 0 Or
                   (cmbPR_PRED_DOC.Text.Length > 0 AndAlso (cmbPR_PRED_DOC.Text.Substring(0, 1) = "1" Or cmbPR_PRED_DOC.Text.Substring(0, 1) = "5")) Then
                    Message.Information("В признаке представления документов необходимо указать одно из следующих значений: 2, 3, 4.", Me.Text)
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbPR_PRED_DOC.Focus()
                    Check = False
                    Exit Function
                End If
            End If
            ' Without a passport, an empty documents sign only asks; No stops.
            If cmbPS.Text.Trim.Length = 0 AndAlso cmbPR_PRED_DOC.Text.Length = 0 AndAlso Message.Question("Не указан признак представления документов.", "Продолжить?", Me.Text, True) = DialogResult.No Then
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbPR_PRED_DOC.Focus()
                Check = False
                Exit Function
            End If
        End If

        ' Check shows no message of its own here. It switches to the additional tab and selects
        ' the GUID text through SelectTextInControl.
        If Not CheckExistPLAT_GUID() Then
            tabOPLATA_D.SelectedTab = tabDOP_INFO
            SelectTextInControl(tbPLAT_GUID)
            Check = False
            Exit Function
        End If

        ' Schedule rows are allowed only when IsEnabledGrafVozvr returns True. Otherwise the check
        ' stops on the schedule tab without focusing a control.
        If Not IsEnabledGrafVozvr() AndAlso
           gridGrafVozvr.RowCount > 0 Then
            Message.Information("График репатриации заполняется для платежей:" & vbCrLf &
                                "  - Клиента Банка физического лица резидента;" & vbCrLf &
                                "  - не по УК;" & vbCrLf &
                                "  - 40-ой группы с признаком 2, 9 или 0.", Me.Text)
            tabOPLATA_D.SelectedTab = tabGRAF_VOZVR
            Check = False
            Exit Function
        End If

        ' Adds SUM_VOZV for rows whose GRAF_VALK equals the contract currency, using the displayed
        ' formatted values. Rows in other currencies or with a blank sum are skipped. For example,
        ' rows of 300 and 400 against a contract sum of 500 total 700 and prompt; only No stops.
        If gridGrafVozvr.RowCount > 0 Then
            Dim dSum_Osnov_Dolg As Double = 0
            For Each dr As DataGridViewRow In gridGrafVozvr.Rows
                If dr.Cells("GRAF_VALK").FormattedValue.ToString().Length > 0 AndAlso
                    dr.Cells("GRAF_VALK").FormattedValue.ToString() = cmbVALK.Text.Trim() AndAlso
                    dr.Cells("SUM_VOZV").FormattedValue.ToString().Length > 0 Then
                    dSum_Osnov_Dolg += CDbl(dr.Cells("SUM_VOZV").FormattedValue)
                End If
            Next
            If dSum_Osnov_Dolg > CDbl(tbSUMK.Text.Trim()) Then
                If Message.Question("Сумма платежей по погашению основного долга, указанных в валюте цены контракта платежа, превышает сумму платежа.", "Продолжить?", Me.Text, True) = DialogResult.No Then
                    tabOPLATA_D.SelectedTab = tabGRAF_VOZVR
                    Check = False
                    Exit Function
                End If
            End If
        End If

    End Function

End Class
