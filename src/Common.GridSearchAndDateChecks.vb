Imports BCCAS.Data
Imports BCCAS

Partial Module Common
#Region "***** Обработка таблиц, найденных в списочных формах *****"

#Region "***** Поиск по всем видимым ячейкам грида *****"
    ''' <summary>
    ''' Поиск строки по всем видимым ячейкам грида
    ''' </summary>
    ''' <param name="pCurrentCellNumber">текущий столбец</param>
    ''' <param name="pFGrid">грид</param>
    ''' <param name="pCNT">полное число строк в гриде</param>
    ''' <param name="strFindText">искомый текст</param>
    ''' <param name="blnFindDirection">направление поиска: False - вверх, True - вниз</param>
    ''' <param name="blnRegistr">учёт регистров: False - без учёта; True - с учётом</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindInColNew(ByVal pCurrentCellNumber As Integer, ByRef pFGrid As System.Windows.Forms.DataGrid, ByVal pCNT As Integer, ByVal strFindText As String, ByVal blnFindDirection As Boolean, ByVal blnRegistr As Boolean) As Boolean
        ' Only the given column is searched, starting one row after (or before) the current row,
        ' so the current row itself is never tested. There is no wrap-around: going down from the
        ' last row, or up from row 0, the loop does not run and False is returned.
        Dim blnStatus As Boolean = False    'результат поиска
        Dim intI As Integer
        Dim strCellText As String       'текст текущей ячейки
        Dim strFindStr As String        'искомая строка
        Dim intStep As Integer = 1      'перемещение курсора вниз
        Dim intFirstInd As Integer      'начальное значение индекса
        Dim intLastInd As Integer       'конечное значение индекса
        Dim ktt As New DataGridCell

        ' pCNT is taken as the row count, so rows past pCNT - 1 are never searched. The upward
        ' branch below replaces this bound with 0.
        intLastInd = pCNT - 1

        ktt = pFGrid.CurrentCell

        If Not blnFindDirection Then
            intStep = -1
            intLastInd = 0
        End If

        ' With Step -1 the For loop counts down to 0, so an upward search checks the rows nearest
        ' the cursor first.
        intFirstInd = pFGrid.CurrentRowIndex + intStep

        For intI = intFirstInd To intLastInd Step intStep
            ' Blank or whitespace-only cells are skipped and never match, not even an empty search
            ' text.
            If pFGrid.Item(intI, pCurrentCellNumber).ToString.Trim.Length <> 0 Then
                ' Date cells are compared as dd.MM.yyyy text. The time of day cannot be searched,
                ' and a date must be typed in that day-first dotted form to match.
                If pFGrid.Item(intI, pCurrentCellNumber).GetType().FullName.ToString.ToUpper = "System.DateTime".ToString.ToUpper Then
                    strCellText = Format(pFGrid.Item(intI, pCurrentCellNumber), "dd.MM.yyyy")
                Else
                    strCellText = pFGrid.Item(intI, pCurrentCellNumber).ToString.Trim
                End If
                strFindStr = strFindText.ToString.Trim
                ' For a case-insensitive search both sides are upper-cased with the current
                ' culture's rules.
                If Not blnRegistr Then
                    strCellText = strCellText.ToString.ToUpper
                    strFindStr = strFindStr.ToString.ToUpper
                End If

                ' InStr returns the 1-based position or 0, and 0 converts to False. An empty
                ' search text makes InStr return 1, so it matches the first non-blank cell.
                If InStr(1, strCellText, strFindStr) Then
                    blnStatus = True
                    ' The old row is unselected before CurrentRowIndex moves, so the previous
                    ' current row does not stay highlighted.
                    pFGrid.UnSelect(pFGrid.CurrentRowIndex)
                    pFGrid.CurrentRowIndex = intI
                    pFGrid.Select(intI)
                    Exit For
                End If
            End If
        Next intI

        Return blnStatus
    End Function
#End Region

#Region "***Функции проверки дат и преобразования дат из одного формата в другой***"
    ''' <summary>
    ''' Преобразование строки даты с разделителями в DateTime
    ''' </summary>
    ''' <param name="strDate">строка с датой: DD.MM.YYYY HH:MM:SS</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Convert_DD_MM_YYYY_HH_MM_SS_To_Date(ByVal strDate As String) As DateTime
        ' Fixed 0-based positions: day 0-1, month 3-4, year 6-9, hour 11-12, minute 14-15, second
        ' 17-18. Separators are not checked, so any single character works between fields. A
        ' string shorter than 19 characters makes Substring throw. Non-numeric parts make ToInt32
        ' throw, and an impossible day or month makes the DateTime constructor throw.
        Dim yy As Integer = Convert.ToInt32(strDate.Substring(6, 4))
        Dim mm As Integer = Convert.ToInt32(strDate.Substring(3, 2))
        Dim dd As Integer = Convert.ToInt32(strDate.Substring(0, 2))
        Dim hh As Integer = Convert.ToInt32(strDate.Substring(11, 2))
        Dim nn As Integer = Convert.ToInt32(strDate.Substring(14, 2))
        Dim ss As Integer = Convert.ToInt32(strDate.Substring(17, 2))
        Dim dt As New DateTime(yy, mm, dd, hh, nn, ss)
        Convert_DD_MM_YYYY_HH_MM_SS_To_Date = dt
    End Function

    ''' <summary>
    ''' Преобразование строковой даты в DateTime
    ''' </summary>
    ''' <param name="strDate">Строковая дата: DD.MM.YYYY</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Convert_DDdotMMdotYYYY_To_Date(ByVal strDate As String) As Date
        ' Unlike the DateTime constructor, DateSerial rolls out-of-range parts over instead of
        ' failing. Day 31 in a 30-day month becomes the 1st of the next month. A short string
        ' still makes Substring throw.
        Dim dt As Date = DateSerial(Convert.ToInt32(strDate.Substring(6, 4)), Convert.ToInt32(strDate.Substring(3, 2)), Convert.ToInt32(strDate.Substring(0, 2)))
        Convert_DDdotMMdotYYYY_To_Date = dt
    End Function

    ''' <summary>
    ''' Преобразование строковой даты в строку
    ''' </summary>
    ''' <param name="strDate">Строковая дата: DD.MM.YYYY</param>
    ''' <returns>Строковая дата: YYYYMMDD</returns>
    ''' <remarks></remarks>
    Public Function Convert_DDdotMMdotYYYY_To_YYYYMMDD(ByVal strDate As String) As String
        ' This only rearranges characters and does not validate them. The eight-character result
        ' compares as text in date order.
        Dim strDate_4 As String = strDate.Substring(6, 4) + strDate.Substring(3, 2) + strDate.Substring(0, 2)
        Convert_DDdotMMdotYYYY_To_YYYYMMDD = strDate_4
    End Function

    ''' <summary>
    ''' Функция вычисляет даты начала данного и начала следующего месяцев
    ''' </summary>
    ''' <param name="strYear">Строковое значение года: YYYY</param>
    ''' <param name="strMonth">Строковое значение месяца: M или MM</param>
    ''' <param name="dBEG">Дата начала данного месяца</param>
    ''' <param name="dEnd">Дата начала следующего месяца</param>
    ''' <remarks></remarks>
    Public Sub Calc_dBEG_dEND_Dates(ByVal strYear As String, ByVal strMonth As String, ByRef dBEG As Date, ByRef dEnd As Date)
        ' Padding to two digits makes the December test below a plain text match on "12", whether
        ' the month came in as "12" or " 12".
        strMonth = strMonth.Trim
        If strMonth.Length = 1 Then
            strMonth = "0" & strMonth
        End If

        ' Month 2 gives dBEG = day 1 of month 2 and dEnd = day 1 of month 3. dEnd is the first day
        ' outside the month, so a range should use d >= dBEG and d < dEnd. A non-numeric year or
        ' month throws from ToInt32.
        dBEG = DateSerial(Convert.ToInt32(strYear), Convert.ToInt32(strMonth), 1)

        ' December needs the year raised so that dEnd lands on 1 January of the next year.
        If strMonth = "12" Then
            dEnd = DateSerial(Convert.ToInt32(strYear) + 1, 1, 1)
        Else
            dEnd = DateSerial(Convert.ToInt32(strYear), Convert.ToInt32(strMonth) + 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Проверка длинной даты: DD.MM.YYYY
    ''' </summary>
    ''' <param name="DateValue">проверяемая дата</param>
    ''' <param name="checkCurDate">проверять превышение текущей даты True-проверка</param>
    ''' <returns> True - если дата в пределах
    '''           False - дата вне пределов, не число, не дата </returns>
    ''' <remarks></remarks>
    Public Function CheckDateFull(ByVal DateValue As String, Optional ByVal checkCurDate As Boolean = True) As Boolean
        ' The order matters. The fixed-position conversion runs only on strings CheckDate
        ' accepted, and the current-date test runs only on dates inside the smalldatetime range.
        Dim blnStatus As Boolean = True

        'проверка корректности даты
        If CheckDate(DateValue) Then
            'проверка даты на попадание в диапазон
            If CheckSmallDateTime(Convert_DDdotMMdotYYYY_To_Date(DateValue)) Then
                ' With checkCurDate = False, CompareDateGTNow is not called at all.
                If checkCurDate Then
                    'проверка даты на наступление в будущем
                    If Not CompareDateGTNow(DateValue) Then
                        blnStatus = False
                    End If
                End If
            Else
                blnStatus = False
            End If
        Else
            blnStatus = False
        End If

        Return blnStatus
    End Function

    ''' <summary>
    ''' Проверка попадания короткой даты в диапазон
    ''' </summary>
    ''' <param name="dMyDate">проверяемая дата</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckSmallDateTime(ByVal dMyDate As Date) As Boolean
        ' The text comparison below follows date order only if strMyDate ends up as eight digits,
        ' year first. Both bounds are inclusive, and the time of day plays no part.
        Dim strMyDate As String = FormatDateForDDdotMMdotYYYY(dMyDate)
        strMyDate = FormatDateForEqual(strMyDate)

        'проверка на sqlSmallDateTime.MinValue = #1/1/1900#
        'проверка на sqlSmallDateTime.MaxValue = #6/6/2079#
        If strMyDate < "19000101" Or strMyDate > "20790606" Then
            CheckSmallDateTime = False
        Else
            CheckSmallDateTime = True
        End If
    End Function

#End Region

#Region "***Удалить из строки символ '?'***"
    ''' <summary>
    ''' Заменяет символ '?' в строке пробелом
    ''' </summary>
    ''' <param name="strStr">входная строка</param>
    ''' <returns>строка без '?'</returns>
    ''' <remarks></remarks>
    Public Function DeleteQuestion(ByRef strStr As String) As String
        ' strStr is ByRef and is trimmed in place, so the caller's variable also loses its leading
        ' and trailing spaces. Replacement happens after trimming, so a '?' at either end leaves a
        ' space there in the result. A Nothing argument throws on Trim.
        DeleteQuestion = ""
        Dim i As Integer
        Dim strSym As String
        Dim strOutStr As String = ""        'выходная строка

        strStr = strStr.Trim

        ' i runs from 1 while Substring is 0-based, hence i - 1.
        For i = 1 To strStr.Length
            strSym = strStr.Substring(i - 1, 1)

            If strSym = "?" Then
                strSym = " "
            End If
            strOutStr = strOutStr & strSym
        Next

        DeleteQuestion = strOutStr
    End Function
#End Region

#Region "***Проверка строки на цифровое значение***"
    ''' <summary>
    ''' Проверяет строку на цифровое значение
    ''' </summary>
    ''' <param name="strStr">проверяемая строка</param>
    ''' <returns>
    ''' True - строка является числом
    ''' False - строка не является числом
    ''' </returns>
    ''' <remarks></remarks>
    Public Function CheckNumberOnly(ByVal strStr As String) As Boolean
        ' Convert.ToInt64 accepts surrounding whitespace and a leading sign, so " -42 " counts as
        ' a number. Decimals, group separators, an empty string and values beyond the Int64 range
        ' return False. A Nothing string converts to 0 and returns True.
        CheckNumberOnly = True
        Try
            Convert.ToInt64(strStr)
        Catch ex As Exception
            CheckNumberOnly = False
        End Try
    End Function
