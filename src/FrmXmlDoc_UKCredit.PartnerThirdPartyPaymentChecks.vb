' Validates three parts of the form's data and reports the first problem it finds: the party to
' whom rights pass, the third-party grid and the payment grid. Each check reads form controls or
' grid cells directly and raises an exception with a Russian message at the first invalid value.
' The function's own Catch turns that exception into a warning box, switches cbR12345 and tabs to
' the section holding the error, focuses the offending field or row, and returns False. The
' payment check also reads gvThirdParty, so third-party identifiers in payments are compared
' against whatever third-party rows exist when it runs.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports BCCAS
Imports BCCAS.Constants
Partial Public Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the new-creditor section is either entirely blank (and allowed to be) or
    ''' consistent for the person type in tbPriznak_L. When that box is empty, the type is inferred
    ''' from the other fields. The inferred value lives only in the local Priznak_L; the text box is
    ''' not written.
    ''' </summary>
    Private Function CheckP_RESIDENT() As Boolean
        ' Holds the control to highlight after a failure. Each Throw that concerns one field sets
        ' it first, so the Catch can select that field's text. Exceptions raised without setting
        ' it leave it Nothing, and then only the warning is shown.
        Dim tmp As Control = Nothing
        ' These receive the parsed dates from IsCorrectXmlSmallDatetime; only the success or
        ' failure of that call is used.
        Dim P_DocDate As Date, P_regDate As Date
        Try
            ' The basis code is taken from column D122 of the last row of gvPS_PEREVOD. Below, it
            ' is searched for the substrings 6.1.3, 7.1.3 and 6.1.4 to decide which kind of new
            ' creditor is required.
            Dim Kod As String = gvPS_PEREVOD.Rows(gvPS_PEREVOD.Rows.Count - 1).Cells("D122").Value.ToString
            ' Everything is blank, including both dates. In that case, details are demanded only
            ' when the basis code calls for a resident (6.1.3 or 7.1.3) or a non-resident (6.1.4);
            ' otherwise the section counts as valid with no further checks.
            If tbPriznak_L.Text.Trim = "" And tbP_Resident.Text.Trim = "" And tbP_Subject.Text.Trim = "" And tbP_Rajon.Text.Trim = "" And tbP_Gorod.Text.Trim = "" And tbP_NPunkt.Text.Trim = "" And tbP_Ulica.Text.Trim = "" And tbP_Dom.Text.Trim = "" And tbP_Korpus.Text.Trim = "" And tbP_Ofis.Text.Trim = "" And tbP_RegNum.Text.Trim = "" And Not I138_XML.IsDateExists(tbP_RegDate) And tbP_Inn.Text.Trim = "" And tbP_Kpp.Text.Trim = "" And tbP_DocumentNumber.Text.Trim = "" And Not I138_XML.IsDateExists(tbP_DocumentDate) And tbP_CodeCountry.Text.Trim = "" Then
                If Kod.IndexOf("6.1.3") >= 0 Or Kod.IndexOf("7.1.3") >= 0 Then
                    Throw New Exception("Необходимо указать сведения о резиденте, которому переходят права, при снятии кредитного договора с учета на основании пункта 6.1.3 Инструкции БР № 181-И.")
                End If
                If Kod.IndexOf("6.1.4") >= 0 Then
                    Throw New Exception("Необходимо указать сведения о нерезиденте, которому переходят права, при снятии кредитного договора с учета на основании пункта 6.1.4 Инструкции БР № 181-И.")
                End If
                ' не проверяем заполненность
                Return True
            End If

            Dim Priznak_L As String = tbPriznak_L.Text.Trim
            ' Inference order matters, and the first match wins. Any country code gives 2
            ' (non-resident). A 12-character INN with no registration number, registration date or
            ' KPP gives 1 (individual). Any other sign of registration gives 0 (resident). With
            ' none of these, the code falls back to 0 for 6.1.3/7.1.3 bases and to 1 otherwise.
            If Priznak_L.Length = 0 Then
                If Not String.IsNullOrWhiteSpace(tbP_CodeCountry.Text) Then
                    Priznak_L = "2"
                ElseIf _
                tbP_Inn.Text.Trim.Length = 12 And tbP_RegNum.Text.Trim.Length = 0 And
                Not I138_XML.IsDateExists(tbP_RegDate) And tbP_Kpp.Text.Trim.Length = 0 Then
                    Priznak_L = "1"
                ElseIf _
                tbP_Inn.Text.Trim.Length = 10 Or tbP_Inn.Text.Trim.Length = 12 Or tbP_RegNum.Text.Trim.Length > 0 Or
                I138_XML.IsDateExists(tbP_RegDate) Or tbP_Kpp.Text.Trim.Length > 0 Then
                    ' Examples: a 12-character INN together with a KPP fails the branch above and
                    ' lands here as 0. A 10-character INN alone also gives 0.
                    Priznak_L = "0"
                ElseIf Kod.IndexOf("6.1.3") >= 0 Or Kod.IndexOf("7.1.3") >= 0 Then
                    ' по умолчанию - резиденты
                    Priznak_L = "0"
                Else
                    ' по умолчанию - физические лица
                    Priznak_L = "1"
                End If
            Else
                ' проверка на допустимые значения
                If Priznak_L <> "0" And Priznak_L <> "1" And Priznak_L <> "2" Then
                    ' An explicitly typed value is not inferred; it must be exactly 0, 1 or 2.
                    tmp = tbPriznak_L
                    Throw New Exception("Неизвестное значение признака лица, которому переходят права (требования) (на которое переводится долг)." + vbNewLine +
                    "Допустимые значения:" + vbNewLine + "0 - резидент;" + vbNewLine +
                    "1 - новый кредитор - физическое лицо.;" + vbNewLine +
                    "2 - нерезидент."
                    )
                End If
            End If
            ' The person type, whether typed or inferred, must match the basis code. 6.1.3 and
            ' 7.1.3 allow only residents (0), and 6.1.4 allows only non-residents (2).
            If Priznak_L <> "0" And (Kod.IndexOf("6.1.3") >= 0 Or Kod.IndexOf("7.1.3") >= 0) Then
                ' если СВ не резидента, а должен быть резидент
                tmp = tbPriznak_L
                Throw New Exception(
                "При снятии кредитного договора с учета на основании пункта 6.1.3 Инструкции БР № 181-И допускается указание только сведений резидента, которому переходят права (признак лица ""0"").")
            ElseIf Priznak_L <> "2" And Kod.IndexOf("6.1.4") >= 0 Then
                ' если СВ не нерезидента, а должен быть нерезидент
                tmp = tbPriznak_L
                Throw New Exception(
                "При снятии кредитного договора с учета на основании пункта 6.1.4 Инструкции БР № 181-И допускается указание только сведений нерезидента, которому переходят права (признак лица ""2"").")
            End If
            Dim k As String
            k = tbP_Resident.Text.Trim
            ' The name or full name is mandatory for every person type and is limited to 300
            ' characters after trimming.
            If k.Length = 0 Then
                tmp = tbP_Resident
                Throw New Exception("Отсутствует наименование резидента / нерезидента / Ф.И.О. нового кредитора-ФЛ которому переходят права.")
            ElseIf k.Length > 300 Then
                tmp = tbP_Resident
                Throw New Exception("Наименование резидента / нерезидента / Ф.И.О. нового кредитора-ФЛ, которому переходят права, превышает допустимую длину (300 символов).")
            End If

            ' Address parts are length-checked only for an individual (1). The limit is 250
            ' characters for subject, district, city, locality and street, and 100 for house,
            ' building and office. Every address part may be empty.
            If Priznak_L = "1" Then
                k = tbP_Subject.Text.Trim
                If k.Length > 250 Then
                    tmp = tbP_Subject
                    Throw New Exception("Наименование субъекта РФ превышает допустимую длину (250 символов).")
                End If
                k = tbP_Rajon.Text.Trim
                If k.Length > 250 Then
                    tmp = tbP_Rajon
                    Throw New Exception("Наименование района превышает допустимую длину (250 символов).")
                End If
                k = tbP_Gorod.Text.Trim
                If k.Length > 250 Then
                    tmp = tbP_Gorod
                    Throw New Exception("Наименование города превышает допустимую длину (250 символов).")
                End If
                k = tbP_NPunkt.Text.Trim
                If k.Length > 250 Then
                    tmp = tbP_NPunkt
                    Throw New Exception("Наименование населенного пункта превышает допустимую длину (250 символов).")
                End If
                k = tbP_Ulica.Text.Trim
                If k.Length > 250 Then
                    tmp = tbP_Ulica
                    Throw New Exception("Наименование улицы превышает допустимую длину (250 символов).")
                End If
                k = tbP_Dom.Text.Trim
                If k.Length > 100 Then
                    tmp = tbP_Dom
                    Throw New Exception("Номер дома (владение) превышает допустимую длину (100 символов).")
                End If
                k = tbP_Korpus.Text.Trim
                If k.Length > 100 Then
                    tmp = tbP_Korpus
                    Throw New Exception("Корпус (строение) превышает допустимую длину (100 символов).")
                End If
                k = tbP_Ofis.Text.Trim
                If k.Length > 100 Then
                    tmp = tbP_Ofis
                    Throw New Exception("Офис (квартира) превышает допустимую длину (100 символов).")
                End If

            End If
            If Priznak_L = "0" Then
                Dim t As String

                t = tbP_RegNum.Text.Trim
                k = tbP_RegDate.Text.Trim
                ' For a resident, a registration date is optional, but if present it must parse in
                ' the dd/mm/yyyy format named in the message.
                If I138_XML.IsDateExists(tbP_RegDate) AndAlso Not I138_XML.IsCorrectXmlSmallDatetime(k, P_regDate) Then
                    tmp = tbP_RegDate
                    Throw New Exception("Некорректное значение даты внесения записи в гос. реестр. Введите дату в формате дд/мм/гггг.")
                End If

                t = tbP_Inn.Text.Trim
                t = tbP_Kpp.Text.Trim
            ElseIf Priznak_L = "1" Then
                ' For an individual, the registration number, the raw text of the registration
                ' date box and the KPP must all be empty. The date test here looks at the box's
                ' Text, not at IsDateExists.
                If tbP_RegNum.Text.Trim <> "" Then
                    tmp = tbP_RegNum
                    Throw New Exception("ОГРН не указывается для нового кредитора-ФЛ, которому переходят права.")
                ElseIf tbP_RegDate.Text.Trim <> "" Then
                    tmp = tbP_RegDate
                    Throw New Exception("Дата внесения записи в гос. реестр не указывается для нового кредитора-ФЛ, которому переходят права.")
                End If
                k = tbP_Inn.Text.Trim

                If tbP_Kpp.Text.Trim <> "" Then
                    tmp = tbP_Kpp
                    Throw New Exception("КПП не указывается для нового кредитора-ФЛ, которому переходят права.")
                End If
            Else
                ' For a non-resident, a registration number and a registration date are both
                ' rejected.
                If tbP_RegNum.Text.Trim <> "" Then
                    tmp = tbP_RegNum
                    Throw New Exception("ОГРН не заполняется для нерезидента.")
                End If
                k = tbP_RegDate.Text.Trim
                If I138_XML.IsDateExists(tbP_RegDate) Then
                    tmp = tbP_RegDate
                    Throw New Exception("Дата внесения записи в гос. реестр не заполняется для нерезидента.")
                End If
                k = tbP_Inn.Text.Trim
                k = tbP_Kpp.Text.Trim
            End If
            ' The confirming document's number and date are optional for all person types. The
            ' number is limited to 100 characters, and the date, when present, must parse.
            If tbP_DocumentNumber.Text.Trim.Length > 100 Then
                tmp = tbP_DocumentNumber
                Throw New Exception("Номер документа, подтверждающего переход прав по кредитному договору, превышает допустимую длину (100 символов).")
            End If
            If I138_XML.IsDateExists(tbP_DocumentDate) AndAlso Not I138_XML.IsCorrectXmlSmallDatetime(tbP_DocumentDate.Text.Trim, P_DocDate) Then
                tmp = tbP_DocumentDate
                Throw New Exception("Некорректное значение даты документа, подтверждающего переход прав по кредитному договору. Введите дату в формате дд/мм/гггг.")
            End If
            Dim cc As String = tbP_CodeCountry.Text.Trim
            ' The country code is required for a non-resident and must be exactly three digits,
            ' for example 123. For the other types it must be blank. An inferred type can never
            ' hit the blank-only branch, because any country code already forces type 2.
            If Priznak_L = "2" Then
                If cc = "" Then
                    tmp = tbP_CodeCountry
                    Throw New Exception("Отсутствует код страны гос. регистрации (места нахождения) нерезидента, которому переходят права.")
                ElseIf Not Regex.IsMatch(cc, "^[0-9]{3}$") Then
                    tmp = tbP_CodeCountry
                    Throw New Exception("Некорректное значение кода страны гос. регистрации (места нахождения) нерезидента, которому переходят права.")
                End If
            Else
                If cc <> "" Then
                    tmp = tbP_CodeCountry
                    Throw New Exception("Код страны гос. регистрации (места нахождения) нерезидента указывается только при переуступке прав в пользу нерезидента.")
                End If
            End If
            Return True
        Catch ex As Exception
            ' Any failure switches the selector to index 1 and shows the new-creditor tab, so the
            ' user sees the field that caused the warning.
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabP_Resident
            Message.Warning(ex.Message, Me.Text)
            If tmp IsNot Nothing Then VK.SelectTextInControl(tmp)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Walks gv row by row and stops at the first invalid row. The name is required and limited to
    ''' 300 characters, and the country code is required and must be three digits. An empty grid
    ''' returns True.
    ''' </summary>
    Private Function CheckTHIRD_PARTY(ByRef gv As DataGridView) As Boolean
        Dim Name_3 As String, Vid_3 As String, Inn_3 As String, Kods_3 As String
        For i As Integer = 0 To gv.RowCount - 1
            ' The one-based row number is used in messages, so grid index 0 is reported as row 1.
            Dim n As Integer = i + 1
            Try
                Name_3 = gv("XML_VBK_PS_THIRD_PARTY_NAME", i).Value.ToString
                If Name_3 = "" Then
                    Throw New Exception(String.Format("Отсутствует наименование третьего лица ({0} строка).", n))
                ElseIf Name_3.Length > 300 Then
                    Throw New Exception(String.Format("Наименование третьего лица превышает допустимую длину в 300 символов ({0} строка).", n))
                End If
                ' Only the name and country code are validated here; the INN cell is read without
                ' a check.
                Inn_3 = gv("XML_VBK_PS_THIRD_PARTY_INN", i).Value.ToString
                Kods_3 = gv("XML_VBK_PS_THIRD_PARTY_KODS", i).Value.ToString
                ' These country codes are the values CheckOPLATA compares against the country part
                ' of a payment's third-party identifier (F203).
                If Kods_3 = "" Then
                    Throw New Exception(String.Format("Отсутствует код страны места нахождения (места жительства) третьего лица ({0} строка).", n))
                ElseIf Not Regex.IsMatch(Kods_3, "^[0-9]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода страны гос. регистрации (места нахождения) третьего лица ({0} строка).", n))
                End If

            Catch ex As Exception
                ' The selector index and tab point the user to the third-party section, and
                ' SetCurrentRow moves the grid onto the failing row before the warning. This
                ' requires gv to actually be a BCCAS.Data.GridView.
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabPsThirdParty
                CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function
    ''' <summary>
    ''' Validates every payment row in order and returns False at the first invalid one. Fields are
    ''' checked top to bottom in a fixed sequence, so the message always names the earliest bad
    ''' field of that row. An empty grid returns True.
    ''' </summary>
    Private Function CheckOPLATA(ByRef gv As DataGridView) As Boolean
        Dim N_OPER As String, Plat_Date As String, Storona As String, Code As String, Valuta_Schet As String,
            Summ_Schet As String, Valuta_Cont As String, Summ_Cont As String, Bank As String, Strana As String,
            PriznakL As String, StranaL As String, BankL As String, SchetL As String, NO_REAL_DOC As String,
            PRIMECH As String, KorSchet As String, NnumberInt As Integer
        Dim dtPlat As Date, dtOperation As Date
        For i As Integer = 0 To gv.RowCount - 1
            Try
                ' The row's position is quoted in the messages until D201 gives its number.
                NnumberInt = i + 1
                N_OPER = gv("D201", i).Value.ToString
                If N_OPER <> "" Then
                    ' When D201 holds a positive integer, TryParse writes it into NnumberInt, and
                    ' later messages quote that number instead of the grid position. For example,
                    ' grid index 2 with D201 "15" reports "№ 15", while an empty D201 reports "№
                    ' 3". This message always uses i + 1, because a failed TryParse would leave
                    ' NnumberInt at 0.
                    If Not Regex.IsMatch(N_OPER, "^[0-9]+$") OrElse Not Integer.TryParse(N_OPER, NnumberInt) OrElse NnumberInt = 0 Then
                        Throw New Exception(String.Format("Некорректное значение порядкового номера платежа ({0} строка).", i + 1))
                    End If
                End If
                ' The operation date is required and must parse in the dd/mm/yyyy format named in
                ' the message.
                Plat_Date = gv("D202", i).Value.ToString
                If Plat_Date = "" Then
                    Throw New Exception(String.Format("Отсутствует дата операции в платеже (строка с № {0}).", NnumberInt))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(Plat_Date, dtPlat) Then
                    Throw New Exception(String.Format("Некорректное значение даты операции в платеже (строка с № {0}). Необходимый формат даты дд/мм/гггг.", NnumberInt))
                End If
                Storona = gv("D203", i).Value.ToString
                If Storona = "" Then
                    Throw New Exception(String.Format("Отсутствует направление платежа (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Storona, "^[012789Фф]$") Then
                    Throw New Exception(String.Format("Некорректное значение направления платежа (строка с № {0}).", NnumberInt))
                End If
                Dim F212 As String
                F212 = gv("F203", i).Value.ToString
                If F212 <> "" Then
                    ' The optional third-party identifier has the form number/country: one to six
                    ' digits, a slash, then three digits.
                    If Not Regex.IsMatch(F212, "^[0-9]{1,6}/[0-9]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение идентификатора совершения операции третьим лицом в платеже (строка с № {0}).", NnumberInt))
                    Else
                        Dim NomerInt As Integer, Strana_3_int As String
                        ' The number part is everything before the last four characters (slash and
                        ' country). For "3/123", length 5, Substring(0, 1) gives 3 and the last
                        ' three characters give "123".
                        NomerInt = CInt(F212.Substring(0, F212.Length - 4))
                        Strana_3_int = F212.Substring(F212.Length - 3, 3)
                        ' The number is a one-based row reference into gvThirdParty, so it must
                        ' lie between 1 and that grid's row count.
                        If NomerInt = 0 Or NomerInt > gvThirdParty.Rows.Count Then
                            Throw New Exception(String.Format("Недопустимое значение порядкового номера {0} в идентификаторе совершения операции третьим лицом в платеже (строка с № {1}).", NomerInt, NnumberInt))
                        Else
                            ' The country part must equal the country code stored in the
                            ' referenced third-party row, compared as text. "3/123" therefore
                            ' needs row 3 (index 2) of gvThirdParty to hold "123".
                            If Strana_3_int <> gvThirdParty("XML_VBK_PS_THIRD_PARTY_KODS", NomerInt - 1).Value.ToString Then
                                Throw New Exception(String.Format("Несовпадающие коды стран в Сведениях о третьем лице (строка {0} пункт 10 Раздел I) и идентификаторе совершения операции третьим лицом в платеже (строка с № {1}).", NomerInt, NnumberInt))
                            End If
                        End If
                    End If
                End If
                Code = gv("D204", i).Value.ToString
                If Code = "" Then
                    Throw New Exception(String.Format("Отсутствует код вида валютной операции в платеже (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Code, "^(([0-9]{5})|(35010_[1-4])|(35020_[1-4])|(99010_[12]))$") Then
                    Throw New Exception(String.Format("Некорректное значение кода вида валютной операции в платеже (строка с № {0}).", NnumberInt))
                End If
                Valuta_Schet = gv("D205", i).Value.ToString
                If Valuta_Schet = "" Then
                    Throw New Exception(String.Format("Отсутствует код валюты платежа (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Valuta_Schet, "^[0-9a-zA-Z]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты платежа (строка с № {0}).", NnumberInt))
                End If
                Summ_Schet = gv("D206", i).Value.ToString 'XML_VBK_SUMMA_CURR
                If Summ_Schet = "" Then
                    Throw New Exception(String.Format("Отсутствует сумма платежа в валюте платежа (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Summ_Schet, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы платежа в валюте платежа (строка с № {0}).{1}{1}Симв" +
                    "олом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", NnumberInt, vbCrLf))
                End If
                Valuta_Cont = gv("D207", i).Value.ToString
                If Valuta_Cont = "" Then
                    Throw New Exception(String.Format("Отсутствует код валюты контракта в платеже (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Valuta_Cont, "^[0-9a-zA-Z]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты контракта в платеже (строка с № {0}).", NnumberInt))
                End If
                Summ_Cont = gv("D208", i).Value.ToString
                If Summ_Cont = "" Then
                    Throw New Exception(String.Format("Отсутствует сумма платежа в валюте контракта (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Summ_Cont, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы платежа в валюте контракта (строка с № {0}).{1}{1}Симв" +
                    "олом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", NnumberInt, vbCrLf))
                End If
                ' The country of the payer's or payee's bank is required and must be exactly three
                ' digits.
                Strana = gv("D209", i).Value.ToString
                If Strana = "" Then
                    Throw New Exception(String.Format("Отсутствует цифровой код страны места нахождения банка получателя (отправителя) платежа (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(Strana, "^[0-9]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода страны места нахождения банка получателя (отправителя) платежа (строка с № {0}).", NnumberInt))
                End If
                PriznakL = gv("D210", i).Value.ToString
                If PriznakL <> "" Then
                    ' The optional change mark is either all digits, a lone asterisk, or an
                    ' asterisk followed by a number in brackets, such as "*(3)".
                    If Not Regex.IsMatch(PriznakL, "^(([0-9]+)|(\*(()|(\([0-9]+\)))))$") Then
                        Throw New Exception(String.Format("Некорректное значение признака изменения записи в платеже (строка с № {0}).", NnumberInt))
                    ElseIf PriznakL.Length > 1 Then
                        Dim PriznakLInt As Integer
                        ' Only marks longer than one character have a number to check. The
                        ' asterisk and brackets are stripped, and the rest must be a non-zero
                        ' integer. "*(3)" gives 3 and passes, "00" gives 0 and fails, while "0"
                        ' and "*" skip this test.
                        If Not Integer.TryParse(PriznakL.TrimStart("*"c, "("c).TrimEnd(")"c), PriznakLInt) OrElse PriznakLInt = 0 Then
                            Throw New Exception(String.Format("Некорректное значение порядкового номера изменения записи в платеже (строка с № {0}).", NnumberInt))
                        End If
                    End If
                End If
                StranaL = gv("D211", i).Value.ToString
                If StranaL <> "" Then
                    If Not Regex.IsMatch(StranaL, "^[0-9]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода страны места нахождения банка-нерезидента в платеже (строка с № {0}).", NnumberInt))
                    End If
                End If
                BankL = gv("F211", i).Value.ToString
                If BankL.Length > 300 Then
                    Throw New Exception(String.Format("Наименование банка-нерезидента в платеже превышает допустимую длину в 300 символов (строка с № {0}).", NnumberInt))
                End If
                ' The bank code is upper-cased first, so lower-case entries are accepted.
                SchetL = gv("F212", i).Value.ToString.ToUpper
                If SchetL <> "" Then
                    ' The bank code must be six letters plus two letters or digits, optionally
                    ' followed by three more (eight or eleven characters in total), or the
                    ' Cyrillic "НР".
                    If Not Regex.IsMatch(SchetL, "^(([A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?)|НР)$") Then
                        Throw New Exception(String.Format("Некорректное значение кода банка-нерезидента (СВИФТ, НР) в платеже (строка с № {0}).", NnumberInt))
                    End If
                End If
                Dim nomerS As String
                nomerS = gv("F213", i).Value.ToString
                If nomerS.Length > 50 Then
                    Throw New Exception(String.Format("Номер счета в банке-нерезиденте в платеже превышает допустимую длину в 50 символов (строка с № {0}).", NnumberInt))
                End If
                ' The non-resident bank name, code and account form a group. If any one is filled,
                ' the bank's country (D211) and all three must be present. The country is checked
                ' first, so a lone account number is reported as a missing country.
                If BankL <> "" Or SchetL <> "" Or nomerS <> "" Then
                    If StranaL = "" Then
                        Throw New Exception(String.Format("Сведения о банке-нерезиденте в платеже заполняются только при указании кода страны банка-нерезидента (строка с № {0}).", NnumberInt))
                    End If
                    If BankL = "" Then
                        Throw New Exception(String.Format("Отсутствует наименование банка-нерезидента при указании сведений о банке-нерезиденте в платеже (строка с № {0}).", NnumberInt))
                    End If
                    If SchetL = "" Then
                        Throw New Exception(String.Format("Отсутствует код банка-нерезидента при указании сведений о банке-нерезиденте в платеже (строка с № {0}).", NnumberInt))
                    End If
                    If nomerS = "" Then
                        Throw New Exception(String.Format("Отсутствует номер счёта в банке-нерезиденте при указании сведений о банке-нерезиденте в платеже (строка с № {0}).", NnumberInt))
                    End If
                End If
                NO_REAL_DOC = gv("D213", i).Value.ToString
                If NO_REAL_DOC <> "" Then
                    ' The optional document-submission mark must be a single digit from 1 to 5.
                    If Not Regex.IsMatch(NO_REAL_DOC, "^[1-5]$") Then
                        Throw New Exception(String.Format("Некорректное значение признака представления документов, связанных с представлением документов, в платеже (строка с № {0}).", NnumberInt))
                    End If
                End If
                PRIMECH = gv("D298", i).Value.ToString
                If PRIMECH.Length > 500 Then
                    Throw New Exception(String.Format("Примечание в платеже превышает допустимую длину в 500 символов (строка с № {0}).", NnumberInt))
                End If
                KorSchet = gv("D214", i).Value.ToString
                ' The optional correspondent-account currency, unlike the payment currencies,
                ' accepts only three digits.
                If KorSchet <> "" And Not Regex.IsMatch(KorSchet, "^[0-9]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты корреспондентского счета в платеже (строка с № {0}).", NnumberInt))
                End If
                Dim OPLATA_REGN0_TEXT As String
                OPLATA_REGN0_TEXT = gv("OPLATA_REGN0", i).Value.ToString
                If OPLATA_REGN0_TEXT = "" Then
                    Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения о платеже в ВБК (строка с № {0}).", NnumberInt))
                ElseIf Not Regex.IsMatch(OPLATA_REGN0_TEXT, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                    Throw New Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения о платеже в ВБК (строка с № {0}).", NnumberInt))
                End If
                Dim OPLATA_DATE_TEXT As String
                OPLATA_DATE_TEXT = gv("OPLATA_DATE", i).Value.ToString
                If OPLATA_DATE_TEXT = "" Then
                    Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений о платеже банком, который отразил сведения в ВБК (строка с № {0}).", NnumberInt))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(OPLATA_DATE_TEXT, dtOperation) Then
                    Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений о платеже банком, который отразил сведения в ВБК (строка с № {0}). Необходимый формат даты дд/мм/гггг.", NnumberInt))
                End If

            Catch ex As Exception
                ' The selector index 2 and the payments tab bring the failing row into view, and
                ' the grid is focused after the warning so the user can edit it immediately.
                cbR12345.SelectedIndex = 2
                tabs.SelectedTab = tabOplata
                CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function
End Class
