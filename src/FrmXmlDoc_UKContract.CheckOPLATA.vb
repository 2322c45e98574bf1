' Validates every row of a payments grid, checking each column for presence, format and length.
' Rows are checked in order, and within a row the columns are checked in a fixed sequence; the
' first failing rule throws an exception that carries the message shown to the user. That
' exception is caught once per row. The handler switches the form to the payments tab, selects the
' offending row, shows the message and returns False, so each call reports only one problem. Some
' rules also read other parts of the form: the third-party grid for the F203 identifier, and the
' point 8.5 text box for the fixed-payment flag.
Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if every row passes; an empty grid gives True because the loop body never
    ''' runs. gv must be a BCCAS.Data.GridView at runtime, because the failure handler casts it to
    ''' call SetCurrentRow and a failed cast would escape this function. Each cell is read with
    ''' Value.ToString, so a cell holding Nothing throws inside the Try and is reported the same way
    ''' as a rule failure.
    ''' </summary>
    Private Function CheckOPLATA(ByRef gv As DataGridView) As Boolean
        ' Rows are checked top to bottom and the loop stops at the first bad row, so later rows
        ' are not examined until that one is corrected.
        For i As Integer = 0 To gv.RowCount - 1
            ' numStr is the number quoted in the later messages of this row. It starts as the
            ' row's position and is replaced by D201 when that is non-empty.
            Dim numStr As Integer = i + 1
            ' Every rule below signals failure by throwing; the Catch at the end of this block
            ' turns the row's first exception into the on-screen warning and ends the whole check.
            Try
                ' -- D201  Порядковый номер платежа
                Dim d201 As String = gv("D201", i).Value.ToString
                If d201 <> "" Then
                    ' The digit-only regex excludes signs and spaces, TryParse then rejects values
                    ' beyond Integer range, and zero is refused. On success TryParse has already
                    ' stored the value in numStr, so a D201 of '007' makes later messages cite №
                    ' 7. This message still quotes the row position, because here the number could
                    ' not be read.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(d201, "^[0-9]+$") OrElse
                            Not Integer.TryParse(d201, numStr) OrElse
                            numStr = 0 Then
                        Throw New Exception(String.Format("Некорректное значение порядкового номера платежа " &
                                                          "({0} строка).", i + 1))
                    End If
                End If

                ' -- D202  Дата операции в платеже
                Dim d202 As String = gv("D202", i).Value.ToString
                Dim olddate As DateTime = Nothing
                ' The date is required; presence is checked before format so that an empty cell
                ' gets its own message.
                If d202 = "" Then Throw New Exception(String.Format("Отсутствует дата операции в платеже (строка с " &
                                                                    "№ {0}).", numStr))
                ' IsCorrectXmlSmallDatetime decides validity and writes the parsed date into
                ' olddate; the message tells the user to enter the date as dd/mm/yyyy.
                If Not I138_XML.IsCorrectXmlSmallDatetime(d202, olddate) Then
                    Throw New Exception(String.Format("Некорректное значение даты операции в платеже (строка с № {0})." &
                                                      " Необходимый формат даты дд/мм/гггг.", numStr))
                End If

                ' -- D203  Направление платежа
                Dim d203 As String = gv("D203", i).Value.ToString
                If d203 = "" Then Throw New Exception(String.Format("Отсутствует направление платежа (строка с № {0})" &
                                                                    ".", numStr))
                ' Exactly one character: 0, 1, 2, 7, 8, 9 or the Cyrillic letter Ф in either case;
                ' anything longer, such as '10', fails.
                If Not System.Text.RegularExpressions.Regex.IsMatch(d203,
                                                                    "^[012789Фф]$") Then
                    Throw New Exception(String.Format("Некорректное значение направления платежа (строка с " &
                                                      "№ {0}).", numStr))
                End If

                ' -- F203  Идентификатор совершения операции третьим лицом в платеже
                Dim f203 As String = gv("F203", i).Value.ToString
                ' F203 is optional and links the payment to a row of gvThirdParty, so it is
                ' checked against that grid as well as for its shape.
                If f203 <> "" Then
                    ' The shape is one to six digits, a slash, then exactly three digits, for
                    ' example '12/643'.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(f203,
                                                                        "^[0-9]{1,6}/[0-9]{3}$") Then
                        Throw _
                            New Exception(String.Format(
                                "Некорректное значение идентификатора совершения операции третьим " &
                                "лицом в платеже (строка с № {0}).", numStr))
                    End If
                    ' подготовка значений кодов стран
                    Dim num As Integer = CInt(f203.Substring(0, f203.Length - 4))
                    ' With the shape confirmed, num has taken everything before the slash (Length
                    ' - 4 drops the slash and the three code digits) and cod takes the last three;
                    ' '12/643' gives num 12 and cod '643'. CInt cannot overflow because the regex
                    ' caps num at six digits.
                    Dim cod As String = f203.Substring(f203.Length - 3, 3)
                    ' num is a 1-based row number in the third-party grid: zero (for example
                    ' '000/643') or a value above its row count is rejected before it is used as
                    ' an index.
                    If num = 0 Or num > gvThirdParty.Rows.Count Then
                        Throw _
                            New Exception(
                                String.Format(
                                    "Недопустимое значение порядкового номера {0} в идентификаторе совершения операции третьим лицом в платеже (строка с № {1}).",
                                    num, numStr))
                    End If
                    ' The three digits must equal, as text, the KODS cell of that third-party row,
                    ' read at num - 1 because grid rows are zero-based; '12/643' needs row index
                    ' 11 to hold exactly '643'.
                    If cod <> gvThirdParty.Item("XML_VBK_PS_THIRD_PARTY_KODS", num - 1).Value.ToString Then
                        Throw _
                            New Exception(
                                String.Format(
                                    "Несовпадающие коды стран в Сведениях о третьем лице (строка {0} пункт 9 Раздел I) и идентификаторе совершения операции третьим лицом в платеже (строка с № {1}).",
                                    num, numStr))
                    End If
                End If

                ' -- D204  Код вида валютной операции в платеже - СписокКодВалОпер
                Dim d204 As String = gv("D204", i).Value.ToString
                If d204 = "" Then Throw New Exception(String.Format("Отсутствует код вида валютной операции в " &
                                                                    "платеже (строка с № {0}).", numStr))
                ' Accepts any five digits, or the suffixed forms 35010_1 to 35010_4, 35020_1 to
                ' 35020_4, and 99010_1 or 99010_2; a suffix outside those ranges, such as 35010_5,
                ' fails.
                If Not System.Text.RegularExpressions.Regex.IsMatch(d204, "^(([0-9]{5})|(35010_[1-4])|(35020_[1-4])|(99010_[12]))$") Then
                    Throw New Exception(String.Format("Некорректное значение кода вида валютной операции в " &
                                                      "платеже (строка с № {0}).", numStr))
                End If

                ' -- F204  Код вида работ, услуг в платеже
                Dim f204 As String = gv("F204", i).Value.ToString
                ' Only the length is checked; an empty code is allowed and any characters pass.
                If f204.Length > 6 Then
                    Throw New Exception(String.Format("Код вида работ, услуг в платеже превышает допустимую длину " &
                                                      "в 6 символов (строка с № {0}).", numStr))
                End If

                ' -- D205  Код валюты платежа
                Dim d205 As String = gv("D205", i).Value.ToString
                ' Required; presence is checked before format, as with the other mandatory
                ' columns.
                If d205 = "" Then Throw New Exception(String.Format("Отсутствует код валюты платежа (строка с № {0})" &
                                                                    ".", numStr))
                ' Exactly three letters or digits in any case; D207 below uses the same rule.
                If Not System.Text.RegularExpressions.Regex.IsMatch(d205,
                                                                    "^[0-9a-zA-Z]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты платежа (строка с " &
                                                      "№ {0}).", numStr))
                End If

                ' -- D206  Сумма платежа в валюте платежа
                Dim d206 As String = gv("D206", i).Value.ToString
                If d206 = "" Then Throw New Exception(String.Format("Отсутствует сумма платежа в валюте платежа " &
                                                                    "(строка с № {0}).", numStr))
                ' Up to 14 integer digits, optionally followed by a point and one or two
                ' fractional digits. '1500', '1500.5' and '1500.50' pass, while '1500.', '.5',
                ' '1500.505' and '1,500.00' fail. D208 below uses the same pattern.
                If Not System.Text.RegularExpressions.Regex.IsMatch(d206, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы платежа в валюте платежа (строка с" &
                                                      " № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и " &
                                                      "дробной (до 2 цифр) части чисел является десятичная точка " &
                                                      "«.». Разделитель групп разрядов не указывается.",
                                                      numStr))
                End If

                ' -- D207  Код валюты контракта в платеже
                Dim d207 As String = gv("D207", i).Value.ToString
                If d207 = "" Then Throw New Exception(String.Format("Отсутствует код валюты контракта в платеже " &
                                                                    "(строка с № {0}).", numStr))
                If Not System.Text.RegularExpressions.Regex.IsMatch(d207, "^[0-9a-zA-Z]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты контракта в платеже" &
                                                      " (строка с № {0}).", numStr))
                End If

                ' -- D208  Сумма платежа в валюте контракта
                Dim d208 As String = gv("D208", i).Value.ToString
                If d208 = "" Then Throw New Exception(String.Format("Отсутствует сумма платежа в валюте " &
                                                                    "контракта (строка с № {0}).", numStr))
                If Not System.Text.RegularExpressions.Regex.IsMatch(d208, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы платежа в валюте контракта (строка" &
                                                      " с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и" &
                                                      " дробной (до 2 цифр) части чисел является десятичная точка" &
                                                      " «.». Разделитель групп разрядов не указывается.",
                                                      numStr))
                End If

                ' -- D209  Ожидаемый срок репатриации иностранной валюты и (или) валюты Российской Федерации
                Dim d209 As String = gv("D209", i).Value.ToString
                ' D209 is optional and holds either one date or two dates joined by a semicolon,
                ' each written dd/mm/yyyy.
                If d209 <> "" Then
                    ' The regex only fixes the shape, 10 or 21 characters; whether the digits form
                    ' real dates is left to IsCorrectXmlDatetime below.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(d209,
                                                                        "^[0-9]{2}/[0-9]{2}/[0-9]{4}(()|(;[0-9]{2}/[0-9]{2}/[0-9]{4}))$") Then
                        Throw New Exception(String.Format("Некорректное значение ожидаемого срока репатриации " &
                                                          "иностранной валюты и (или) валюты РФ (строка с № {0}).",
                                                          numStr))
                    End If
                    Dim DatePeriodStart As New DateTime
                    Dim DatePeriodEnd As New DateTime
                    ' The first date always occupies characters 0 to 9.
                    If Not I138_XML.IsCorrectXmlDatetime(d209.Substring(0, 10), DatePeriodStart) Then
                        Throw _
                            New Exception(
                                String.Format(
                                    "Некорректное значение ожидаемого срока репатриации иностранной валюты и (или) " &
                                    "валюты РФ (строка с № {0}).", numStr))
                    End If
                    ' A length above 10 means the regex matched the two-date form, so the
                    ' semicolon sits at index 10 and the second date at indexes 11 to 20. No order
                    ' between the two dates is required here.
                    If d209.Length > 10 AndAlso Not I138_XML.IsCorrectXmlDatetime(d209.Substring(11, 10), DatePeriodEnd) Then
                        Throw _
                            New Exception(
                                String.Format(
                                    "Некорректное значение ожидаемого срока репатриации иностранной валюты и (или) " &
                                    "валюты РФ (строка с № {0}).", numStr))
                    End If
                End If

                ' -- D210  Цифровой код страны места нахождения банка получателя (отправителя) платежа
                Dim d210 As String = gv("D210", i).Value.ToString
                If d210 = "" Then Throw New Exception(String.Format("Отсутствует цифровой код страны места " &
                                                                    "нахождения банка получателя (отправителя) " &
                                                                    "платежа (строка с № {0}).", numStr))
                ' Exactly three digits; unlike D212 below, this code is required.
                If Not System.Text.RegularExpressions.Regex.IsMatch(d210, "^[0-9]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода страны места нахождения банка" &
                                                      " получателя (отправителя) платежа (строка с № {0}).",
                                                      numStr))
                End If

                ' -- D211  Признак изменения записи в платеже
                Dim d211 As String = gv("D211", i).Value.ToString
                ' D211 may be plain digits, a lone '*', or '*' followed by a number in parentheses
                ' such as '*(3)'.
                If d211 <> "" Then
                    If Not System.Text.RegularExpressions.Regex.IsMatch(d211, "^(([0-9]+)|(\*(()|(\([0-9]+\)))))$") Then
                        Throw New Exception(String.Format("Некорректное значение признака изменения " &
                                                          "записи в платеже (строка с № {0}).", numStr))
                    End If
                    ' Values of one character ('*' or a single digit) skip the number check.
                    ' Longer values have a leading '*' and '(' and a trailing ')' stripped before
                    ' parsing, so '*(3)' yields 3 and '12' yields 12. Zero, as in '*(0)' or '00',
                    ' and numbers beyond Integer range are rejected.
                    If d211.Length > 1 Then
                        Dim numD211 As Integer
                        If Not Integer.TryParse(d211.TrimStart("*"c, "("c).TrimEnd(")"c), numD211) _
                                OrElse numD211 = 0 Then
                            Throw New Exception(String.Format("Некорректное значение порядкового номера " &
                                                              "изменения записи в платеже (строка с № {0}).",
                                                              numStr))
                        End If
                    End If
                End If

                ' -- D212  Код страны места нахождения банка-нерезидента в платеже
                Dim d212 As String = gv("D212", i).Value.ToString
                ' Optional on its own, but it becomes required further down whenever any other
                ' non-resident bank detail is filled.
                If d212 <> "" Then
                    If Not System.Text.RegularExpressions.Regex.IsMatch(d212, "^[0-9]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода страны места нахождения" &
                                                          " банка-нерезидента в платеже (строка с № {0}).",
                                                          numStr))
                    End If
                End If

                ' -- F212  Наименование банка-нерезидента в платеже
                Dim f212 As String = gv("F212", i).Value.ToString
                ' Length limit only; whether the name is required depends on the bank block check
                ' below.
                If f212.Length > 300 Then Throw New Exception(String.Format("Наименование банка-нерезидента в " &
                                                                            "платеже превышает допустимую длину в" &
                                                                            " 300 символов (строка с № {0}).",
                                                                            numStr))

                ' -- F213  Код банка-нерезидента в платеже
                Dim f213 As String = gv("F213", i).Value.ToString.ToUpper
                ' The value was upper-cased when read, so lowercase SWIFT codes pass; the grid
                ' cell itself is not changed here.
                If f213 <> "" Then
                    ' Accepts a SWIFT-style code of eight or eleven characters (six letters, then
                    ' two letters or digits, then optionally three more) or the Cyrillic 'НР'.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(f213,
                                                                        "^(([A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?)|НР)$") Then
                        Throw _
                            New Exception(String.Format("Некорректное значение кода банка-нерезидента (СВИФТ, " &
                                                        "НР) в платеже (строка с № {0}).", numStr))
                    End If
                End If

                ' -- F214  Счет банка-нерезидента в платеже
                Dim f214 As String = gv("F214", i).Value.ToString
                If f214.Length > 50 Then Throw New Exception(String.Format("Номер счета в банке-нерезиденте в " &
                                                                           "платеже превышает допустимую длину в" &
                                                                           " 50 символов (строка с № {0}).", numStr))

                ' -- проверка на значения в блоке атрибутов банка-нерезидента
                If f212 <> "" Or f213 <> "" Or f214 <> "" Then
                    ' Filling any one of F212, F213 or F214 makes the whole block mandatory. The
                    ' country code D212 is checked first, then each of the three in turn, so a row
                    ' with only a bank name first gets the missing-country message.
                    If d212 = "" Then Throw _
                        New Exception(String.Format("Сведения о банке-нерезиденте в платеже заполняются только при указании кода страны банка-нерезидента (строка с" &
                                                    " № {0}).",
                                                    numStr))
                    If f212 = "" Then Throw New Exception(String.Format("Отсутствует наименование банка-нерезидента " &
                                                                        "при указании сведений о банке-нерезиденте в " &
                                                                        "платеже (строка с № {0}).", numStr))
                    If f213 = "" Then Throw New Exception(String.Format("Отсутствует код банка-нерезидента при " &
                                                                        "указании сведений о банке-нерезиденте в " &
                                                                        "платеже (строка с № {0}).", numStr))
                    If f214 = "" Then Throw New Exception(String.Format("Отсутствует номер счёта в банке-нерезиденте " &
                                                                        "при указании сведений о банке-нерезиденте в " &
                                                                        "платеже (строка с № {0}).", numStr))
                End If

                ' -- D213  Признак представления документов, связанных с представлением документов, в платеже
                Dim d213 As String = gv("D213", i).Value.ToString
                If d213 <> "" Then
                    ' A single digit from 1 to 5.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(d213, "^[1-5]$") Then
                        Throw _
                            New Exception(String.Format("Некорректное значение признака представления документов, " &
                                                        "связанных с представлением документов, в платеже " &
                                                        "(строка с № {0}).", numStr))
                    End If
                End If

                ' -- D298  Примечание для поля
                Dim d298 As String = gv("D298", i).Value.ToString
                If d298.Length > 500 Then Throw New Exception(String.Format("Примечание в платеже превышает " &
                                                                            "допустимую длину в 500 символов " &
                                                                            "(строка с № {0}).", numStr))

                ' -- D214  Код валюты корреспондентского счета в платеже

                Dim d214 As String = gv("D214", i).Value.ToString
                ' Empty is accepted; otherwise the value must be exactly three digits.
                If d214 <> "" And Not System.Text.RegularExpressions.Regex.IsMatch(d214, "^[0-9]{3}$") Then
                    Throw New Exception(String.Format("Некорректное значение кода валюты корреспондентского счета в " &
                                                      "платеже (строка с № {0}).", numStr))
                End If

                ' -- OPLATA_REGN0 Регистрационный номер банка, который отразил сведения о платеже в ВБК
                Dim regn0 As String = gv("OPLATA_REGN0", i).Value.ToString
                ' Required, unlike most of the bank and currency codes above.
                If regn0 = "" Then
                    Throw _
                        New Exception(
                            String.Format(
                                "Отсутствует регистрационный номер банка, который отразил сведения о платеже в ВБК " &
                                "(строка с № {0}).", numStr))
                End If
                ' Two forms are accepted: four digits, a slash and four digits, or the literal
                ' '0000/GU' followed by two digits.
                If Not System.Text.RegularExpressions.Regex.IsMatch(regn0, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                    Throw _
                        New Exception(
                            String.Format(
                                "Некорректное значение регистрационного номера банка, который отразил сведения о платеже " &
                                "в ВБК (строка с № {0}).", numStr))
                End If

                ' -- OPLATA_DATE 
                Dim oplata_date As String = gv("OPLATA_DATE", i).Value.ToString
                Dim date_out As New DateTime
                ' Required, and parsed the same way as D202, with the same dd/mm/yyyy message.
                If oplata_date = "" Then
                    Throw _
                        New Exception(
                            String.Format(
                                "Отсутствует дата последней корректировки сведений о платеже банком, который отразил сведения " &
                                "в ВБК (строка с № {0}).", numStr))
                End If
                If Not I138_XML.IsCorrectXmlSmallDatetime(oplata_date, date_out) Then
                    Throw _
                        New Exception(
                            String.Format(
                                "Некорректное значение даты последней корректировки сведений о платеже банком, который отразил " &
                                "сведения в ВБК (строка с № {0}). Необходимый формат даты дд/мм/гггг.", numStr))
                End If
                ' -- OPLATA_FIXPL
                Dim oplata_FIXPL As String = gv("OPLATA_FIXPL", i).Value.ToString
                ' Optional flag; when filled, only '0' or '1' is valid.
                If oplata_FIXPL <> "" Then
                    If Not oplata_FIXPL = "1" And Not oplata_FIXPL = "0" Then
                        Throw _
                            New Exception(
                                String.Format("Некорректное значение признака периодического фиксированного платежа " &
                                              "(строка с № {0}).", numStr))
                    End If
                    ' The value '1' is allowed only when the point 8.5 text box holds non-blank
                    ' text; the text is trimmed, so a box with only spaces counts as empty. The
                    ' value '0' needs nothing.
                    Dim prk85 As String = tbPrk85.Text.Trim
                    If oplata_FIXPL = "1" And prk85 = "" Then
                        Throw _
                            New Exception(
                                String.Format("Признак периодического фиксированного платежа заполняется только в случае, " &
                                              "если контракт содержит условия, соответствующие пункту 8.5 настоящей Инструкции " &
                                              "(строка с № {0}).", numStr))
                    End If
                End If

            Catch ex As Exception
                ' Any exception from the row lands here, including ones not thrown by the rules
                ' above. The form is switched to the payments view and tab first, so the grid is
                ' visible when its row is selected and then focused after the warning.
                cbR12345.SelectedIndex = 2
                tabs.SelectedTab = tabOplata
                ' Selects row i, the row being checked, which can differ from the D201 number
                ' quoted in the message.
                DirectCast(gv, BCCAS.Data.GridView).SetCurrentRow(i)
                BCCAS.Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                ' Returning from inside the loop stops validation at the first failing row.
                Return False
            End Try

        Next

        ' Reached only after every row has passed all rules.
        Return True
    End Function

End Class
