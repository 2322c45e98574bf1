' Validates two groups of credit-contract fields on this form and drives the editing grids
' gridPerevod, gridPereof, gridThirdParty and gridGrafVozvr. Check_ResidentDetails_8 checks the
' tab-9 requisites of the person receiving the rights against the deregistration basis and close
' date. It may clear conflicting fields after asking the user, and on failure it warns and opens
' the tab with the offending field. CheckSUM_ZADOL checks the initial debt group and hands the
' failing control back through its ByRef parameter. Grid rows are edited in separate dialog forms
' that receive the grid itself; for gridPereof and gridThirdParty, removing a stored row records
' its database id in a list that the matching Fill method clears on each reload.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports ClosedXML
Imports ClosedXML.Excel
Imports BCCAS
Imports ELSANOR.CRGrid
Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the tab-9 fields against sO_CLOSE, which is searched for the substrings "6.1.3" and
    ''' "6.1.4", and against the close date sD_CLOSE; when sD_CLOSE is empty, gBaseDate is used for
    ''' the cutoff tests. Checks run in order and the first failure is thrown. The Catch shows the
    ''' message, opens tabResidentDetails_9 and selects ctrl, so setting ctrl before a Throw decides
    ''' which field gets the cursor. Returns True at once when nothing is entered and neither basis
    ''' applies.
    ''' </summary>
    Private Function Check_ResidentDetails_8(ByVal sO_CLOSE As String, ByVal sD_CLOSE As String) As Boolean
        ' Set just before a Throw to name the field the Catch selects; it stays Nothing for checks
        ' that concern the tab as a whole.
        Dim ctrl As Control = Nothing
        Try
            Dim b_details As Boolean = False
            ' Any one non-empty field counts as the tab being filled in, including both combo
            ' boxes and the document number and date. Whitespace-only text also counts, because
            ' Length is taken here without Trim.
            If tb8_City.Text.Length > 0 Or
                tb8_DGR.Text.Length > 0 Or
                tb8_House.Text.Length > 0 Or
                tb8_INN.Text.Length > 0 Or
                tb8_Korpus.Text.Length > 0 Or
                tb8_KPP.Text.Length > 0 Or
                tb8_NameR.Text.Length > 0 Or
                tb8_Office.Text.Length > 0 Or
                tb8_OGRN.Text.Length > 0 Or
                tb8_Punkt.Text.Length > 0 Or
                tb8_Region.Text.Length > 0 Or
                tb8_Street.Text.Length > 0 Or
                tb8_Sub.Text.Length > 0 Or
                tbDOCUMENT_DATE.Text.Length > 0 Or
                tbDOCUMENT_NUMBER.Text.Length > 0 Or
                cmbP_PRIZ_CREDITOR.Text.Length > 0 Or
                cmbP_KODS.Text.Length > 0 Then

                b_details = True
            End If

            ' This runs before the early exit below, so a 6.1.3 or 6.1.4 basis with an empty tab
            ' is rejected instead of passing.
            If (sO_CLOSE.IndexOf("6.1.3") > -1 Or sO_CLOSE.IndexOf("6.1.4") > -1) AndAlso Not b_details Then
                Throw New Exception("При снятии с учета контракта на основании 6.1.3 или 6.1.4 необходимо заполнить реквизиты на вкладке 9.")
            End If

            If Not b_details Then
                'Выходим без лишних проверок
                Return True
            End If

            ' From the cutoff date on, the creditor attribute is required, and before it the
            ' attribute is forbidden. The close date decides, or gBaseDate when no close date is
            ' entered. SelectedIndex < 1 covers both -1 and the first item, which is treated as no
            ' selection.
            If (sD_CLOSE.Length > 0 AndAlso FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022")) Or (sD_CLOSE.Length = 0 And FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022")) Then
                If cmbP_PRIZ_CREDITOR.SelectedIndex < 1 Then
                    ctrl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("Необходимо указать Признак лица, которому переходят права (требования) (на которое переводится долг)")
                End If
            Else
                If cmbP_PRIZ_CREDITOR.SelectedIndex > 0 Then
                    ctrl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("Признак лица, которому переходят права (требования) (на которое переводится долг), указывается с 01.10.2022 .")
                End If
            End If


            ' The allowed pairings are: a close date before the cutoff with basis 6.1.3; a close
            ' date on or after it with index 1 and 6.1.3, index 2 and neither basis, or index 3
            ' and 6.1.4; or no close date, a base date past the cutoff and index 2. Example: a
            ' close date after the cutoff, index 3 and a basis containing "6.1.3" match none of
            ' these, so the list of allowed cases is shown. VB's Or and And evaluate every
            ' operand.
            If Not ((sD_CLOSE.Length > 0 And (FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") And sO_CLOSE.IndexOf("6.1.3") > -1)) Or (FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And ((cmbP_PRIZ_CREDITOR.SelectedIndex = 1 And sO_CLOSE.IndexOf("6.1.3") > -1) Or (cmbP_PRIZ_CREDITOR.SelectedIndex = 2 And sO_CLOSE.IndexOf("6.1.3") < 0 And sO_CLOSE.IndexOf("6.1.4") < 0) Or (cmbP_PRIZ_CREDITOR.SelectedIndex = 3 And sO_CLOSE.IndexOf("6.1.4") > -1))) Or (sD_CLOSE.Length = 0 And FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 2)) Then
                Throw New Exception("Реквизиты на вкладке 9 могут быть заполнены:" & vbNewLine &
                                    " - при снятии с учета на основании 6.1.3 и указании в признаке лица значения ""резидент"";" & vbNewLine &
                                    " - при снятии с учета на основании 6.1.4 и указании в признаке лица значения ""нерезидент"";" & vbNewLine &
                                    " - при снятии с учета на ином основании и указании в признаке лица значения ""новый кредитор - физическое лицо"".")
            End If

            ' This covers the case the messages call "резидент": any close date before the cutoff,
            ' or one on or after it with index 1. Without a close date the block is skipped, even
            ' for index 1.
            If sD_CLOSE.Length > 0 AndAlso (FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") Or (FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 1)) Then

                If sO_CLOSE.IndexOf("6.1.3") < 0 Then
                    Throw New Exception("При снятии с учёта до 01.10.2022 г. или с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" реквизиты на вкладке 9 могут быть заполнены при снятии с учета на основании 6.1.3.")
                End If

                ' Trim is applied here, so fields holding only spaces count as missing, unlike the
                ' untrimmed tests at the top.
                If tb8_NameR.Text.Trim.Length = 0 Or
                   tb8_OGRN.Text.Trim.Length = 0 Or
                   tb8_DGR.Text.Trim.Length = 0 Or
                   tb8_INN.Text.Trim.Length = 0 Or
                   tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                   tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then

                    Throw New Exception("При снятии с учета кредитного договора на основании 6.1.3 необходимо заполнить следующие реквизиты на вкладке 9: " & vbNewLine &
                                        "Наименование;" & vbNewLine &
                                        "Основной государственный регистрационный номер;" & vbNewLine &
                                        "Дата внесения записи в государственный реестр;" & vbNewLine &
                                        "ИНН;" & vbNewLine &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга по договору.")

                End If

                ' Lengths 10 and 12 pass and 11 fails; the characters themselves are not checked.
                If tb8_INN.Text.Trim.Length > 0 AndAlso (tb8_INN.Text.Trim.Length <> 10) And (tb8_INN.Text.Trim.Length <> 12) Then
                    ctrl = tb8_INN
                    Throw New Exception("ИНН должен состоять из 10 или 12 символов.")
                End If

            End If

            ' With index 1, the address fields must be empty. The user may clear them and
            ' validation continues; otherwise an exception with an empty message stops it.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 1 AndAlso (tb8_Sub.Text.Length > 0 Or
                                                             tb8_Region.Text.Length > 0 Or
                                                             tb8_City.Text.Length > 0 Or
                                                             tb8_Punkt.Text.Length > 0 Or
                                                             tb8_Street.Text.Length > 0 Or
                                                             tb8_House.Text.Length > 0 Or
                                                             tb8_Korpus.Text.Length > 0 Or
                                                             tb8_Office.Text.Length > 0) Then
                If Message.Question("При снятии с учёта с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                    tb8_Sub.Text = ""
                    tb8_Region.Text = ""
                    tb8_City.Text = ""
                    tb8_Punkt.Text = ""
                    tb8_Street.Text = ""
                    tb8_House.Text = ""
                    tb8_Korpus.Text = ""
                    tb8_Office.Text = ""
                Else
                    'шалость удалась...
                    ctrl = tb8_Sub
                    ' An empty message makes the Catch skip the warning, so declining only returns
                    ' False and puts the cursor in tb8_Sub.
                    Throw New Exception("")
                End If

            End If

            ' According to the messages, index 2 is the individual new creditor. It needs only
            ' name, INN and the document data, the INN must have 12 characters, and OGRN and
            ' registry date must stay empty.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 2 Then

                ' The basis pairing is checked before the required fields, so a wrong pairing is
                ' reported first.
                If (sO_CLOSE.IndexOf("6.1.3") > -1 Or sO_CLOSE.IndexOf("6.1.4") > -1) Then
                    ctrl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("При снятии с учета кредитного договора на основании 6.1.3 или 6.1.4 в признаке лица, которому переходят права (требования) (на которое переводится долг), не может быть указано значение ""новый кредитор - физическое лицо"".")
                End If


                If tb8_NameR.Text.Trim.Length = 0 Or
                   tb8_INN.Text.Trim.Length = 0 Or
                   tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                   tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then

                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" необходимо заполнить следующие реквизиты на вкладке 9: " & vbNewLine &
                                        "Наименование;" & vbNewLine &
                                        "ИНН;" & vbNewLine &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга по договору.")

                End If

                If tb8_INN.Text.Trim.Length > 0 AndAlso tb8_INN.Text.Trim.Length <> 12 Then
                    ctrl = tb8_INN
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг) значения ""новый кредитор - физическое лицо"" ИНН должен состоять из 12 символов.")
                End If

                If tb8_OGRN.Text.Length > 0 Or
                   tb8_DGR.Text.Length > 0 Then

                    ' Same choice as for the address: Yes clears OGRN and the registry date and
                    ' validation continues, while any other answer stops validation without a
                    ' warning.
                    If Message.Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" поля Основной государственный регистрационный номер и Дата внесения записи в государственный реестр не заполняются.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        tb8_OGRN.Text = ""
                        tb8_DGR.Text = ""
                    Else
                        ' Puts the cursor on whichever of the two fields still holds text,
                        ' preferring OGRN.
                        ctrl = If(tb8_OGRN.Text.Length > 0, tb8_OGRN, tb8_DGR)
                        Throw New Exception("")
                    End If

                End If

            End If

            ' According to the messages, index 3 is the non-resident. It needs a 6.1.4 basis, an
            ' empty address and a country code; for every other index the Else branch requires the
            ' country code to be empty.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 3 Then

                If sO_CLOSE.IndexOf("6.1.4") < 0 Then
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" реквизиты на вкладке 9 могут быть заполнены при снятии с учета на основании 6.1.4.")
                End If

                If tb8_Sub.Text.Length > 0 Or
                    tb8_Region.Text.Length > 0 Or
                    tb8_City.Text.Length > 0 Or
                    tb8_Punkt.Text.Length > 0 Or
                    tb8_Street.Text.Length > 0 Or
                    tb8_House.Text.Length > 0 Or
                    tb8_Korpus.Text.Length > 0 Or
                    tb8_Office.Text.Length > 0 Then

                    If Message.Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        tb8_Sub.Text = ""
                        tb8_Region.Text = ""
                        tb8_City.Text = ""
                        tb8_Punkt.Text = ""
                        tb8_Street.Text = ""
                        tb8_House.Text = ""
                        tb8_Korpus.Text = ""
                        tb8_Office.Text = ""
                    Else
                        ctrl = tb8_Sub
                        Throw New Exception("")
                    End If

                End If

                ' cmbP_KODS is tested without Trim, unlike the text fields beside it.
                If tb8_NameR.Text.Trim.Length = 0 Or
                   cmbP_KODS.Text.Length = 0 Or
                   tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                   tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then

                    Throw New Exception("При снятии с учета кредитного договора на основании 6.1.4 необходимо заполнить следующие реквизиты на вкладке 9: " & vbNewLine &
                                            "Наименование;" & vbNewLine &
                                            "Код страны государственной регистрации (места нахождения) нерезидента;" & vbNewLine &
                                            "Номер и дата документа, подтверждающего уступку требования или перевод долга по договору.")

                End If

            Else
                ' Reached for any index other than 3, including no selection at all.
                If cmbP_KODS.Text.Length > 0 Then
                    Throw New Exception("Код страны государственной регистрации (места нахождения) нерезидента заполняется только при указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"".")
                End If

            End If

            'проверки завершены
            Return True

        Catch ex As Exception
            ' Only the cases where the user declined to clear fields produce empty messages; the
            ' tab is still switched so the cause is visible.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Text)
            End If
            ' The tab is selected first so that the control to be selected is on the visible page.
            tabs.SelectedTab = tabResidentDetails_9
            SelectTextInControl(ctrl)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Validates the initial principal debt group: currency code, amount, as-of date, basis code,
    ''' bank registration number and the list of previously assigned UNKs. Nothing is checked when
    ''' all seven fields are blank. On failure it shows the message and returns False, and ctrl is
    ''' left on the field of the failing group for the caller to focus; this method does not move
    ''' focus itself.
    ''' </summary>
    Private Function CheckSUM_ZADOL(ByRef ctrl As Control) As Boolean

        ' Cleared first, so a caller never sees a control left over from an earlier call when
        ' validation passes early.
        ctrl = Nothing

        ' The conditions are joined with And, so every field must be blank to skip. A single
        ' entry, even only the basis code, triggers full validation of currency, amount and date.
        If String.IsNullOrWhiteSpace(cmbF2_R62_G1.Text) And
            String.IsNullOrWhiteSpace(tbF2_R62_G2.Text) And
            String.IsNullOrWhiteSpace(tbF2_R62_G3_DATE.Text) And
            String.IsNullOrWhiteSpace(cmbINITIAL_DEBT_KOD.Text) And
            String.IsNullOrWhiteSpace(tbINITIAL_DEBT_N_PS.Text) And
            String.IsNullOrWhiteSpace(tbINITIAL_DEBT_REGNB1.Text) And
            String.IsNullOrWhiteSpace(tbINITIAL_DEBT_REGNB2.Text) Then

            Return True

        End If


        Try

            'валюта СВ_ЗАДОЛ R620702
            ctrl = cmbF2_R62_G1
            Dim sCode = cmbF2_R62_G1.Text.Trim
            If sCode = "" Then
                Throw New Exception("Отсутствует код валюты кредитного договора.")
            End If

            ' The code must be exactly three Latin letters or digits; "USD" or "840" pass, while
            ' "US" fails.
            If Not Regex.IsMatch(sCode, "^[0-9a-zA-Z]{3}$") Then
                Throw New Exception("Некорректное значение кода валюты кредитного договора.")
            End If

            'сумма СВ_ЗАДОЛ R620703
            ctrl = tbF2_R62_G2
            Dim strSumma As String = tbF2_R62_G2.Text.Trim

            If strSumma = "" Then
                Throw New Exception("Отсутствует сумма задолженности по основному долгу.")
            End If

            ' CDbl throws on text it can't parse in the current culture. The Catch turns that
            ' error and the negative-value exception into one message, so "abc" and "-5" give the
            ' same warning, while "0" passes.
            Try
                If CDbl(strSumma) < 0 Then
                    Throw New Exception("Некорректное значение суммы начальной задолженности.")
                End If
            Catch ex As Exception
                Throw New Exception("Некорректное значение суммы начальной задолженности.")
            End Try

            'дата СВ_ЗАДОЛ R620801
            ctrl = tbF2_R62_G3_DATE
            ' Text made only of spaces counts as missing because of Trim.
            If tbF2_R62_G3_DATE.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует дата, по состоянию на которую указывается задолженность по основному долгу." & vbCrLf & "Укажите дату, предшествующую дате постановки кредитного договора на учёт")
            End If

            ' The date is compared with gBaseDate formatted the same way; a later date is rejected
            ' and the same date passes.
            If FormatDateForEqual(tbF2_R62_G3_DATE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Throw New Exception("Дата, по состоянию на которую указывается задолженность по основному долгу, должна быть не больше текущей даты.")
            End If

            ' This test is strict, so a debt date equal to the registration date in tbD_UK fails.
            ' It is skipped while tbD_UK is empty.
            If tbD_UK.Text.Trim.Length > 0 AndAlso
               FormatDateForEqual(tbD_UK.Text) <= FormatDateForEqual(tbF2_R62_G3_DATE.Text) Then
                Throw New Exception("Дата, по состоянию на которую указывается задолженность по основному долгу, должна предшествовать дате постановки на учёт.")
            End If

            'код основания формирования задолженности по основному долгу

            Dim KODCONTR = If(cmbContractCode.Text.Length > 0, cmbContractCode.Text.Substring(0, 1), "")
            ' Only the first character of each combo's text is used as the code, so the list items
            ' are expected to start with their code digit.
            Dim sInitDebtKOD = If(cmbINITIAL_DEBT_KOD.Text.Length > 0, cmbINITIAL_DEBT_KOD.Text.Substring(0, 1), "")
            If sInitDebtKOD <> "" Then

                ' Once a debt basis is given, the contract code must be a single digit from 0 to
                ' 8; an empty contract code also fails here.
                If Not Regex.IsMatch(KODCONTR, "^[0-8]$") Then
                    ctrl = cmbINITIAL_DEBT_KOD
                    Throw New Exception("Неизвестное значение кода основания возникновения задолженности.")
                End If

                ' Contract code 5 allows debt codes 0 to 4, and code 6 allows 0 and 5 to 8; other
                ' contract codes are not restricted. Example: contract "5" with debt "7" is
                ' rejected, while contract "6" with debt "7" passes.
                If (KODCONTR = "5" And Not Regex.IsMatch(sInitDebtKOD, "^[12340]$")) Or
                (KODCONTR = "6" And Not Regex.IsMatch(sInitDebtKOD, "^[56780]$")) Then
                    ctrl = cmbINITIAL_DEBT_KOD
                    Throw New Exception($"Недопустимое значение кода основания возникновения задолженности для кредитного договора с кодом вида «{KODCONTR}».")
                End If

            End If

            'R620804 & R620805
            ctrl = tbINITIAL_DEBT_REGNB1
            ' The two parts are joined with "/", so two empty fields give "/", which is treated as
            ' not entered.
            Dim s4805 = tbINITIAL_DEBT_REGNB1.Text.Trim & "/" & tbINITIAL_DEBT_REGNB2.Text.Trim
            If s4805 = "" Or s4805 = "/" Then
                ' The number is required for debt codes 1 and 5 and forbidden for all others,
                ' including no code at all.
                If sInitDebtKOD = "1" Or sInitDebtKOD = "5" Then
                    Throw New Exception("Отсутствует регистрационный номер УБ (филиала УБ) при указании кода основания возникновения задолженности 1 или 5.")
                End If
            Else
                If sInitDebtKOD <> "1" And sInitDebtKOD <> "5" Then
                    Throw New Exception("Регистрационный номер УБ (филиала УБ) заполняется только при указании кода основания возникновения задолженности 1 или 5.")
                End If

                ' Accepts four digits, a slash and four digits, or the form 0000/GU followed by
                ' two digits. For example "1234/0005" and "0000/GU12" pass, while entering only
                ' one part ("1234/" or "/0005") fails.
                If Not Regex.IsMatch(s4805, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                    Throw New Exception("Некорректное значение регистрационного номера УБ (филиала УБ).")
                End If

            End If

            'R620901 - проверка на длину в 300 знаков вызывает исключение
            ctrl = tbINITIAL_DEBT_N_PS
            ' This list is allowed only for debt codes 4 and 8 and may hold at most 300 characters
            ' after trimming.
            Dim sUnkList = tbINITIAL_DEBT_N_PS.Text.Trim
            If sUnkList <> "" Then
                If sInitDebtKOD <> "4" And sInitDebtKOD <> "8" Then
                    Throw New Exception("Сведения о ранее присвоенном УНК заполняются только при указании кода основания возникновения задолженности 4 или 8.")
                End If
                If sUnkList.Length > 300 Then
                    Throw New Exception("Сведения о ранее присвоенном УНК превышают допустимую длину (300 символов).")
                End If
                ' Each entry is four digits and four characters from 0-9 or A-Z, then a slash, a
                ' registration number in the form checked above, a slash, 5 or 6, a slash and a
                ' digit from 0 to 3, optionally followed by ";". Example:
                ' "1234AB12/1234/0005/5/0;1234AB12/0000/GU01/6/3" passes, while lowercase letters
                ' or a space after ";" fail.
                If Not Regex.IsMatch(sUnkList, "^([0-9]{4}[0-9A-Z]{4}/(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))/[56]/[0123][;]?)+$") Then
                    Throw New Exception("Некорректное значение ранее присвоенного УНК (ранее присвоенных УНК)." & vbCrLf & "Перечень УНК указывается через разделитель в виде символа «;» (точка с запятой).")
                End If
            End If

        Catch ex As Exception
            Message.Warning(ex.Message, Text)
            Return False
        End Try

        ' Reached only when every applicable check has passed; ctrl then still points at
        ' tbINITIAL_DEBT_N_PS.
        Return True

    End Function

#Region "grid Perevod"

    ''' <summary>
    ''' The dialog receives the grid itself together with the Edit action and works on its current
    ''' row; Using disposes the dialog once it closes.
    ''' </summary>
    Private Sub gridPerevod_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridPerevod.CellDoubleClick
        If Not gridPerevod.CurrentRow Is Nothing Then
            Using frm As New FrmUK_Perevod(Action.Edit, gridPerevod)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' All buttons are switched on first and then off as the position requires. With one row both
    ''' move buttons are off; on the first row Up is off, and on the last row Down is off. Example:
    ''' with 3 rows and index 2 current, Up stays on and Down goes off.
    ''' </summary>
    Private Sub gridPerevod_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridPerevod.CurrentCellChanged
        If Not gridPerevod.CurrentRow Is Nothing Then
            btnAddPerevod.Enabled = True
            btnEditPerevod.Enabled = True
            btnRemovePerevod.Enabled = True
            btnUpPerevod.Enabled = True
            btnDownPerevod.Enabled = True
            If gridPerevod.RowCount = 0 Then
                btnEditPereof.Enabled = False
                btnRemovePerevod.Enabled = False
                btnUpPerevod.Enabled = False
                btnDownPerevod.Enabled = False
            Else
                If gridPerevod.RowCount = 1 Then
                    btnUpPerevod.Enabled = False
                    btnDownPerevod.Enabled = False
                Else
                    If gridPerevod.CurrentRow.Index = 0 Then
                        btnUpPerevod.Enabled = False
                    End If
                    If gridPerevod.CurrentRow.Index = gridPerevod.RowCount - 1 Then
                        btnDownPerevod.Enabled = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add needs no current row; the dialog receives the grid it works on.
    ''' </summary>
    Private Sub btnAddPerevod_Click(sender As Object, e As EventArgs) Handles btnAddPerevod.Click
        Using frm As New FrmUK_Perevod(Action.Add, gridPerevod)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnEditPerevod_Click(sender As Object, e As EventArgs) Handles btnEditPerevod.Click
        If Not gridPerevod.CurrentRow Is Nothing Then
            Using frm As New FrmUK_Perevod(Action.Edit, gridPerevod)
                frm.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Any answer other than No removes the row. This grid records no id when a row is removed,
    ''' unlike gridPereof and gridThirdParty.
    ''' </summary>
    Private Sub btnRemovePerevod_Click(sender As Object, e As EventArgs) Handles btnRemovePerevod.Click
        If Not gridPerevod.CurrentRow Is Nothing Then
            If Message.Question("Удалить информацию по текущей строке?", "", True) <> DialogResult.No Then
                gridPerevod.RemoveCurrentRow()
            End If
        End If
    End Sub

    ''' <summary>
    ''' RowUp and RowDown receive the current row index; the CurrentCellChanged handler disables
    ''' these buttons at the first and last row.
    ''' </summary>
    Private Sub btnUpPerevod_Click(sender As Object, e As EventArgs) Handles btnUpPerevod.Click
        If Not gridPerevod.CurrentRow Is Nothing Then
            gridPerevod.RowUp(gridPerevod.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnDownPerevod_Click(sender As Object, e As EventArgs) Handles btnDownPerevod.Click
        If Not gridPerevod.CurrentRow Is Nothing Then
            gridPerevod.RowDown(gridPerevod.CurrentRow.Index)
        End If
    End Sub

#End Region


#Region "grid Pereof"

    ''' <summary>
    ''' The pending deletion ids are cleared before loading, because they refer to rows of the
    ''' previous data source.
    ''' </summary>
    Private Sub FillPereof(ByVal DT As DataTable)
        listDeleteMOD_ID.Clear()
        gridPereof.UpdateDataSource(DT)
    End Sub

    Private Function gridPereof_Check() As Boolean

    End Function

    ''' <summary>
    ''' Besides the grid, the dialog receives _resident_id, _ps_id, this form's Name and the texts
    ''' of tbD_UK and tbD_END as they are when it opens.
    ''' </summary>
    Private Sub gridPereof_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridPereof.CellDoubleClick
        If Not gridPereof.CurrentRow Is Nothing Then
            Dim frm As New FrmUK_Pereof(Action.Edit, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This grid has no move buttons, so only add, edit and remove are toggled.
    ''' </summary>
    Private Sub gridPereof_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridPereof.CurrentCellChanged
        If Not gridPereof.CurrentRow Is Nothing Then
            btnAddPereof.Enabled = True
            btnEditPereof.Enabled = True
            btnRemovePereof.Enabled = True
            If gridPereof.RowCount = 0 Then
                btnEditPereof.Enabled = False
                btnRemovePereof.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnAddPereof_Click(sender As Object, e As EventArgs) Handles btnAddPereof.Click
        Dim frm As New FrmUK_Pereof(Action.Add, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)
        frm.ShowDialog()
    End Sub

    Private Sub btnEditPereof_Click(sender As Object, e As EventArgs) Handles btnEditPereof.Click
        If Not gridPereof.CurrentRow Is Nothing Then
            Dim frm As New FrmUK_Pereof(Action.Edit, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A stored row carries a MOD_ID, which is recorded in listDeleteMOD_ID only once even if the
    ''' same id comes up again. A new row, with DBNull in that cell, leaves no trace once it is
    ''' removed.
    ''' </summary>
    Private Sub btnRemovePereof_Click(sender As Object, e As EventArgs) Handles btnRemovePereof.Click
        If Not gridPereof.CurrentRow Is Nothing Then
            If Message.Question("Удалить информацию о внесении изменений по текущей строке?", "", True) <> DialogResult.No Then
                Dim MOD_ID As Object = gridPereof.CurrentRow.Cells("MOD_ID").Value
                If Not IsDBNull(MOD_ID) Then
                    If listDeleteMOD_ID.IndexOf(CType(MOD_ID, Integer)) = -1 Then
                        listDeleteMOD_ID.Add(CInt(MOD_ID))
                    End If
                End If
                gridPereof.RemoveCurrentRow()
            End If
        End If
    End Sub

#End Region


#Region "grid ThirdParty"

    ''' <summary>
    ''' Same reset as in FillPereof, here for the third-party deletion ids.
    ''' </summary>
    Private Sub FillThirdParty(ByVal DT As DataTable)
        listDeletePS_THIRD_PARTY_ID.Clear()
        gridThirdParty.UpdateDataSource(DT)
    End Sub

    ''' <summary>
    ''' Besides the grid, the third-party dialog receives _resident_id.
    ''' </summary>
    Private Sub gridThirdParty_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridThirdParty.CellDoubleClick
        If Not gridThirdParty.CurrentRow Is Nothing Then
            Dim frm As New FrmUK_ThirdParty(Action.Edit, gridThirdParty, _resident_id)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same enabling rule as for gridPerevod, including the move buttons at the first and last row.
    ''' </summary>
    Private Sub gridThirdParty_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridThirdParty.CurrentCellChanged
        If Not gridThirdParty.CurrentRow Is Nothing Then
            btnAddThirdParty.Enabled = True
            btnEditThirdParty.Enabled = True
            btnRemoveThirdParty.Enabled = True
            btnUpThirdParty.Enabled = True
            btnDownThirdParty.Enabled = True
            If gridThirdParty.RowCount = 0 Then
                btnEditPereof.Enabled = False
                btnRemoveThirdParty.Enabled = False
                btnUpThirdParty.Enabled = False
                btnDownThirdParty.Enabled = False
            Else
                If gridThirdParty.RowCount = 1 Then
                    btnUpThirdParty.Enabled = False
                    btnDownThirdParty.Enabled = False
                Else
                    If gridThirdParty.CurrentRow.Index = 0 Then
                        btnUpThirdParty.Enabled = False
                    End If
                    If gridThirdParty.CurrentRow.Index = gridThirdParty.RowCount - 1 Then
                        btnDownThirdParty.Enabled = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnAddThirdParty_Click(sender As Object, e As EventArgs) Handles btnAddThirdParty.Click
        Using frm As New FrmUK_ThirdParty(Action.Add, gridThirdParty, _resident_id)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnEditThirdParty_Click(sender As Object, e As EventArgs) Handles btnEditThirdParty.Click
        If Not gridThirdParty.CurrentRow Is Nothing Then
            Using frm As New FrmUK_ThirdParty(Action.Edit, gridThirdParty, _resident_id)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' A stored row records its PS_THIRD_PARTY_ID once in listDeletePS_THIRD_PARTY_ID before
    ''' removal; a row with DBNull there is only taken out of the grid.
    ''' </summary>
    Private Sub btnRemoveThirdParty_Click(sender As Object, e As EventArgs) Handles btnRemoveThirdParty.Click
        If Not gridThirdParty.CurrentRow Is Nothing Then
            If Message.Question("Удалить информацию о третьем лице по текущей строке?", "", True) <> DialogResult.No Then
                Dim PS_THIRD_PARTY_ID As Object = gridThirdParty.CurrentRow.Cells("PS_THIRD_PARTY_ID").Value
                If Not IsDBNull(PS_THIRD_PARTY_ID) Then
                    If listDeletePS_THIRD_PARTY_ID.IndexOf(CType(PS_THIRD_PARTY_ID, Integer)) = -1 Then
                        listDeletePS_THIRD_PARTY_ID.Add(CInt(PS_THIRD_PARTY_ID))
                    End If
                End If
                gridThirdParty.RemoveCurrentRow()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the current row index to the grid to move the row up.
    ''' </summary>
    Private Sub btnUpThirdParty_Click(sender As Object, e As EventArgs) Handles btnUpThirdParty.Click
        If Not gridThirdParty.CurrentRow Is Nothing Then
            gridThirdParty.RowUp(gridThirdParty.CurrentRow.Index)
        End If
    End Sub
    Private Sub btnDownThirdParty_Click(sender As Object, e As EventArgs) Handles btnDownThirdParty.Click
        If Not gridThirdParty.CurrentRow Is Nothing Then
            gridThirdParty.RowDown(gridThirdParty.CurrentRow.Index)
        End If
    End Sub

#End Region

#Region "grid Графики погашения и возврата"

    ''' <summary>
    ''' Only reloads the data; this grid keeps no deletion list.
    ''' </summary>
    Private Sub FillGrafVozvr(ByVal DT As DataTable)
        gridGrafVozvr.UpdateDataSource(DT)
    End Sub

    Private Function gridGrafVozvr_Check() As Boolean

    End Function

    ''' <summary>
    ''' Besides the grid, the schedule dialog receives tbKVALK.Text as it is when the dialog opens,
    ''' and False.
    ''' </summary>
    Private Sub gridGrafVozvr_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridGrafVozvr.CellDoubleClick
        If Not gridGrafVozvr.CurrentRow Is Nothing Then
            Dim frm As New FrmUK_GrafVozvr(Action.Edit, gridGrafVozvr, tbKVALK.Text, False)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' There are no move buttons here; edit and remove follow the same row-count rule as the other
    ''' grids.
    ''' </summary>
    Private Sub gridGrafVozvr_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridGrafVozvr.CurrentCellChanged
        If Not gridGrafVozvr.CurrentRow Is Nothing Then
            btnGrafAdd.Enabled = True
            btnGrafEdit.Enabled = True
            btnGrafRemove.Enabled = True
            If gridGrafVozvr.RowCount = 0 Then
                btnGrafEdit.Enabled = False
                btnGrafRemove.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnGrafAdd_Click(sender As Object, e As EventArgs) Handles btnGrafAdd.Click
        Dim frm As New FrmUK_GrafVozvr(Action.Add, gridGrafVozvr, tbKVALK.Text, False)
        frm.ShowDialog()
    End Sub
    Private Sub btnGrafEdit_Click(sender As Object, e As EventArgs) Handles btnGrafEdit.Click
        If Not gridGrafVozvr.CurrentRow Is Nothing Then
            Dim frm As New FrmUK_GrafVozvr(Action.Edit, gridGrafVozvr, tbKVALK.Text, False)
            frm.ShowDialog()
        End If
    End Sub

#End Region


End Class
