' Validates the confirming-document form before it is accepted. Check runs a fixed sequence of
' field rules and returns True only when every rule passes or the user confirms past it. On the
' first hard failure it shows a message, usually with a beep, selects the tab that holds the
' offending control, focuses that control where it can, and returns False, so the user fixes one
' problem at a time. Soft rules ask a Yes/No question, and a Yes can write a suggested value back
' into the form. Many rules apply only when prPD is set, for certain kind codes in cmbKODD, or for
' document dates on or after fixed cutoff literals compared through Common.FormatDateForEqual.
Imports BCCAS
Imports BCCAS.Message

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    'Проверки на форме
    Private Function Check() As Boolean
        ' aRes is never set to True except in the final Else of the last chain. Every early Return
        ' therefore yields False, and so does the correction-number branch that ends without a
        ' Return.
        Dim aRes As Boolean = False 'Результат операции - в случае false форма не закроется
        ' The first two rules tie cmbPRIZ_138 to the document date: index 0 needs a date before
        ' the first cutoff literal and index 1 a date before the second. Index 2 has no upper
        ' cutoff here. Both operands of And are evaluated, and these rules run before the
        ' empty-date rule below.
        If cmbPRIZ_138.SelectedIndex = 0 And Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2012") Then
            Beep()
            MsgBox("Если ПД идентифицирован по Положению № 258-П, то дата ПД должна быть меньше 01.10.2012 - даты вступления в силу Инструкции № 138-И.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
        ElseIf cmbPRIZ_138.SelectedIndex = 1 And Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Если ПД идентифицирован по Инструкции № 138-И, то дата ПД должна быть меньше 01.03.2018 - даты вступления в силу Инструкции № 181-И.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
        ElseIf tbD_DOC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутсвует дата подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
        ElseIf Common.FormatDateForEqual(tbD_DOC.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата подтверждающего документа д.б. не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
            tbD_DOC.Focus()
        ElseIf cmbKODD.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код вида подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
            cmbKODD.Focus()
        Else
            Dim aMsg As String
            Dim aNum As Integer

            ' This block runs only when prPD is set. The currency, sum, bank-number and flag rules
            ' after it run in both cases.
            If prPD Then
                ' The plain codes 01, 02, 04 and 14 need a detail in cmbDIRECTION, but only while
                ' that combo is enabled. An empty combo that is disabled passes.
                If cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" Or cmbKODD.Text.Trim = "04" Or
                         cmbKODD.Text.Trim = "14" Then
                    If cmbDIRECTION.Text.Trim.Length = 0 And cmbDIRECTION.Enabled Then
                        Beep()
                        MsgBox("Отсутствует детализация кода вида подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                        cmbDIRECTION.Focus()
                        Return aRes
                    End If
                End If
                ' For cmbPRIZ_138 index 1 or 2, an empty number can be replaced by the placeholder
                ' offered in the question. Yes writes it into tbN_GTD and validation continues; No
                ' returns False.
                If cmbPRIZ_138.SelectedIndex > 0 And tbN_GTD.Text.Trim.Length = 0 Then
                    If BCCAS.Message.Question("Не указан номер ПД. Указать ""БН""?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        tbN_GTD.Text = "БН"
                    Else
                        tbN_GTD.Focus()
                        Return aRes
                    End If
                End If
                CheckPrimVBK()

                ' CheckND validates the number format for codes 01_3 and 01_4 dated on or after
                ' the cutoff, unless chkPR_911 or chkPR_134 is checked. The clause text in the
                ' message depends on whether cmbPRIZ_138 is at index 2.
                If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") AndAlso Not chkPR_911.Checked AndAlso Not chkPR_134.Checked Then
                    If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2013") Then
                        If Not CheckND(tbN_GTD.Text.Trim) Then
                            Information("Некорректный формат номера декларации на товары (при оформлении не на основании пунктов " & If(cmbPRIZ_138.SelectedIndex = 2, "8.1.1 / 11.3 Инструкции Банка России № 181-И).", "9.1.1 / 13.4 Инструкции Банка России № 138-И)."), , Text)
                            ' The number field sits on TabOSNOV, so that tab is selected before
                            ' focusing it.
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbN_GTD.Focus()
                            Return aRes
                        End If
                    End If
                End If

                Select Case cmbKODD.Text.Trim
                    ' These kind codes require a delivery sign unless tbPR_N_RAZDEL_VBK is
                    ' "III.II" and chkPR_NOT_SALDO is checked. For example, section "III.II" with
                    ' the box unchecked still requires the sign, and any other section always
                    ' does.
                    Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                        If cmbPRIZ_POST.Text.Trim.Length = 0 And (tbPR_N_RAZDEL_VBK.Text.Trim <> "III.II" Or (tbPR_N_RAZDEL_VBK.Text.Trim = "III.II" And chkPR_NOT_SALDO.Checked = False)) Then
                            Beep()
                            MsgBox("Отсутствует Признак поставки.", MsgBoxStyle.Exclamation, Text)
                            cmbPRIZ_POST.Focus()
                            Return aRes
                        End If
                End Select
                ' Only the first character of the delivery sign is examined. A sign starting with
                ' "2" makes the expected date in tbD_OZHID mandatory.
                If cmbPRIZ_POST.Text.Length > 0 Then
                    If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Then
                        If tbD_OZHID.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует Ожидаемый срок получения от нерезидента денежных средств.", MsgBoxStyle.Exclamation, Text)
                            tbD_OZHID.Focus()
                            Return aRes
                        End If
                    End If
                End If

                ' When both dates are filled, the expected date may equal the document date but
                ' must not precede it.
                If tbD_OZHID.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 Then
                    If Common.FormatDateForEqual(tbD_OZHID.Text.Trim) < Common.FormatDateForEqual(tbD_DOC.Text.Trim) Then
                        Beep()
                        MsgBox("Ожидаемый срок раньше Даты документа.", MsgBoxStyle.Exclamation, Text)
                        tbD_OZHID.Focus()
                        Return aRes
                    End If
                End If
                ' Unless chkPR_NOT_CALC is checked, aMsg is reset and passed to
                ' Check_D_OZHID_D_END. Its content after the call is appended to the failure
                ' message.
                If tbD_OZHID.Text.Trim.Length > 0 And Not chkPR_NOT_CALC.Checked Then
                    aMsg = ""
                    If Not Check_D_OZHID_D_END(aMsg) Then
                        Beep()
                        MsgBox("Ожидаемый срок превышает дату завершения исполнения обязательств " & aMsg & ".", MsgBoxStyle.Exclamation, Text)
                        tbD_OZHID.Focus()
                        Return aRes
                    End If
                End If

                ' Codes 02_3 and 02_4 also need the shipper or consignee country in cmbKODS.
                Select Case cmbKODD.Text.Trim
                    Case "02_3", "02_4"
                        If cmbKODS.Text.Trim.Length = 0 Then
                            Beep()
                            MsgBox("Отсутствует Код страны грузоотправителя (грузополучателя).", MsgBoxStyle.Exclamation, Text)
                            cmbKODS.Focus()
                            Return aRes
                        End If
                End Select
            End If

            ' The document currency is mandatory under prPD; otherwise it may stay empty.
            If prPD Then
                If cmbVALP.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутсвует код валюты подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                    cmbVALP.Focus()
                    Return aRes
                End If
            End If
            ' Any entered document currency must have a name in cmbNameVALP. An empty name is
            ' treated as a code missing from the directory.
            If cmbVALP.Text.Trim.Length > 0 AndAlso cmbNameVALP.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Код валюты подтверждающего документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                cmbVALP.Focus()
                Return aRes
            End If

            If prPD Then
                If tbSUMP.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует сумма подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                    ' Selecting TabOSNOV first makes tbSUMP visible, so the Focus call that
                    ' follows can reach it.
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Return aRes
                End If
            End If
            ' The sum must convert with CDbl and must not be negative. Zero is refused when the
            ' delivery sign (selected index above 0) starts with 2 or 3, or when the 20th
            ' character of tbN_PS is 5 or 6. For example, "0" with sign "2…" fails, while "0" with
            ' index 0 and that character "1" passes. Any exception raised while evaluating the
            ' condition ends in the Catch with the same message.
            If tbSUMP.Text.Trim.Length > 0 Then
                Try
                    If CDbl(tbSUMP.Text) < 0 Or (CDbl(tbSUMP.Text) = 0 AndAlso
                            ((cmbPRIZ_POST.SelectedIndex > 0 AndAlso (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or
                             cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3")) Or (tbN_PS.Text.Substring(19, 1) = "5" Or tbN_PS.Text.Substring(19, 1) = "6"))) Then
                        Beep()
                        MsgBox("Некорректное значение суммы подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP.Focus()
                        Return aRes
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP.Focus()
                    Return aRes
                End Try
            End If

            ' The contract currency and its directory name are required whether or not prPD is
            ' set.
            If cmbVALK.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Text)
                cmbVALK.Focus()
                Return aRes
            ElseIf Len(Trim(cmbNameVALK.Text)) = 0 Then
                Beep()
                MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
                cmbVALK.Focus()
                Return aRes
            End If

            ' The contract-currency sum is always required and follows the same sign and zero
            ' rules as tbSUMP.
            If Len(Trim(tbSUMK.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует сумма подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                TabSPR_CONFIRM.SelectedTab = TabOSNOV
                tbSUMK.Focus()
                Return aRes
            Else
                Try
                    If CDbl(tbSUMK.Text) < 0 Or (CDbl(tbSUMK.Text) = 0 AndAlso
                            ((cmbPRIZ_POST.SelectedIndex > 0 AndAlso (cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or
                             cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3")) Or (tbN_PS.Text.Substring(19, 1) = "5" Or tbN_PS.Text.Substring(19, 1) = "6"))) Then
                        Beep()
                        MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMK.Focus()
                        Return aRes
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы подтверждающего документа в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMK.Focus()
                    Return aRes
                End Try
            End If

            ' Both sums are numeric here because each passed its CDbl check. Equal non-zero sums
            ' in different currencies are accepted only when CheckKLIR_VAL accepts the pair.
            ' Otherwise a value below 1 lets the user confirm and continue, while 1 or more is an
            ' error. Example: 0.5 and 0.5 asks; 100 and 100 is refused.
            If tbSUMK.Text.Length > 0 And tbSUMP.Text.Length > 0 Then
                If (CDbl(tbSUMK.Text.Trim) <> 0 AndAlso CDbl(tbSUMK.Text.Trim) = CDbl(tbSUMP.Text.Trim)) And
                        cmbVALK.Text.Trim <> cmbVALP.Text.Trim AndAlso Not CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then
                    If CDbl(tbSUMP.Text.Trim) < 1 Then
                        If BCCAS.Message.Question("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.",
                                            "Продолжить выполнение операции?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        Else
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbSUMP.Focus()
                            Return aRes
                        End If
                    Else
                        aRes = False
                        Beep()
                        MsgBox("Одинаковые значения суммы подтверждающего документа в валюте подтверждающего документа и в валюте цены контракта при разных валютах.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP.Focus()
                        Return aRes
                    End If
                End If
                ' When both sides use the same currency code, the two sums must match exactly as
                ' Doubles.
                If CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim) And cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                    Beep()
                    MsgBox("Разные значения суммы подтверждающего документа" & vbCrLf &
                           "в валюте подтверждающего документа" & vbCrLf &
                           "и в валюте цены контракта при одинаковых валютах.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK.Focus()
                    Return aRes
                End If
                ' If either sum is zero, both must be zero. For example, 0 and 5 is refused, while
                ' 0 and 0 passes.
                If (CDbl(tbSUMK.Text.Trim) = 0 Or CDbl(tbSUMP.Text.Trim) = 0) AndAlso (CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim)) Then
                    Beep()
                    MsgBox("Разные значения суммы подтверждающего документа" & vbCrLf &
                           "в валюте подтверждающего документа и в валюте цены контракта" & vbCrLf &
                           "при указании нулевого значения в одной из сумм.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK.Focus()
                    Return aRes
                End If
            End If

            ' A bank number is two parts of exactly four characters each. The first part must
            ' convert with CInt. The value stored in aNum is discarded; the conversion only proves
            ' the text is numeric.
            If tbREGNB1.Text.Length <> 4 Then
                Beep()
                MsgBox("Регистрационный номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                tbREGNB1.Focus()
                Return aRes

            ElseIf tbREGNB2.Text.Length <> 4 Then
                Beep()
                MsgBox("Порядковый номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                tbREGNB2.Focus()
                Return aRes

            End If

            Try
                aNum = CInt(tbREGNB1.Text)
            Catch ex As Exception
                Beep()
                MsgBox("Регистрационный номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                tbREGNB1.Focus()
                Return aRes
            End Try

            ' The second part is either fully numeric or "GU" followed by two characters that
            ' convert to an integer; "GU07" checks "07". Substring(0, 2) cannot throw here because
            ' length 4 was enforced above.
            If tbREGNB2.Text.Substring(0, 2) <> "GU" Then
                Try
                    aNum = CInt(tbREGNB2.Text)
                Catch ex As Exception
                    Beep()
                    MsgBox("Порядковый номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                    tbREGNB2.Focus()
                    Return aRes
                End Try
            Else
                Try
                    aNum = CInt(tbREGNB2.Text.Substring(2, 2))
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение 3 и 4 символов в порядковом номере Банка.", MsgBoxStyle.Exclamation, Text)
                    tbREGNB2.Focus()
                    Return aRes
                End Try
            End If

            ' The correspondent bank number is optional. Entering either part makes both parts
            ' follow the same length, numeric and "GU" rules as the main number.
            If tbREGNB_KOR1.Text.Length > 0 Or tbREGNB_KOR2.Text.Length > 0 Then
                If tbREGNB_KOR1.Text.Length <> 4 Then
                    Beep()
                    MsgBox("Регистрационный номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                    tbREGNB_KOR1.Focus()
                    Return aRes
                ElseIf tbREGNB_KOR2.Text.Length <> 4 Then
                    Beep()
                    MsgBox("Порядковый номер Банка должен состоять из четырех символов.", MsgBoxStyle.Exclamation, Text)
                    tbREGNB_KOR2.Focus()
                    Return aRes
                End If
                Try
                    aNum = CInt(tbREGNB_KOR1.Text)
                Catch ex As Exception
                    Beep()
                    MsgBox("Регистрационный номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                    tbREGNB_KOR1.Focus()
                    Return aRes
                End Try
                If tbREGNB_KOR2.Text.Substring(0, 2) <> "GU" Then
                    Try
                        aNum = CInt(tbREGNB_KOR2.Text)
                    Catch ex As Exception
                        Beep()
                        MsgBox("Порядковый номер Банка должен состоять из четырех цифр.", MsgBoxStyle.Exclamation, Text)
                        tbREGNB_KOR2.Focus()
                        Return aRes
                    End Try
                Else
                    Try
                        aNum = CInt(tbREGNB_KOR2.Text.Substring(2, 2))
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение 3 и 4 символов в порядковом номере Банка.", MsgBoxStyle.Exclamation, Text)
                        tbREGNB_KOR2.Focus()
                        Return aRes
                    End Try
                End If
            End If

            ' Expected sums, when entered, must be numeric and strictly positive, even though the
            ' totals themselves may be zero.
            If tbSUMP_OZHID.Text.Trim.Length > 0 Then
                Try
                    If CDbl(tbSUMP_OZHID.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", MsgBoxStyle.Exclamation, Text)
                        tbSUMP_OZHID.Focus()
                        Return aRes
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку 2 или 3 в валюте документа.", MsgBoxStyle.Exclamation, Text)
                    tbSUMP_OZHID.Focus()
                    Return aRes
                End Try
            End If

            If tbSUMK_OZHID.Text.Trim.Length > 0 Then
                Try
                    If CDbl(tbSUMK_OZHID.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                        tbSUMK_OZHID.Focus()
                        Return aRes
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                    tbSUMK_OZHID.Focus()
                    Return aRes
                End Try
            End If

            ' An expected sum must not exceed its total. On the document-currency side, an
            ' expected sum with an empty total is also refused.
            If tbSUMK_OZHID.Text.Length > 0 Then
                If CDbl(tbSUMK_OZHID.Text.Trim) > CDbl(tbSUMK.Text.Trim) Then
                    Beep()
                    MsgBox("Сумма в валюте цены контракта по признаку поставки 2 или 3 превышает общую сумму в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMK_OZHID.Focus()
                    Return aRes
                End If
            End If

            If tbSUMP_OZHID.Text.Length > 0 Then
                If tbSUMP.Text.Trim.Length = 0 OrElse CDbl(tbSUMP_OZHID.Text.Trim) > CDbl(tbSUMP.Text.Trim) Then
                    Beep()
                    MsgBox("Сумма в валюте документа по признаку поставки 2 или 3 превышает общую сумму в валюте документа.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabOSNOV
                    tbSUMP_OZHID.Focus()
                    Return aRes
                End If
            End If

            ' With both expected sums present, the ratio of total to expected sum in each currency
            ' is compared after formatting with "N2". Example: 1000/500 gives 2.00 and 1100/500
            ' gives 2.20, so the user is asked, and No returns False. tbSUMP is non-empty here
            ' because of the rule above.
            If tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then

                If CDec(tbSUMP_OZHID.Text) > 0 And CDec(tbSUMK_OZHID.Text) > 0 Then
                    If (CDec(tbSUMP.Text) / CDec(tbSUMP_OZHID.Text)).ToString("N2") <> (CDec(tbSUMK.Text) / CDec(tbSUMK_OZHID.Text)).ToString("N2") Then
                        If BCCAS.Message.Question("Соотношение общей суммы в валюте подтверждающего документа и суммы в валюте цены контракта не соответствует соотношению суммы по признаку поставки 2 или 3 в валюте документа и суммы по признаку поставки 2 или 3 в валюте цены контракта.",
                                            "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
                            tbSUMP_OZHID.Focus()
                            Return aRes
                        End If
                    End If
                End If

                ' The expected sums then follow the same currency rules as the totals. Equal
                ' values in different currencies, unless CheckKLIR_VAL accepts the pair, ask below
                ' 1 and fail from 1 up. Different values in the same currency fail.
                If CDbl(tbSUMP_OZHID.Text.Trim) = CDbl(tbSUMK_OZHID.Text.Trim) And cmbVALK.Text.Trim <> cmbVALP.Text.Trim AndAlso Not CheckKLIR_VAL(cmbVALK.Text.Trim, cmbVALP.Text.Trim) Then
                    If CDbl(tbSUMP_OZHID.Text.Trim) < 1 Then
                        If BCCAS.Message.Question("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.",
                                            "Продолжить выполнение операции?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        Else
                            TabSPR_CONFIRM.SelectedTab = TabOSNOV
                            tbSUMP_OZHID.Focus()
                            Return aRes
                        End If
                    Else
                        aRes = False
                        Beep()
                        MsgBox("Одинаковые значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и суммы по признаку поставки 2 или 3 в валюте цены контракта при разных валютах.", MsgBoxStyle.Exclamation, Text)
                        TabSPR_CONFIRM.SelectedTab = TabOSNOV
                        tbSUMP_OZHID.Focus()
                        Return aRes
                    End If
                End If
                If CDbl(tbSUMP_OZHID.Text.Trim) <> CDbl(tbSUMK_OZHID.Text.Trim) And cmbVALP.Text.Trim = cmbVALK.Text.Trim Then
                    Beep()
                    MsgBox("Разные значения суммы по признаку поставки 2 или 3 в валюте подтверждающего документа и" & vbCrLf &
                           "суммы по признаку 2 или 3 в валюте цены контракта" & vbCrLf &
                           "при одинаковых валютах.", MsgBoxStyle.Exclamation, Text)
                    tbSUMP_OZHID.Focus()
                    Return aRes
                End If
            End If

            ' Expected sums go in pairs: one without the other is refused, and the message names
            ' the missing field.
            If tbSUMP_OZHID.Text.Trim.Length > 0 And tbSUMK_OZHID.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите значение суммы по признаку поставки 2 или 3 в валюте цены контракта.", MsgBoxStyle.Exclamation, Text)
                tbSUMK_OZHID.Focus()
                Return aRes
            ElseIf tbSUMP_OZHID.Text.Trim.Length = 0 And tbSUMK_OZHID.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Укажите значение суммы по признаку 2 или 3 в валюте подтверждающего документа.", MsgBoxStyle.Exclamation, Text)
                tbSUMP_OZHID.Focus()
                Return aRes
            End If

            ' The pair rule has already run, so an expected sum can be empty here only if both
            ' are. For these kind codes with a delivery sign starting with 2 or 3, each Yes copies
            ' a total into its expected sum. The copies skip the ratio and currency checks above,
            ' but they equal totals that already passed the same rules.
            If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.10.2013") Then
                If tbSUMP_OZHID.Text.Trim.Length = 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                    Select Case cmbKODD.Text.Trim
                        Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                            If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or
                               cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then

                                If BCCAS.Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте подтверждающего документа.",
                                    "Указать значение общей суммы в валюте документа?", Text, True) = Windows.Forms.DialogResult.Yes Then
                                    tbSUMP_OZHID.Text = tbSUMP.Text.Trim
                                Else
                                    tbSUMP_OZHID.Focus()
                                    Return aRes
                                End If
                            End If
                    End Select
                End If

                If tbSUMK_OZHID.Text.Trim.Length = 0 And cmbKODD.Text.Trim.Length > 0 And cmbPRIZ_POST.Text.Trim.Length > 0 Then
                    Select Case cmbKODD.Text.Trim
                        Case "01_3", "01_4", "02_3", "02_4", "03_3", "03_4", "04_3", "04_4", "15_3", "15_4"
                            If cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "2" Or
                               cmbPRIZ_POST.Text.Trim.Substring(0, 1) = "3" Then
                                If BCCAS.Message.Question("Не указано значение суммы по признаку поставки 2 или 3 в валюте цены контракта.",
                                    "Указать значение общей суммы в валюте цены контракта?", Text, True) = Windows.Forms.DialogResult.Yes Then
                                    tbSUMK_OZHID.Text = tbSUMK.Text.Trim
                                Else
                                    tbSUMK_OZHID.Focus()
                                    Return aRes
                                End If
                            End If
                    End Select
                End If
                ' For 01_3 and 01_4, differing totals or differing currencies only raise a
                ' question. OrElse stops CDbl from running on an empty tbSUMP, which is possible
                ' when prPD is not set.
                If (tbSUMP.Text.Trim.Length = 0 OrElse CDbl(tbSUMK.Text.Trim) <> CDbl(tbSUMP.Text.Trim)) Or cmbVALK.Text.Trim <> cmbVALP.Text.Trim Then
                    Select Case cmbKODD.Text.Trim
                        Case "01_3", "01_4"
                            If BCCAS.Message.Question("Значение граф 5, 6, 7, 8 декларации на товары не совпадает.",
                                               "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
                                tbSUMP.Focus()
                                Return aRes
                            End If
                    End Select
                End If
                ' Day, month and two-digit year are cut from the dd.MM.yyyy date and joined, so
                ' DD.MM.YYYY gives DDMMYY. That string is compared with the six characters
                ' starting at index 9 of a number of 23 or more characters, and a mismatch only
                ' asks.
                If tbN_GTD.Text.Trim.Length >= 23 And tbD_DOC.Text.Trim.Length >= 10 Then
                    Select Case cmbKODD.Text.Trim
                        Case "01_3", "01_4"
                            If tbD_DOC.Text.Trim.Substring(0, 2) & tbD_DOC.Text.Trim.Substring(3, 2) & tbD_DOC.Text.Trim.Substring(8, 2) <>
                                     tbN_GTD.Text.Trim.Substring(9, 6) Then
                                If BCCAS.Message.Question("Элемент 2 в регистрационном номере ДТ не соответствует Дате документа.",
                                                   "Продолжить?", Text, True) = Windows.Forms.DialogResult.No Then
                                    tbD_DOC.Focus()
                                    Return aRes
                                End If
                            End If
                    End Select
                End If
            End If
            ' chkPR_911 and chkPR_134 are allowed only with codes 01_3 and 01_4. Their controls
            ' sit on TabDopInfo, so that tab is selected before focusing.
            If chkPR_911.Checked = True And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
                Beep()
                MsgBox("Оформление на основании " & If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 8.1.1", "138-И пункта 9.1.1") & " возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_911.Focus()
                Return aRes
            End If
            If chkPR_134.Checked = True And cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
                Beep()
                MsgBox("Оформление на основании " & If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 11.3", "138-И пункта 13.4") & " возможно только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_134.Focus()
                Return aRes
            End If
            ' The letter-based entry flag is limited to the same two codes and cannot be combined
            ' with either of the other flags. It also requires both a letter number and a letter
            ' date.
            If chkPR_FTS_LETTER.Checked Then
                If cmbKODD.Text.Trim <> "01_3" And cmbKODD.Text.Trim <> "01_4" Then
                    Beep()
                    MsgBox("Ввод на основании письма из ФТС России возможен только для кодов вида документов 01_3 или 01_4.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    chkPR_FTS_LETTER.Focus()
                    Return aRes
                End If
                If chkPR_134.Checked Or chkPR_911.Checked Then
                    Beep()
                    MsgBox("Недопустимое сочетание ввода на основании письма из ФТС России и признака оформления на основании " & If(chkPR_911.Checked, If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 8.1.1", "138-И пункта 9.1.1"), If(cmbPRIZ_138.SelectedIndex = 2, "181-И пункта 11.3", "138-И пункта 13.4")) & ".", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    chkPR_FTS_LETTER.Focus()
                    Return aRes
                End If
                If tbFTS_LETTER_NUMBER.Text.Length = 0 Then
                    Beep()
                    MsgBox("Укажите номер письма из ФТС России.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbFTS_LETTER_NUMBER.Focus()
                    Return aRes
                End If
                If tbFTS_LETTER_DATE.Text.Length = 0 Then
                    Beep()
                    MsgBox("Укажите дату письма из ФТС России.", MsgBoxStyle.Exclamation, Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbFTS_LETTER_DATE.Focus()
                    Return aRes
                End If
            End If
            ' For 01_3 and 01_4, when PD_ID is 0 or tbPRIM_VBK_GR12 is empty, a 23-character
            ' number is read as a date: day at index 9, month at 11, and year at 13 with "20"
            ' prefixed. An impossible day or month makes New Date throw, and the entry is refused.
            If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") AndAlso (PD_ID = 0 Or tbPRIM_VBK_GR12.Text.Trim.Length = 0) Then
                Dim aD_Reg_GTD As String = ""
                If tbN_GTD.Text.Length = 23 Then
                    Try
                        aD_Reg_GTD = Format(New Date(CInt("20" & tbN_GTD.Text.Trim.Substring(13, 2)),
                                                     CInt(tbN_GTD.Text.Trim.Substring(11, 2)),
                                                     CInt(tbN_GTD.Text.Trim.Substring(9, 2))), "dd.MM.yyyy")
                    Catch ex As Exception
                        Information("В номере ДТ содержатся некорректные сведения о дате.", Text)
                        Return aRes
                    End Try
                End If
                If aD_Reg_GTD.Length > 0 Then
                    ' If that date is on or after the cutoff and none of the three flags is set,
                    ' manual entry is refused. The message directs the user to the flags on the
                    ' additional-information tab.
                    If Common.FormatDateForEqual(aD_Reg_GTD) >= Common.FormatDateForEqual("01.10.2013") Then
                        If Not chkPR_911.Checked And Not chkPR_134.Checked And Not chkPR_FTS_LETTER.Checked Then
                            Information("Ввод или коррекция информации о зарегистрированных таможенными органами декларациях на товары с 01.10.2013 г. осуществляется в автоматическом режиме.",
                                        "В случае ввода или корректировки ДТ по пунктам " & If(cmbPRIZ_138.SelectedIndex = 2, "8.1.1, 11.3 Инструкции 181-И", "9.1.1, 13.4 Инструкции 138-И") & " Банка России, при предварительном декларировании товаров или на основании письма из ФТС России, установите соответствующий признак на вкладке ""Дополнительная информация"".",
                                        Text)
                            Return aRes
                        End If
                    End If
                End If
            End If
            ' A correction number, when entered, must convert with CInt and be at least 1, so "0"
            ' or "-2" is refused.
            If tbN_KOR.Text.Trim.Length > 0 Then
                Try
                    If CInt(tbN_KOR.Text.Trim) <= 0 Then
                        Information("Некорректное значение порядкового номера корректировки.", , Text)
                        tbN_KOR.Focus()
                        Return aRes
                    End If
                Catch ex As Exception
                    Information("Некорректное значение порядкового номера корректировки.", , Text)
                    tbN_KOR.Focus()
                    Return aRes
                End Try
            End If

            ' The last chain chooses one outcome. A correction-flagged document with cmbPRIZ_138
            ' above 0 and a date on or after the cutoff needs a correction number; that branch
            ' only focuses tbN_KOR, and aRes stays False. The non-return flag is accepted only
            ' with code 13_3. Any other case reaches the Else and succeeds.
            If cmbPRIZ_138.SelectedIndex > 0 AndAlso chkKOR.Checked = True AndAlso Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("28.12.2015") AndAlso tbN_KOR.Text.Trim.Length = 0 Then
                Information("Для ПД с признаком корректировки и датой, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.", , Text)
                tbN_KOR.Focus()
            ElseIf chkPR_NEVOZVR.Checked AndAlso cmbKODD.Text.Trim <> "13_3" Then
                Information("Признак невозврата возможно указать только для кода вида документа 13_3.", Text)
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_NEVOZVR.Focus()
                Return aRes
            Else
                aRes = True
            End If
        End If
        Return aRes
    End Function

End Class
