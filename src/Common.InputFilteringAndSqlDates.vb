' Formats and filters numbers, dates and file names typed into WinForms text boxes, and turns date
' strings into quoted literals for SQL text. The FiltrInput* procedures drop characters outside an
' allowed set and move the caret back one place per dropped character; when the caret would go
' negative, the sum filters pass the box to the matching FormatInput* routine. The FormatInput*
' routines strip the group separator held in strDigitGroupingSymbol, parse with the current
' culture and rewrite the box with a fixed number of decimals, showing a message on failure. The
' date routines turn six or eight typed digits into dd.mm.yyyy, the fixed layout that
' FormatDateForSQL, FormatDateForSQL2, FormatDateForSQL3 and FormatDateForDataView read by
' character position.
Option Explicit On
Imports System.Globalization
Imports System.Text.RegularExpressions

Partial Module Common

    ''' <summary>
    ''' Returns True when the box is empty or holds a valid sum, and False after showing a message
    ''' and refocusing the box. The caller can use the result to keep focus in the box.
    ''' </summary>
    Public Function FormatInputSum(ByRef oTextBox As System.Windows.Forms.TextBox, Optional ByVal maxTotalDigits As Integer = 16) As Boolean
        Dim strInputSum As String = ""

        ' Group separators are removed before parsing, so a value already shown as "1 234,50" can
        ' be parsed again and reformatted without change.
        strInputSum = oTextBox.Text.Trim.Replace(strDigitGroupingSymbol, "").Trim

        ' An empty box counts as valid and is left untouched.
        If strInputSum.Length = 0 Then Return True
        ' CDec parses with the current culture, so the decimal separator must match system
        ' settings. The limit is 10^(maxTotalDigits-2): with the default 16 this is 10^14, so
        ' 99,999,999,999,999.99 passes and 100,000,000,000,000 is rejected. The two subtracted
        ' digits stand for the kopeck places.
        Try
            ' Парсим строку в дробное число, используя рег. настройки системы
            Dim dSum As Decimal = CDec(strInputSum)
            ' Проверка входного числа на переполнение
            If dSum >= (10 ^ (maxTotalDigits - 2)) Then
                BCCAS.Message.Information("Превышено максимально допустимое значение суммы.",
                                          "Форматный контроль сумм")
                oTextBox.Focus()
                Return False
            End If

            ' Округляем и масштабируем (с добавлением разрядов суммы)
            Dim strOutputSum As String = dSum.ToString("N2")

            ' Если отредактированное значение отличается от исходного - выводим в textbox
            If oTextBox.Text.Trim <> strOutputSum Then
                ' Text is assigned only when the formatted value differs, so an already formatted
                ' box is not rewritten.
                oTextBox.Text = strOutputSum
            End If

            Return True
        Catch ex As Exception
            ' Ошибка парсинга строки в число
            BCCAS.Message.Information("Неверное значение суммы.",
                                      "Форматный контроль сумм")
            ' Reached when CDec throws on text that is not a number, such as two separators or
            ' stray letters.
            oTextBox.Focus()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Форматный контроль. Проверяется <paramref name="tbSum"/>.Text на соответствие числу, и
    ''' приводится к виду, раздробленному по разрядам с 2 знаками после запятой
    ''' </summary>
    ''' <param name="tbSum">Контрол,содержащий сумму в виде строки</param>
    ''' <returns>True, если сумма прошла проверку, False - иначе</returns>
    Public Function FormatInputSumWithValidating(ByRef tbSum As TextBox) As Boolean

        ' Unlike FormatInputSum, this variant cleans the text with a regex and uses TryParse
        ' instead of catching an exception. Its messages are warnings, and it does not move focus.
        Const msgCaption As String = "Форматный контроль сумм"

        ' Only the trimmed copy is worked on; the box changes only on success.
        Dim strInputSum As String = tbSum.Text.Trim()

        If strInputSum.Length = 0 Then Return True

        ' Удаляем все символы, кроме цифр и десятичного разделителя
        strInputSum = Regex.Replace(strInputSum, $"[^0-9\{NumberFormatInfo.CurrentInfo.NumberDecimalSeparator}]", "")

        ' The regex keeps digits and the current culture's decimal separator only, so a minus
        ' sign, spaces, group separators and letters all vanish. For example "-1 234,5" becomes
        ' "1234,5" under a comma culture, and the sum ends up non-negative. Input made only of
        ' removed characters stops here.
        If strInputSum.Length = 0 Then
            Call BCCAS.Message.Warning("Неверный формат суммы.", msgCaption)
            Return False
        End If

        ' Попытаемся спарсить строку в дробное число,
        ' используя рег. настройки системы
        Dim tmpSumDec As Decimal
        ' Text can survive the regex and still fail here, for example "1,2,3" with two separators
        ' left in it.
        If Not Decimal.TryParse(strInputSum, tmpSumDec) Then
            Call BCCAS.Message.Warning("Неверное значение суммы.", msgCaption)
            Return False
        End If

        ' Проверка суммы на переполнение
        If tmpSumDec > 99999999999999.99D Then
            ' The fixed bound of 99999999999999.99 allows 14 integer digits. This matches
            ' FormatInputSum with its default of 16.
            Call BCCAS.Message.Warning("Превышено максимально допустимое значение суммы.", msgCaption)
            Return False
        End If

        ' Округляем и масштабируем
        tbSum.Text = tmpSumDec.ToString("N2")  ' Точности 2 знака, мест для разделителей не указываем

        ' The box is rewritten in N2 format even when the text is unchanged.
        Return True

    End Function

    ''' <summary>
    ''' Reformats the box to three decimals. Unlike FormatInputSum it returns nothing and has no
    ''' overflow check, so the caller cannot tell success from failure.
    ''' </summary>
    Public Sub FormatInputSumN3(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim sumString As String = ""
        Dim i As Integer
        Dim c As String = ""
        Dim ns As String = ""

        ' The text is copied first; the box changes only after a successful parse.
        sumString = oTextBox.Text.Trim
        ns = ""

        ' Goes through the string one character at a time (Mid is 1-based) and drops each
        ' character equal to strDigitGroupingSymbol. The result is the same as a single Replace
        ' call.
        For i = 1 To sumString.Length
            c = Mid(sumString, i, 1)
            'Безусловно убираем разделители разрядов в сумме
            If c = strDigitGroupingSymbol Then
                c = ""
            End If
            ns = ns & c
        Next

        sumString = ns.Trim
        ' An empty box is left as it is, with no message.
        If sumString.Trim.Length = 0 Then
            Exit Sub
        End If

        'Проверка на правильность ввода суммы
        Try
            ' CDec throws on anything the current culture cannot read as a number. N3 rounds, so
            ' "2,34567" becomes "2,346" under a comma culture.
            Dim s As String = CDec(sumString).ToString("N3")
            sumString = s
        Catch ex As Exception
            ' On a parse error the box keeps its original text, and focus is returned so the user
            ' can correct it.
            MsgBox("Неверное значение суммы.", MsgBoxStyle.Information, "Форматный контроль сумм")
            oTextBox.Focus()

            Exit Sub
        End Try

        ' Reached only after a successful parse.
        oTextBox.Text = sumString
    End Sub

    ''' <summary>
    ''' Same flow as FormatInputSumN3, but formats to four decimals. The error message still speaks
    ''' of a sum.
    ''' </summary>
    Public Sub FormatInputKURS(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim sumString As String = ""
        Dim i As Integer
        Dim c As String = ""
        Dim ns As String = ""

        sumString = oTextBox.Text.Trim
        ns = ""

        For i = 1 To sumString.Length
            c = Mid(sumString, i, 1)
            'Безусловно убираем разделители разрядов в сумме
            If c = strDigitGroupingSymbol Then
                c = ""
            End If
            ns = ns & c
        Next

        sumString = ns.Trim
        If sumString.Trim.Length = 0 Then
            Exit Sub
        End If

        'Проверка на правильность ввода суммы
        Try
            ' N4 rounds to four decimals, so "1,23456" becomes "1,2346" under a comma culture.
            Dim s As String = CDec(sumString).ToString("N4")
            sumString = s
        Catch ex As Exception
            MsgBox("Неверное значение суммы.", MsgBoxStyle.Information, "Форматный контроль сумм")
            oTextBox.Focus()

            Exit Sub
        End Try

        ' The text is written back only when CDec succeeded.
        oTextBox.Text = sumString
    End Sub

    ''' <summary>
    ''' Same flow as FormatInputSumN3, but formats to eight decimals. FiltrInputSumKOEF falls back
    ''' to it.
    ''' </summary>
    Public Sub FormatInputKOEF(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim sumString As String = ""
        Dim i As Integer
        Dim c As String = ""
        Dim ns As String = ""

        sumString = oTextBox.Text.Trim
        ns = ""

        For i = 1 To sumString.Length
            c = Mid(sumString, i, 1)
            'Безусловно убираем разделители разрядов в сумме
            If c = strDigitGroupingSymbol Then
                c = ""
            End If
            ns = ns & c
        Next

        sumString = ns.Trim
        If sumString.Trim.Length = 0 Then
            Exit Sub
        End If

        'Проверка на правильность ввода суммы
        Try
            ' N8 pads short values, so "1,5" becomes "1,50000000" under a comma culture.
            Dim s As String = CDec(sumString).ToString("N8")
            sumString = s
        Catch ex As Exception
            MsgBox("Неверное значение суммы.", MsgBoxStyle.Information, "Форматный контроль сумм")
            oTextBox.Focus()

            Exit Sub
        End Try

        ' The text is written back only when CDec succeeded.
        oTextBox.Text = sumString
    End Sub

    ''' <summary>
    ''' Filters a sum box in place. It keeps digits, comma, dot, strDecimalSymbol and
    ''' strDigitGroupingSymbol, and turns the first decimal-like character into strDecimalSymbol.
    ''' Later decimal-like characters are removed.
    ''' </summary>
    Public Sub FiltrInputSum(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim sumString As String = ""
        Dim c As String = ""
        Dim flagPoint = False

        ' p is the caret position before filtering. It is reduced by one for each character
        ' removed anywhere in the text, not only those before the caret.
        p = oTextBox.SelectionStart
        ' Assigning the trimmed text back to the box already resets the selection, which is why
        ' the position was saved first.
        oTextBox.Text = oTextBox.Text.Trim()
        For i = 1 To oTextBox.Text.Length
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789,." + strDecimalSymbol + strDigitGroupingSymbol, c) = 0 Then
                p = p - 1
            Else
                ' A comma or dot counts as a decimal mark only while p is above zero.
                ' strDecimalSymbol always counts. For example, with a comma culture and the caret
                ' at 4, "12.3.4" becomes "12,34" and p drops to 3.
                If c = strDecimalSymbol Or _
                    (c = "," And p > 0) Or _
                    (c = "." And p > 0) Then
                    If flagPoint = False Then
                        flagPoint = True
                        c = strDecimalSymbol
                    Else
                        c = ""
                        p = p - 1
                    End If
                End If
                sumString = sumString & c
            End If
        Next

        oTextBox.Text = sumString

        ' A negative caret position cannot be assigned to SelectionStart. In that case the whole
        ' value is reformatted through FormatInputSum, whose result is discarded here.
        If p < 0 Then
            FormatInputSum(oTextBox)
        Else
            oTextBox.SelectionStart = p
        End If
    End Sub

    ''' <summary>
    ''' Identical filter to FiltrInputSum, except that the fallback on a negative caret is
    ''' FormatInputKOEF, giving eight decimals.
    ''' </summary>
    Public Sub FiltrInputSumKOEF(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim sumString As String = ""
        Dim c As String = ""
        Dim flagPoint = False

        ' The caret is saved before the trimmed text is written back, as in FiltrInputSum.
        p = oTextBox.SelectionStart
        oTextBox.Text = oTextBox.Text.Trim()
        For i = 1 To oTextBox.Text.Length
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789,." + strDecimalSymbol + strDigitGroupingSymbol, c) = 0 Then
                p = p - 1
            Else
                ' The first decimal-like character is kept as strDecimalSymbol; each later one is
                ' removed and moves the caret back.
                If c = strDecimalSymbol Or _
                    (c = "," And p > 0) Or _
                    (c = "." And p > 0) Then
                    If flagPoint = False Then
                        flagPoint = True
                        c = strDecimalSymbol
                    Else
                        c = ""
                        p = p - 1
                    End If
                End If
                sumString = sumString & c
            End If
        Next

        oTextBox.Text = sumString

        ' With a negative caret the value is reformatted to eight decimals instead of moving the
        ' caret.
        If p < 0 Then
            FormatInputKOEF(oTextBox)
        Else
            oTextBox.SelectionStart = p
        End If
    End Sub

    ''' <summary>
    ''' Identical filter to FiltrInputSum, except that the fallback on a negative caret is
    ''' FormatInputKURS, giving four decimals.
    ''' </summary>
    Public Sub FiltrInputSumKURS(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim sumString As String = ""
        Dim c As String = ""
        Dim flagPoint = False

        ' The caret is saved before the trimmed text is written back, as in FiltrInputSum.
        p = oTextBox.SelectionStart
        oTextBox.Text = oTextBox.Text.Trim()
        For i = 1 To oTextBox.Text.Length
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789,." + strDecimalSymbol + strDigitGroupingSymbol, c) = 0 Then
                p = p - 1
            Else
                ' The first decimal-like character is kept as strDecimalSymbol; each later one is
                ' removed and moves the caret back.
                If c = strDecimalSymbol Or _
                    (c = "," And p > 0) Or _
                    (c = "." And p > 0) Then
                    If flagPoint = False Then
                        flagPoint = True
                        c = strDecimalSymbol
                    Else
                        c = ""
                        p = p - 1
                    End If
                End If
                sumString = sumString & c
            End If
        Next

        oTextBox.Text = sumString

        ' With a negative caret the value is reformatted to four decimals instead of moving the
        ' caret.
        If p < 0 Then
            FormatInputKURS(oTextBox)
        Else
            oTextBox.SelectionStart = p
        End If
    End Sub

    ''' <summary>
    ''' Same as FiltrInputSum, but the allowed set also includes "-". Minus signs are not limited to
    ''' one or to the first position; a misplaced sign is caught later when FormatInputSum fails to
    ''' parse.
    ''' </summary>
    Public Sub FiltrInputSumMinus(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim sumString As String = ""
        Dim c As String = ""
        Dim flagPoint = False

        p = oTextBox.SelectionStart
        oTextBox.Text = oTextBox.Text.Trim()
        For i = 1 To oTextBox.Text.Length
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "-0123456789,." + strDecimalSymbol + strDigitGroupingSymbol, c) = 0 Then
                p = p - 1
            Else
                If c = strDecimalSymbol Or _
                    (c = "," And p > 0) Or _
                    (c = "." And p > 0) Then
                    If flagPoint = False Then
                        flagPoint = True
                        c = strDecimalSymbol
                    Else
                        c = ""
                        p = p - 1
                    End If
                End If
                sumString = sumString & c
            End If
        Next

        oTextBox.Text = sumString

        ' With a negative caret the value goes to FormatInputSum, which accepts a leading minus
        ' through CDec.
        If p < 0 Then
            FormatInputSum(oTextBox)
        Else
            oTextBox.SelectionStart = p
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the digits 0-9 in the box. Unlike the sum filters, a non-positive caret is set to
    ''' 1 instead of triggering any reformatting.
    ''' </summary>
    Public Sub FiltrInputNumber(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim intStr As String = ""
        Dim c As String = ""

        ' The caret is read before the trimmed text is written back, because writing Text resets
        ' the selection.
        p = oTextBox.SelectionStart
        oTextBox.Text = Trim(oTextBox.Text)
        For i = 1 To Len(oTextBox.Text)
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789", c) = 0 Then
                p = p - 1
            Else
                intStr = intStr & c
            End If
        Next
        oTextBox.Text = intStr
        ' When p falls to zero or below, the caret is placed after the first character.
        If p > 0 Then
            oTextBox.SelectionStart = p
        Else
            oTextBox.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' Same as FiltrInputNumber, but "/" is also kept, so values such as "12/3" pass through.
    ''' </summary>
    Public Sub FiltrInputNumberAndSlesh(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim intStr As String = ""
        Dim c As String = ""

        p = oTextBox.SelectionStart
        oTextBox.Text = Trim(oTextBox.Text)
        For i = 1 To Len(oTextBox.Text)
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789/", c) = 0 Then
                p = p - 1
            Else
                intStr = intStr & c
            End If
        Next
        oTextBox.Text = intStr
        ' When p falls to zero or below, the caret is placed after the first character.
        If p > 0 Then
            oTextBox.SelectionStart = p
        Else
            oTextBox.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' Removes the characters &gt; &lt; | ? * / \ : and the double quote from the box. All other
    ''' characters, including control characters, are kept.
    ''' </summary>
    Public Sub FiltrFileName(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim FileNameString As String = ""
        Dim c As String = ""

        p = oTextBox.SelectionStart
        oTextBox.Text = oTextBox.Text.Trim()
        For i = 1 To oTextBox.Text.Length
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "><|?*/\:""", c) <> 0 Then 'фильтруем символы, недопустимые в имени файла
                p = p - 1
            Else
                FileNameString = FileNameString & c
            End If
        Next
        oTextBox.Text = FileNameString
        ' When p falls to zero or below, the caret is placed after the first character.
        If p > 0 Then
            oTextBox.SelectionStart = p
        Else
            oTextBox.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' Applies the same blocked set as FiltrFileName to a plain string and returns the result
    ''' trimmed. An all-blocked or empty input returns an empty string.
    ''' </summary>
    Public Function GetWriteFileName(ByVal sFileName As String) As String
        Dim i As Integer
        Dim FileNameString As String = ""
        Dim c As String = ""

        ' Because sFileName is ByVal, trimming it here does not change the caller's variable.
        sFileName = sFileName.Trim()
        For i = 1 To sFileName.Length
            c = Mid(sFileName, i, 1)
            'Фильтр символов
            If InStr(1, "><|?*/\:""", c) <> 0 Then 'фильтруем символы, недопустимые в имени файла
                'не записываем
            Else
                FileNameString = FileNameString & c
            End If
        Next
        Return FileNameString
    End Function

    ''' <summary>
    ''' Keeps digits, ".", "/" and "-" while a date is being typed. Separator order and count are
    ''' not checked; FormatInputDate rebuilds the layout from the digits alone.
    ''' </summary>
    Public Sub FiltrInputDate(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim p As Integer
        Dim DateString As String = ""
        Dim c As String = ""

        p = oTextBox.SelectionStart
        oTextBox.Text = Trim(oTextBox.Text)
        For i = 1 To Len(oTextBox.Text)
            c = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789./-", c) = 0 Then
                p = p - 1
            Else
                DateString = DateString & c
            End If
        Next
        oTextBox.Text = DateString
        ' When p falls to zero or below, the caret is placed after the first character.
        If p > 0 Then
            oTextBox.SelectionStart = p
        Else
            oTextBox.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' Turns typed digits into dd.mm.yyyy and validates them. RC is only ever set to False, never
    ''' to True, so the caller must pass a variable that starts as True.
    ''' </summary>
    Public Sub FormatInputDate(ByRef oTextBox As System.Windows.Forms.TextBox, Optional ByRef RC As Boolean = True)
        Dim i As Integer
        Dim DateString As String = ""
        Dim ss As String = ""
        oTextBox.Text = Trim(oTextBox.Text)
        ' Only digits are kept; the separators the user typed are ignored, so "1.2.2024" gives
        ' seven digits and is rejected.
        For i = 1 To Len(oTextBox.Text)
            ss = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789", ss) <> 0 Then
                DateString = DateString & ss
            End If
        Next

        Select Case Len(Trim(DateString))
            Case 0
                ' Text made only of non-digits is an error. A truly empty box exits silently and
                ' leaves RC unchanged.
                If oTextBox.Text.Length > 0 Then
                    RC = False
                    MsgBox("Неверный формат даты.", MsgBoxStyle.Information, "Форматный контроль даты")
                    oTextBox.Focus()
                    Exit Sub
                End If
                Exit Sub
            Case 6
                Dim svv As String
                ' A six-digit ddmmyy input gets its century from the two year digits: 78 to 99
                ' become 19yy, and 00 to 77 become 20yy.
                If CInt(Mid(DateString, 5, 2)) >= 78 Then
                    svv = "19"
                Else
                    svv = "20"
                End If
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & svv & Mid(DateString, 5, 2)
            Case 8
                ' An eight-digit ddmmyyyy input only gets dots inserted.
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & Mid(DateString, 5, 4)
            Case Else
                RC = False
                MsgBox("Неверный формат даты.", MsgBoxStyle.Information, "Форматный контроль даты")
                oTextBox.Focus()
                Exit Sub
        End Select

        ' From here on the string has the fixed dd.mm.yyyy layout. The day is read at 1-based
        ' positions 1-2 and the month at positions 4-5.
        If Not CheckDate(DateString) Then
            RC = False
            MsgBox("Неверное значение даты.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        ' The day and month limits are checked after CheckDate and with separate messages, so the
        ' user is told which part is out of range.
        If CInt(Mid(DateString, 1, 2)) > 31 Then
            RC = False
            MsgBox("Неверное значение порядкового номера дня в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        If CInt(Mid(DateString, 4, 2)) > 12 Then
            RC = False
            MsgBox("Неверное значение порядкового номера месяца в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        ' The upper and lower bounds are compared through FormatDateForEqual, and the same helper
        ' is applied to both sides.
        If FormatDateForEqual(DateString) >= FormatDateForEqual("06.06.2079") Then
            RC = False
            MsgBox("Дата превышает 05.06.2079 г.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        If FormatDateForEqual(DateString) < FormatDateForEqual("01.01.1900") Then
            RC = False
            MsgBox("Дата ранее 01.01.1900 г.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        ' The box is rewritten only when every check has passed; on any failure it keeps what the
        ' user typed.
        oTextBox.Text = DateString
    End Sub

    ''' <summary>
    ''' Same digit parsing and checks as FormatInputDate, but it has no RC flag and no lower bound,
    ''' and its upper bound is different. Text without digits is left alone with no message.
    ''' </summary>
    Public Sub FormatInputDateDateTime(ByRef oTextBox As System.Windows.Forms.TextBox)
        Dim i As Integer
        Dim DateString As String = ""
        Dim ss As String = ""
        oTextBox.Text = Trim(oTextBox.Text)
        For i = 1 To Len(oTextBox.Text)
            ss = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789", ss) <> 0 Then
                DateString = DateString & ss
            End If
        Next

        ' Zero digits exit silently here, even when the box holds non-digit text.
        Select Case Len(Trim(DateString))
            Case 0
                Exit Sub
            Case 6
                Dim svv As String
                ' The century rule matches FormatInputDate: two-digit years of 78 and above get
                ' 19, and those below get 20.
                If CInt(Mid(DateString, 5, 2)) >= 78 Then
                    svv = "19"
                Else
                    svv = "20"
                End If
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & svv & Mid(DateString, 5, 2)
            Case 8
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & Mid(DateString, 5, 4)
            Case Else
                MsgBox("Неверный формат даты.", MsgBoxStyle.Information, "Форматный контроль даты")
                oTextBox.Focus()
                Exit Sub
        End Select

        ' The checks follow the order used in FormatInputDate: CheckDate first, then the day and
        ' month limits, then the bound.
        If Not CheckDate(DateString) Then
            MsgBox("Неверное значение даты.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        If CInt(Mid(DateString, 1, 2)) > 31 Then
            MsgBox("Неверное значение порядкового номера дня в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        If CInt(Mid(DateString, 4, 2)) > 12 Then
            MsgBox("Неверное значение порядкового номера месяца в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        ' Only an upper bound is applied, through FormatDateForEqual; there is no lower-bound
        ' check.
        If FormatDateForEqual(DateString) >= FormatDateForEqual("31.12.9999") Then
            MsgBox("Дата превышает 30.12.9999 г.", MsgBoxStyle.Information, "Форматный контроль даты")
            oTextBox.Focus()
            Exit Sub
        End If

        ' The box is rewritten only when every check has passed.
        oTextBox.Text = DateString
    End Sub 'FormatInputDateDateTime

    ''' <summary>
    ''' Returns False on invalid input so a Tab handler can decide whether to let focus move. It
    ''' does not call Focus itself and applies no date-range bounds.
    ''' </summary>
    Public Function FormatInputDateForTab(ByRef oTextBox As System.Windows.Forms.TextBox) As Boolean
        Dim i As Integer
        Dim DateString As String = ""
        Dim ss As String = ""

        ' The function starts as True, so an empty box and any input that passes every check
        ' return True.
        FormatInputDateForTab = True

        oTextBox.Text = Trim(oTextBox.Text)
        For i = 1 To Len(oTextBox.Text)
            ss = Mid(oTextBox.Text, i, 1)
            'Фильтр символов
            If InStr(1, "0123456789", ss) <> 0 Then
                DateString = DateString & ss
            End If
        Next

        ' Zero digits return True immediately, even when the box holds non-digit text.
        Select Case Len(Trim(DateString))
            Case 0
                Exit Function
            Case 6
                Dim svv As String
                ' The century rule matches FormatInputDate: two-digit years of 78 and above get
                ' 19, and those below get 20.
                If CInt(Mid(DateString, 5, 2)) >= 78 Then
                    svv = "19"
                Else
                    svv = "20"
                End If
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & svv & Mid(DateString, 5, 2)
            Case 8
                DateString = Mid(DateString, 1, 2) & "." & Mid(DateString, 3, 2) & "." & Mid(DateString, 5, 4)
            Case Else
                MsgBox("Неверный формат даты.", MsgBoxStyle.Information, "Форматный контроль даты")
                FormatInputDateForTab = False
                Exit Function
        End Select

        ' Each failed check below shows a message and returns False, leaving the box unchanged.
        If Not CheckDate(DateString) Then
            MsgBox("Неверное значение даты.", MsgBoxStyle.Information, "Форматный контроль даты")
            FormatInputDateForTab = False
            Exit Function
        End If

        If CInt(Mid(DateString, 1, 2)) > 31 Then
            MsgBox("Неверное значение порядкового номера дня в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            FormatInputDateForTab = False
            Exit Function
        End If

        If CInt(Mid(DateString, 4, 2)) > 12 Then
            MsgBox("Неверное значение порядкового номера месяца в дате.", MsgBoxStyle.Information, "Форматный контроль даты")
            FormatInputDateForTab = False
            Exit Function
        End If

        ' The reformatted dd.mm.yyyy text is written only after every check has passed.
        oTextBox.Text = DateString
    End Function

    ''' <summary>
    ''' Reads yyyy?mm?dd by fixed position (0-3, 5-6, 8-9), so any one-character separator works. It
    ''' returns " 'yyyymmdd' " padded with spaces for concatenation into SQL text. A blank input
    ''' gives " NULL "; a non-blank input shorter than ten characters makes Substring throw.
    ''' </summary>
    Public Function FormatDateForSQL6(ByVal strDate As String) As String
        FormatDateForSQL6 = If(strDate.Trim.Length = 0, " NULL ", (" '" & strDate.Trim.Substring(0, 4) & strDate.Trim.Substring(5, 2) & strDate.Trim.Substring(8, 2) & "' "))
    End Function

    ''' <summary>
    ''' Extends FormatDateForSQL6 with a time read from positions 11, 14 and 17, so the input must
    ''' be at least 19 characters, as in "YYYY-MM-DD hh:mm:ss".
    ''' </summary>
    Public Function FormatDateForSQL7(ByVal strDate As String) As String
        FormatDateForSQL7 = If(strDate.Trim.Length = 0, " NULL ", (" '" & strDate.Trim.Substring(0, 4) & strDate.Trim.Substring(5, 2) & strDate.Trim.Substring(8, 2) & " " & strDate.Trim.Substring(11, 2) & ":" & strDate.Trim.Substring(14, 2) & ":" & strDate.Trim.Substring(17, 2) & "' "))
    End Function

#Region "Преобразование дат для выполнения SQL операций"
    ''' <summary>
    ''' Expects the dd.mm.yyyy layout produced by the FormatInputDate routines, reads it by fixed
    ''' position, and reorders it to " 'yyyymmdd' ". A blank input gives " NULL ".
    ''' </summary>
    Public Function FormatDateForSQL(ByVal strDate As String) As String
        FormatDateForSQL = If(strDate.Trim.Length = 0, " NULL ", (" '" & strDate.Trim.Substring(6, 4) & strDate.Trim.Substring(3, 2) & strDate.Trim.Substring(0, 2) & "' "))
    End Function

    ''' <summary>
    ''' Returns exactly what Convert_DDdotMMdotYYYY_To_Date gives for the string, with no further
    ''' processing.
    ''' </summary>
    Public Function FormatDateForCrystalReports(ByVal strDate As String) As Date
        Dim dtResult As Date

        dtResult = Convert_DDdotMMdotYYYY_To_Date(strDate)
        FormatDateForCrystalReports = dtResult
    End Function


    ''' <summary>
    ''' Produces " 'yyyy-mm-dd' " from dd.mm.yyyy. There is no blank check, so an empty string makes
    ''' Substring throw instead of returning NULL.
    ''' </summary>
    Public Function FormatDateForDataView(ByVal strDate As String) As String
        FormatDateForDataView = (" '" & strDate.Trim.Substring(6, 4) & "-" & strDate.Trim.Substring(3, 2) & "-" & strDate.Trim.Substring(0, 2) & "' ")
    End Function

    ''' <summary>
    ''' Like FormatDateForSQL, but it also appends hours and minutes from positions 11 and 14. The
    ''' input must look like "dd.mm.yyyy hh:mm", at least 16 characters.
    ''' </summary>
    Public Function FormatDateForSQL2(ByVal strDate As String) As String
        FormatDateForSQL2 = If(strDate.Trim.Length = 0, " NULL ", (" '" & strDate.Trim.Substring(6, 4) & strDate.Trim.Substring(3, 2) & strDate.Trim.Substring(0, 2) & " " & strDate.Trim.Substring(11, 2) & ":" & strDate.Trim.Substring(14, 2) & "' "))
    End Function

    ''' <summary>
    ''' Like FormatDateForSQL2, but it also appends seconds from position 17. The input must be at
    ''' least 19 characters, as in "dd.mm.yyyy hh:mm:ss".
    ''' </summary>
    Public Function FormatDateForSQL3(ByVal strDate As String) As String
        FormatDateForSQL3 = If(strDate.Trim.Length = 0, " NULL ", (" '" & strDate.Trim.Substring(6, 4) & strDate.Trim.Substring(3, 2) & strDate.Trim.Substring(0, 2) & " " & strDate.Trim.Substring(11, 2) & ":" & strDate.Trim.Substring(14, 2) & ":" & strDate.Trim.Substring(17, 2) & "' "))
    End Function


#End Region
End Module
