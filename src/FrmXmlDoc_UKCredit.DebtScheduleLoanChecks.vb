' Validates the loan-contract sections of the form before they are accepted: principal-debt
' currency, amount and debt-origin codes, the repayment schedule grid, the direct-investment mark
' with the collateral sum, and the syndicated-lender grid. Each check returns True when its inputs
' pass and stops at the first failure. On failure it sets cbR12345 to index 1, opens the tab
' holding the bad input, shows the message through BCCAS.Message.Warning and puts the cursor on
' the offending control or grid row before returning False. Textbox checks store the failing
' control in a local vKey just before throwing, so one shared Catch block knows where to place the
' cursor. Amounts everywhere use the same pattern: up to 14 integer digits, optionally a dot and
' 1–2 fraction digits, so "1500.5" passes while "1,500.00" and "12." fail.
Imports System.Text.RegularExpressions
Imports BCCAS.Data

Partial Public Class FrmXmlDoc_UKCredit
    Inherits Form

    Private Function CheckSUM_ZADOL() As Boolean

        Dim vKey As Control = Nothing

        ' The whole block is optional: with all five fields blank there is nothing to check. Once
        ' any one of them is filled, the currency code in tbD132 becomes mandatory.
        If (String.IsNullOrWhiteSpace(tbD132.Text) And String.IsNullOrWhiteSpace(tbD133.Text) And String.IsNullOrWhiteSpace(tbF133.Text) And String.IsNullOrWhiteSpace(tbF134.Text) And String.IsNullOrWhiteSpace(tbF135.Text)) Then Return True

        Try

            Dim vData As String = tbD132.Text.Trim

            If vData = "" Then

                vKey = tbD132
                Throw New Exception("Отсутствует код валюты кредитного договора.")

            Else

                ' Exactly three Latin letters or digits, so "840" or "USD" pass and "US" or "USD1"
                ' fail.
                If Not Regex.IsMatch(vData, "^[0-9a-zA-Z]{3}$") Then

                    vKey = tbD132
                    Throw New Exception("Некорректное значение кода валюты кредитного договора.")

                End If

            End If

            vData = tbD133.Text.Trim

            If vData <> "" Then

                If Not Regex.IsMatch(vData, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then

                    vKey = tbD133
                    Throw New Exception("Некорректное значение суммы задолженности по основному долгу." & vbNewLine & vbNewLine &
                                        "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")

                End If

            End If

            ' The contract kind from cbPasport_20 decides which debt-origin codes tbF133 may hold.
            Dim vPasp As String = CStr(cbPasport_20.SelectedValue)
            Dim vF133 As String = tbF133.Text.Trim

            If vF133 <> "" Then

                ' The origin code is checked only when it is filled. The contract kind must then
                ' be a single digit 0–8, and the error still points at tbF133 even though the
                ' rejected value comes from the combo.
                If Not Regex.IsMatch(vPasp, "^[0-8]$") Then

                    vKey = tbF133
                    Throw New Exception("Неизвестное значение кода основания возникновения задолженности.")

                Else

                    ' Kind 5 accepts codes 0–4 and kind 6 accepts 0 and 5–8. Kinds 0–4, 7 and 8
                    ' accept any origin text here. Example: kind "6" with origin "3" is rejected.
                    If (vPasp = "5" And Not Regex.IsMatch(vF133, "^[12340]$")) Or
                       (vPasp = "6" And Not Regex.IsMatch(vF133, "^[56780]$")) Then

                        vKey = tbF133
                        Throw New Exception($"Недопустимое значение кода основания возникновения задолженности для кредитного договора с кодом вида «{vPasp}».")

                    End If

                End If

            End If

            vData = tbF134.Text.Trim

            ' The registration number is required exactly when the origin code is "1" or "5" and
            ' forbidden otherwise, so a blank origin code also forbids it.
            If vData = "" Then

                If vF133 = "1" Or vF133 = "5" Then

                    vKey = tbF134
                    Throw New Exception("Отсутствует регистрационный номер УБ (филиала УБ) при указании кода основания возникновения задолженности 1 или 5.")

                End If

            Else

                If vF133 <> "1" And vF133 <> "5" Then

                    vKey = tbF134
                    Throw New Exception("Регистрационный номер УБ (филиала УБ) заполняется только при указании кода основания возникновения задолженности 1 или 5.")

                Else

                    ' Accepts either two groups of four digits, e.g. "1234/0001", or the form
                    ' "0000/GU" plus two digits, e.g. "0000/GU01".
                    If Not Regex.IsMatch(vData, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then

                        vKey = tbF134
                        Throw New Exception("Некорректное значение регистрационного номера УБ (филиала УБ).")

                    End If

                End If

            End If

            vData = tbF135.Text.Trim

            If vData <> "" Then

                ' Earlier unique numbers may be given only with origin code "4" or "8".
                If vF133 <> "4" And vF133 <> "8" Then

                    vKey = tbF135
                    Throw New Exception("Сведения о ранее присвоенном УНК заполняются только при указании кода основания возникновения задолженности 4 или 8.")

                Else

                    ' Length is checked before the pattern, so an over-long value gets the length
                    ' message rather than the format one.
                    If vData.Length > 300 Then

                        vKey = tbF135
                        Throw New Exception("Сведения о ранее присвоенном УНК превышают допустимую длину (300 символов).")

                    Else

                        ' Each entry is 4 digits, then 4 digits or capital letters, "/", a
                        ' registration number in the tbF134 format, "/", 5 or 6, "/", and a digit
                        ' 0–3, then an optional ";". Example:
                        ' "12345678/1234/0001/5/1;12345678/0000/GU01/6/0" passes. Because the ";"
                        ' is optional, a trailing ";" is also accepted.
                        If Not Regex.IsMatch(vData, "^([0-9]{4}[0-9A-Z]{4}/(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))/[56]/[0123][;]?)+$") Then

                            vKey = tbF135
                            Throw New Exception("Некорректное значение ранее присвоенного УНК (ранее присвоенных УНК)." & vbNewLine &
                                                "Перечень УНК указывается через разделитель в виде символа «" & Chr(59) & "» (точка с запятой).")

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' Every error thrown above lands here: the message is shown on tab73 and the text of
            ' the control recorded in vKey is selected.
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tab73
            BCCAS.Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(vKey)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Validates the two basis flags for item 8.2 against the payment-schedule grid and then checks
    ''' the rows themselves. The grid checks run outside the Try so that they can focus the grid
    ''' instead of a textbox.
    ''' </summary>
    Private Function CheckGRAF_VOZVR(ByRef gv As DataGridView) As Boolean

        Dim vKey As Control = Nothing
        Dim part81 As String
        Dim part82 As String

        Try

            part81 = tbGR11.Text.Trim

            ' Each flag may only be blank or "*"; setting both to "*" is not rejected.
            If part81 <> "" And part81 <> "*" Then

                vKey = tbGR11
                Throw New Exception("Некорректное значение признака заполнения пункта 8.2 на основании сведений из кредитного договора." & vbNewLine & vbNewLine &
                                    "Необходимо указать символ ""*"", если пункт 8.2 заполнен на основании сведений из кредитного договора.")

            End If

            part82 = tbGR12.Text.Trim

            If part82 <> "" And part82 <> "*" Then

                vKey = tbGR12
                Throw New Exception("Некорректное значение признака заполнения пункта 8.2 на основании оценочных данных." & vbNewLine & vbNewLine &
                                    "Необходимо указать символ ""*"", если пункт 8.2 заполнен на основании оценочных данных.")

            End If

            ' If schedule rows exist, at least one basis flag must be marked.
            If part81 = "" And part82 = "" And gv.RowCount > 0 Then

                vKey = tbGR11
                Throw New Exception("Отсутствуют основания заполнения пункта 8.2. Необходимо указать символ ""*"" в соответствующем пункте 8.1.")

            End If

        Catch ex As Exception

            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tab81_82
            BCCAS.Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(vKey)
            Return False

        End Try

        ' A marked flag with an empty grid is an error, and focus goes to the grid itself.
        If (part81 = "*" Or part82 = "*") And gv.RowCount = 0 Then

            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tab81_82
            BCCAS.Message.Warning("Отсутствует описание графика платежей по возврату основного долга и процентных платежей.", Me.Text)
            gv.Focus()
            Return False

        End If

        ' With no rows and no flags there is nothing left to check.
        If gv.RowCount = 0 Then Return True

        ' When every row has D135–D139 all blank, the rows hold only special-conditions text. In
        ' that case only the combined D140 length across all rows is limited. Example: three rows
        ' of 1200 characters give 3600 and are rejected, with the first row made current.
        If gv.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("D135").Value.ToString = "" And
                                                              r.Cells("D136").Value.ToString = "" And
                                                              r.Cells("D137").Value.ToString = "" And
                                                              r.Cells("D138").Value.ToString = "" And
                                                              r.Cells("D139").Value.ToString = "") = gv.RowCount Then

            If gv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("D140").Value.ToString).Aggregate(Function(a, b) a & b).Length > 3000 Then

                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tab81_82
                CType(gv, GridView).SetCurrentRow(0)
                BCCAS.Message.Warning("Описание особых условий во всех графах превышает допустимую длину (3000 символов).", Me.Text)
                gv.Focus()
                Return False

            End If

        Else

            ' Otherwise every row is fully validated, so in a mixed grid even a row holding only
            ' D140 text needs a currency code.
            For i As Integer = 0 To gv.RowCount - 1

                Try

                    Dim row As Integer = i + 1

                    Dim D135 As String = gv("D135", i).Value.ToString
                    If D135 = "" Then Throw New Exception($"Отсутствует код валюты кредитного договора в описании графика платежей по возврату основного долга ({row} строка).")
                    If Not Regex.IsMatch(D135, "^[0-9a-zA-Z]{3}$") Then Throw New Exception($"Некорректное значение кода валюты кредитного договора в описании графика платежей по возврату основного долга ({row} строка).")

                    Dim D136 As String = gv("D136", i).Value.ToString
                    ' Dates are checked with IsCorrectXmlDatetime, and the message asks for
                    ' dd/mm/yyyy.
                    If D136 <> "" And Not IsCorrectXmlDatetime(D136, Nothing) Then Throw New Exception($"Некорректное значение даты платежа в счет погашения основного долга ({row} строка). Необходимый формат даты дд/мм/гггг.")

                    Dim D137 As String = gv("D137", i).Value.ToString
                    If D137 <> "" And Not Regex.IsMatch(D137, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception($"Некорректное значение суммы платежа в счет погашения основного долга ({row} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")
                    If D136 = "" And D137 <> "" Then Throw New Exception($"Отсутствует дата платежа в счет погашения основного долга ({row} строка).")

                    Dim D138 As String = gv("D138", i).Value.ToString
                    If D138 <> "" And Not IsCorrectXmlDatetime(D138, Nothing) Then Throw New Exception($"Некорректное значение даты платежа в счет процентных платежей ({row} строка). Необходимый формат даты дд/мм/гггг.")

                    Dim D139 As String = gv("D139", i).Value.ToString
                    If D139 <> "" And Not Regex.IsMatch(D139, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception($"Некорректное значение суммы платежа в счет процентных платежей ({row} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")
                    If D138 = "" And D139 <> "" Then Throw New Exception($"Отсутствует дата платежа в счет процентных платежей ({row} строка).")

                    ' Each row must carry at least one principal or interest date or amount.
                    If D136 = "" And D137 = "" And D138 = "" And D139 = "" Then Throw New Exception($"Отсутствуют сведения о дате и сумме платежа в счет погашения основного долга и(или) дате и сумме платежа в счет процентных платежей ({row} строка).")

                    If gv("D140", i).Value.ToString.Length > 3000 Then Throw New Exception($"Описание особых условий превышает допустимую длину в 3000 символов ({row} строка).")

                Catch ex As Exception

                    cbR12345.SelectedIndex = 1
                    tabs.SelectedTab = tab81_82
                    ' The cast requires gv to actually be a GridView at runtime. The failing row i
                    ' is made current so the user lands on it.
                    CType(gv, GridView).SetCurrentRow(i)
                    BCCAS.Message.Warning(ex.Message, Me.Text)
                    gv.Focus()
                    Return False

                End Try

            Next

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks the direct-investment mark and the collateral sum, which are both optional.
    ''' </summary>
    Private Function CheckINVEST_SUM() As Boolean

        Dim vKey As Control = Nothing

        Try

            Dim vData As String = tbInvest.Text.Trim

            ' Accepts a single X in upper or lower case, in either Latin or Cyrillic letters.
            If vData <> "" And Not Regex.IsMatch(vData, "^[XxХх]$") Then

                vKey = tbInvest
                Throw New Exception("Некорректное значение отметки о наличии отношений прямого инвестирования." & vbNewLine & vbNewLine &
                                    "Необходимо указать символ ""X"", если кредитор/заемщик на день присвоения кредитному договору уникального номера находится с заемщиком/кредитором в отношениях прямого инвестирования.")

            End If

            vData = tbSum.Text.Trim()

            If vData <> "" And Not Regex.IsMatch(vData, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then

                vKey = tbSum
                Throw New Exception("Некорректное значение суммы залогового или другого обеспечения." & vbNewLine & vbNewLine &
                                    "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")

            End If

        Catch ex As Exception

            ' Errors from this method open tab83_84.
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tab83_84
            BCCAS.Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(vKey)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Every row of the syndicated-lender grid is validated in order; an empty grid is valid.
    ''' </summary>
    Private Function CheckZAIM(ByRef gv As DataGridView) As Boolean

        For i As Integer = 0 To gv.RowCount - 1

            Try

                Dim row As Integer = i + 1

                Dim D142 As String = gv.Item("D142", i).Value.ToString()
                ' The non-resident's name is required and may be at most 300 characters.
                If D142 = "" Then Throw New Exception($"Отсутствует наименование нерезидента в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка).")
                If D142.Length > 300 Then Throw New Exception($"Наименование нерезидента в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе,превышает допустимую длину в 300 символов ({row} строка).")

                Dim D143 As String = gv.Item("D143", i).Value.ToString()
                If D143 = "" Then Throw New Exception($"Отсутствует код страны места нахождения нерезидента в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка).")
                ' The country code must be exactly three digits, e.g. "840".
                If Not Regex.IsMatch(D143, "^[0-9]{3}$") Then Throw New Exception($"Некорректное значение кода страны места нахождения нерезидента в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка).")

                Dim D144 As String = gv.Item("D144", i).Value.ToString()
                If D144 <> "" And Not Regex.IsMatch(D144, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception($"Некорректное значение предоставленной суммы денежных средств в валюте кредитного договора в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")

                Dim D145 As String = gv.Item("D145", i).Value.ToString()
                If D145 <> "" And Not Regex.IsMatch(D145, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception($"Некорректное значение доли в общей сумме кредита (займа) в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка)." & vbNewLine & vbNewLine & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")

                ' Exactly one of the amount (D144) and the share (D145) must be given. Both blank
                ' or both filled is rejected, so D144 "1000" together with D145 "25.5" fails.
                If D144 = "" And D145 = "" Then Throw New Exception($"Отсутствует предоставленная сумма денежных средств в валюте кредитного договора или доля в общей сумме кредита (займа) в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе ({row} строка).")
                If D144 <> "" And D145 <> "" Then Throw New Exception($"Доля в общей сумме кредита (займа) в информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе, указывается только в случае отсутствия в кредитном договоре информации для заполнения предоставленной суммы денежных средств в валюте кредитного договора. ({row} строка).")

            Catch ex As Exception

                ' Errors open tab85 and make the failing row current before focusing the grid.
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tab85
                CType(gv, GridView).SetCurrentRow(i)
                BCCAS.Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False

            End Try

        Next

        Return True

    End Function

End Class
