' Shared helpers that turn user-entered text and Date values into fixed-layout strings, escaped
' SQL or EDIFACT text, validation results and SqlCommand parameters. The date and time formatters
' zero-pad each component and join them. The checkers read day, month, year, hour, minute and
' second from fixed character positions, and any exception from malformed text becomes False. The
' MakeParameter*_FromString functions share one pattern: blank or Nothing input becomes a DBNull
' parameter unless the caller demands a value, and converted input is appended to the given
' command's Parameters. They report problems as integer codes instead of exceptions and add no
' parameter on any non-zero code, so callers must check the code before running the command.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports System.IO
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine

Partial Module Common

    ' Contains general purpose methods which are used often in code


    Public Function FormatDateForYYYYMMDDHHMMSS(dMyDate As Date) As String

        ' Each time component is left-padded to two digits, so 9:05:07 gives "090507" as the last
        ' six characters. A year below 1000 is padded to four digits, which keeps the result
        ' exactly 14 characters.
        Dim sd, sm, sy, sh, smin, sc As String

        sy = CStr(dMyDate.Year)
        sy = IIf(sy.Length < 4, sy.PadLeft(4, "0"c), sy)
        sm = IIf(dMyDate.Month < 10, "0", "") & CStr(dMyDate.Month)
        sd = IIf(dMyDate.Day < 10, "0", "") & CStr(dMyDate.Day)
        sh = IIf(dMyDate.Hour < 10, "0", "") & CStr(dMyDate.Hour)
        smin = IIf(dMyDate.Minute < 10, "0", "") & CStr(dMyDate.Minute)
        sc = IIf(dMyDate.Second < 10, "0", "") & CStr(dMyDate.Second)

        FormatDateForYYYYMMDDHHMMSS = sy & sm & sd & sh & smin & sc

    End Function

    ''' <summary>
    ''' Uses the same two-digit padding as the 14-character form, with no separator: 9:05:07 gives
    ''' "090507".
    ''' </summary>
    Public Function FormatDateForHHMMSS(dMyDate As Date) As String

        Dim sh, smin, sc As String

        sh = IIf(dMyDate.Hour < 10, "0", "") & CStr(dMyDate.Hour)
        smin = IIf(dMyDate.Minute < 10, "0", "") & CStr(dMyDate.Minute)
        sc = IIf(dMyDate.Second < 10, "0", "") & CStr(dMyDate.Second)

        FormatDateForHHMMSS = sh & smin & sc

    End Function

    ''' <summary>
    ''' Underscores separate the padded parts, so 9:05:07 gives "09_05_07".
    ''' </summary>
    Public Function FormatDateForHH_MM_SS(dMyDate As Date) As String

        Dim sh, smin, sc As String

        sh = IIf(dMyDate.Hour < 10, "0", "") & CStr(dMyDate.Hour)
        smin = IIf(dMyDate.Minute < 10, "0", "") & CStr(dMyDate.Minute)
        sc = IIf(dMyDate.Second < 10, "0", "") & CStr(dMyDate.Second)

        FormatDateForHH_MM_SS = sh & "_" & smin & "_" & sc

    End Function

    ''' <summary>
    ''' Hour and minute only, padded and joined: 14:03 gives "1403".
    ''' </summary>
    Public Function FormatDateForHHMM(dMyDate As Date) As String

        Dim sh, smin As String

        sh = IIf(dMyDate.Hour < 10, "0", "") & CStr(dMyDate.Hour)
        smin = IIf(dMyDate.Minute < 10, "0", "") & CStr(dMyDate.Minute)

        FormatDateForHHMM = sh & smin

    End Function

    ''' <summary>
    ''' Same as FormatDateForHHMM with an underscore between the parts: 14:03 gives "14_03".
    ''' </summary>
    Public Function FormatDateForHH_MM(dMyDate As Date) As String

        Dim sh, smin As String

        sh = IIf(dMyDate.Hour < 10, "0", "") & CStr(dMyDate.Hour)
        smin = IIf(dMyDate.Minute < 10, "0", "") & CStr(dMyDate.Minute)

        FormatDateForHH_MM = sh & "_" & smin

    End Function

    ''' <summary>
    ''' DBNull yields the fixed literal "#2099-01-01#". Any other value is parsed with DateValue
    ''' from its string form, so how ambiguous text is read depends on the current culture.
    ''' </summary>
    Public Function FormatDateForDBF(ByVal oDate As Object) As String

        If Convert.IsDBNull(oDate) Then
            FormatDateForDBF = "#2099-01-01#"
            Exit Function
        End If


        Dim sDay, sMonth, sYear As String
        Dim sDate As String
        ' In "dd.MM.yyyy" the dot is a literal, so day, month and year always sit at offsets 0, 3
        ' and 6 and can be cut out by position. They are then reassembled as the hash-delimited
        ' literal "#yyyy-MM-dd#".
        sDate = Format(DateValue(CStr(oDate)), "dd.MM.yyyy")

        sYear = sDate.Trim.Substring(6, 4)
        sMonth = sDate.Trim.Substring(3, 2)
        sDay = sDate.Trim.Substring(0, 2)
        FormatDateForDBF = "#" & sYear & "-" & sMonth & "-" & sDay & "#"

    End Function

    ''' <summary>
    ''' Each apostrophe is doubled so the text can sit inside a single-quoted SQL literal: it's
    ''' becomes it''s. The ByRef argument is read but never changed, and an empty string gives "".
    ''' </summary>
    Public Function FormatApostropheForSQL(ByRef strStr As String) As String

        FormatApostropheForSQL = ""

        Dim i As Integer
        Dim strOutStr As String = ""

        Dim strStr1 As String
        For i = 1 To strStr.Length
            strStr1 = strStr.Substring(i - 1, 1)
            If strStr1 = "'" Then
                strStr1 = "''"
            End If
            strOutStr = strOutStr & strStr1
        Next

        FormatApostropheForSQL = strOutStr

    End Function

    ''' <summary>
    ''' Apostrophes become spaces instead of being escaped, so the length of the text is kept.
    ''' </summary>
    Public Function ChangeApostrophe(strStr As String) As String

        ChangeApostrophe = strStr.Replace("'", " ")

    End Function

    ''' <summary>
    ''' The parameter is ByRef, so the caller's variable is trimmed in place. Each double quote in
    ''' the trimmed text then becomes an apostrophe, which means the output can contain apostrophes.
    ''' </summary>
    Public Function ChangeQuotes(ByRef strStr As String) As String

        ChangeQuotes = ""
        Dim i As Integer
        Dim strOutStr As String = ""

        Dim strStr1 As String
        strStr = strStr.Trim
        For i = 1 To strStr.Length
            strStr1 = strStr.Substring(i - 1, 1)
            If strStr1 = """" Then
                strStr1 = "'"
            End If
            strOutStr = strOutStr & strStr1
        Next

        ChangeQuotes = strOutStr

    End Function

    ''' <summary>
    ''' The input is trimmed and padded to two digits, so "1" and "01" both give "январь". The
    ''' result is the lowercase Russian month name, and anything else, such as "13" or "1a", leaves
    ''' the empty default.
    ''' </summary>
    Public Function FormatMonthForText(strNumMonth As String) As String

        FormatMonthForText = ""

        strNumMonth = strNumMonth.Trim.PadLeft(2, "0"c)

        Select Case strNumMonth
            Case "01"
                FormatMonthForText = "январь"
            Case "02"
                FormatMonthForText = "февраль"
            Case "03"
                FormatMonthForText = "март"
            Case "04"
                FormatMonthForText = "апрель"
            Case "05"
                FormatMonthForText = "май"
            Case "06"
                FormatMonthForText = "июнь"
            Case "07"
                FormatMonthForText = "июль"
            Case "08"
                FormatMonthForText = "август"
            Case "09"
                FormatMonthForText = "сентябрь"
            Case "10"
                FormatMonthForText = "октябрь"
            Case "11"
                FormatMonthForText = "ноябрь"
            Case "12"
                FormatMonthForText = "декабрь"
            Case Else

        End Select

    End Function

    ''' <summary>
    ''' aDeclensions is read only at indexes 0, 1 and 2, so it needs at least three entries.
    ''' </summary>
    Public Function GetCorrectDeclension(ByRef intNumber As Integer, ByRef aDeclensions As String()) As String

        GetCorrectDeclension = ""

        Dim remaind As Integer

        ' Numbers whose last two digits are 5 to 20 always take the third form. Otherwise the last digit decides: 21
        ' gives the first form, 3 gives the second, 25 gives the third. Negative numbers match no
        ' branch and return "".
        If intNumber Mod 100 >= 5 And intNumber Mod 100 <= 20 Then
            Return aDeclensions.GetValue(2)
        End If

        ' Only the last digit matters here because the 5–20 tail of the last two digits has
        ' already returned. For example, 112 ends in 12 and took the third form above, while 102
        ' reaches this point with remainder 2 and gets the second form.
        remaind = intNumber Mod 10

        If remaind = 1 Then
            Return aDeclensions.GetValue(0)
        End If
        If remaind >= 2 And remaind <= 4 Then
            Return aDeclensions.GetValue(1)
        End If
        If remaind >= 5 And remaind <= 9 Then
            Return aDeclensions.GetValue(2)
        End If
        If remaind = 0 Then
            Return aDeclensions.GetValue(2)
        End If

    End Function

    ''' <summary>
    ''' Every ".", "," and "-" becomes strDecimalSymbol, so "1.5" and "1,5" give the same text. A
    ''' minus sign is replaced too, so "-1.5" contains that symbol twice. Mid is 1-based, which is
    ''' why the loop runs from 1 to Length.
    ''' </summary>
    Public Function ChangeDecimalSymbol(strSum As String) As String

        Dim s1 As String
        Dim i As Integer

        Dim s As String = ""

        strSum = strSum.Trim

        ' Whitespace-only input returns "" before the loop.
        If strSum.Trim.Length = 0 Then
            ChangeDecimalSymbol = ""
            Exit Function
        End If

        For i = 1 To strSum.Length
            s1 = Mid(strSum, i, 1)
            If s1 = "." Or s1 = "," Or s1 = "-" Then
                s1 = strDecimalSymbol
            End If
            s = s & s1
        Next

        ChangeDecimalSymbol = s

    End Function

    Public Function CheckDatDDMMYYYY(pStr As String) As Boolean

        CheckDatDDMMYYYY = False

        ' Empty or whitespace-only text counts as a valid date.
        If pStr.Trim.Length = 0 Then
            CheckDatDDMMYYYY = True
            Exit Function
        End If

        Try
            ' DateSerial normalises overflow, so day 31 with month 02 rolls into the next month.
            ' Only the comparison of the typed day with dChecked.Day below rejects such input.
            ' Non-numeric parts, or text shorter than ten characters, throw and land in the empty
            ' Catch, which leaves False.
            Dim dChecked As Date = DateSerial(Convert.ToInt32(pStr.Substring(6, 4)), _
            Convert.ToInt32(pStr.Substring(3, 2)), _
            Convert.ToInt32(pStr.Substring(0, 2)))

            ' The month must be 1–12, and the day must be positive and survive DateSerial
            ' unchanged. The trimmed text may be at most ten characters, so anything after the
            ' year fails.
            If (Convert.ToInt16(pStr.Substring(3, 2)) > 12 Or _
            Convert.ToInt16(pStr.Substring(3, 2)) <= 0) Or _
            (Convert.ToInt16(pStr.Substring(0, 2)) <> dChecked.Day Or _
            Convert.ToInt16(pStr.Substring(0, 2)) <= 0) Or _
            pStr.Trim.Length > 10 Then
                Exit Function
            End If

            CheckDatDDMMYYYY = True

        Catch ex As Exception

        End Try

    End Function

    Public Function CheckTimeHHMMSS(pStr As String) As Boolean

        CheckTimeHHMMSS = False

        ' Empty or whitespace-only text counts as a valid time.
        If pStr.Trim.Length = 0 Then
            CheckTimeHHMMSS = True
            Exit Function
        End If

        Try
            ' The TimeSerial result is not kept. Its conversions throw on non-numeric or too-short
            ' text such as "9:5", and the Catch turns that into False.
            TimeSerial(Convert.ToInt32(pStr.Substring(0, 2)), _
            Convert.ToInt32(pStr.Substring(3, 2)), _
            Convert.ToInt32(pStr.Substring(6, 2)))

            ' Hours must be 0–23, minutes and seconds 0–59, and the trimmed text at most eight
            ' characters: "23:59:59" passes and "24:00:00" fails.
            If (Convert.ToInt16(pStr.Substring(0, 2)) > 23 Or _
            Convert.ToInt16(pStr.Substring(0, 2)) < 0) Or _
            (Convert.ToInt16(pStr.Substring(3, 2)) > 59 Or _
            Convert.ToInt16(pStr.Substring(3, 2)) < 0) Or _
            (Convert.ToInt16(pStr.Substring(6, 2)) > 59 Or _
            Convert.ToInt16(pStr.Substring(6, 2)) < 0) Or _
            pStr.Trim.Length > 8 Then
                Exit Function
            End If

            CheckTimeHHMMSS = True

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Each comma, slash, backslash and hyphen becomes a dot. The text is not trimmed.
    ''' </summary>
    Public Function SetDotForDate(sDate As String) As String

        sDate = sDate.Replace(",", ".")
        sDate = sDate.Replace("/", ".")
        sDate = sDate.Replace("\", ".")
        sDate = sDate.Replace("-", ".")

        SetDotForDate = sDate

    End Function

    ''' <summary>
    ''' After trimming, each dot, comma, slash, backslash or hyphen becomes a colon, so "12.30"
    ''' gives "12:30".
    ''' </summary>
    Public Function SetColonForDate(sTime As String) As String

        SetColonForDate = ""
        Dim s As String = ""
        Dim i As Integer

        sTime = sTime.Trim
        For i = 1 To sTime.Length
            If Mid(sTime, i, 1) = "." Or Mid(sTime, i, 1) = "," _
                Or Mid(sTime, i, 1) = "/" Or Mid(sTime, i, 1) = "\" _
                Or Mid(sTime, i, 1) = "-" Then
                s = s & ":"
            Else
                s = s & Mid(sTime, i, 1)
            End If
        Next

        SetColonForDate = s

    End Function

    ''' <summary>
    ''' Only controls whose exact type is Label or CheckBox are touched, because GetType Is skips
    ''' derived types, and only if their background is exactly Silver. LabelsBold selects bold or
    ''' regular weight.
    ''' </summary>
    Public Sub SetLabelsBold(ByRef contr As Control)

        If contr.GetType Is GetType(Label) Then
            If CType(contr, Label).BackColor.ToArgb =
                    System.Drawing.Color.Silver.ToArgb Then
                If (LabelsBold = False) Then
                    If CType(contr, Label).Font.Bold Then
                        ' A new Font is built only when the current weight differs. The given
                        ' style replaces the whole style, so italic or underline is dropped.
                        CType(contr, Label).Font =
                            New System.Drawing.Font(
                             CType(contr, Label).Font, FontStyle.Regular)
                    End If
                Else
                    If CType(contr, Label).Font.Bold = False Then
                        CType(contr, Label).Font =
                            New System.Drawing.Font(
                             CType(contr, Label).Font, FontStyle.Bold)
                    End If
                End If
            End If
        End If

        If contr.GetType Is GetType(CheckBox) Then
            If CType(contr, CheckBox).BackColor.ToArgb =
                    System.Drawing.Color.Silver.ToArgb Then
                If (LabelsBold = False) Then
                    If CType(contr, CheckBox).Font.Bold Then
                        CType(contr, CheckBox).Font =
                            New System.Drawing.Font(
                             CType(contr, CheckBox).Font, FontStyle.Regular)
                    End If
                Else
                    If CType(contr, CheckBox).Font.Bold = False Then
                        CType(contr, CheckBox).Font =
                            New System.Drawing.Font(
                             CType(contr, CheckBox).Font, FontStyle.Bold)
                    End If
                End If
            End If
        End If

        ' The recursion reaches every child, so calling this on a form updates controls in all
        ' nested containers.
        For iCnt As Integer = 0 To contr.Controls.Count - 1
            SetLabelsBold(contr.Controls(iCnt))
        Next

    End Sub

    ''' <summary>
    ''' Any failure to open the file for reading reports True, including a missing file or denied
    ''' access, not only a lock. On success the reader is closed at once and the result stays False.
    ''' </summary>
    Public Function FileLocked(strFileName As String) As Boolean

        FileLocked = False
        Dim fs As StreamReader
        Try
            ' Open the stream.
            fs = New StreamReader(strFileName)

        Catch ex As Exception
            FileLocked = True
            Exit Function
        End Try

        fs.Close()

    End Function

    Public Function Convert_YYYY_MM_DD_To_Date(strDate As String) As Date

        ' Year, month and day are read at offsets 0, 5 and 8, so any separator characters work.
        ' Short or non-numeric text throws to the caller, and DateSerial rolls an out-of-range
        ' month or day forward instead of failing.
        Convert_YYYY_MM_DD_To_Date = DateSerial(Convert.ToInt32(strDate.Substring(0, 4)), _
                        Convert.ToInt32(strDate.Substring(5, 2)), _
                        Convert.ToInt32(strDate.Substring(8, 2)))

    End Function

    ' This function converts type string to a type recognized
    ' by database and then to a parameter value
    Public Function MakeSqlCommandParameter(ByVal sParameter As String, _
        ByVal sType As String) As Object

        Dim sParamValue As Object

        ' Blank text becomes DBNull whatever type is asked for.
        If sParameter.Trim.Length = 0 Then
            MakeSqlCommandParameter = Convert.DBNull.Value
            Exit Function
        End If

        ' The type name is compared case-insensitively. An unrecognised name also yields DBNull,
        ' so NULL is sent instead of an error.
        Select Case sType.ToUpper

            ' datetime
            Case "Date".ToUpper
                sParamValue = Convert_DDdotMMdotYYYY_To_Date(sParameter.Trim)
                ' Money
            Case "Sum".ToUpper
                sParamValue = FormatSumForSQL(sParameter.Trim)
                ' String
            Case "String".ToUpper
                sParamValue = sParameter.Trim
            Case Else
                sParamValue = Convert.DBNull.Value

        End Select

        Return sParamValue

    End Function

    ''' <summary>
    ''' Escapes the EDIFACT service characters with the release character "?". Question marks are
    ''' doubled first so that the "?" added before "+", ":" and "'" is not doubled again: "a+b?"
    ''' gives "a?+b??".
    ''' </summary>
    Public Function MaskEdifact(ByVal str As String) As String

        Dim tstr As String = str
        tstr = tstr.Replace("?", "??")
        tstr = tstr.Replace("+", "?+")
        tstr = tstr.Replace(":", "?:")
        tstr = tstr.Replace("'", "?'")
        Return tstr

    End Function

    Public Function MakeParameterDateTime_FromString(ByRef cmd As SqlCommand,
               ByVal strParameterName As String, ByVal Column As String,
                ByVal blnNeedCheckEmpty As Boolean,
                ByVal blnNeedCheckCompareDateGTNow As Boolean) As Integer
        ' returns:
        ' 0 - success, no errors
        ' 1 - parameter was required, but was not defined
        ' 2 - date+time was less than Now()

        MakeParameterDateTime_FromString = 0

        ' The function also returns 3 when the text does not become a date that CheckDateTime
        ' accepts.
        If IsNothing(Column) Then

            If blnNeedCheckEmpty = True Then
                MakeParameterDateTime_FromString = 1
            Else
                cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
            End If

        Else
            If Column.ToString.Trim.Length > 0 Then

                ' The separator-only texts ".  ." and "/  /" are treated like blank text.
                If Column.ToString.Trim = ".  ." Or Column.ToString.Trim = "/  /" Then
                    If blnNeedCheckEmpty = True Then
                        MakeParameterDateTime_FromString = 1
                    Else
                        cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
                    End If
                Else

                    ' ConvertDate gives DateTime.MinValue for unreadable text, and year 1 fails
                    ' CheckDateTime, so bad input ends as code 3 instead of an exception. The text
                    ' is converted again for each later use.
                    If Not (CheckDateTime(ConvertDate(Column))) Then
                        MakeParameterDateTime_FromString = 3
                    Else

                        If blnNeedCheckCompareDateGTNow Then
                            If Not (CompareDateGTNow(FormatDateForDDdotMMdotYYYY(ConvertDate(Column)))) Then
                                MakeParameterDateTime_FromString = 2
                            Else
                                cmd.Parameters.Add(New SqlParameter(strParameterName, ConvertDate(Column)))
                            End If
                        Else
                            cmd.Parameters.Add(New SqlParameter(strParameterName, ConvertDate(Column)))
                        End If
                    End If
                End If
            Else
                If blnNeedCheckEmpty = True Then
                    MakeParameterDateTime_FromString = 1
                Else
                    cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' The bounds "17530101" and "99991231" are the SQL Server datetime range. They are compared as
    ''' text against the string built by FormatDateForEqual.
    ''' </summary>
    Public Function CheckDateTime(dMyDate As Date) As Boolean

        Dim strDate As String
        strDate = FormatDateForDDdotMMdotYYYY(dMyDate)
        strDate = FormatDateForEqual(strDate)

        If strDate < "17530101" Or strDate > "99991231" Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Function ConvertDate(StrDate As String) As Date

        Try
            ' Day, month and year are read at offsets 0, 3 and 6 of dd.MM.yyyy text. Any
            ' conversion error, including text shorter than ten characters, returns
            ' DateTime.MinValue instead of throwing. Day 31 with month 02 rolls forward rather
            ' than failing.
            ConvertDate = DateSerial(Convert.ToInt16(StrDate.Substring(6, 4)), _
                            Convert.ToInt16(StrDate.Substring(3, 2)), _
                            Convert.ToInt16(StrDate.Substring(0, 2)))

        Catch ex As Exception
            Return DateTime.MinValue
        End Try

    End Function

    ' Tries to form a decimal parameter from a string
    ' Returns:
    ' 1 if parameters are required, but aren't defined,
    ' 0 on success
    Public Function MakeParameterDecimal_FromString(ByRef cmd As SqlCommand,
               ByVal strParameterName As String, ByVal Column As String,
                ByVal blnNeedCheckEmpty As Boolean) As Integer

        MakeParameterDecimal_FromString = 0

        If IsNothing(Column) Then

            If blnNeedCheckEmpty = True Then
                MakeParameterDecimal_FromString = 1
            Else
                cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
            End If

        Else
            ' Only the blank test trims; non-blank text is passed to FormatSumForSQL untrimmed.
            If Column.Trim.Length > 0 Then
                cmd.Parameters.Add(New SqlParameter(strParameterName, FormatSumForSQL(Column)))
            Else
                If blnNeedCheckEmpty = True Then
                    MakeParameterDecimal_FromString = 1
                Else
                    cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Nothing falls into the NULL branch because CStr(Nothing) gives Nothing, which
    ''' IsNullOrWhiteSpace accepts. OrElse keeps CStr from ever receiving DBNull, which it cannot
    ''' convert.
    ''' </summary>
    Public Function MakeParameterInteger_FromString(ByRef cmd As SqlCommand,
                                                    ByVal strParameterName As String,
                                                    ByVal Column As Object,
                                                    ByVal blnNeedCheckEmpty As Boolean,
                                                    ByVal blnNeedCheckRange As Boolean,
                                                    Optional ByVal intRangeMinValue As Integer = Int32.MinValue,
                                                    Optional ByVal intRangeMaxValue As Integer = Int32.MaxValue) As Integer
        ' Input:
        '   cmd                 - SQL command object
        '   strParameterName    - name of SQL parameter
        '   Column              - string value which should be checked and converted into integer parameter
        '   blnNeedCheckEmpty   - should we check if Column is empty string
        '   blnNeedCheckRange   - should we check if Column is in range of values
        '   intRangeMinValue    - minimal value of parameter, optional
        '   intRangeMaxValue    - maximum value of parameter, optional
        ' Returns:
        '   0 - success
        '   1 - Column is NULL and this is forbidden (blnNeedCheckEmpty=True)
        '   2 - Column is not convertible to integer
        '   3 - Column doesn't belong to range 

        If Convert.IsDBNull(Column) OrElse (String.IsNullOrWhiteSpace(CStr(Column))) Then
            ' Column is NULL
            If blnNeedCheckEmpty = True Then
                ' Forbid NULL
                MakeParameterInteger_FromString = 1
                Exit Function
            Else
                ' Allow NULL
                cmd.Parameters.AddWithValue(strParameterName, Convert.DBNull.Value)
            End If
        Else
            ' Column is not NULL
            Dim lVal As Integer
            ' Integer.TryParse accepts surrounding spaces and a sign but rejects decimals and
            ' values beyond Int32, so "12.5" and "3000000000" both return 2.
            If Integer.TryParse(CStr(Column), lVal) = True Then
                If blnNeedCheckRange Then
                    ' Both bounds are inclusive, and with the default optional bounds this check
                    ' cannot fail. AddWithValue with an Integer value infers an int parameter.
                    If lVal >= intRangeMinValue And lVal <= intRangeMaxValue Then
                        cmd.Parameters.AddWithValue(strParameterName, lVal)
                    Else
                        MakeParameterInteger_FromString = 3
                        Exit Function
                    End If
                Else
                    cmd.Parameters.AddWithValue(strParameterName, lVal)
                End If
            Else
                MakeParameterInteger_FromString = 2
                Exit Function
            End If

        End If

        MakeParameterInteger_FromString = 0

    End Function

    ''' <summary>
    ''' Returns 0 when a parameter was added or DBNull was allowed, 1 when a value is required but
    ''' the text is Nothing or blank, and 2 when the number-only check rejects the text.
    ''' </summary>
    Public Function MakeParameterString_FromString(ByRef cmd As SqlCommand,
                             ByVal strParameterName As String, ByVal Column As String,
                             ByVal blnNeedCheckEmpty As Boolean,
                             ByVal blnNeedCheckNumberOnly As Boolean,
                             ByVal intMaxLength As Integer) As Integer

        MakeParameterString_FromString = 0

        If IsNothing(Column) Then

            If blnNeedCheckEmpty = True Then
                MakeParameterString_FromString = 1
            Else
                cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
            End If

        Else
            If Column.ToString.Trim.Length > 0 Then

                ' A zero intMaxLength means no length limit, and only then is
                ' blnNeedCheckNumberOnly honoured.
                If intMaxLength = 0 Then
                    If blnNeedCheckNumberOnly Then
                        If CheckNumberOnly(Column.ToString.Trim) Then
                            cmd.Parameters.Add(New SqlParameter(strParameterName, Column.ToString.Trim))
                        Else
                            MakeParameterString_FromString = 2
                        End If
                    Else
                        cmd.Parameters.Add(New SqlParameter(strParameterName, Column.ToString.Trim))
                    End If
                Else
                    ' A positive limit ignores the number-only flag and truncates the trimmed text
                    ' instead: with limit 4, " abcdef " becomes "abcd".
                    If Column.ToString.Trim.Length > intMaxLength Then
                        cmd.Parameters.Add(New SqlParameter(strParameterName, Column.ToString.Trim.Substring(0, intMaxLength)))
                    Else
                        cmd.Parameters.Add(New SqlParameter(strParameterName, Column.ToString.Trim))
                    End If
                End If

            Else
                If blnNeedCheckEmpty = True Then
                    MakeParameterString_FromString = 1
                Else
                    cmd.Parameters.Add(New SqlParameter(strParameterName, Convert.DBNull.Value))
                End If
            End If
        End If

    End Function

End Module
