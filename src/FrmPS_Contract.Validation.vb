' Validates the contract ПС (passport) form before it is accepted. Check runs a fixed chain of
' field checks, tab by tab. At the first failure it beeps, shows a message, usually switches
' TabPS_Contract to the tab holding the field, focuses that field and returns False. Two checks
' only ask the user and let them continue. Dates are compared after Common.FormatDateForEqual, and
' Common.gBaseDate formatted as dd.MM.yyyy stands for today. The chain also depends on
' CheckResidentRekv, VK.Check_Format_PS and the class fields _dog_id, _dog_npp and _dog_type,
' which are set elsewhere in the form.
Imports BCCAS

Partial Public Class FrmPS_Contract
    Inherits Form

#Region " Методы "

#Region " Проверка введенных данных "

    ' Функция проверки заполнения полей на форме (контрактники)
    Private Function Check() As Boolean
        ' Holds the error text that VK.Check_Format_PS reports. The same variable is reused for
        ' the current number and for the number from the other bank.
        Dim mes As String : mes = ""

        ' Sets the function result up front, so every Exit Function below returns False. Only the
        ' final Return True reports success.
        Check = False

        '     Проверить дату оформления ПС
        If tbD_PS.Text.Trim.Length > 0 Then
            ' Blocks signing dates on or after 01.10.2012, because those passports must use the
            ' newer form. For example, 15.10.2012 is refused. This message does not switch tabs,
            ' so focus moves to tbD_PS wherever it sits.
            If Common.FormatDateForEqual(tbD_PS.Text) >= Common.FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Начиная с 01.10.2012 ПС оформляется по новой форме с учётом Инструкции Банка России № 138-И.", MsgBoxStyle.Exclamation, Text)
                tbD_PS.Focus()
                Exit Function
            End If
        End If

        '     Проверить заполнение реквизитов резидента
        If Not CheckResidentRekv() Then Exit Function

        '     Проверить корректность номера ПС
        tbN_PS.Text = tbN_PS.Text.ToUpper
        ' Validates the full number built from five fields joined by "/". The first part was
        ' uppercased just before, so lowercase input passes in its uppercased form and the box
        ' shows it uppercased afterwards.
        If Not VK.Check_Format_PS(tbN_PS.Text.Trim + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + tbKodContract.Text.Trim + "/" + tbRezerv.Text.Trim, mes, False) Then
            Beep()
            MsgBox(mes, MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbN_PS.Focus()
            Exit Function
        End If

        '     Проверить дату подписания ПС
        If tbN_PS.Text.Trim.Substring(0, 4) >= "0611" Then
            ' The first four characters of the number are compared as text with "0611". The check
            ' below shows their layout: two-digit year, then month, so "0611" means November 2006.
            ' For numbers from that point on, a signing date is required.
            If tbD_PS.Text.Trim.Length = 0 Then
                ' A number starting with "#" is exempt from the required date. The same prefix
                ' also skips the whole re-registration block further down.
                If Mid(tbN_PS.Text.Trim, 1, 1) <> "#" Then
                    Beep()
                    MsgBox("Отсутствует дата подписания ПС.", MsgBoxStyle.Exclamation, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If
            Else
                ' The lower bound 01.11.2006 matches the "0611" threshold used to pick this
                ' branch.
                If Common.FormatDateForEqual(tbD_PS.Text.Trim) < Common.FormatDateForEqual("01.11.2006") Then
                    Beep()
                    MsgBox("Дата подписания ПС должна быть не ранее 01 ноября 2006 г.", MsgBoxStyle.Exclamation, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If

                ' The signing date may not be later than the base date used as today.
                If Common.FormatDateForEqual(tbD_PS.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата подписания ПС должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If

                ' The date must agree with the number's prefix. Month (characters 4–5 of
                ' dd.MM.yyyy) must equal number characters 3–4, and the two-digit year (characters
                ' 9–10) must equal number characters 1–2. Example: 15.03.2010 needs a number
                ' beginning "1003".
                If tbD_PS.Text.Trim.Substring(3, 2) <> tbN_PS.Text.Trim.Substring(2, 2) Or tbD_PS.Text.Trim.Substring(8, 2) <> tbN_PS.Text.Trim.Substring(0, 2) Then
                    Beep()
                    MsgBox("Дата подписания ПС должна соответствовать дате в номере ПС.", MsgBoxStyle.Exclamation, Text)
                    tbD_PS.Focus()
                    Exit Function
                End If
            End If
        Else
            ' Passports numbered before "0611" must leave the signing date empty.
            If tbD_PS.Text.Trim.Length > 0 Then
                Beep()
                MsgBox("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.", MsgBoxStyle.Exclamation, Text)
                tbD_PS.Focus()
                Exit Function
            End If
        End If

        '     Проверить наличие привязки ПС к Контракту (доп.согл-ю)
        If _dog_id = 0 Or _dog_npp = 0 Then
            ' A zero in either field means no contract or supplementary agreement is linked. The
            ' user is sent to the contract tab and its search button.
            Beep()
            MsgBox("Укажите реквизиты Контракта (дополнительного соглашения).", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
            Exit Function
        End If

        '     Проверить соответствие кода вида контракта в ПС и в Договоре
        If cmbKodContract.Text.Length > 0 Then
            If _dog_type.Length > 0 Then
                ' Compares the first character of the selected contract-type code with the type
                ' stored for the linked contract. A mismatch is only a warning: answering Yes
                ' continues, No stops validation.
                If cmbKodContract.Text.Substring(0, 1) <> _dog_type Then
                    If Message.Question("Внимание!" & vbCrLf & vbCrLf & "Код вида контракта в номере ПС не соответствует коду вида контракта в условиях договора.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        Me.TabPS_Contract.SelectedTab = Me.TabContractRekvizit
                        Me.btnFindDogovor.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If

        '     Проверить номер ранее оформленного ПС в другом уполн-м банке 
        If Len(Trim(tbN_PS_DR.Text)) > 0 Then
            ' The earlier passport number from another bank is checked on its own, not assembled
            ' from parts like the current number.
            If Not VK.Check_Format_PS(tbN_PS_DR.Text.Trim, mes, False) Then
                Beep()
                MsgBox(mes, MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabDopInformation
                tbN_PS_DR.Focus()
                Exit Function
            End If
        End If

        '     Проверить наличие номера и даты переоформления ПС
        If Mid(tbN_PS.Text.Trim, 1, 1) <> "#" Then
            ' A re-registration number requires a re-registration date.
            If Len(tbN_PS_MOD.Text.Trim) > 0 Then
                If Len(tbD_PS_MOD.Text.Trim) = 0 Then
                    Beep()
                    MsgBox("Отсутствует дата переоформления ПС", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabDopInformation
                    tbD_PS_MOD.Focus()
                    Exit Function
                Else
                    '     Проверить корректность ввода номера переоформления ПС
                    If CInt(tbN_PS_MOD.Text.Trim) > 359 Then
                        Beep()
                        MsgBox("Допустимый диапазон номеров переоформления Паспорта сделки с 01 до 359." + Chr(13) + Chr(10) +
                               "Обратитесь к разработчикам за консультацией.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbN_PS_MOD.Focus()
                        Exit Function
                    End If
                End If
            End If

            ' The converse rule: a re-registration date requires a number. After this line and the
            ' one above, both are either filled or empty.
            If Len(tbD_PS_MOD.Text.Trim) > 0 AndAlso Len(tbN_PS_MOD.Text.Trim) = 0 Then
                Beep()
                MsgBox("Отсутствует номер переоформления ПС", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabDopInformation
                tbN_PS_MOD.Focus()
                Exit Function
            End If

            '     Проверить корректность введенной даты последнего переоформления ПС
            If tbD_PRED_PEREOF.Text.Trim.Length > 0 Then
                ' The last submission date needs a re-registration number or date. Because of the
                ' earlier checks, reaching the Else branch means both are present, so the
                ' comparison with tbD_PS_MOD below always has a date to use.
                If tbN_PS_MOD.Text.Trim.Length = 0 And tbD_PS_MOD.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует номер и дата переоформления ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabDopInformation
                    tbN_PS_MOD.Focus()
                    Exit Function
                Else
                    ' The last submission date must not be later than today.
                    If Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                        Beep()
                        MsgBox("Дата последнего представления документов на переоформление" & Chr(13) & Chr(10) & "паспорта сделки должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbD_PRED_PEREOF.Focus()
                        Exit Function
                    Else
                        ' It must also not be later than the re-registration date itself. For
                        ' example, submission 20.05.2011 with re-registration 18.05.2011 is
                        ' refused.
                        If Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) Then
                            Beep()
                            MsgBox("Дата последнего представления документов на переоформление" & Chr(13) & Chr(10) & "паспорта сделки должна быть не больше даты переоформления паспорта сделки.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabDopInformation
                            tbD_PRED_PEREOF.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If

        '     Проверить наличие номера и даты закрытия ранее оформленного ПС в другом уполн-м банке
        If tbD_CLOSE_DR.Text.Trim.Length > 0 Then
            ' The closing date of the passport from the other bank must not be later than today.
            If Common.FormatDateForEqual(tbD_CLOSE_DR.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата закрытия паспорта сделки, ранее оформленного в другом " & Chr(13) & Chr(10) & "уполномоченном банке должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabDopInformation
                tbD_CLOSE_DR.Focus()
                Exit Function
            Else
                If tbD_PS.Text.Trim.Length > 0 Then
                    ' When the new signing date is filled, the other bank's passport must have
                    ' closed on or before it. Otherwise this comparison is skipped.
                    If Common.FormatDateForEqual(tbD_CLOSE_DR.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                        Beep()
                        MsgBox("Дата закрытия паспорта сделки, ранее оформленного в другом " & Chr(13) & Chr(10) & _
                               "уполномоченном банке, должна быть не больше даты оформления ПС в новом банке.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabDopInformation
                        tbD_CLOSE_DR.Focus()
                        Exit Function
                    End If
                End If
                ' A closing date from the other bank makes that bank's passport number mandatory.
                If tbN_PS_DR.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Отсутствует номер паспорта сделки, ранее оформленного в другом уполномоченном банке.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabDopInformation
                    tbN_PS_DR.Focus()
                    Exit Function
                End If
            End If
        End If

        '     Проверить наличие сальдо расчетов в валюте ДОК на момент закрытия ранее оформленного ПС в другом банке
        If tbSALDO_SUMK_DR.Text.Trim.Length > 0 And cmbSALDO_VALK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты сальдо расчетов на момент закрытия паспорта сделки," & Chr(13) & Chr(10) & "ранее оформленного в другом уполномоченном банке.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabDopInformation
            cmbSALDO_VALK.Focus()
            Exit Function
        ElseIf tbSALDO_SUMK_DR.Text.Trim.Length = 0 And cmbSALDO_VALK.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует сальдо расчетов на момент закрытия паспорта сделки," & Chr(13) & Chr(10) & "ранее оформленного в другом уполномоченном банке.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabDopInformation
            tbSALDO_SUMK_DR.Focus()
            Exit Function
        End If

        '     Проверить наличие должности Уполномоченного лица банка
        If (tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            tbDOLUpolnomB.Focus()
            Exit Function
        ElseIf (tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If

        '     Проверить корректность ввода даты подписи уполномоченным лицом от банка
        If tbDatePodpisiB.Text.Trim.Length > 0 Then
            ' The bank signature date may not precede the passport signing date and may not be
            ' later than today. The earlier bound is tested first.
            If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от банка не должна быть ранее даты подписания ПС.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPodpisi
                tbDatePodpisiB.Focus()
                Exit Function
            ElseIf Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPodpisi
                tbDatePodpisiB.Focus()
                Exit Function
            End If
        End If

        '     Проверить корректность введенных дат подписи уполномоченным лицом от резидента
        If tbDatePodpisiR1.Text.Trim.Length > 0 Then
            ' Signature dates of the first resident signer have only an upper bound, today. No
            ' lower bound is checked.
            If Common.FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPodpisi
                tbDatePodpisiR1.Focus()
                Exit Function
            End If
        End If
        If tbDatePodpisiR2.Text.Trim.Length > 0 Then
            ' The second resident signer gets the same today-only upper bound as the first.
            If Common.FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabPodpisi
                tbDatePodpisiR2.Focus()
                Exit Function
            End If
        End If

        '     Проверить наличие должности Уполномоченного лица банка
        If (tbDOLUpolnomB.Text.Trim.Length = 0 And cmbFIOUpolnomB.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует должность Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            tbDOLUpolnomB.Focus()
            Exit Function
        ElseIf (tbDOLUpolnomB.Text.Trim.Length > 0 And cmbFIOUpolnomB.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица банка.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            cmbFIOUpolnomB.Focus()
            Exit Function
        End If

        '     Проверить наличие Ф.И.О. Уполномоченного лица клиента с правом ПЕРВОЙ подписи
        If (cmbFIOUpolnomR1.Text.Trim.Length = 0 And tbDOLUpolnomR1.Text.Trim.Length > 0) Then
            ' For client signers, only a position without a name is refused. A name without a
            ' position passes, unlike the two-way rule for the bank's person.
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            cmbFIOUpolnomR1.Focus()
            Exit Function
        End If

        '     Проверить наличие Ф.И.О. Уполномоченного лица клиента с правом ВТОРОЙ подписи
        If (tbDOLUpolnomR2.Text.Trim.Length > 0 And cmbFIOUpolnomR2.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabPodpisi
            cmbFIOUpolnomR2.Focus()
            Exit Function
        End If

        '     Проверить корректность ввода даты переоформления ПС
        If tbD_PS_MOD.Text.Trim.Length = 0 OrElse Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) <= Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
        Else
            ' Reached only when a re-registration date is filled and later than today. The empty
            ' Then branch above lets empty or non-future dates pass.
            Beep()
            MsgBox("Дата должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabDopInformation
            tbD_PS_MOD.Focus()
            Exit Function
        End If

        '     Проверить корректность ввода даты закрытия ПС
        If tbD_CLOSE.Text.Trim.Length <> 0 Then
            ' The passport closing date must not be later than today and, if a signing date is
            ' filled, not earlier than it.
            If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabInfClosePs
                tbD_CLOSE.Focus()
                Exit Function
            End If
            If tbD_PS.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) < Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                    Beep()
                    MsgBox("Дата должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabInfClosePs
                    tbD_CLOSE.Focus()
                    Exit Function
                End If
            End If
            ' Closing on or after 01.10.2012 is blocked. The message tells the user to convert the
            ' passport to the newer form first, from the list form's context menu. Unlike the
            ' other failures, no beep is sounded.
            If Common.FormatDateForEqual(tbD_CLOSE.Text) >= Common.FormatDateForEqual("01.10.2012") Then
                MsgBox("Дата закрытия Паспорта сделки превышает дату вступления в силу Инструкции Банка России № 138-И: 01.10.2012. " & _
                       "Перед закрытием Паспорта сделки необходимо выполнить его приведение к форме Инструкции Банка России № 138-И. " & _
                       "Режим приведения доступен в контекстном меню списочной формы ПС.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabInfClosePs
                tbD_CLOSE.Focus()
                Exit Function
            End If
        End If

        '     Проверить наличие основания закрытия ПС
        If tbD_CLOSE.Text.Trim.Length <> 0 And cmbO_CLOSE.Text.Trim.Length = 0 Then
            ' The closing date and the closing basis must be filled together.
            Beep()
            MsgBox("Должно быть заполнено основание закрытия Паспорта сделки.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabInfClosePs
            cmbO_CLOSE.Focus()
            Exit Function
        ElseIf tbD_CLOSE.Text.Trim.Length = 0 And cmbO_CLOSE.Text.Trim.Length <> 0 Then
            Beep()
            MsgBox("Должна быть заполнена дата закрытия Паспорта сделки.", MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabInfClosePs
            tbD_CLOSE.Focus()
            Exit Function
        ElseIf cmbO_CLOSE.Text.Trim.Length > 0 _
            AndAlso cmbO_CLOSE.Text.IndexOf("3.18.1") < 0 _
            And cmbO_CLOSE.Text.IndexOf("3.18.2") < 0 _
            And cmbO_CLOSE.Text.IndexOf("3.18.3") < 0 _
            And cmbO_CLOSE.Text.IndexOf("2557-У") < 0 Then
            ' When a basis is given but mentions none of "3.18.1", "3.18.2", "3.18.3" or "2557-У",
            ' the user is asked. OK continues validation, Cancel returns False. AndAlso skips the
            ' text searches for an empty basis.
            If MsgBox("В тексте основания закрытия ПС д.б. ссылка на один из перечисленных пунктов:" & vbCrLf & _
                      "3.18.1" & vbCrLf & _
                      "3.18.2" & vbCrLf & _
                      "3.18.3" & vbCrLf & _
                      "2557-У" & vbCrLf & vbCrLf & _
                      "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Cancel Then
                TabPS_Contract.SelectedTab = TabInfClosePs
                cmbO_CLOSE.Focus()
                Exit Function
            End If
        End If

        '     Проверить корректность ввода значения поля Срок на листе 62
        If cmbF1_R62_SROK.Text.Trim.Length > 0 Then
            ' Uppercasing makes the keywords match regardless of case. "0000" is listed explicitly
            ' because as a number it would parse to 0 and be refused by the positive-number rule.
            Select Case cmbF1_R62_SROK.Text.Trim.ToUpper
                Case "НДАН", "СВТР", "0000"
                Case Else
                    Try
                        ' Any other value must parse as a positive Int32. "12" passes, "-5" is
                        ' refused here, and text such as "abc" or a value too large for Int32
                        ' throws. That exception is caught below and gets the same message.
                        If Convert.ToInt32(cmbF1_R62_SROK.Text.Trim) <= 0 Then
                            Beep()
                            MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Text)
                            TabPS_Contract.SelectedTab = TabSpecInfo
                            cmbF1_R62_SROK.Focus()
                            Exit Function
                        End If
                    Catch ex As Exception
                        Beep()
                        MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Text)
                        TabPS_Contract.SelectedTab = TabSpecInfo
                        cmbF1_R62_SROK.Focus()
                        Exit Function
                    End Try
            End Select
        End If

        '     Проверить корректность ввода даты оформления приложения на листе 63
        If tbF1_R63_D_LIST2.Text.Trim.Length > 0 Then
            ' The sheet 2 date must fall between 01.11.2006 and today, inclusive.
            If Common.FormatDateForEqual(tbF1_R63_D_LIST2.Text.Trim) < Common.FormatDateForEqual("01.11.2006") Then
                Beep()
                MsgBox("Дата оформления листа 2 должна быть не ранее 01 ноября 2006 г.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabSpecInfo
                tbF1_R63_D_LIST2.Focus()
                Exit Function
            Else
                If Common.FormatDateForEqual(tbF1_R63_D_LIST2.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата оформления листа 2 должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                    TabPS_Contract.SelectedTab = TabSpecInfo
                    tbF1_R63_D_LIST2.Focus()
                    Exit Function
                End If
            End If
        End If

        '     Проверить правильность ввода номера ПС оформленного до 18 июня 2004 года 
        If Len(Trim(tbN_PS_OLD.Text)) > 0 Then
            ' The pre-2004 passport number is checked only for a trimmed length of exactly 25
            ' characters, not for its content.
            If Len(Trim(tbN_PS_OLD.Text)) <> 25 Then
                Beep()
                MsgBox("Некорректный формат номера Паспорта сделки, оформленного до 18 июня 2004 года.", MsgBoxStyle.Exclamation, Text)
                TabPS_Contract.SelectedTab = TabDopInformation
                tbN_PS_OLD.Focus()
                Exit Function
            End If
        End If

        '     Проверить корректность введенной даты представления докуметов для подписания ПС
        If tbD_PRED.Text.Trim.Length > 0 Then
            ' The document submission date must not be later than today. This message does not
            ' switch tabs.
            If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата представления документов для подписания ПС в банке" & Chr(13) & Chr(10) & "должна быть не позже текущей даты.", MsgBoxStyle.Exclamation, Text)
                tbD_PRED.Focus()
                Exit Function
            Else
                If tbD_PS.Text.Trim.Length > 0 Then
                    ' It must also not be later than the signing date when one is filled. For
                    ' example, submission 12.03.2010 with signing 10.03.2010 is refused.
                    If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(tbD_PS.Text.Trim) Then
                        Beep()
                        MsgBox("Дата представления документов для подписания ПС в банке" & Chr(13) & Chr(10) & "должна быть не позже даты подписи ПС.", MsgBoxStyle.Exclamation, Text)
                        tbD_PRED.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Reached only when every check above has passed or the user chose to continue at a
        ' warning.
        Return True

    End Function

#End Region

#End Region

End Class