#End Region

#Region "***Преобразование номера таблицы/подтаблицы***"
    ''' <summary>
    ''' Таблицы (ПС и МОД) могут быть с одно- и двузначными номерами, 
    ''' а подтаблицы (МОДК): A0, A1, ..., Z8, Z9
    ''' </summary>
    ''' <param name="intN_PS_MOD">целочисленный номер</param>
    ''' <returns>формат ПС/МОД: две цифры; формат МОДК: буква и цифра</returns>
    ''' <remarks></remarks>
    Public Function ConvertN_PS_MOD_To_Str(ByVal intN_PS_MOD As Integer) As String
        ' Numbers 1-9 become two digits ("07") and 10-99 stay as they are. Numbers 100-359 become
        ' a letter for the tens group plus the units digit, where letter = A + (n - 100) \ 10. For
        ' example, 123 gives "C3" and 359 gives "Z9". Zero, negatives and anything above 359 give
        ' "??".
        Select Case intN_PS_MOD
            Case 1 To 9
                ConvertN_PS_MOD_To_Str = intN_PS_MOD.ToString.Trim.PadLeft(2, "0")
            Case 10 To 99
                ConvertN_PS_MOD_To_Str = intN_PS_MOD.ToString.Trim
            Case 100 To 109
                ' Substring(2, 1) is the units digit, because every value in these cases has
                ' exactly three digits.
                ConvertN_PS_MOD_To_Str = "A" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 110 To 119
                ConvertN_PS_MOD_To_Str = "B" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 120 To 129
                ConvertN_PS_MOD_To_Str = "C" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 130 To 139
                ConvertN_PS_MOD_To_Str = "D" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 140 To 149
                ConvertN_PS_MOD_To_Str = "E" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 150 To 159
                ConvertN_PS_MOD_To_Str = "F" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 160 To 169
                ConvertN_PS_MOD_To_Str = "G" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 170 To 179
                ConvertN_PS_MOD_To_Str = "H" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 180 To 189
                ConvertN_PS_MOD_To_Str = "I" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 190 To 199
                ConvertN_PS_MOD_To_Str = "J" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 200 To 209
                ConvertN_PS_MOD_To_Str = "K" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 210 To 219
                ConvertN_PS_MOD_To_Str = "L" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 220 To 229
                ConvertN_PS_MOD_To_Str = "M" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 230 To 239
                ConvertN_PS_MOD_To_Str = "N" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 240 To 249
                ConvertN_PS_MOD_To_Str = "O" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 250 To 259
                ConvertN_PS_MOD_To_Str = "P" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 260 To 269
                ConvertN_PS_MOD_To_Str = "Q" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 270 To 279
                ConvertN_PS_MOD_To_Str = "R" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 280 To 289
                ConvertN_PS_MOD_To_Str = "S" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 290 To 299
                ConvertN_PS_MOD_To_Str = "T" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 300 To 309
                ConvertN_PS_MOD_To_Str = "U" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 310 To 319
                ConvertN_PS_MOD_To_Str = "V" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 320 To 329
                ConvertN_PS_MOD_To_Str = "W" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 330 To 339
                ConvertN_PS_MOD_To_Str = "X" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 340 To 349
                ConvertN_PS_MOD_To_Str = "Y" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case 350 To 359
                ConvertN_PS_MOD_To_Str = "Z" + intN_PS_MOD.ToString.Trim.Substring(2, 1)
            Case Else
                ConvertN_PS_MOD_To_Str = "??"
        End Select
    End Function
#End Region

#Region "***Выбор текущей строки грида по заданному условию***"
    ''' <summary>
    ''' Выбор текущей строки грида по заданному условию
    ''' </summary>
    ''' <param name="pFrm">Форма-владелец</param>
    ''' <param name="pStateFrm">Состояние формы-владельца</param>
    ''' <param name="pFGrid">Грид</param>
    ''' <param name="pFGridRowCount">Число строк в гриде</param>
    ''' <param name="pFTS">Форматирующий объект грида</param>
    ''' <param name="pFTSColumnsCount">Число колонок в форматирующем объекте</param>
    ''' <param name="pColumnName">Столбец определения строки</param>
    ''' <param name="pID">ID- определяющее значение</param>
    ''' <remarks></remarks>
    Public Sub PositionInGrid(ByVal pFrm As String, _
                              ByVal pStateFrm As Integer, _
                              ByRef pFGrid As System.Windows.Forms.DataGrid, _
                              ByVal pFGridRowCount As Integer, _
                              ByRef pFTS As System.Windows.Forms.DataGridTableStyle, _
                              ByRef pFTSColumnsCount As Integer, _
                              ByVal pColumnName As String, _
                              ByVal pID As Integer)
        Dim intI As Integer
        Dim blnFindStatus As Boolean = False

        Try
            ' Nothing happens unless pStateFrm equals TPSt.Visible or TPSt.Active. Any error is
            ' shown through MsgError and not passed to the caller.
            If pStateFrm = TPSt.Visible Or pStateFrm = TPSt.Active Then
                ' This check comes first because the next line reads the cell at CurrentRowIndex.
                If pFGridRowCount > 0 Then      'Защита от пустой таблицы
                    ' Mono's DataGrid moves CurrentRowIndex through CurrentCell, which throws until the grid has its window (a
                    ' grid on a tab page not shown yet, as the contract cards' payments); .NET moves the list's position without it.
                    If Not pFGrid.IsHandleCreated Then pFGrid.Handle.ToString()
                    ' If the current row already holds pID, the selection is left as it is. CInt
                    ' fails on a DBNull or non-numeric cell, and that failure lands in the Catch
                    ' below.
                    If CInt(pFGrid.Item(pFGrid.CurrentRowIndex, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName.Trim))) = pID Then
                        Exit Sub
                    Else
                        ' pID = 0 sends the grid to the first row without searching.
                        If pID = 0 Then
                            pFGrid.CurrentRowIndex = 0
                        Else
                            ' The loop does not stop at a match and unselects every row, so with
                            ' duplicate IDs the last matching row becomes current.
                            For intI = 0 To pFGridRowCount - 1
                                pFGrid.UnSelect(intI)
                                If CInt(pFGrid.Item(intI, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName.Trim))) = pID Then
                                    pFGrid.CurrentRowIndex = intI
                                    blnFindStatus = True
                                End If
                            Next
                            If blnFindStatus = False Then       'Безопасный на случай удаления записи из таблицы в базе данных (в обход программы)
                                pFGrid.CurrentRowIndex = 0
                            End If
                        End If

                        ' The row that ended up current, whether found or the fallback row 0, is
                        ' highlighted.
                        pFGrid.Select(pFGrid.CurrentRowIndex)
                    End If
                End If
            End If
        Catch Ex As Exception
            MsgError("Ошибка при поиске и смене текущей записи в списочной форме " & pFrm.ToString.Trim & " (refresh.PositionInGrid)." & vbNewLine & Ex.Message.ToString, "Ошибка")
        End Try
    End Sub

    ''' <summary>
    ''' Выбор текущей строки грида по двум заданным условиям
    ''' </summary>
    ''' <param name="pFrm">Форма-владелец</param>
    ''' <param name="pStateFrm">Состояние формы-владельца</param>
    ''' <param name="pFGrid">Грид</param>
    ''' <param name="pFGridRowCount">Число строк в гриде</param>
    ''' <param name="pFTS">Форматирующий объект грида</param>
    ''' <param name="pFTSColumnsCount">Число колонок в форматирующем объекте</param>
    ''' <param name="pColumnName">Столбец определения строки</param>
    ''' <param name="pID">ID- определяющее значение</param>
    ''' <param name="pColumnName2">Столбец определения строки</param>
    ''' <param name="pID2">ID- определяющее значение</param>
    ''' <remarks></remarks>
    Public Sub PositionInGrid2(ByVal pFrm As String, _
                              ByVal pStateFrm As Integer, _
                              ByRef pFGrid As System.Windows.Forms.DataGrid, _
                              ByVal pFGridRowCount As Integer, _
                              ByRef pFTS As System.Windows.Forms.DataGridTableStyle, _
                              ByRef pFTSColumnsCount As Integer, _
                              ByVal pColumnName As String, _
                              ByVal pID As Integer, _
                              ByVal pColumnName2 As String, _
                              ByVal pID2 As Integer)
        Dim intI As Integer
        Dim blnFindStatus As Boolean = False

        Try
            ' The rules are the same as in PositionInGrid, but a row must match both IDs. Here the
            ' column names reach GetColNumberByName without Trim.
            If pStateFrm = TPSt.Visible Or pStateFrm = TPSt.Active Then
                If pFGridRowCount > 0 Then      'Защита от пустой таблицы
                    ' And evaluates both conversions, so a bad cell in the second column raises an
                    ' error even when the first column already differs.
                    If CInt(pFGrid.Item(pFGrid.CurrentRowIndex, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName))) = pID And _
                        CInt(pFGrid.Item(pFGrid.CurrentRowIndex, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName2))) = pID2 Then
                        Exit Sub
                    Else
                        ' If either ID is 0, the grid goes to row 0 without searching.
                        If pID = 0 Or pID2 = 0 Then
                            pFGrid.CurrentRowIndex = 0
                        Else
                            ' As in PositionInGrid, the last row matching both IDs becomes
                            ' current.
                            For intI = 0 To pFGridRowCount - 1
                                pFGrid.UnSelect(intI)
                                If CInt(pFGrid.Item(intI, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName))) = pID And _
                                   CInt(pFGrid.Item(intI, TSGrids.GetColNumberByName(pFTS, pFTSColumnsCount, pColumnName2))) = pID2 Then
                                    pFGrid.CurrentRowIndex = intI
                                    blnFindStatus = True
                                End If
                            Next
                            If blnFindStatus = False Then       'Безопасный на случай удаления записи из таблицы в базе данных (в обход программы)
                                pFGrid.CurrentRowIndex = 0
                            End If
                        End If

                        pFGrid.Select(pFGrid.CurrentRowIndex)
                    End If
                End If
            End If
        Catch Ex As Exception
            MsgError("Ошибка при поиске и смене текущей записи в списочной форме " & pFrm.ToString.Trim & " (refresh.PositionInGrid2)." & vbNewLine & Ex.Message.ToString, "Ошибка")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The year is left-padded to four digits and the month and day to two, so year 987, month 3,
    ''' day 5 becomes "0987_03_05". All formatters below use the same padding.
    ''' </summary>
    Public Function FormatDateForYYYY_MM_DD(ByVal dMyDate As Date) As String
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)

        FormatDateForYYYY_MM_DD = stYear & "_" & stMonth & "_" & stDay
    End Function

    ''' <summary>
    ''' This is the day-first variant with the same padding: the parts above give "05_03_0987".
    ''' </summary>
    Public Function FormatDateForDD_MM_YYYY(ByVal dMyDate As Date) As String
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)

        FormatDateForDD_MM_YYYY = stDay & "_" & stMonth & "_" & stYear
    End Function

    ''' <summary>
    ''' Форматирует дату в вид "ddmmyyyy"
    ''' </summary>
    ''' <param name="dMyDate">преобразуемая дата</param>
    ''' <returns>"ddmmyyyy"</returns>
    ''' <remarks></remarks>
    Public Function FormatDateForDDMMYYYY(ByVal dMyDate As Date) As String
        ' This matches FormatDateForYYYYMMDD(Date) but in day-month-year order with no separators.
        ' The day is padded inline.
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)

        FormatDateForDDMMYYYY = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate) & stMonth & stYear
    End Function

    ''' <summary>
    ''' Форматирует строку даты в вид "yyyymmdd"
    ''' </summary>
    ''' <param name="strDate">входная строка с датой</param>
    ''' <returns>yyyymmdd</returns>
    ''' <remarks></remarks>
    Public Function FormatDateForYYYYMMDD(ByVal strDate As String) As String
        ' This relies on FormatDateForSQL putting the year at characters 3-6, the month at 7-8 and
        ' the day at 9-10, since Mid is 1-based. Mid does not throw on a short string, so a
        ' shorter result comes back instead of an error.
        Dim st_Date As String = FormatDateForSQL(strDate)

        Dim st1985 As String = Mid(st_Date, 3, 4)   'год
        Dim st18 As String = Mid(st_Date, 7, 2)     'месяц
        Dim st06 As String = Mid(st_Date, 9, 2)     'число

        FormatDateForYYYYMMDD = st1985 & st18 & st06
    End Function

    ''' <summary>
    '''     Форматирует строку 10:21:18 в вид "102118"
    ''' </summary>
    ''' <param name="strDate">входная строка в формате hh:mm:ss</param>
    ''' <returns>строка в формате hhmmss</returns>
    ''' <remarks></remarks>
    Public Function FormatDateForHHMMSS(ByVal strDate As String) As String
        ' The positions assume zero-padded hh:mm:ss. An unpadded "9:05:03" gives "9:5:3".
        Dim sthh As String = Mid(strDate, 1, 2)     'чч (часы)
        Dim stmm As String = Mid(strDate, 4, 2)     'мм (минуты)
        Dim stss As String = Mid(strDate, 7, 2)     'сс (секунды)

        FormatDateForHHMMSS = sthh & stmm & stss
    End Function

    ''' <summary>
    ''' This overload takes a Date. A String argument picks the version above, which goes through
    ''' FormatDateForSQL. The parts above give "09870305".
    ''' </summary>
    Public Function FormatDateForYYYYMMDD(ByVal dMyDate As Date) As String
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)

        FormatDateForYYYYMMDD = stYear & stMonth & stDay
    End Function

    ''' <summary>
    ''' Форматирует дату в вид "yyyy_mm_dd_hh_mm_ss"
    ''' </summary>
    ''' <param name="dMyDate">входная дата</param>
    ''' <returns>yyyy_mm_dd_hh_mm_ss</returns>
    ''' <remarks></remarks>
    Public Function FormatDateForYYYY_MM_DD_HH_MM_SS(ByVal dMyDate As Date) As String
        ' The result is always 19 characters, because Date years run from 1 to 9999 and are padded
        ' to four digits.
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        ' Hour returns 0-23, so times are 24-hour with no AM/PM marker.
        Dim sthh As String = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        Dim stmm As String = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        Dim stss As String = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate)

        FormatDateForYYYY_MM_DD_HH_MM_SS = stYear & "_" & stMonth & "_" & stDay & "_" & sthh & "_" & stmm & "_" & stss
    End Function

    '''<summary>
    '''Форматирует дату в вид "yyyymmddhhmm"
    '''</summary>
    '''<param name="dMyDate">входная дата</param>
    '''<returns>yyyymmddhhmm</returns>
    '''<remarks></remarks>
    Public Function FormatDateForYYYYMMDDHHMM(ByVal dMyDate As Date) As String
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        ' Seconds are dropped, leaving 12 digits in total.
        Dim sthh As String = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        Dim stmm As String = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)

        FormatDateForYYYYMMDDHHMM = stYear & stMonth & stDay & sthh & stmm
    End Function

    ''' <summary>
    ''' преобразует дату в формат dd_mm_yyyy_HH_MM_ss
    ''' </summary>
    ''' <param name="dMyDate">входная дата</param>
    ''' <returns> dd_mm_yyyy_HH_MM_ss </returns>
    ''' <remarks></remarks>
    Public Function FormatDateForDD_MM_YYYY_HH_MM_SS(ByVal dMyDate As Date) As String
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        Dim sthh As String = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        Dim stmm As String = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        Dim stss As String = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate)

        FormatDateForDD_MM_YYYY_HH_MM_SS = stDay & "_" & stMonth & "_" & stYear & "_" & sthh & "_" & stmm & "_" & stss
    End Function

    ''' <summary>
    ''' Форматирует дату в вид "ddmmyyyyHHMMss"
    ''' </summary>
    ''' <param name="dMyDate">входная дата</param>
    ''' <returns>ddmmyyyyHHMMss</returns>
    ''' <remarks></remarks>
    Public Function FormatDateForDDMMYYYYHHMMSS(ByVal dMyDate As Date) As String
        ' The result is 14 digits, day first, with no separators.
        Dim stYear As String = Year(dMyDate)
        stYear = IIf(stYear.Length < 4, stYear.PadLeft(4, "0"), stYear)
        Dim stMonth As String = IIf(Month(dMyDate) < 10, "0", "") & Month(dMyDate)
        Dim stDay As String = IIf(DateAndTime.Day(dMyDate) < 10, "0", "") & DateAndTime.Day(dMyDate)
        Dim sthh As String = IIf(Hour(dMyDate) < 10, "0", "") & Hour(dMyDate)
        Dim stmm As String = IIf(Minute(dMyDate) < 10, "0", "") & Minute(dMyDate)
        Dim stss As String = IIf(Second(dMyDate) < 10, "0", "") & Second(dMyDate)

        FormatDateForDDMMYYYYHHMMSS = stDay & stMonth & stYear & sthh & stmm & stss

    End Function

#End Region

End Module
