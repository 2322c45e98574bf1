' Converts dates and sums between display text (dd.MM.yyyy and culture-formatted numbers) and the
' fixed layouts used for SQL statements, XML, CSV, report formulas and yyyyMMdd comparisons, and
' adds small string, text-wrapping, directory-size and array helpers. The sum formatters share one
' method: format or take the text, keep only digits and the decimal symbol held in
' strDecimalSymbol, turn that symbol into a dot where the target needs one, then restore the sign.
' Date text is read by fixed character positions, so callers must pass dd.MM.yyyy text; CheckDate
' can confirm that form first. DDdotMMdotYYYY_Plus_N_Day and CompareDateGTNow build on
' FormatDateForDDdotMMdotYYYY and FormatDateForEqual, and CompareDateGTNow also reads gBaseDate.
Partial Module Common

    ''' <summary>
    ''' Returns the date as " 'yyyyMMdd HH:mm:ss' ", with a space and a single quote on each side,
    ''' so it can be pasted straight into SQL text as a quoted literal; Hour gives 0 to 23, so the
    ''' time is always in 24-hour form.
    ''' </summary>
    Public Function FormatDateForSQL4(ByVal dMyDate As Date) As String
        Dim strYear, strMonth, strDay, strHour, strMinute, strSecond As String
        Dim strReturn As String

        strYear = Year(dMyDate)
        ' Years below 1000 come back from Year with fewer than four digits, so they are
        ' left-padded with zeros to keep the literal fixed-width.
        strYear = IIf(strYear.Length < 4, strYear.PadLeft(4, "0"c), strYear)
        ' Each part below 10 gets a leading zero so every field has two digits, as the yyyyMMdd
        ' layout needs.
        strMonth = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        strDay = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        strHour = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        strMinute = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        strSecond = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate)

        strReturn = " '" & strYear & strMonth & strDay & " " & strHour & ":" & strMinute & ":" & strSecond & "' "
        Return strReturn
    End Function

    ''' <summary>
    ''' Builds exactly the same quoted " 'yyyyMMdd HH:mm:ss' " text as FormatDateForSQL4, step for
    ''' step.
    ''' </summary>
    Public Function FormatDateForSQL5(ByVal dMyDate As Date) As String
        Dim strYear, strMonth, strDay, strHour, strMinute, strSecond As String
        Dim strReturn As String

        strYear = Year(dMyDate)
        strYear = IIf(strYear.Length < 4, strYear.PadLeft(4, "0"c), strYear)
        strMonth = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        strDay = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        strHour = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        strMinute = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        strSecond = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate)

        strReturn = " '" & strYear & strMonth & strDay & " " & strHour & ":" & strMinute & ":" & strSecond & "' "
        Return strReturn
    End Function

    ''' <summary>
    ''' Reads dd.MM.yyyy text by position (day at 0, month at 3, year at 6) and returns "Date( yyyy,
    ''' MM, dd )" for a report formula. The separators are never checked, and text shorter than 10
    ''' characters makes Substring throw.
    ''' </summary>
    Public Function FormatDateForCrystal(ByVal strDate As String) As String
        Dim strReturn As String
        Dim strYear, strMonth, strDay As String
        strYear = strDate.Substring(6, 4)
        strMonth = strDate.Substring(3, 2)
        strDay = strDate.Substring(0, 2)
        strReturn = "Date( " & strYear & ", " & strMonth & ", " & strDay & " )"
        Return strReturn
    End Function

    ''' <summary>
    ''' Shifts a dd.MM.yyyy date by intCountDay days, where a negative count moves backwards, and
    ''' returns the result in the same dd.MM.yyyy form.
    ''' </summary>
    Public Function DDdotMMdotYYYY_Plus_N_Day(ByVal strDate As String, ByVal intCountDay As Integer) As String
        Dim dtDate As Date
        Dim strReturn As String

        ' Blank or all-space input is handed back unchanged rather than parsed.
        If Len(Trim(strDate)) = 0 Then
            strReturn = strDate
            Return strReturn
        End If

        ' The day, month and year substrings are converted implicitly to the integers DateSerial
        ' takes; non-numeric parts make the conversion throw.
        dtDate = DateSerial(strDate.Substring(6, 4), strDate.Substring(3, 2), strDate.Substring(0, 2))
        dtDate = DateAdd(DateInterval.Day, intCountDay, dtDate)
        strReturn = FormatDateForDDdotMMdotYYYY(dtDate)

        Return strReturn
    End Function

    ''' <summary>
    ''' Formats the amount with two decimals in the current culture, then strips everything but
    ''' digits and the decimal symbol. For example, if N2 gives "-1 234,50" and strDecimalSymbol is
    ''' ",", the loop yields "1234.50" and the sign check makes it "-1234.50".
    ''' </summary>
    Public Function FormatSumForXML(ByVal decSum As Decimal) As String
        Dim strS, strRet, strCh As String
        Dim i As Integer
        strRet = ""
        strS = decSum.ToString("N2")

        If Len(Trim(strS)) = 0 Then
            strRet = ""
        Else
            For i = 1 To Len(strS)
                strCh = Mid(strS, i, 1)
                ' The filter drops group separators and the minus sign along with anything else
                ' that is not a digit or the decimal symbol; XML needs a dot as its decimal point,
                ' so the symbol is swapped below.
                If InStr(1, "0123456789" & strDecimalSymbol, strCh) <> 0 Then
                    If strCh = strDecimalSymbol Then
                        strCh = "."
                    End If
                    strRet = strRet & strCh
                End If
            Next

            strRet = strRet
            ' The sign comes from the Decimal itself, because the filter has removed the minus
            ' from the text.
            If decSum < 0 Then
                strRet = "-" & strRet
            End If
        End If

        FormatSumForXML = strRet

    End Function


    ''' <summary>
    ''' String version of FormatSumForXML: no culture formatting is applied, so the input must
    ''' already use strDecimalSymbol; for "1 234,5" with symbol "," the result is "1234.5".
    ''' </summary>
    Public Function FormatSumForXML2(ByVal strSum As String) As String
        Dim strRet, strCh As String
        Dim i As Integer

        strRet = ""

        If strSum.Trim.Length = 0 Then
            strRet = ""
        Else
            For i = 1 To Len(strSum)
                strCh = Mid(strSum, i, 1)
                If InStr(1, "0123456789" & strDecimalSymbol, strCh) <> 0 Then
                    If strCh = strDecimalSymbol Then
                        strCh = "."
                    End If
                    strRet = strRet & strCh
                End If
            Next

            strRet = strRet
            ' The filter removed the minus, so the sign is restored from the text itself.
            If Left(Trim(strSum), 1) = "-" Then
                strRet = "-" & strRet
            End If
        End If

        FormatSumForXML2 = strRet

    End Function

    ''' <summary>
    ''' Same as FormatSumForXML but formats with three decimals (N3) before filtering, so 2.5
    ''' becomes "2.500" whatever the local symbol.
    ''' </summary>
    Public Function FormatSumForXML3(ByVal decSum As Decimal) As String
        Dim strS, strRet, strCh As String
        Dim i As Integer
        strRet = ""
        strS = decSum.ToString("N3")

        If Len(Trim(strS)) = 0 Then
            strRet = ""
        Else
            For i = 1 To Len(strS)
                strCh = Mid(strS, i, 1)
                If InStr(1, "0123456789" & strDecimalSymbol, strCh) <> 0 Then
                    If strCh = strDecimalSymbol Then
                        strCh = "."
                    End If
                    strRet = strRet & strCh
                End If
            Next

            strRet = strRet
            If decSum < 0 Then
                strRet = "-" & strRet
            End If
        End If

        FormatSumForXML3 = strRet

    End Function

    ''' <summary>
    ''' Like FormatSumForXML, but the decimal symbol is kept as it is rather than turned into a dot,
    ''' so the CSV text follows the local convention; group separators and the minus are still
    ''' removed, and the sign is re-added from decSum.
    ''' </summary>
    Public Function FormatSumForCSV(ByVal decSum As Decimal) As String
        Dim strS, strRet, strCh As String
        Dim i As Integer
        strRet = ""

        strS = decSum.ToString("N2")

        If Len(Trim(strS)) = 0 Then
            strRet = ""
        Else
            For i = 1 To Len(strS)
                strCh = Mid(strS, i, 1)
                If InStr(1, "0123456789" & strDecimalSymbol, strCh) <> 0 Then
                    strRet = strRet & strCh
                End If
            Next

            strRet = strRet
            If decSum < 0 Then
                strRet = "-" & strRet
            End If
        End If

        FormatSumForCSV = strRet

    End Function

    ''' <summary>
    ''' String form of FormatSumForCSV: digits and the local decimal symbol are kept, and a leading
    ''' minus in the trimmed input is put back in front.
    ''' </summary>
    Public Function FormatSumForCSV2(ByVal strSum As String) As String
        Dim strRet, strCh As String
        Dim i As Integer
        strRet = ""

        If Len(Trim(strSum)) = 0 Then
            strRet = ""
        Else
            For i = 1 To Len(strSum)
                strCh = Mid(strSum, i, 1)
                If InStr(1, "0123456789" & strDecimalSymbol, strCh) <> 0 Then
                    strRet = strRet & strCh
                End If
            Next

            If Left(Trim(strSum), 1) = "-" Then
                strRet = "-" & strRet
            End If
        End If

        FormatSumForCSV2 = strRet

    End Function


    ''' <summary>
    ''' Produces a bare number for SQL text, or " NULL " (padded with spaces for splicing) when the
    ''' input is blank. Digits, dots and minus signs pass the filter, and the decimal symbol becomes
    ''' a dot.
    ''' </summary>
    Public Function FormatSumForSQL(ByVal strSum As String) As String
        Dim strRet, strCh As String
        Dim i As Integer
        strRet = ""
        strSum = Trim(strSum)
        If strSum.Trim.Length = 0 Then
            strRet = " NULL "
        Else
            For i = 1 To Len(strSum)
                strCh = Mid(strSum, i, 1)
                If InStr(1, "0123456789-." & strDecimalSymbol, strCh) <> 0 Then
                    If strCh = strDecimalSymbol Then
                        strCh = "."
                    ElseIf strCh = "-" And strRet.Length > 0 Then
                        strCh = ""
                    End If
                    strRet = strRet & strCh
                End If
            Next
        End If

        FormatSumForSQL = strRet

    End Function

    ''' <summary>
    ''' Like FormatSumForSQL, but the literal text NULL also maps to " NULL ", and every minus sign
    ''' is kept wherever it appears.
    ''' </summary>
    Public Function FormatSumForSQLLoad(ByVal strSum As String) As String
        Dim strRet, strCh As String
        Dim i As Integer
        strCh = ""
        strRet = ""
        strSum = strSum.Trim
        If strSum = "NULL" Then
            strRet = " NULL "
        ElseIf strSum.Trim.Length = 0 Then
            strRet = " NULL "
        Else
            For i = 1 To strSum.Length
                strCh = Mid(strSum, i, 1)
                If InStr(1, "0123456789-." & strDecimalSymbol, strCh) <> 0 Then
                    If strCh = strDecimalSymbol Then
                        strCh = "."
                    End If
                    strRet = strRet & strCh
                End If
            Next
        End If

        FormatSumForSQLLoad = strRet

    End Function

    ''' <summary>
    ''' Returns True only when the whole text parses with the exact pattern dd.MM.yyyy; passing
    ''' Nothing as the provider makes ParseExact use the current culture.
    ''' </summary>
    Public Function CheckDate(ByVal strMyDate As String) As Boolean
        Dim dt As Date

        Try
            dt = Date.ParseExact(strMyDate, "dd.MM.yyyy", Nothing)

            CheckDate = True

        Catch ex As Exception
            dt = Nothing
            CheckDate = False
        End Try

    End Function

    ''' <summary>
    ''' Returns True when the dd.MM.yyyy date is on or before gBaseDate and False when it is later.
    ''' Both sides are turned into yyyyMMdd text, and comparing those strings orders them
    ''' chronologically because each field has a fixed width.
    ''' </summary>
    Public Function CompareDateGTNow(ByVal strMyDate As String) As Boolean
        Dim strY, strM, strD, strRet As String

        ' The year is not padded here, so the comparison relies on gBaseDate having a four-digit
        ' year.
        strY = Year(gBaseDate)
        strM = IIf(Month(gBaseDate) < 10, "0", "") & Month(gBaseDate)
        strD = IIf(DateAndTime.Day(gBaseDate) < 10, "0", "") & DateAndTime.Day(gBaseDate)

        strRet = strY & strM & strD

        If FormatDateForEqual(strMyDate) > strRet Then
            CompareDateGTNow = False
        Else
            CompareDateGTNow = True
        End If
    End Function

    ''' <summary>
    ''' Builds a 14-character yyyyMMddHHmmss stamp with no separators, zero-padding every field but
    ''' the year.
    ''' </summary>
    Public Function ConvertDateToYYYYMMDDHHMMSS(ByVal dMyDate As Date) As String
        Dim strY, strM, strD, strH, strMinute, strSS, strRet As String
        strY = Year(dMyDate).ToString
        strM = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate).ToString
        strD = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate).ToString
        strH = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate).ToString
        strMinute = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate).ToString
        strSS = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate).ToString

        strRet = strY & strM & strD & strH & strMinute & strSS

        ConvertDateToYYYYMMDDHHMMSS = strRet
    End Function

    ''' <summary>
    ''' Builds yyMMdd text; the year part is the third and fourth characters of the year text.
    ''' </summary>
    Public Function ConvertDateToYYMMDD(ByVal dMyDate As Date) As String
        Dim strY, strM, strD, strRet As String
        strY = Year(dMyDate).ToString
        strM = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate).ToString
        strD = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate).ToString

        strY = strY.Substring(2, 2)

        strRet = strY & strM & strD

        ConvertDateToYYMMDD = strRet
    End Function

    ''' <summary>
    ''' Removes every single quote. Because the argument is ByRef, the caller's variable is also
    ''' left trimmed.
    ''' </summary>
    Public Function DeleteQuotes(ByRef strStr As String) As String
        Dim i As Integer
        Dim strCh, strRet As String
        DeleteQuotes = ""

        strRet = ""

        strStr = strStr.Trim
        For i = 1 To strStr.Length
            strCh = strStr.Substring(i - 1, 1)
            If strCh = "'" Then
                strCh = ""
            End If
            strRet = strRet & strCh
        Next

        DeleteQuotes = strRet
    End Function

    ''' <summary>
    ''' Replaces each plus sign with a space rather than removing it, so the length is kept; the
    ''' caller's ByRef variable is trimmed as a side effect.
    ''' </summary>
    Public Function DeletePlus(ByRef strStr As String) As String
        Dim i As Integer
        Dim strCh, strRet As String
        DeletePlus = ""

        strRet = ""

        strStr = strStr.Trim
        For i = 1 To strStr.Length
            strCh = strStr.Substring(i - 1, 1)
            If strCh = "+" Then
                strCh = " "
            End If
            strRet = strRet & strCh
        Next

        DeletePlus = strRet
    End Function


    ''' <summary>
    ''' Removes every hyphen; the argument is ByVal, so the caller's string is untouched.
    ''' </summary>
    Public Function DeleteMinus(ByVal strStr As String) As String
        Dim strRet As String
        DeleteMinus = ""

        strStr = strStr.Replace("-", "")
        strRet = strStr

        DeleteMinus = strRet
    End Function

    ''' <summary>
    ''' Removes only CR+LF pairs, so a lone carriage return or line feed stays in the text.
    ''' </summary>
    Public Function DeleteCRLF(ByRef strStr As String) As String
        Dim strRet As String
        DeleteCRLF = ""

        strRet = strStr.Replace(vbCrLf, "")

        DeleteCRLF = strRet
    End Function

    ''' <summary>
    ''' Turns dd.MM.yyyy into yyyyMMdd so dates compare correctly as strings. Mid is 1-based and
    ''' returns shorter or empty pieces on short input instead of throwing.
    ''' </summary>
    Public Function FormatDateForEqual(ByVal strDate As String) As String
        Dim strM, strY, strD, strOut As String
        strY = Mid(strDate, 7, 4)
        strM = Mid(strDate, 4, 2)
        strD = Mid(strDate, 1, 2)
        strOut = strY & strM & strD
        Return strOut
    End Function

    ''' <summary>
    ''' Turns yyyy-MM-dd text (year at 1, month at 6, day at 9, any separator) into yyyyMMdd, the
    ''' same key FormatDateForEqual makes.
    ''' </summary>
    Public Function FormatDateForEqual_FromSELNEZO(ByVal strDate As String) As String
        Dim strM, strY, strD, strOut As String
        strY = Mid(strDate, 1, 4)
        strM = Mid(strDate, 6, 2)
        strD = Mid(strDate, 9, 2)
        strOut = strY & strM & strD
        Return strOut
    End Function

    ''' <summary>
    ''' Returns the amount itself, or 0 when Convert.IsDBNull reports a database null.
    ''' </summary>
    Public Function FormatSumForEqual(ByVal MySum As Decimal) As Decimal
        If Convert.IsDBNull(MySum) Then
            FormatSumForEqual = 0
        Else
            FormatSumForEqual = MySum
        End If
    End Function

    ''' <summary>
    ''' Normalises text for comparison: Nothing or a database null becomes "", anything else is
    ''' trimmed and upper-cased by the current culture.
    ''' </summary>
    Public Function FormatStringForEqual(ByVal MyString As String) As String
        If IsNothing(MyString) OrElse Convert.IsDBNull(MyString) Then
            FormatStringForEqual = ""
        Else
            FormatStringForEqual = MyString.Trim.ToUpper
        End If
    End Function

    ''' <summary>
    ''' Turns each dot into a slash, e.g. dd.MM.yyyy into dd/MM/yyyy, and leaves the caller's ByRef
    ''' variable trimmed.
    ''' </summary>
    Public Function ChangeSepDate(ByRef strD As String) As String
        Dim i As Integer
        Dim strCh, strRet As String
        ChangeSepDate = ""

        strRet = ""

        strD = Trim(strD)
        For i = 1 To Len(strD)
            strCh = Mid(strD, i, 1)
            If strCh = "." Then
                strCh = "/"
            End If
            strRet = strRet & strCh
        Next

        ChangeSepDate = strRet
    End Function

    ''' <summary>
    ''' Reverse of ChangeSepDate: each slash becomes a dot, and the caller's ByRef variable is
    ''' trimmed too.
    ''' </summary>
    Public Function ChangeSepDateToDot(ByRef strD As String) As String
        Dim i As Integer
        Dim strCh, strRet As String
        ChangeSepDateToDot = ""

        strRet = ""

        strD = strD.Trim
        For i = 1 To strD.Length
            strCh = strD.Substring(i - 1, 1)
            If strCh = "/" Then
                strCh = "."
            End If
            strRet = strRet & strCh
        Next

        ChangeSepDateToDot = strRet
    End Function

    ''' <summary>
    ''' Blocks the calling thread for five seconds by polling Timer (seconds since midnight) in a
    ''' tight loop that keeps the processor busy.
    ''' </summary>
    Public Sub WaitFiveSeconds()
        Dim datTimeStart, datTimeEnd As Double
        datTimeStart = DateAndTime.Timer
        datTimeEnd = datTimeStart + 5
        Do Until DateAndTime.Timer >= datTimeEnd
        Loop
        Dim aa As Double
        aa = DateAndTime.Timer
    End Sub

    ''' <summary>
    ''' Returns dd.MM.yyyy, zero-padding day and month to two digits and the year to four.
    ''' </summary>
    Public Function FormatDateForDDdotMMdotYYYY(ByVal dMyDate As Date) As String
        Dim strY, strM, strD, strOut As String

        strY = Year(dMyDate)
        strY = IIf(strY.Length < 4, strY.PadLeft(4, "0"c), strY)
        strM = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        strD = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        strOut = strD & "." & strM & "." & strY
        FormatDateForDDdotMMdotYYYY = strOut
    End Function

    ''' <summary>
    ''' Returns dd.MM.yyyy HH:mm in 24-hour form; unlike FormatDateForDDdotMMdotYYYY, the year is
    ''' not padded.
    ''' </summary>
    Public Function FormatDateForDDdotMMdotYYYY_HHMM(ByVal dMyDate As Date) As String
        Dim strY, strM, strD, strH, strMinute, strOut As String
        strY = Year(dMyDate)
        strM = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        strD = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        strH = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        strMinute = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        strOut = strD & "." & strM & "." & strY & " " & strH & ":" & strMinute
        FormatDateForDDdotMMdotYYYY_HHMM = strOut
    End Function

    ''' <summary>
    ''' Wraps text into lines of at most intLen characters, breaking at spaces, commas, dots and
    ''' colons; the delimiters are dropped and the words are rejoined with single spaces. Each
    ''' append grows aStr by one and fills the second-to-last slot, so the array always ends with
    ''' one unused element and the line count is UBound(aStr).
    ''' </summary>
    Public Sub SplitText(ByVal strS As String, ByVal intLen As Integer, ByRef aStr() As String)
        Dim delimiters As Char() = " ,.:".ToCharArray()
        Dim aTemp() As String = Nothing
        Dim i As Integer = 0

        Dim buf As String = ""
        Dim str As String = ""

        ReDim aStr(0)


        ' Text that already fits comes back as a single trimmed line, so its punctuation is kept.
        If Len(strS.Trim) <= intLen Then
            ReDim Preserve aStr(UBound(aStr, 1) + 1)
            aStr(UBound(aStr, 1) - 1) = strS.Trim
            Exit Sub
        End If

        aTemp = strS.Split(delimiters)
        ReDim aStr(0)

        str = ""
        For i = 0 To UBound(aTemp)
            buf = aTemp(i)
            ' The +1 counts the joining space. For "ab cd ef" with intLen 5: "ab" (3), then "ab
            ' cd" (5), then "ef" would need 8, so "ab cd" is stored and "ef" starts the next line,
            ' giving {"ab cd", "ef", Nothing}.
            If Len(str) + Len(buf) + 1 <= intLen Then
                str = str & " " & buf
                str = str.Trim
            Else
                ReDim Preserve aStr(UBound(aStr, 1) + 1)
                aStr(UBound(aStr, 1) - 1) = str
                ' A word longer than intLen is not cut; it becomes a line on its own.
                str = buf
            End If
        Next

        ' Flushes the last line still being built after the loop.
        ReDim Preserve aStr(UBound(aStr, 1) + 1)
        aStr(UBound(aStr, 1) - 1) = str

    End Sub

    ''' <summary>
    ''' Same wrapping as SplitText, but it breaks only at spaces, so commas, dots and colons stay
    ''' inside the words.
    ''' </summary>
    Public Sub SplitText2(ByVal strS As String, ByVal intLen As Integer, ByRef aStr() As String)
        Dim delimiters As Char() = " ".ToCharArray()
        Dim aTemp() As String = Nothing
        Dim i As Integer = 0

        Dim buf As String = ""
        Dim str As String = ""

        ReDim aStr(0)

        If Len(strS.Trim) <= intLen Then
            ReDim Preserve aStr(UBound(aStr, 1) + 1)
            aStr(UBound(aStr, 1) - 1) = strS.Trim
            Exit Sub
        End If

        aTemp = strS.Split(delimiters)
        ReDim aStr(0)

        str = ""
        For i = 0 To UBound(aTemp)
            buf = aTemp(i)
            If Len(str) + Len(buf) + 1 <= intLen Then
                str = str & " " & buf
                str = str.Trim
            Else
                ReDim Preserve aStr(UBound(aStr, 1) + 1)
                aStr(UBound(aStr, 1) - 1) = str
                str = buf
            End If
        Next

        ReDim Preserve aStr(UBound(aStr, 1) + 1)
        aStr(UBound(aStr, 1) - 1) = str

    End Sub

    ''' <summary>
    ''' Adds up the sizes in bytes of the files directly in the directory; GetFiles without options
    ''' skips subdirectories, and a missing directory throws.
    ''' </summary>
    Public Function DefFilesSizeInDir(ByVal strDirPath As String) As Long
        Dim strDir As String
        Dim strFileSizeOut As Long
        strDir = strDirPath
        Dim objDI As New System.IO.DirectoryInfo(strDir)
        Dim objFI As System.IO.FileInfo
        Dim filessize As Long = 0
        strFileSizeOut = 0
        For Each objFI In objDI.GetFiles
            filessize = filessize + objFI.Length
        Next
        strFileSizeOut = filessize
        DefFilesSizeInDir = strFileSizeOut
    End Function

    ''' <summary>
    ''' Returns the index of the first element equal to intFindValue, or -1 when the loop finds
    ''' none.
    ''' </summary>
    Public Function FindInArray(ByVal MyArray() As Integer, ByVal intFindValue As Integer) As Integer
        Dim i As Integer
        FindInArray = -1
        For i = 0 To UBound(MyArray) - 1
            If MyArray(i) = intFindValue Then
                FindInArray = i
                Exit For
            End If
        Next
    End Function

End Module
