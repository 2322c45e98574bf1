' Validates the credit-contract registration form before saving, and provides helpers to sum or
' delete the chosen payment or PD rows, to lock the address fields by registration date, and to
' load contract-type codes. Check first trims its text fields, then runs checks in a fixed order:
' resident details, partners, contract, transfer, rate, debt, repayment, signatures and additional
' info. Each failing check records the tab and control to highlight and throws an exception, and
' one shared catch block shows the message and moves the focus. An empty message marks a declined
' confirmation prompt or a helper that returned False, so the catch shows no extra warning for it.
' FillKodContract fills cmbContractCode, and Check reads the first character of each item text as
' the contract-type code.
Imports ClosedXML.Excel
Imports BCCAS.Security
Imports BCCAS.Data
Imports BCCAS.Message
Imports BCCAS.Dictionary

Imports BCCAS.Data.ValueFormatControl
Imports BCCAS.Data.DescriptionFormat


Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes. On the first failure it warns, moves to the
    ''' offending tab and control, and returns False. tabError, ctrError and nameUkItem change as
    ''' the checks go on, so a throw reports whatever values were set last.
    ''' </summary>
    Private Function Check() As Boolean
        Dim tabError As TabPage = Nothing, ctrError As Control = Nothing, msg As String = ""

        Dim nameUkItem As String = ""

        ' Trimming writes back into the controls, so the later Length tests treat whitespace-only
        ' input as empty and the user sees the trimmed values afterwards.
        tbD_UK.Text = tbD_UK.Text.Trim
        tbN_UK.Text = tbN_UK.Text.Trim

        cmbPR_RES.Text = cmbPR_RES.Text.Trim
        tbN_PS_DR.Text = tbN_PS_DR.Text.Trim
        tbD_CLOSE_DR.Text = tbD_CLOSE_DR.Text.Trim

        cmbFIOUpolnomB.Text = cmbFIOUpolnomB.Text.Trim
        tbDOLUpolnomB.Text = tbDOLUpolnomB.Text.Trim

        cmbFIOUpolnomR1.Text = cmbFIOUpolnomR1.Text.Trim
        tbDOLUpolnomR1.Text = tbDOLUpolnomR1.Text.Trim

        cmbFIOUpolnomR2.Text = cmbFIOUpolnomR2.Text.Trim
        tbDOLUpolnomR2.Text = tbDOLUpolnomR2.Text.Trim

        Try
            ' nameUkItem is the section code chosen in cmbVBKSection when tabError is not
            ' currently among the tabs; "R1" stays in force until the currency prompt or the
            ' signature checks change it.
            nameUkItem = "R1"

            tabError = tabResidentDetails

            ' These two emptiness checks must come before any Substring(0, 1) on cmbContractCode
            ' or cmbPR_RES further down, since Substring on empty text would throw and the catch
            ' would show that exception's message instead.
            If cmbContractCode.Text.Length = 0 Then
                ctrError = cmbContractCode
                Throw New Exception("Укажите код вида кредитного договора.")
            End If

            If cmbPR_RES.Text.Length = 0 Then
                ctrError = cmbPR_RES
                Throw New Exception("Укажите признак резидента.")
            End If

            ' Both parts are compared as trimmed text against exactly four characters; later they
            ' are joined as "RegN1/RegN2" and compared with Common.gBankRegNumber to detect this
            ' bank's own numbers.
            If tbRegN1.Text.Trim.Length <> 4 Then
                ctrError = tbRegN1
                Throw New Exception("Вторая часть уникального номера должна состоять из 4 символов.")
            End If

            If tbRegN2.Text.Trim.Length <> 4 Then
                ctrError = tbRegN2
                Throw New Exception("Третья часть уникального номера должна состоять из 4 символов.")
            End If

            ' The upper-case value is written back to the field, so the format check and the
            ' prefix comparisons below all see the same text.
            tbN_UK.Text = tbN_UK.Text.ToUpper

            msg = ""
            ' Builds the full unique number from five slash-separated parts, taking only the first
            ' character of each combo. For example, "ABC", "1234", "5678", contract item "1    -
            ' ..." and resident item "1 ..." give "ABC/1234/5678/1/1". Check_Format_PS fills msg
            ' with the reason when it returns False.
            If Not Check_Format_PS(tbN_UK.Text & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & cmbContractCode.Text.Substring(0, 1) & "/" & cmbPR_RES.Text.Substring(0, 1), msg, True) Then
                ctrError = tbN_UK
                Throw New Exception(msg)
            End If

            'Изм.3 от 23.08.2012
            If FormatDateForEqual(tbD_UK.Text) >= FormatDateForEqual("01.10.2012") Then
                ' For registration dates at or after the fixed cutoff, a fifth part that differs
                ' from sResidentType only raises a warning the user can override. The warning is
                ' skipped when sResidentType is empty or the fifth part is "0". Answering No
                ' throws an empty message, so only the focus change follows.
                If sResidentType.Length > 0 Then
                    If sResidentType <> cmbPR_RES.Text.Substring(0, 1) Then
                        If cmbPR_RES.Text.Substring(0, 1) <> "0" Then
                            If Question("Значение в пятой части уникального номера не соответствует типу Клиента Банка.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                                ctrError = cmbPR_RES
                                Throw New Exception("")
                            End If
                        End If
                    End If
                End If
            End If

            '19.07.2019 - добавление проверок по типу клиента
            If tbN_UK.Text.Substring(0, 4) >= "01.10.2012".Substring(8, 2) & "01.10.2012".Substring(3, 2) Then
                '7.11.2 решения : у УК (ПС), оформленных после 01.10.2012,  символ в пятой части номера должен соответствовать типу Клиента Банка: 
                '- 1 – юридическое лицо или его филиал; 
                '- 2 – физическое лицо – индивидуальный предприниматель;
                '- 3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой.
                If cmbPR_RES.Text.Substring(0, 1) = "0" Then
                    ' The cutoff key is built from the cutoff literal as characters 8–9 followed
                    ' by characters 3–4, which gives two-digit year then month. It is compared as
                    ' text with the first four characters of tbN_UK. Numbers at or past the key
                    ' may not use "0" as the fifth part. Earlier numbers from "0407" up must use
                    ' "0", and lower numbers are not constrained here.
                    ctrError = cmbPR_RES
                    Throw New Exception("У УК (ПС), оформленных после 01.10.2012,  символ в пятой части номера должен соответствовать типу Клиента Банка:" & ControlChars.NewLine &
                                        "1 – юридическое лицо или его филиал;" & ControlChars.NewLine &
                                        "2 – физическое лицо – индивидуальный предприниматель;" & ControlChars.NewLine &
                                        "3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой.")
                End If
            ElseIf tbN_UK.Text.Substring(0, 4) >= "0407" Then
                '7.11.1 решения : у ПС, оформленных до 01.10.2012,  необходимо указать 0 в пятой части номера
                If cmbPR_RES.Text.Substring(0, 1) <> "0" Then
                    ctrError = cmbPR_RES
                    Throw New Exception("У ПС, оформленных до 01.10.2012,  необходимо указать 0 в пятой части номера.")
                End If
            End If

            '16.12.2020 - изменение для отмены проверок для новых УК
            If tbN_UK.Text.Substring(0, 4) >= "0611" Then

                ' For numbers whose prefix is at or above "0611", the registration date is
                ' required unless the number starts with "#". For lower prefixes, the ElseIf
                ' branch requires the date to be left empty.
                If tbD_UK.Text.Length = 0 Then

                    '2021-11-12
                    If tbN_UK.Text.Substring(0, 1) <> "#" Then
                        ctrError = tbD_UK
                        Throw New Exception("Отсутствует дата постановки на учёт контракта.")
                    End If

                Else
                    ' Every date comparison runs both sides through FormatDateForEqual. "Today" is
                    ' Common.gBaseDate rendered in the same dd.MM.yyyy text, not the system clock.
                    If FormatDateForEqual(tbD_UK.Text) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                        ctrError = tbD_UK
                        Throw New Exception("Дата постановки на учёт контракта должна быть не позже текущей даты.")
                    End If

                    '16.12.2020
                    'если старый уникальный номер банка, то можно пропустить проверки 
                    If (tbD_UK.Text.Substring(3, 2) <> tbN_UK.Text.Substring(2, 2) Or tbD_UK.Text.Substring(8, 2) <> tbN_UK.Text.Substring(0, 2)) And tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = Common.gBankRegNumber Then
                        ' Only numbers carrying this bank's own registration parts are matched.
                        ' For them, the date's characters 3–4 (month) and 8–9 (year) must equal
                        ' characters 2–3 and 0–1 of tbN_UK. Numbers from other banks skip the
                        ' match.
                        ctrError = tbD_UK
                        Throw New Exception("Дата постановки на учёт контракта должна соответствовать дате в уникальном номере.")
                    End If
                End If
            ElseIf tbD_UK.Text.Trim.Length > 0 Then
                ctrError = tbD_UK
                Throw New Exception("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.")
            End If

            If tbD_PRED.Text.Trim.Length > 0 Then

                If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbD_PRED
                    Throw New Exception("Дата представления документов для постановки на учёт (принятия на обслуживание) кредитного договора должна быть не позже текущей даты.")
                End If

                Dim dPerevod As String = ""
                If gridPerevod.RowCount > 0 Then
                    ' The last row of gridPerevod supplies the acceptance date. When present, it
                    ' replaces the registration date as the upper bound for tbD_PRED.
                    dPerevod = gridPerevod("D_OFORM_PEREVOD", gridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
                End If

                If tbD_UK.Text.Length > 0 Then
                    If dPerevod.Length = 0 Then
                        ' The bound against tbD_UK applies only when there is no transfer date, so
                        ' besides today at most one of the two upper bounds is enforced.
                        If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(tbD_UK.Text) Then
                            ctrError = tbD_PRED
                            Throw New Exception("Дата представления документов для постановки на учёт кредитного договора должна быть не позже даты постановки на учёт.")
                        End If
                    End If
                End If
                If dPerevod.Length > 0 Then
                    If FormatDateForEqual(tbD_PRED.Text.Trim) > FormatDateForEqual(dPerevod) Then
                        ctrError = tbD_PRED
                        Throw New Exception("Дата представления документов для принятия на обслуживание кредитного договора должна быть не позже даты принятия на обслуживание.")
                    End If
                End If
            End If

            'Empty Name of UK's bank
            If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
                ' The bank name is checked after all the date rules, so only this failure reports
                ' on the transfer-info tab. The earlier ones report on the resident tab.
                ctrError = tbNAMEB_OFORM
                tabError = tabPerevodInfo
                Throw New Exception("Отсутствует наименование банка УК.")
            End If

            'Empty Name of Resident
            If Not CheckResidentRekv() Then
                ' CheckResidentRekv reporting False ends with an empty message. No control has
                ' been assigned by this point, so the user lands on the resident tab with nothing
                ' selected.
                Throw New Exception("")
            End If

            'Страна нерезидента входит в черный список

            Dim lIsZnFlag As New System.Collections.Generic.List(Of String)
            ' ZnFlag is reset for each row so a flag from one partner cannot carry over to the
            ' next. Flagged partner names are collected first so that a single prompt lists them
            ' all.
            Dim ZnFlag As Boolean = False

            For Each row As DataGridViewRow In gridPartners.Rows

                ZnFlag = False

                Dim strok As String = (row.Cells("KODS").FormattedValue.ToString)

                ' поиск по справочнику
                Dim NAMES As String = ""

                OKSMT_GetName(strok, NAMES, ZnFlag)

                If ZnFlag = True Then
                    lIsZnFlag.Add(row.Cells("NAMEP").FormattedValue.ToString)
                End If

            Next

            If lIsZnFlag.Count > 0 Then
                ' With one flagged partner, the prompt names it in one sentence. With several, the
                ' names are joined by ";" and a line break, followed by a trailing ";" and the
                ' plural verb. Declining returns the user to the partners tab.
                If Question(If(lIsZnFlag.Count = 1, "Страна нерезидента " & lIsZnFlag(0) & " входит ", "Страны следующих нерезидентов:" & ControlChars.NewLine & String.Join(";" & ControlChars.NewLine, lIsZnFlag) & ";" & ControlChars.NewLine & "входят ") & "в перечень стран с повышенным уровнем риска.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                    tabError = tabPartnersDetails
                    Throw New Exception("")
                End If
            End If

            'Change by 06.03.2020
            If _dog_id = 0 Or _dog_npp = 0 Then
                ' A zero in either _dog_id or _dog_npp means no contract or supplementary
                ' agreement is linked; both must be non-zero to continue.
                ctrError = tbN_KONTR
                tabError = tabDogovorDetails
                Throw New Exception("Укажите реквизиты кредитного договора (дополнительного соглашения).")
            End If

            ' Failures from here report on the contract tab until tabRI_6 is selected, except the
            ' currency prompt, which picks its own tab.
            tabError = tabDogovorDetails

            '14.10.2019
            If tbF2_R3_G10.Text.Trim.Length = 0 Then
                ' The term code must be present, and only its first trimmed character is inspected
                ' to reject "5".
                ctrError = tbF2_R3_G10
                Throw New Exception("Не указан код срока привлечения (предоставления) денежных средств." & _
                                    ControlChars.CrLf & "Измените сведения кредитного договора.")
            Else
                If tbF2_R3_G10.Text.Trim.Substring(0, 1) = "5" Then
                    ctrError = tbF2_R3_G10
                    Throw New Exception("Код срока привлечения (предоставления) денежных средств ""5"" отсутствует в списке действующих кодов Инструкции Банка России №181-И." & _
                                    ControlChars.CrLf & "Измените сведения кредитного договора.")
                End If
            End If


            If cmbContractCode.Text.Length > 0 Then
                If _dog_type.Length > 0 Then
                    ' A contract-type mismatch with _dog_type is a warning the user can confirm.
                    ' ctrError is cleared so that declining only switches to the contract tab.
                    If cmbContractCode.Text.Substring(0, 1) <> _dog_type Then '7.11.1 КОД ВИДА
                        If Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine &
                                    "Код вида кредитного договора в уникальном номере не соответствует коду вида кредитного договора в условиях договора.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                            ctrError = Nothing
                            Throw New Exception("")
                        End If
                    End If
                End If
            End If


            '29.11.2019
            If _userOperation = Action.Edit Then
                ' In edit mode, changing tbKVALK away from the stored _dog_valk shows a two-step
                ' reminder whose document codes depend on whether the contract-type code is "6".
                ' Declining goes to the PD tab, using section "R3" when that tab is not shown.
                If _dog_valk <> tbKVALK.Text.Trim Then
                    Dim strHelp As String = ""
                    If cmbContractCode.Text.Substring(0, 1) = "6" Then
                        strHelp = "1. Ввести подтверждающий документ с кодом 13_4 для списания текущей задолженности по старой валюте;" & ControlChars.NewLine &
                                  "2. Ввести подтверждающий документ с кодом 12_3 для начисления начальной задолженности в новой валюте."
                    Else
                        strHelp = "1. Ввести подтверждающий документ с кодом 13_3 для списания текущей задолженности по старой валюте;" & ControlChars.NewLine &
                                  "2. Ввести подтверждающий документ с кодом 12_4 для начисления начальной задолженности в новой валюте."
                    End If
                    If Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine &
                                    "Изменился код валюты цены кредитного договора." & ControlChars.NewLine & _
                                    "Не забудьте выполнить следующие действия: " & ControlChars.NewLine & _
                                    strHelp, "Продолжить коррекцию?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        ctrError = Nothing
                        tabError = tabPDInfo
                        nameUkItem = "R3"
                        Throw New Exception("")
                    End If

                End If
            End If


            '01.12.2020 - ДОРАБОТКИ С УЧЕТОМ ОПЕРАЦИИ ПРИНЯТИЯ НА ОБСЛУЖИВАНИЕ
            If Not gridPerevod_Check() Then
                ' A False result from gridPerevod_Check leaves Check directly and bypasses the
                ' catch, so this method shows no warning and changes no tab or focus here.
                Return False
            End If

            tabError = tabRI_6

            If tbN_PS_DR.Text.Length > 0 Then
                msg = ""
                ' The previously assigned number goes through the same Check_Format_PS rule as the
                ' main number, but as entered, without assembling any parts.
                If Not Check_Format_PS(tbN_PS_DR.Text, msg, True) Then
                    ctrError = tbN_PS_DR
                    Throw New Exception(msg)
                End If
            End If


            '26.11.2021
            If tbD_CLOSE_DR.Text.Length > 0 Then
                ' ctrError is set before both checks so that either failure focuses the close-date
                ' field. The close date needs a previous number and, when a registration date
                ' exists, may not be later than it.
                ctrError = tbD_CLOSE_DR
                If tbN_PS_DR.Text.Length = 0 Then
                    Throw New Exception("Дата снятия с учета ранее оформленного УК указывается только при заполнении информации о ранее присвоенном кредитному договору уникальном номере.")
                End If
                If tbD_UK.Text.Length > 0 Then
                    If FormatDateForEqual(tbD_CLOSE_DR.Text) > FormatDateForEqual(tbD_UK.Text) Then
                        Throw New Exception("Дата снятия с учета ранее оформленного УК должна быть не позже даты постановки на учёт.")
                    End If
                End If
            End If


            '06.06.2021
            ctrError = cmbF2_R61_G2

            tabError = tabRI_7_1_2

            ' The field needs at least six characters, and its first three must begin some item of
            ' its own list; FindString returns -1 when none does. ctrError already points at this
            ' combo before the test.
            If cmbF2_R61_G2.Text.Trim.Length > 0 Then
                If cmbF2_R61_G2.Text.Trim.Length < 6 Then
                    Throw New Exception("Некорректое значение кода ставки ЛИБОР.")
                Else
                    Dim sCodeLibor As String = cmbF2_R61_G2.Text.Substring(0, 3)
                    If cmbF2_R61_G2.FindString(sCodeLibor) < 0 Then
                        Throw New Exception("Некорректое значение кода ставки ЛИБОР. Код ЛИБОР " & sCodeLibor & " отсутствует в справочнике.")
                    End If
                End If
            End If

            '10.06.2021
            tabError = tabRI_7_3

            ' CheckSUM_ZADOL receives ctrError. Unless it changes that value, a failure here
            ' focuses the rate combo set above, on the debt tab.
            If Not CheckSUM_ZADOL(ctrError) Then
                Throw New Exception("")
            End If

            tabError = tabRI_8_1_2
            ' Filled repayment-schedule rows require at least one of the two basis checkboxes to
            ' be ticked. Neither is needed when the grid is empty.
            If gridGrafVozvr.RowCount > 0 And chkF2_R9_1_1.Checked = False And chkF2_R9_1_2.Checked = False Then
                ctrError = Nothing
                Throw New Exception("Отсутствуют основания заполнения подпункта 8.2.")
            End If


            tabError = tabRI_8_3_4
            ctrError = tbF2_R67_SUM
            If tbF2_R67_SUM.Text.Trim.Length > 0 Then
                ' A non-numeric value (CDbl throws) and a value of zero or less end in the same
                ' message. The inner catch also receives the <= 0 exception and rethrows an
                ' identical one to the outer catch. CDbl parses using the current culture.
                Try
                    If CDbl(tbF2_R67_SUM.Text) <= 0 Then
                        Throw New Exception("Некорректное значение суммы.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы.")
                End Try
            End If


            ' From here on, nameUkItem is "DOP", the section code used for the signature and
            ' additional-info tabs.
            nameUkItem = "DOP"

            '15.07.2019
            '7.11.2 ДОБАВЛЕНИЕ ПРОВЕРКИ
            tabError = tabSignatures

            ' The bank signatory's name and position must be filled together or both left empty.
            ' For client signatories, only a position without a name is rejected; a name alone
            ' passes.
            If tbDOLUpolnomB.Text.Length = 0 And cmbFIOUpolnomB.Text.Length > 0 Then
                ctrError = tbDOLUpolnomB
                Throw New Exception("Отсутствует должность Уполномоченного лица банка.")
            ElseIf tbDOLUpolnomB.Text.Length > 0 And cmbFIOUpolnomB.Text.Length = 0 Then
                ctrError = cmbFIOUpolnomB
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица банка.")
            End If

            If cmbFIOUpolnomR1.Text.Length = 0 And tbDOLUpolnomR1.Text.Length > 0 Then
                ctrError = cmbFIOUpolnomR1
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.")
            End If

            If tbDOLUpolnomR2.Text.Length > 0 And cmbFIOUpolnomR2.Text.Length = 0 Then
                ctrError = cmbFIOUpolnomR2
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.")
            End If

            '24.10.2020 - код DFD (дата подписи <> Дата постановки кредитного договора на учет в банке)
            '   Банк-резидент
            If tbDatePodpisiB.Text.Trim.Length > 0 Then
                ' The bank signature date is bounded below by the registration date and above by
                ' today. The client signature dates are bounded only by today.
                If FormatDateForEqual(tbDatePodpisiB.Text.Trim) < FormatDateForEqual(tbD_UK.Text.Trim) Then
                    ctrError = tbDatePodpisiB
                    Throw New Exception("Дата подписи уполномоченным лицом от банка не должна быть ранее даты постановки кредитного договора на учёт..")
                End If

                If FormatDateForEqual(tbDatePodpisiB.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbDatePodpisiB
                    Throw New Exception("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.")
                End If
            End If

            '    Клиент-резидент 1-й подписи
            If tbDatePodpisiR1.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbDatePodpisiR1
                    Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
                End If
            End If

            '    Клиент-резидент 2-й подписи
            If tbDatePodpisiR2.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbDatePodpisiR2
                    Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
                End If
            End If

            '26.11.2021
            tabError = tabDopInfo
            ' For a new record, both the submission method and the date are mandatory. The
            ' both-empty prompt and the one-sided checks below can therefore fire only for other
            ' operations.
            If _userOperation = Action.Add Then
                If (cmbTYPE_DOC_PRED.Text.Trim.Length = 0 Or tbDATE_DOC_PRED.Text.Trim.Length = 0) Then
                    ctrError = cmbTYPE_DOC_PRED
                    Throw New Exception("Укажите способ и дату представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта.")
                End If
            End If

            If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 AndAlso tbDATE_DOC_PRED.Text.Trim.Length = 0 Then
                ' Any answer other than Yes cancels here, whereas the other prompts in this method
                ' cancel only on No.
                If Question("Отсутствует способ представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредитного договора.", "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                    ctrError = cmbTYPE_DOC_PRED
                    Throw New Exception("")
                End If
            End If

            If (cmbTYPE_DOC_PRED.Text.Trim.Length = 0 And tbDATE_DOC_PRED.Text.Trim.Length > 0) Then
                ctrError = cmbTYPE_DOC_PRED
                Throw New Exception("Отсутствует способ представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредитного договора.")
            End If
            If (tbDATE_DOC_PRED.Text.Trim.Length = 0 And cmbTYPE_DOC_PRED.Text.Trim.Length > 0) Then
                ctrError = tbDATE_DOC_PRED
                Throw New Exception("Отсутствует дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредитного договора.")
            End If
            If tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbDATE_DOC_PRED
                    Throw New Exception("Дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредитного договора должна быть не позже текущей даты.")
                Else
                    ' For a new record under this bank's own registration number, the submission
                    ' date must equal tbD_PRED whenever that field is filled.
                    If _userOperation = Action.Add Then
                        If tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = Common.gBankRegNumber Then
                            If tbD_PRED.Text.Trim.Length > 0 Then
                                If FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) <> FormatDateForEqual(tbD_PRED.Text.Trim) Then
                                    ctrError = tbDATE_DOC_PRED
                                    Throw New Exception("Дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредитного договора должна быть равна дате представления документов для постановки на учет в банке.")
                                End If
                            End If
                        End If
                    End If
                End If
            End If


            '02.06.2021
            If tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0 Then
                ' The project-contract date may not be later than today, the signed-contract date
                ' or the registration date. Each of the last two bounds applies only when that
                ' other date is filled.
                If FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    ctrError = tbD_PRED_PROJECT_DOG
                    Throw New Exception("Дата представления проекта договора для постановки кредитного договора на учёт должна быть не позже текущей даты.")
                Else
                    If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 Then
                        If FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) Then
                            ctrError = tbD_PRED_PROJECT_DOG
                            Throw New Exception("Дата представления проекта договора для постановки кредитного договора на учёт должна быть не позже даты представления подписанного договора при постановке на учёт по проекту договора.")
                        End If
                    End If
                    'Проверка соответствия даты постановки 
                    If tbD_UK.Text.Length > 0 Then
                        If FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > FormatDateForEqual(tbD_UK.Text) Then
                            ctrError = tbD_PRED_PROJECT_DOG
                            Throw New Exception("Дата представления проекта договора для постановки кредитного договора на учёт должна быть не позже даты постановки на учёт.")
                        End If
                    End If
                End If
            End If
            If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 Then
                ' The signed-contract date is allowed only alongside a project date, and it is
                ' itself bounded by today.
                If tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0 Then
                    ctrError = tbD_PRED_SIGNED_DOG
                    Throw New Exception("Дата представления подписанного договора при постановке на учёт по проекту договора заполняется, если заполнено поле Дата представления проекта договора для постановки на учёт.")
                Else
                    If FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                        ctrError = tbD_PRED_SIGNED_DOG
                        Throw New Exception("Дата представления подписанного договора при постановке на учёт по проекту договора должна быть не позже текущей даты.")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Empty messages come from declined prompts or from helpers that returned False, so
            ' for them only the navigation below runs.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Warning(ex.Message, Me.Text)
            End If

            If nameUkItem.Length > 0 Then

                ' When the target tab is not currently in the tab control, the section combo is
                ' switched to nameUkItem first. nameUkItem must match a "Value" (section code) in the
                ' combo's rows, since First throws when none does.
                If Not tabs.Contains(tabError) Then
                    cmbVBKSection.SelectedItem = cmbVBKSection.Items.Cast(Of DataRowView).First(Function(x) x("Value") = nameUkItem)
                End If

            End If

            ' The tab is selected before the control, so the control sits on the visible page when
            ' SelectTextInControl runs.
            tabs.SelectedTab = tabError
            If ctrError IsNot Nothing Then
                SelectTextInControl(ctrError)
            End If
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Nothing is shown when no rows are chosen. Each chosen row adds its sColumnVAL and sColumnSUM
    ''' cell texts to a VK.DocumentsSum sized to the chosen count, and GetInfo builds the message.
    ''' The wording is "payments" for gridOplata and "PD" for any other grid.
    ''' </summary>
    Private Sub DocumentsSum(ByVal grid As GridView, ByVal sColumnVAL As String, ByVal sColumnSUM As String, Optional ByVal sMsgCaption As String = "Сумма документов")
        If grid.ChosenRowCount = 0 Then
            Exit Sub
        End If
        Dim summa As New VK.DocumentsSum(grid.ChosenRowCount)

        For Each row As DataGridViewRow In grid.ChosenRows
            summa.Add(row.Cells(sColumnVAL).FormattedValue.ToString, CStr(row.Cells(sColumnSUM).FormattedValue))
        Next
        Information(summa.GetInfo(If(grid.Name = "gridOplata", "платежей", "ПД")), sMsgCaption)
    End Sub

    Private Sub DocumentsDelete(ByVal grid As GridView)
        Dim nTypeDoc As Integer
        If grid.ChosenRowCount = 0 Then
            Exit Sub
        End If
        ' nTypeDoc is 0 for gridOplata and 1 for any other grid. It selects both the wording and
        ' whether Oplata_Delete or PD_Delete is called for each row, using the type and id read
        ' from that row's cells.
        nTypeDoc = If(grid.Name = "gridOplata", 0, 1)
        Dim answer As DialogResult = BCCAS.Message.Question("Выбранные " & If(nTypeDoc = 0, "платежи", "ПД") & " (кол-во: " & grid.ChosenRowCount.ToString & ") будут удалены без возможности восстановления.", "Вы уверены, что хотите удалить " & If(nTypeDoc = 0, "платежи", "ПД") & "?", "Удаление " & If(nTypeDoc = 0, "платежей", "ПД "), False)
        If answer = Windows.Forms.DialogResult.No Then Exit Sub
        If nTypeDoc = 0 Then
            For Each row As DataGridViewRow In grid.ChosenRows
                Oplata_Delete(CInt(row.Cells("OPLATA_TYPE").FormattedValue), CInt(row.Cells("OPL_ID").FormattedValue), False, False)
            Next
            Information("Удаление платежей выполнено.", "")
            ' The list is reloaded only after every chosen row has been deleted, so the grid drops
            ' the removed rows in one refresh.
            ReadOplata()
        Else
            For Each row As DataGridViewRow In grid.ChosenRows
                PD_Delete(CInt(row.Cells("PD_TYPE").FormattedValue), CInt(row.Cells("PD_ID").FormattedValue), False, False)
            Next
            Information("Удаление ПД выполнено.", "")
            ReadPD()
        End If

    End Sub

    ''' <summary>
    ''' The address fields are disabled and cleared when the registration date is on or after a
    ''' fixed cutoff. An empty or earlier date leaves them editable.
    ''' </summary>
    Private Sub CheckAddress()
        If tbD_UK.Text.Length > 0 Then
            If FormatDateForEqual(tbD_UK.Text) >= FormatDateForEqual("31.05.2022") Then
                EnabledAddress(False)
                Return
            End If
        End If
        EnabledAddress(True)

    End Sub

    Private Sub EnabledAddress(ByVal _enabled As Boolean)
        tbSub.Enabled = _enabled
        tbRegion.Enabled = _enabled
        tbCity.Enabled = _enabled
        tbPunkt.Enabled = _enabled
        tbStreet.Enabled = _enabled
        tbHouse.Enabled = _enabled
        tbKorpus.Enabled = _enabled
        tbOffice.Enabled = _enabled
        ' Disabling also erases the text, so moving the date past the cutoff and back loses any
        ' address already typed.
        If _enabled = False Then
            tbSub.Text = ""
            tbRegion.Text = ""
            tbCity.Text = ""
            tbPunkt.Text = ""
            tbStreet.Text = ""
            tbHouse.Text = ""
            tbKorpus.Text = ""
            tbOffice.Text = ""
        End If
    End Sub

    Private Sub FillKodContract()
        ' Loads the contract-type list with @TYPE = 2. On failure the error is shown and the combo
        ' keeps its previous items, because Clear runs only after a successful query.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VID_KONTR_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@TYPE", 2)

        Dim Result As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        If Result.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения кодов вида кредитного договора.", Result.Error, Me.Text)
            Return
        End If

        cmbContractCode.Items.Clear()
        For Each row As DataRow In Result.DT.Rows
            ' Each item reads KOD, four spaces, "-", two spaces, then NAMEVID. Check uses only the
            ' first character of the item as the contract-type code and compares it with
            ' _dog_type.
            cmbContractCode.Items.Add(row("KOD") & "    -  " & row("NAMEVID"))
        Next

    End Sub
End Class
