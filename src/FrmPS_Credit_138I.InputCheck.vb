' Validates the credit-contract deal passport (ПС) form in a fixed order: the number parts, dates,
' the linked contract, debt, signatures, the transfer grid and further fields. Check returns False
' at the first failed rule. Before it does, it shows a message, switches TabPS_Credit to the tab
' holding the field and focuses that field. Some rules only warn, and the user may go on with OK
' or Yes. Form state kept elsewhere (_dog_id, _dog_type, sRezerv, strKVALK, _userOperation,
' _ps_id) is read here. Common.gBaseDate serves as today, and every date is compared only after
' Common.FormatDateForEqual on both sides.
Imports BCCAS
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmPS_Credit_138I
    Inherits Form

    ''' <summary>
    ''' Besides validating, it changes two inputs: tbN_PS is upper-cased, and a negative tbF2_R62_G2
    ''' is cleared rather than rejected.
    ''' </summary>
    Private Function Check() As Boolean
        ' Receives the text that VK.Check_Format_PS reports, which is then shown when either
        ' passport number fails its format check.
        Dim sMessage As String = ""
        ' Setting the result up front means every Exit Function below returns False; only the
        ' assignment at the very end yields True.
        Check = False
        ' Text starting with "<" is treated as no contract kind chosen; the first character of
        ' this combo is compared with _dog_type further down.
        If cmbKodContract.Text.Substring(0, 1) = "<" Then
            cmbKodContract.Focus()
            MsgBox("Укажите код вида кредитного договора.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        ' A False from CheckResidentRekv stops validation here without any message from this
        ' method.
        If CheckResidentRekv() = False Then Exit Function

        ' The second and third number parts must each be exactly four characters after trimming;
        ' only the first failing part is reported.
        If tbRegN1.Text.Trim.Length <> 4 Then
            Beep()
            MsgBox("Вторая часть номера ПС должна состоять из 4 символов.", MsgBoxStyle.Exclamation, Me.Text)
            tbRegN1.Focus()

            Exit Function
        ElseIf tbRegN2.Text.Trim.Length <> 4 Then
            Beep()
            MsgBox("Третья часть номера ПС должна состоять из 4 символов.", MsgBoxStyle.Exclamation, Me.Text)
            tbRegN2.Focus()

            Exit Function
        End If

        ' Upper-casing happens before the format check and stays in the box even if a later rule
        ' fails.
        tbN_PS.Text = tbN_PS.Text.ToUpper
        ' Joins the five number parts with "/" in display order, e.g. "12100001", "1234", "5678",
        ' "1" and "1" give "12100001/1234/5678/1/1". Not PR_PS_MOD_138I is passed as the third
        ' argument.
        If VK.Check_Format_PS(tbN_PS.Text.Trim + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + tbKodContract.Text.Trim + "/" + cmbRezerv.Text.Trim, sMessage, Not PR_PS_MOD_138I) = False Then
            Beep()
            MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbN_PS.Focus()
            Exit Function
        End If

        ' Warning only, for a signing date on or after 01.10.2012 when sRezerv is non-empty,
        ' differs from the fifth number part, and that part is not "0". And evaluates every
        ' operand, so the date conversion runs even when sRezerv is empty.
        If (Common.FormatDateForEqual(tbD_PS.Text.Trim) >= Common.FormatDateForEqual("01.10.2012") And sRezerv.Trim.Length > 0 And sRezerv.Trim <> cmbRezerv.Text.Trim And cmbRezerv.Text.Trim <> "0") Then
            If MsgBox("Значение в пятой части номера №ПС не соответствует типу Клиента Банка." & vbNewLine & "Продолжить?", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then
                cmbRezerv.Focus()
                Exit Function
            End If
        End If

        ' The first four characters of the number act as two-digit year and month (see the date
        ' match below) and are compared as strings. "0611" is November 2006, so "1203" passes and
        ' "0512" does not. From "0611" on a signing date is required; below it the date must be
        ' empty.
        If tbN_PS.Text.Trim.Substring(0, 4) >= "0611" Then
            'в номере ПС заполняем дату подписания ПС
            If tbD_PS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата подписания ПС.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
                Exit Function
            ElseIf Common.FormatDateForEqual(tbD_PS.Text.Trim) < Common.FormatDateForEqual("01.11.2006") Then
                Beep()
                MsgBox("Дата подписания ПС должна быть не ранее 01 ноября 2006 г.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
                Exit Function
            ElseIf Common.FormatDateForEqual(tbD_PS.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписания ПС должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
                Exit Function

            ElseIf ((tbD_PS.Text.Trim.Substring(3, 2) <> tbN_PS.Text.Trim.Substring(2, 2)) Or (tbD_PS.Text.Trim.Substring(8, 2) <> tbN_PS.Text.Trim.Substring(0, 2))) And _
                tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim = Common.gBankRegNumber Then
                ' Applies only when the second and third number parts joined by "/" equal
                ' Common.gBankRegNumber. The month (0-based characters 3-4 of dd.MM.yyyy) must
                ' equal number characters 2-3, and the year digits (8-9) must equal characters
                ' 0-1. E.g. date 15.03.2013 needs a number starting "1303".
                Beep()
                MsgBox("Дата подписания ПС должна соответствовать дате в номере ПС.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
                Exit Function
            End If
        Else
            'в номере ПС дату подписания ПС не заполняем
            If tbD_PS.Text.Trim.Length > 0 Then
                ' A filled date is refused for numbers below "0611", which the message ties to
                ' passports issued before 01.11.2006.
                Beep()
                MsgBox("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
                Exit Function
            End If
        End If

        ' The threshold is built from "01.10.2012": Substring(8,2) gives "12" and Substring(3,2)
        ' gives "10". Numbers from "1210" on must therefore carry a fifth part other than "0".
        If tbN_PS.Text.Trim.Substring(0, 4) >= "01.10.2012".Substring(8, 2) & "01.10.2012".Substring(3, 2) Then
            If cmbRezerv.Text.Trim = "0" Then
                Beep()
                MsgBox("У ПС, оформленных после 01.10.2012, " & _
                    " символ в пятой части номера №ПС должен соответствовать типу Клиента Банка:" & vbNewLine & _
                    "1 – юридическое лицо или его филиал;" & vbNewLine & _
                    "2 – физическое лицо – индивидуальный предприниматель;" & vbNewLine & _
                    "3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой.", MsgBoxStyle.Exclamation, Me.Text)
                cmbRezerv.Focus()
                Exit Function
            End If
        ElseIf tbN_PS.Text.Trim.Substring(0, 4) >= "0407" AndAlso cmbRezerv.Text.Trim <> "0" Then
            ' Numbers from "0407" up to below "1210" must have "0" as the fifth part; numbers
            ' below "0407" skip both fifth-part rules.
            Beep()
            MsgBox("У ПС, оформленных до 01.10.2012, " & _
                " необходимо указать 0 в пятой части номера №ПС.", MsgBoxStyle.Exclamation, Me.Text)
            cmbRezerv.Focus()
            Exit Function
        End If

        ' Either _dog_id or _dog_npp at zero means no contract or supplementary agreement is
        ' linked, and either alone stops validation.
        If _dog_id = 0 Or _dog_npp = 0 Then
            Beep()
            MsgBox("Укажите реквизиты Договора (дополнительного соглашения).", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
            Exit Function
        ElseIf cmbKodContract.Text.Length > 0 AndAlso _dog_type.Length > 0 AndAlso _
            cmbKodContract.Text.Substring(0, 1) <> _dog_type AndAlso _
            BCCAS.Message.Question("Внимание!" & vbNewLine & vbNewLine & "Код вида кредитного договора в номере ПС не соответствует коду вида кредитного договора в условиях договора.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            ' Reached when the combo's first character differs from a non-empty _dog_type and the
            ' user answers No; AndAlso keeps the question away when there is no mismatch.
            ' Answering Yes makes this condition False, so the chain falls through to the
            ' term-code checks and then the Else block.
            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
            Exit Function
        ElseIf tbF2_R3_G10.Text.Trim.Length = 0 Then
            TabPS_Credit.SelectedTab = TabContractRekvizit
            BCCAS.Message.Error("Не указан код срока привлечения (предоставления) денежных средств.", "Измените сведения кредитного договора.", Me.Text)
            btnEditDogovor.Focus()
            Exit Function
        ElseIf tbF2_R3_G10.Text.Trim.Substring(0, 1) = "5" Then
            TabPS_Credit.SelectedTab = TabContractRekvizit
            BCCAS.Message.Error("Код срока привлечения (предоставления) денежных средств ""5"" отсутствует в списке действующих кодов Инструкции Банка России №138-И.", "Измените сведения кредитного договора.", Me.Text)
            btnEditDogovor.Focus()
            Exit Function
        Else
            ' The optional second number is checked alone, always with True as the third argument,
            ' unlike the main number whose flag follows PR_PS_MOD_138I.
            If tbN_PS_DR.Text.Trim.Length > 0 Then
                If Not VK.Check_Format_PS(tbN_PS_DR.Text.Trim, sMessage, True) Then
                    Beep()
                    MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbN_PS_DR.Focus()
                    Exit Function
                End If
            End If

            ' The name of the bank that first issued the passport is required whatever the
            ' transfer grid holds.
            If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует наименование банка, впервые оформившего ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod

                tbNAMEB_OFORM.Focus()
                Exit Function
            End If
            If cmbF2_R61_G2.Text.Trim.Length > 0 Then
                ' A non-empty LIBOR entry shorter than six characters is refused outright.
                If cmbF2_R61_G2.Text.Trim.Length < 6 Then
                    Beep()
                    MsgBox("Некорректое значение кода ЛИБОР.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPaymentCredit

                    cmbF2_R61_G2.Focus()
                    Exit Function
                Else
                    ' Mid is 1-based, so this takes the first three characters of the entry.
                    Dim sKodLibor_code As String = Mid(cmbF2_R61_G2.Text, 1, 3)

                    ' FindString returns -1 when no item starts with the given text (ignoring
                    ' case), so the code must prefix some listed item.
                    If cmbF2_R61_G2.FindString(sKodLibor_code.Trim) < 0 Then
                        Beep()
                        MsgBox("Некорректое значение кода ЛИБОР. Данный код ЛИБОР отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabPaymentCredit

                        cmbF2_R61_G2.Focus()
                        Exit Function
                    End If
                End If
            End If

            If tbF2_R62_G2.Text.Trim.Length <> 0 Then
                Try
                    ' A negative amount is cleared instead of rejected; with the box then empty, a
                    ' filled debt date makes the paired check below report the sum as missing.
                    If CDbl(tbF2_R62_G2.Text) < 0 Then
                        tbF2_R62_G2.Text = ""
                    End If
                Catch ex As Exception
                    ' CDbl throws on text it cannot parse as a number under the current culture,
                    ' which is reported as an invalid sum.
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    tbF2_R62_G2.Focus()
                    Exit Function
                End Try
            End If

            ' A debt sum needs both a currency and an as-of date. The next block requires a
            ' currency and a sum for a date, so sum and date are filled together or not at all.
            If tbF2_R62_G2.Text.Trim.Length <> 0 Then
                If cmbF2_R62_G1.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    cmbF2_R62_G1.Focus()
                    Exit Function
                ElseIf tbF2_R62_G3_DATE.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует дата, по состоянию на которую указывается задолженность по основному долгу." + vbNewLine + vbNewLine + "(Укажите дату, предшествующую дате представления резидентом в уполномоченный банк" + vbNewLine + "паспорта сделки для подписания.)", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    tbF2_R62_G3_DATE.Focus()
                    Exit Function
                End If
            End If

            ' The as-of date may also not be later than Common.gBaseDate.
            If tbF2_R62_G3_DATE.Text.Trim.Length <> 0 Then
                If cmbF2_R62_G1.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    cmbF2_R62_G1.Focus()
                    Exit Function
                ElseIf tbF2_R62_G2.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует сумма задолжненности по основному долгу.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    tbF2_R62_G2.Focus()
                    Exit Function
                ElseIf Common.FormatDateForEqual(tbF2_R62_G3_DATE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата, по состоянию на которую указывается задолженность по основному долгу, должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabZadolgnost

                    tbF2_R62_G3_DATE.Focus()
                    Exit Function
                End If
            End If

            ' If filled, this amount must parse and be above zero; zero, a negative value or a
            ' parse failure all give the same message, the last without a beep.
            If tbF2_R67_SUM.Text.Trim.Length <> 0 Then
                Try
                    If CDbl(tbF2_R67_SUM.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabLabelInvestirovanie

                        tbF2_R67_SUM.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabLabelInvestirovanie

                    tbF2_R67_SUM.Focus()
                    Exit Function
                End Try
            End If

            ' The bank signature date must lie between the passport signing date and
            ' Common.gBaseDate, both inclusive.
            If tbDatePodpisiB.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от банка не должна быть ранее даты подписания ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPodpisi

                    tbDatePodpisiB.Focus()
                    Exit Function
                ElseIf Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPodpisi

                    tbDatePodpisiB.Focus()
                    Exit Function
                End If
            End If

            ' Resident signature dates have only the upper bound Common.gBaseDate, with no lower
            ' bound against the signing date.
            If tbDatePodpisiR1.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPodpisi

                    tbDatePodpisiR1.Focus()
                    Exit Function
                End If
            End If

            If tbDatePodpisiR2.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPodpisi

                    tbDatePodpisiR2.Focus()
                    Exit Function
                End If
            End If

            ' The bank signatory needs both position and name or neither. For the two client
            ' signatories below, only a position without a name is refused.
            If tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPodpisi

                tbDOLUpolnomB.Focus()
                Exit Function
            ElseIf tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPodpisi

                cmbFIOUpolnomB.Focus()
                Exit Function
            End If

            If cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPodpisi

                cmbFIOUpolnomR1.Focus()
                Exit Function
            End If

            If tbDOLUpolnomR2.Text.Trim.Length > 0 And cmbFIOUpolnomR2.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPodpisi

                cmbFIOUpolnomR2.Focus()
                Exit Function
            End If

            ' On any operation other than insert, a tbKVALK differing from the stored strKVALK
            ' brings up a reminder listing follow-up documents. Cancel is the default button via
            ' DefaultButton2; it stops validation and moves to the debt tab.
            If _userOperation <> Action.Insert Then
                If strKVALK.Trim <> tbKVALK.Text.Trim Then
                    Dim msg As String = ""
                    ' Contract kind "6" gets the document codes 13_4 and 12_3; every other kind
                    ' gets 13_3 and 12_4.
                    If tbKodContract.Text.Trim = "6" Then
                        msg = "1. Ввести подтверждающий документ с кодом 13_4 для списания текущей задолженности по старой валюте;" + _
                            vbNewLine + _
                            "2. Ввести подтверждающий документ с кодом 12_3 для начисления начальной задолженности в новой валюте."
                    Else
                        msg = "1. Ввести подтверждающий документ с кодом 13_3 для списания текущей задолженности по старой валюте;" + _
                            vbNewLine + _
                            "2. Ввести подтверждающий документ с кодом 12_4 для начисления начальной задолженности в новой валюте."
                    End If
                    If MsgBox("Внимание !" + vbNewLine + vbNewLine + _
                        "Изменился код валюты цены кредитного договора." + vbNewLine + _
                        "Не забудьте выполнить следующие действия: " + vbNewLine + _
                        msg + vbNewLine + vbNewLine + _
                        "Продолжить коррекцию паспорта сделки ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Cancel Then
                        Me.TabPS_Credit.SelectedTab = TabZadolgnost
                        btnAddZadol.Focus()
                        Exit Function
                    End If
                End If
            End If

            ' The document submission date may not be after Common.gBaseDate; its second upper
            ' bound depends on the transfer grid.
            If tbD_PRED.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления документов для оформления (принятия на обслуживание) ПС" + vbNewLine + _
                        "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED.Focus()
                    Exit Function
                End If

                Dim sDate_D_OFORM As String = ""
                ' Takes the transfer acceptance date from the last grid row; no rows or a blank
                ' value leave sDate_D_OFORM empty.
                If GridPerevod.RowCount > 0 Then
                    sDate_D_OFORM = GridPerevod.Item("D_OFORM_PEREVOD", GridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
                End If

                ' With no transfer date, the bound is the signing date, applied only when tbD_PS
                ' is filled. With one, the bound is that date: a last-row date of 10.05.2014
                ' rejects a submission date of 12.05.2014.
                If tbD_PS.Text.Trim.Length > 0 AndAlso sDate_D_OFORM.Length = 0 AndAlso Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления документов для оформления ПС" + vbNewLine + _
                        "должна быть не позже даты подписи ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED.Focus()
                    Exit Function
                ElseIf sDate_D_OFORM.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(sDate_D_OFORM) Then
                    Beep()
                    MsgBox("Дата представления документов для принятия на обслуживание ПС" + vbNewLine + _
                        "должна быть не позже даты принятия ПС на обслуживание.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED.Focus()
                    Exit Function
                End If
            End If

            ' Warning only: a debt as-of date later than the signing date can be kept with OK;
            ' vbCancel equals MsgBoxResult.Cancel.
            If tbD_PS.Text.Trim.Length > 0 And tbF2_R62_G3_DATE.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PS.Text) < Common.FormatDateForEqual(tbF2_R62_G3_DATE.Text) Then
                    If MsgBox("Дата, по состоянию на которую указывается задолженность по основному долгу," + vbNewLine + _
                        "превышает дату подписания ПС." + vbNewLine + _
                        vbNewLine + _
                        "Продолжить выполнение операции?" + vbNewLine, MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text) = vbCancel Then
                        TabPS_Credit.SelectedTab = TabZadolgnost
                        tbF2_R62_G3_DATE.Focus()
                        Exit Function
                    End If
                End If
            End If

            If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует наименование банка, впервые оформившего ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabPerevod

                tbNAMEB_OFORM.Focus()
                Exit Function
            End If

            ' Rows are checked in grid order. The first row (Index 0) must have no transfer
            ' acceptance date, and every later row must have one. Rows with an empty PR_PS also
            ' need a closing reason and a closing date. The first failing row is passed to
            ' GridPerevod.SetCurrentRow before its editor gets focus.
            For Each row As DataGridViewRow In GridPerevod.Rows
                If row.Index + 1 = 1 And row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Trim.Length > 0 Then
                    Beep()
                    MsgBox("Дата принятия ПС при его переводе в первой строке должна отсутствовать.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPerevod

                    GridPerevod.SetCurrentRow(row.Index)
                    tbD_OFORM_PEREVOD.Focus()
                    Exit Function
                ElseIf row.Index + 1 > 1 And row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Укажите дату принятия ПС при его переводе в " & (row.Index + 1).ToString & " строке.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabPerevod

                    GridPerevod.SetCurrentRow(row.Index)
                    tbD_OFORM_PEREVOD.Focus()
                    Exit Function
                End If

                If row.Cells("PR_PS").FormattedValue.ToString.Trim.Length = 0 Then
                    If row.Cells("O_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Должно быть заполнено основание закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabPerevod

                        GridPerevod.SetCurrentRow(row.Index)
                        cmbO_CLOSE.Focus()
                        Check = False
                        Exit Function
                    End If

                    If row.Cells("D_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                        Beep()
                        MsgBox("Должна быть заполнена дата закрытия ПC.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabPerevod

                        GridPerevod.SetCurrentRow(row.Index)
                        tbD_CLOSE.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
            Next

            ' Answering Yes accepts a missing submission method only while its date is also empty,
            ' because the next check refuses a date without a method.
            If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 Then
                Beep()
                If MsgBox("Отсутствует способ представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС." + vbNewLine + _
                    "Продолжить?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    TabPS_Credit.SelectedTab = TabDopInformation
                    cmbTYPE_DOC_PRED.Focus()
                    Exit Function
                End If
            End If

            ' Submission method and date must be both filled or both empty.
            If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 And tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует способ представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                cmbTYPE_DOC_PRED.Focus()
                Exit Function
            ElseIf tbDATE_DOC_PRED.Text.Trim.Length = 0 And cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbDATE_DOC_PRED.Focus()
                Exit Function
            End If

            If tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" + vbNewLine + _
                        "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbDATE_DOC_PRED.Focus()
                    Exit Function
                ElseIf _userOperation = Action.Insert And tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim = Common.gBankRegNumber Then
                    If Common.FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) <> Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
                        Beep()
                        MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" + vbNewLine + _
                        "должна быть равна дате представления документов для оформления ПС в банке.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabDopInformation
                        tbD_PRED.Focus()
                        Exit Function
                    End If
                End If
            End If

            ' Sending method and date to the resident follow the same both-or-neither rule.
            If cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0 And tbDATE_PS_NAPRAV.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbDATE_PS_NAPRAV.Focus()
                Exit Function
            ElseIf cmbTYPE_PS_NAPRAV.Text.Trim.Length = 0 And tbDATE_PS_NAPRAV.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("Отсутствует способ направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                cmbTYPE_PS_NAPRAV.Focus()
                Exit Function
            End If

            ' When both dates are present, submission may not be later than sending; AndAlso skips
            ' the comparison if either date is empty.
            If tbDATE_DOC_PRED.Text.Length > 0 And tbDATE_PS_NAPRAV.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbDATE_DOC_PRED.Text) > Common.FormatDateForEqual(tbDATE_PS_NAPRAV.Text) Then
                Beep()
                MsgBox("Дата представления резидентом документов для оформления (переоформления, принятия на обслуживание, закрытия) ПС" + vbNewLine + _
                    "не должна превышать дату направления резиденту оформленного (переоформленного, принятого на обслуживание, закрытого) ПС.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabDopInformation
                tbDATE_DOC_PRED.Focus()
                Exit Function
            End If

            ' The draft-contract date has three upper bounds, checked in turn: Common.gBaseDate,
            ' the signed-contract date if filled, then the signing date if filled.
            If tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления проекта договора для оформления ПС" + vbNewLine + _
                        "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation

                    tbD_PRED_PROJECT_DOG.Focus()
                    Exit Function
                ElseIf tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления проекта договора для оформления ПС" + vbNewLine + _
                        "должна быть не позже даты представления подписанного договора при оформлении ПС по проекту договора.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation

                    tbD_PRED_PROJECT_DOG.Focus()
                    Exit Function
                ElseIf tbD_PS.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления проекта договора для оформления ПС" + vbNewLine + _
                        "должна быть не позже даты оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation

                    tbD_PRED_PROJECT_DOG.Focus()
                    Exit Function
                End If
            End If

            ' A signed-contract date is allowed only together with a draft-contract date and may
            ' not be after Common.gBaseDate. Its order against the draft date is enforced in the
            ' block above.
            If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 Then
                If tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Дата представления подписанного договора при оформлении ПС по проекту договора заполняется," + vbNewLine + _
                        "если заполнено поле Дата представления проекта договора для оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation

                    tbD_PRED_SIGNED_DOG.Focus()
                    Exit Function
                ElseIf Common.FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата представления подписанного договора при оформлении ПС по проекту договора" + vbNewLine + _
                        "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation

                    tbD_PRED_SIGNED_DOG.Focus()
                    Exit Function
                End If
            End If

            ' A positive VOZVRRowCount needs at least one of the two grounds boxes ticked. With
            ' zero rows and a box ticked, a description in tbF2_R64_USL must stand in for the
            ' schedule.
            If VOZVRRowCount > 0 And chkF2_R9_1_1.Checked = False And chkF2_R9_1_2.Checked = False Then
                Beep()
                MsgBox("Отсутствуют основания заполнения пункта 9.2.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT

                chkF2_R9_1_1.Focus()
                Exit Function
            ElseIf VOZVRRowCount = 0 And tbF2_R64_USL.Text.Trim.Length = 0 And (chkF2_R9_1_1.Checked = True Or chkF2_R9_1_2.Checked = True) Then
                Beep()
                MsgBox("Отсутствует описание графика платежей по возврату основного долга и процентных платежей.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT

                cmbVALK_VOZV.Focus()
                Exit Function
            End If

            ' Only the risk flag filled by VK.OKSMT_GetName decides the warning; sText is not used
            ' afterwards. Cancel stops validation and moves to the foreign partner tab.
            If tbKod.Text.Trim.Length > 0 Then
                Dim sPrizn_riska As Boolean = False
                Dim sKod As String = tbKod.Text.Trim
                Dim sText As String = ""
                VK.OKSMT_GetName(sKod, sText, sPrizn_riska)

                If sPrizn_riska = True Then
                    If MsgBox("Внимание!" + vbNewLine + _
                        vbNewLine + _
                        "Страна нерезидента входит в перечень стран с повышенным уровнем риска." + vbNewLine + _
                        vbNewLine + _
                        vbNewLine + _
                        "Продолжить выполнение операции?" + vbNewLine + _
                        vbNewLine, MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Предупреждающее сообщение") = vbCancel Then
                        TabPS_Credit.SelectedTab = TabIn_PartnerRekvizit

                        tbInPartner.Focus()
                        Exit Function
                    End If
                End If
            End If

            'проверка на наличие ПС с указанным уникальным идентификатором в БД
            If tbU_ISB_ID.Text.Trim.Length > 0 Then
                ' Passes the current bank ID, whether this is an insert, the entered ID and
                ' _ps_id. A True result means a passport with this ID already exists, and Check
                ' returns False.
                If FrmPS_Contract_138I.CheckExistU_ISB_ID(Current.Bank.ID.ToString, (_userOperation = Action.Insert), tbU_ISB_ID.Text.Trim, _ps_id.ToString) Then
                    Beep()
                    MsgBox("В базе данных уже существует ПС с указанным уникальным идентификатором во внешней информационной системе.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabDopInformation
                    tbU_ISB_ID.Focus()
                    Exit Function
                End If
            End If

            ' Reached only after every rule passed and every warning was accepted.
            Check = True

        End If
    End Function

End Class
