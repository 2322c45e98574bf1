' Validates, row by row, the grids of the credit-contract form that hold payment documents,
' principal-debt calculations (section IV) and the shortfall subsections V.I and V.II. Each
' function walks every row and checks each cell as a string: whether it is present, whether it
' matches a regular expression, or whether a date helper accepts it. The first failed check throws
' an exception that carries a user-facing message. The Catch block then switches cbR12345 and tabs
' to the section that owns the grid, makes the failing row current, shows the message through
' Warning, focuses the grid and returns False, so later rows are not checked. A function returns
' True only when no row threw. CheckPD also reads gvThirdParty, so that grid must already be
' filled when it runs.
Imports BCCAS.Message
Imports ELSANOR.I138_XML
Imports BCCAS.Data
Imports System.Text.RegularExpressions

Partial Public Class FrmXmlDoc_UKCredit
    Inherits Form

    ''' <summary>
    ''' Checks the payment-document rows. Inside the Try, any exception counts as a failed check,
    ''' including one raised by a cell whose Value is Nothing, which is reported with the runtime's
    ''' own message. gv must actually be a GridView, because the cast in the Catch block sits
    ''' outside any Try.
    ''' </summary>
    Private Function CheckPD(ByRef gv As DataGridView) As Boolean
        For i As Integer = 0 To gv.RowCount - 1
            Try
                ' d is the number shown in the later messages of this row. It starts as the row's
                ' position and is replaced by D301 when that is non-empty.
                Dim d As Integer = i + 1
                ' When D301 is empty, d keeps the 1-based row position set above. A non-empty D301
                ' must be a positive whole number and then replaces it.
                Dim s As String = gv.Item("D301", i).Value.ToString
                If s <> "" Then
                    ' The regex lets only digits through, so TryParse fails only on overflow, for
                    ' example "2147483648". Leading zeros are accepted: "007" gives d = 7. "0" and
                    ' "-1" are rejected. If TryParse fails, d has been zeroed, which is why the
                    ' message uses i + 1 rather than d.
                    If Not Regex.IsMatch(s, "^[0-9]+$") OrElse Not Integer.TryParse(s, d) OrElse d = 0 Then
                        Throw New Exception(String.Format("Некорректное значение порядкового номера ПД ({0} строка).", i + 1))
                    End If
                End If

                'D302
                If gv.Item("D302", i).Value.ToString.Length > 100 Then Throw New Exception(String.Format("Номер ПД превышает допустимую длину в 100 символов (строка с № {0}).", d))
                'D303
                Dim tmpDate As Date
                ' The D303 date is required. IsCorrectXmlSmallDatetime decides whether the text is
                ' acceptable, and the parsed value in tmpDate is not used afterwards.
                Dim s1 = gv.Item("D303", i).Value.ToString
                If s1 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата ПД (строка с № {0}).", d))
                Else
                    If Not IsCorrectXmlSmallDatetime(s1, tmpDate) Then
                        Throw New Exception(String.Format("Некорректное значение даты ПД (строка с № {0}). Необходимый формат даты дд/мм/гггг.", d))
                    End If
                End If
                'D304
                Dim s4 = gv.Item("D304", i).Value.ToString
                ' The document-kind code D304 is required, and the check is case-sensitive because
                ' this is plain string comparison and regex matching.
                If s4 = "" Then
                    Throw New Exception(String.Format("Отсутствует код вида ПД (строка с № {0}).", d))
                Else
                    ' The pattern allows three shapes. The first is two digits whose first is 0 or
                    ' 1, which covers "00" through "19". The second is two digits whose first is
                    ' 0–3, then an underscore and one digit, for example "23_1". The third is "00"
                    ' followed by three digits, for example "00134". So "20" is rejected but
                    ' "20_5" is accepted.
                    If Not Regex.IsMatch(s4, "^(([01]{1}[0-9]{1})|([0-3]{1}[0-9]{1}_[0-9]{1})|(00[0-9]{3}))$") Then
                        Throw New Exception(String.Format("Некорректное значение кода вида ПД (строка с № {0}).", d))
                    End If
                End If
                'F304
                Dim s5 = gv.Item("F304", i).Value.ToString
                ' F304 is optional. When it is present, it is a third-party reference made of a
                ' 1-based row number in gvThirdParty and a three-digit country code.
                If s5 <> "" Then
                    ' The reference takes 1–6 digits, a slash and exactly three digits, for
                    ' example "12/643". The fixed three-digit tail lets the code below split the
                    ' value by position instead of searching for the slash.
                    If Not Regex.IsMatch(s5, "^[0-9]{1,6}/[0-9]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение идентификатора исполнения обязательств третьим лицом в ПД (строка с № {0}).", d))
                    Else
                        ' Removing the last four characters ("/" plus the code) leaves the row
                        ' number, so "12/643" gives 12. The regex caps it at six digits, so CInt
                        ' cannot overflow here.
                        Dim tmpN As Integer = CInt(s5.Substring(0, s5.Length - 4))
                        ' The last three characters are the country code, for example "643" from
                        ' "12/643".
                        Dim tmpCountry As String = s5.Substring(s5.Length - 3, 3)
                        ' The row number must fall in 1..gvThirdParty.Rows.Count. For example,
                        ' with three third-party rows, "4/643" and "0/643" are both rejected. The
                        ' Or operator evaluates both sides, and both are plain comparisons.
                        If tmpN = 0 Or tmpN > gvThirdParty.Rows.Count Then
                            Throw New Exception(String.Format("Недопустимое значение порядкового номера {0} в идентификаторе исполнения обязательств третьим лицом в ПД (строка с № {1}).", tmpN, d))
                        Else
                            ' The 1-based number is turned into a 0-based row index, so "2/840"
                            ' compares "840" with the KODS cell of the second third-party row. The
                            ' codes must match exactly as strings.
                            If tmpCountry <> gvThirdParty.Item("XML_VBK_PS_THIRD_PARTY_KODS", tmpN - 1).Value.ToString Then
                                Throw New Exception(String.Format("Несовпадающие коды стран в Сведениях о третьем лице (строка {0} пункт 10 Раздел I) и идентификаторе исполнения обязательств третьим лицом в ПД (строка с № {1}).", tmpN, d))
                            End If
                        End If
                    End If
                End If

                'D305
                Dim s7 = gv.Item("D305", i).Value.ToString
                ' The currency code D305 is optional on its own, but the pair check below ties it
                ' to the amount D306.
                If s7 <> "" Then
                    ' The code must be exactly three ASCII letters or digits. Letters of either
                    ' case are accepted, so "usd" passes as well as "USD".
                    If Not Regex.IsMatch(s7, "^[0-9a-zA-Z]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода валюты ПД (строка с № {0}).", d))
                    End If
                End If

                'D306
                Dim s8 = gv.Item("D306", i).Value.ToString
                If s8 <> "" Then
                    ' The amount must have 1–14 integer digits, optionally followed by a dot and
                    ' 1–2 fraction digits. No sign, comma or group separator is allowed. "1000.5"
                    ' passes, while "1000.", "-5" and "1,000" fail.
                    If Not Regex.IsMatch(s8, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                        Throw New Exception(String.Format("Некорректное значение суммы по ПД в валюте ПД (строка с № {0})." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", d))
                    End If
                End If

                ' The currency and the amount in document currency must be both filled or both
                ' empty. A lone amount fails here, and a lone currency fails on the next line.
                If s7 = "" And s8 <> "" Then Throw New Exception(String.Format("Отсутствует код валюты ПД (строка с № {0}).", d))
                If s8 = "" And s7 <> "" Then Throw New Exception(String.Format("Отсутствует сумма по ПД в валюте ПД (строка с № {0}).", d))

                'D307
                Dim s9 = gv.Item("D307", i).Value.ToString
                ' D307 and D308 are the contract-currency counterpart of D305/D306 and use the
                ' same two patterns.
                If s9 <> "" Then
                    If Not Regex.IsMatch(s9, "^[0-9a-zA-Z]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода валюты кредитного договора в ПД (строка с № {0}).", d))
                    End If
                End If

                'D308
                Dim s10 = gv.Item("D308", i).Value.ToString
                If s10 <> "" Then
                    If Not Regex.IsMatch(s10, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                        Throw New Exception(String.Format("Некорректное значение суммы по ПД в валюте кредитного договора (строка с № {0})." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", d))
                    End If
                End If

                ' An amount in contract currency always needs its currency code. There is no
                ' exception for any document kind here.
                If s9 = "" And s10 <> "" Then Throw New Exception(String.Format("Отсутствует код валюты кредитного договора в ПД (строка с № {0}).", d))
                ' A contract currency without an amount is rejected unless the document-kind code
                ' D304 is exactly "00134", the only kind allowed to carry the code alone.
                If s10 = "" And s9 <> "" AndAlso s4 <> "00134" Then Throw New Exception(String.Format("Отсутствует сумма по ПД в валюте кредитного договора (строка с № {0}).", d))

                'D309
                Dim s11 = gv.Item("D309", i).Value.ToString
                ' The change mark D309 is optional.
                If s11 <> "" Then
                    ' The mark accepts three forms: a run of digits such as "12", a lone "*", or
                    ' "*" followed by a parenthesised number such as "*(3)". Forms like "*3" or
                    ' "(3)" do not match.
                    If Not Regex.IsMatch(s11, "^(([0-9]+)|(\*(()|(\([0-9]+\)))))$") Then
                        Throw New Exception(String.Format("Некорректное значение признака изменения записи в ПД (строка с № {0}).", d))
                    Else
                        ' Only values longer than one character carry a number to validate, so a
                        ' lone "*" or a single digit skips this step. Trimming "*" and "(" from
                        ' the start and ")" from the end leaves the bare digits: "*(3)" gives 3,
                        ' "12" gives 12, "*(0)" gives 0 and is rejected, and a digit run too large
                        ' for Integer also fails.
                        If s11.Length > 1 Then
                            Dim tmpIntVal As Integer
                            If Not Integer.TryParse(s11.TrimStart("*"c, "("c).TrimEnd(")"c), tmpIntVal) OrElse tmpIntVal = 0 Then
                                Throw New Exception(String.Format("Некорректное значение порядкового номера изменения записи в ПД (строка с № {0}).", d))
                            End If
                        End If
                    End If
                End If

                ' The note D398 is limited only by length (up to 500 characters); its content is
                ' not checked.
                If gv.Item("D398", i).Value.ToString.Length > 500 Then Throw New Exception(String.Format("Примечание в ПД превышает допустимую длину в 500 символов (строка с № {0}).", d))

                'F301 обязательно
                Dim s15 = gv.Item("SPR_CONFIRM_REGN0", i).Value.ToString
                ' The registration number of the bank that recorded the document is required.
                If s15 = "" Then
                    Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения о ПД в ВБК (строка с № {0}).", d))
                Else
                    ' The number takes either four digits, a slash and four digits, such as
                    ' "1234/0001", or the fixed prefix "0000/GU" followed by two digits, such as
                    ' "0000/GU05".
                    If Not Regex.IsMatch(s15, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                        Throw New Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения о ПД в ВБК (строка с № {0}).", d))
                    End If
                End If

                'F302 обязательно
                Dim tmpDate2 As Date
                Dim s16 = gv.Item("SPR_CONFIRM_DATE", i).Value.ToString
                ' The date of the bank's last correction is required and goes through the same
                ' date helper as D303.
                If s16 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}).", d))
                Else
                    If Not IsCorrectXmlSmallDatetime(s16, tmpDate2) Then
                        Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}). Необходимый формат даты дд/мм/гггг.", d))
                    End If
                End If

            Catch ex As Exception
                ' The selector is set to index 3 and the tab to tabSprConfirm before the row is
                ' made current, so the failing grid is visible when its row is selected and the
                ' warning appears.
                cbR12345.SelectedIndex = 3
                tabs.SelectedTab = tabSprConfirm
                ' SetCurrentRow receives the 0-based index i, while the messages show i + 1 or the
                ' D301 number.
                CType(gv, GridView).SetCurrentRow(i)
                Warning(ex.Message, Text)
                gv.Focus()
                ' The function returns at the first invalid row, so each call reports at most one
                ' problem.
                Return False
            End Try
        Next
        ' This is reached only when no row threw, which includes a grid with no rows.
        Return True
    End Function

    ''' <summary>
    ''' Checks the section IV principal-debt rows. Unlike CheckPD, every message uses the 1-based
    ''' row position, and nothing is cross-checked against other grids.
    ''' </summary>
    Private Function CheckZADOL_IV(ByRef gv As DataGridView) As Boolean
        For i As Integer = 0 To gv.RowCount - 1
            Dim rowcount As Integer

            Try

                rowcount = i + 1

                'D401
                Dim tmpDate As Date
                Dim s1 = gv.Item("D401", i).Value.ToString
                ' The calculation date D401 is required.
                If s1 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата расчета задолженности по основному долгу ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s1, tmpDate) Then
                        Throw New Exception(String.Format("Некорректное значение даты расчета задолженности по основному долгу ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

                'D402 обязательно
                Dim s2 = gv.Item("D402", i).Value.ToString
                ' D402 is required and is validated as a three-character currency code, the same
                ' pattern used for currency codes elsewhere.
                If s2 = "" Then
                    Throw New Exception(String.Format("Отсутствует код кредитного договора контракта в разделе IV ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s2, "^[0-9a-zA-Z]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода валюты кредитного договора в разделе IV ({0} строка).", rowcount))
                    End If
                End If

                'D403
                Dim s3 = gv.Item("D403", i).Value.ToString
                ' D403 through D406 are optional amounts that, unlike the section III amounts, may
                ' start with one minus sign, for example "-250.75". Because And does not
                ' short-circuit, the regex also runs on an empty value, but an empty value never
                ' triggers the exception since the first condition is false.
                If s3 <> "" And Not Regex.IsMatch(s3, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы денежных средств, полученных (предоставленных) по кредиту (займу) в валюте кредитного договора в разделе IV ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D404
                Dim s4 = gv.Item("D404", i).Value.ToString
                If s4 <> "" And Not Regex.IsMatch(s4, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы денежных средств, переведенных (зачисленных) в счет погашения основного долга в валюте кредитного договора в разделе IV ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If
                'D405
                Dim s5 = gv.Item("D405", i).Value.ToString
                If s5 <> "" And Not Regex.IsMatch(s5, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы уменьшения задолженности по основному долгу по иным основаниям в валюте кредитного договора в разделе IV ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If
                'D406
                Dim s6 = gv.Item("D406", i).Value.ToString
                If s6 <> "" And Not Regex.IsMatch(s6, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы увеличения задолженности по основному долгу по иным основаниям в валюте кредитного договора в разделе IV ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D407 обязательно
                Dim s7 = gv.Item("D407", i).Value.ToString
                ' The debt balance D407 is required and follows the same signed amount pattern as
                ' D403–D406.
                If s7 = "" Then
                    Throw New Exception(String.Format("Отсутствует задолженность по основному долгу на дату расчета в валюте кредитного договора в разделе IV ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s7, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                        Throw New Exception(String.Format("Некорректное значение задолженности по основному долгу на дату расчета в валюте кредитного договора в разделе IV ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                    End If
                End If

                'RIV_REGN0
                Dim s8 = gv.Item("RIV_REGN0", i).Value.ToString
                ' The registration number follows the same two accepted shapes as in CheckPD.
                If s8 = "" Then
                    Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в расчете задолженности по основному долгу ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s8, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                        Throw New Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения в расчете задолженности по основному долгу ({0} строка).", rowcount))
                    End If
                End If
                'RIV_DATE обязательно
                Dim tmpDate2 As Date
                Dim s9 = gv.Item("RIV_DATE", i).Value.ToString
                ' The date of last correction is required, like the other RIV/SPR dates.
                If s9 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в расчете задолженности по основному долгу банком, который отразил сведения в ВБК ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s9, tmpDate2) Then
                        Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в расчете задолженности по основному долгу банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

            Catch ex As Exception
                ' Index 4 and tabR_IV bring section IV into view before the failing row is
                ' selected.
                cbR12345.SelectedIndex = 4
                tabs.SelectedTab = tabR_IV
                CType(gv, GridView).SetCurrentRow(i)
                Warning(ex.Message, Text)
                gv.Focus()
                Return False
            End Try

        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks subsection V.I rows. Its amounts have mixed rules: D504, D505 and D507 are unsigned,
    ''' and only D506 may be negative.
    ''' </summary>
    Private Function CheckVIOLATIONS_V_I(ByRef gv As DataGridView) As Boolean
        For i As Integer = 0 To gv.RowCount - 1
            Dim rowcount As Integer

            Try

                rowcount = i + 1

                'D502
                Dim tmpDate As Date
                Dim s1 = gv.Item("D502", i).Value.ToString
                If s1 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата в подразделе V.I ({0} строка).", rowcount))
                Else
                    ' Unlike the other dates in this file, D502 is checked with
                    ' IsCorrectXmlDatetime rather than IsCorrectXmlSmallDatetime.
                    If Not IsCorrectXmlDatetime(s1, tmpDate) Then
                        Throw New Exception(String.Format("Некорректное значение даты в подразделе V.I ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

                'D503
                Dim s2 = gv.Item("D503", i).Value.ToString
                If s2 = "" Then
                    Throw New Exception(String.Format("Отсутствует код валюты кредитного договора в подразделе V.I ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s2, "^[0-9a-zA-Z]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода валюты кредитного договора в подразделе V.I ({0} строка).", rowcount))
                    End If
                End If

                'D504
                Dim s3 = gv.Item("D504", i).Value.ToString
                ' The expected amount D504 is optional, and when present it must be an unsigned
                ' amount of up to 14.2 digits.
                If s3 <> "" And Not Regex.IsMatch(s3, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение ожидаемой суммы поступлений денежных средств от нерезидента в счет погашения основного долга в подразделе V.I ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If
                'D505
                Dim s4 = gv.Item("D505", i).Value.ToString
                If s4 <> "" And Not Regex.IsMatch(s4, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы денежных средств, зачисленных на счет резидента в счет погашения основного долга, в подразделе V.I ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If
                'D506
                Dim s5 = gv.Item("D506", i).Value.ToString
                ' D506, the amount settled in another way, is the only V.I amount that accepts a
                ' leading minus, for example "-100".
                If s5 <> "" And Not Regex.IsMatch(s5, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы обязательств по основному долгу по кредитному договору, исполненных иным способом, в подразделе V.I ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D507
                Dim s6 = gv.Item("D507", i).Value.ToString
                ' The shortfall amount D507 is optional and unsigned.
                If s6 <> "" And Not Regex.IsMatch(s6, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы недопоступления в подразделе V.I ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D508 обязательно
                Dim tmpDate2 As Date
                Dim s7 = gv.Item("D508", i).Value.ToString
                ' The date the information was passed to the currency-control body (D508) is
                ' required.
                If s7 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата передачи информации в орган валютного контроля в подразделе V.I ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s7, tmpDate2) Then
                        Throw New Exception(String.Format("Некорректное значение даты передачи информации в орган валютного контроля в подразделе V.I ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

                'R_V_I_REGN0 обязательно
                Dim s8 = gv.Item("R_V_I_REGN0", i).Value.ToString
                ' The registration number follows the same two accepted shapes used across this
                ' file.
                If s8 = "" Then
                    Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в подразделе V.I ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s8, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                        Throw New Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения в подразделе V.I ({0} строка).", rowcount))
                    End If
                End If
                'R_V_I_DATE обязательно
                Dim tmpDate3 As Date
                Dim s9 = gv.Item("R_V_I_DATE", i).Value.ToString
                ' The date of last correction is required and checked with the small-date helper.
                If s9 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в подразделе V.I банком, который отразил сведения в ВБК ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s9, tmpDate3) Then
                        Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в подразделе V.I банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

            Catch ex As Exception
                ' V.I and V.II share selector index 5 and are told apart only by the tab chosen
                ' next.
                cbR12345.SelectedIndex = 5
                tabs.SelectedTab = tabR_V_I
                CType(gv, GridView).SetCurrentRow(i)
                Warning(ex.Message, Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks subsection V.II rows with the same field rules as V.I applied to the interest-payment
    ''' columns D522–D528, where only D526 may be negative.
    ''' </summary>
    Private Function CheckVIOLATIONS_V_II(ByRef gv As DataGridView) As Boolean
        For i As Integer = 0 To gv.RowCount - 1
            Dim rowcount As Integer
            Try

                rowcount = i + 1

                'D522
                Dim tmpDate As Date
                Dim s1 = gv.Item("D522", i).Value.ToString
                If s1 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата в подразделе V.II ({0} строка).", rowcount))
                Else
                    ' As in V.I, the first date uses IsCorrectXmlDatetime, called here with the
                    ' I138_XML qualifier.
                    If Not I138_XML.IsCorrectXmlDatetime(s1, tmpDate) Then
                        Throw New Exception(String.Format("Некорректное значение даты в подразделе V.II ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

                'D523 обязательно
                Dim s2 = gv.Item("D523", i).Value.ToString
                ' The contract currency code D523 is required and must be three letters or digits.
                If s2 = "" Then
                    Throw New Exception(String.Format("Отсутствует код валюты кредитного договора в подразделе V.II ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s2, "^[0-9a-zA-Z]{3}$") Then
                        Throw New Exception(String.Format("Некорректное значение кода валюты кредитного договора в подразделе V.II ({0} строка).", rowcount))
                    End If
                End If

                'D524
                Dim s3 = gv.Item("D524", i).Value.ToString
                ' D524 and D525 are optional unsigned amounts.
                If s3 <> "" And Not Regex.IsMatch(s3, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение ожидаемой суммы поступлений денежных средств от нерезидента в счет выплаты процентных платежей в подразделе V.II ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If
                'D525
                Dim s4 = gv.Item("D525", i).Value.ToString
                If s4 <> "" And Not Regex.IsMatch(s4, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы денежных средств, зачисленных на счет резидента в счет выплаты процентных платежей в подразделе V.II ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D526
                Dim s5 = gv.Item("D526", i).Value.ToString
                ' D526 accepts an optional leading minus, so "-0.5" passes.
                If s5 <> "" And Not Regex.IsMatch(s5, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы обязательств по процентным платежам по кредитному договору, исполненных иным способом, в подразделе V.II ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D527
                Dim s6 = gv.Item("D527", i).Value.ToString
                ' The shortfall amount D527 is optional and unsigned, like D507 in V.I.
                If s6 <> "" And Not Regex.IsMatch(s6, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New Exception(String.Format("Некорректное значение суммы недопоступления в подразделе V.II ({0} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", rowcount))
                End If

                'D528 обязательно
                Dim tmpDate2 As Date
                Dim s7 = gv.Item("D528", i).Value.ToString
                ' The transfer date D528 is required.
                If s7 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата передачи информации в орган валютного контроля в подразделе V.II ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s7, tmpDate2) Then
                        Throw New Exception(String.Format("Некорректное значение даты передачи информации в орган валютного контроля в подразделе V.II ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

                'R_V_II_REGN0 обязательно
                Dim s8 = gv.Item("R_V_II_REGN0", i).Value.ToString
                ' The registration number is required and follows the same two shapes as in the
                ' other checks.
                If s8 = "" Then
                    Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в подразделе V.II ({0} строка).", rowcount))
                Else
                    If Not Regex.IsMatch(s8, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                        Throw New Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения в подразделе V.II ({0} строка).", rowcount))
                    End If
                End If
                'R_V_II_DATE обязательно
                Dim tmpDate3 As Date
                Dim s9 = gv.Item("R_V_II_DATE", i).Value.ToString
                ' The date of last correction is required.
                If s9 = "" Then
                    Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в подразделе V.II банком, который отразил сведения в ВБК ({0} строка).", rowcount))
                Else
                    If Not IsCorrectXmlSmallDatetime(s9, tmpDate3) Then
                        Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в подразделе V.II банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", rowcount))
                    End If
                End If

            Catch ex As Exception
                ' Index 5 is shared with V.I, and tabR_V_II selects this subsection's grid before
                ' the row is focused.
                cbR12345.SelectedIndex = 5
                tabs.SelectedTab = tabR_V_II
                CType(gv, GridView).SetCurrentRow(i)
                Warning(ex.Message, Text)
                gv.Focus()
                Return False
            End Try
        Next
        ' True means every V.II row passed, or that there were no rows.
        Return True
    End Function


End Class
