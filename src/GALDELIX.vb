' Exports the first table of a DataSet to a new Excel workbook through late-bound COM automation,
' and separately checks one record returned by a stored procedure. ExportToExcel calls
' FillNameColumnsExcel to fill the shared aNameColumnsExcel array, then reads it to build the
' column letters of each range address. It switches the thread culture and builds an object array
' of cell values. It then applies a number format per column, writes the array to the sheet in one
' call and saves the file. It empties the caller's DataSet on the early exit and in its inner
' Finally. Check_PS_List2 does not depend on the export code: it runs PS_SELECT_BY_ID and tests
' one returned row.
Imports System.Data.OleDb
Imports ELSANOR.modResident
Imports ELSANOR.modRWPS
Imports BCCAS.PS
Imports BCCAS.Resident

Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Imports ClosedXML.Excel

Partial Module GALDELIX

    ''' <summary>
    ''' Starts with a single element, and an upper bound of 0 is the "not yet filled" mark that
    ''' FillNameColumnsExcel tests. Once filled, element j holds the letter of the worksheet column
    ''' for zero-based table column j, so 0 gives "A" and 26 gives "AA".
    ''' </summary>
    Private aNameColumnsExcel(0) As String
    Public ExcelExt As String

    ''' <summary>
    ''' Writes DS.Tables(0) to the first sheet of a new workbook, with column names as the first row
    ''' when ChkIncludeHader is set. It saves the workbook to PathToFile, then either opens the file
    ''' or shows a success message. Errors raised before the save step are not caught here: they
    ''' reach the caller after the outer Finally restores the culture and quits Excel.
    ''' </summary>
    Public Sub ExportToExcel(ByVal DS As DataSet, ByVal ChkIncludeHader As Boolean, ByVal PathToFile As String, ByVal OpenExcel As Boolean)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strType As String
        Dim ColSize As Integer
        Dim strValue As String
        Dim ind_decimal As Integer
        Dim max_after_decimal As Integer
        Dim after_decimal As Integer
        Dim tr_hour As Boolean = False
        Dim FirstStr As Integer

        ' Counts the worksheet rows needed. For example, 65 536 data rows plus a header need 65
        ' 537 and are refused when VK.ExcelExt is "xls", while the same rows without a header fit
        ' exactly.
        FirstStr = DS.Tables(0).Rows.Count + IIf(ChkIncludeHader, 1, 0)
        If VK.ExcelExt = "xls" AndAlso FirstStr > 65536 Then
            'MS Excel имеет ограчение - не более 65 536 строк
            DS.Reset()
            DS.Clear()
            MsgBox("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & _
                    "MS Excel имеет ограчение - не более 65 536 строк." & vbCrLf & _
                    "Укажите дополнительные условия для уменьшения количества строк," & vbCrLf & _
                    "возвращаемых запросом.", MsgBoxStyle.Information, "Сообщение")
            Exit Sub
        End If

        ' Заполним массив наименования столбцов в ЭКСЕЛЕВСКОМ исчислении
        FillNameColumnsExcel()

        'Задание формата даты, чисел и т.д. будут соответсвовать реальным
        Dim curCult As CultureInfo
        Dim strDateFormatInfo1 As DateTimeFormatInfo
        Dim strNumberFormatInfo1 As NumberFormatInfo

        curCult = Thread.CurrentThread.CurrentCulture
        strDateFormatInfo1 = Thread.CurrentThread.CurrentCulture.DateTimeFormat
        strNumberFormatInfo1 = Thread.CurrentThread.CurrentCulture.NumberFormat
        ' Saves the user's culture, then makes the thread culture en-US while copying the user's
        ' date and number format objects back onto it. The culture name changes for the COM calls,
        ' but string conversions and the date patterns read later still use the user's separators
        ' and patterns. Both Finally blocks put curCult back.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.DateTimeFormat = strDateFormatInfo1
        Thread.CurrentThread.CurrentCulture.NumberFormat = strNumberFormatInfo1
        ' Declared before the Try so that the outer Finally can tell whether Excel was started. It
        ' is set back to Nothing after each Quit, so that no later block calls Quit again.
        Dim Excel As Object = Nothing
        Try
        ' Late-bound: every Excel member used below is resolved only at run time, so a misspelt
        ' member fails only when that line runs.
        Excel = CreateObject("Excel.Application")
        Dim mybook As Object
        Dim MySheet As Object
        mybook = Excel.Workbooks.Add()
        MySheet = mybook.Worksheets(1)

        Dim ArrayToEx(,) As Object
        ' ReDim takes upper bounds, so the array has one more row and one more column than the
        ' data needs. With a header and 10 rows, rows 0 to 11 exist, but the Resize before the
        ' bulk write covers 11 rows, so the spare row and column are never written.
        ReDim ArrayToEx(DS.Tables(0).Rows.Count + IIf(ChkIncludeHader, 1, 0), DS.Tables(0).Columns.Count)
        Dim Row As Integer

        If ChkIncludeHader Then
            For j = 0 To DS.Tables(0).Columns.Count - 1
                ArrayToEx(0, j) = DS.Tables(0).Columns(j).ColumnName
            Next
            ' Row is the offset of the first data row, both in the array and in the worksheet: it
            ' is 1 when the header takes the first row and 0 otherwise.
            Row = 1
        Else
            Row = 0
        End If

        For i = 0 To DS.Tables(0).Rows.Count - 1
            For j = 0 To DS.Tables(0).Columns.Count - 1
                ' Null values are copied unchanged and skip the per-type conversion below.
                If Convert.IsDBNull(DS.Tables(0).Rows(i).Item(j)) Then
                    ArrayToEx(i + Row, j) = DS.Tables(0).Rows(i).Item(j)
                Else
                    strType = DS.Tables(0).Columns(j).DataType.Name
                    If strType = "String" Then
                        ' Strings are trimmed, so leading and trailing spaces never reach the
                        ' sheet.
                        ArrayToEx(i + Row, j) = DS.Tables(0).Rows(i).Item(j).ToString.Trim
                    ElseIf strType = "Decimal" Then
                        ArrayToEx(i + Row, j) = CDec(DS.Tables(0).Rows(i).Item(j))
                    ElseIf strType = "Int32" Then
                        ArrayToEx(i + Row, j) = CInt(DS.Tables(0).Rows(i).Item(j))
                    ElseIf strType = "DateTime" Then
                        ArrayToEx(i + Row, j) = DS.Tables(0).Rows(i).Item(j)
                    Else
                        ArrayToEx(i + Row, j) = DS.Tables(0).Rows(i).Item(j)
                    End If
                End If
            Next
        Next

        Dim MyRange

        For j = 0 To DS.Tables(0).Columns.Count - 1
            strType = DS.Tables(0).Columns(j).DataType.Name
            'Формат в екселе для колонки
            MyRange = MySheet.Range(aNameColumnsExcel(j) & CStr((1 + Row)), aNameColumnsExcel(j) & CStr(DS.Tables(0).Rows.Count + Row))
            If strType = "String" Then
                ' Text format is set before the values are written, so Excel stores strings such
                ' as "007" as text and does not turn them into numbers.
                MyRange.NumberFormat = "@"
                MyRange.HorizontalAlignment = 2
                'для чисел узнаем максимальную длину числа за запятой
            ElseIf strType = "Decimal" Then
                MyRange.HorizontalAlignment = 4
                after_decimal = 0
                max_after_decimal = 0

                For i = 0 To DS.Tables(0).Rows.Count - 1
                    If Not Convert.IsDBNull(DS.Tables(0).Rows(i).Item(j)) Then
                        ' The conversion uses the thread culture, whose number format is the
                        ' user's, so the separator in strValue is the user's one and is searched
                        ' for as strDecimalSymbol.
                        strValue = CType(DS.Tables(0).Rows(i).Item(j), String)
                        ind_decimal = InStr(1, strValue, strDecimalSymbol)
                        ' InStr returns a 1-based position, or 0 when the symbol is absent; any
                        ' nonzero position counts as True and means the value has a fractional
                        ' part.
                        If ind_decimal Then
                            ' Counts the digits after the symbol. If the symbol sits at position 3
                            ' of the 6-character text "12.345", then 6 - 3 gives 3 digits.
                            after_decimal = strValue.Trim.Length() - ind_decimal

                            If after_decimal > max_after_decimal Then
                                max_after_decimal = after_decimal
                            End If
                        End If
                    End If
                Next
                ' The largest count in the column is used, so every value in it shows the same
                ' number of decimals.
                after_decimal = max_after_decimal
                If after_decimal Then
                    ' PadRight fills "#0." with zeros up to 3 + n characters, so 3 digits give
                    ' "#0.000" and 1 gives "#0.0". The point is always "." because
                    ' Range.NumberFormat takes format codes in US notation.
                    MyRange.NumberFormat = "#0.".PadRight(3 + after_decimal, "0"c)
                Else
                    ' Used when no value in the column has a fractional part, including a column
                    ' that is all nulls.
                    MyRange.NumberFormat = "#0"
                End If
            ElseIf strType = "Int32" Then
                MyRange.NumberFormat = "0"
            ElseIf strType = "DateTime" Then
                MyRange.HorizontalAlignment = 3
                ' tr_hour is shared by all columns, so it must be reset for each DateTime column.
                tr_hour = False

                For i = 0 To DS.Tables(0).Rows.Count - 1
                    If Not Convert.IsDBNull(DS.Tables(0).Rows(i).Item(j)) Then
                        ' The scan stops at the first value whose hour, minute or second is
                        ' nonzero. A column holding only midnight values keeps the date-only
                        ' format.
                        If Hour(CDate(DS.Tables(0).Rows(i).Item(j))) <> 0 Or Minute(CDate(DS.Tables(0).Rows(i).Item(j))) <> 0 Or Second(CDate(DS.Tables(0).Rows(i).Item(j))) <> 0 Then
                            tr_hour = True
                            Exit For
                        End If
                    End If
                Next

                If tr_hour Then
                    ' The .NET patterns come from the user's DateTimeFormat, which was copied onto
                    ' the en-US culture, and are passed unchanged as Excel format codes.
                    MyRange.NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & Thread.CurrentThread.CurrentCulture.DateTimeFormat.LongTimePattern
                Else
                    MyRange.NumberFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
                End If
            End If

        Next

        ' One bulk assignment writes every cell instead of writing them one by one. It runs after
        ' the column formats are set, so text columns keep their values as text.
        MySheet.Range("A1").Resize(DS.Tables(0).Rows.Count + IIf(ChkIncludeHader, 1, 0), DS.Tables(0).Columns.Count).Value = ArrayToEx


        If ChkIncludeHader Then

            ' Excel's Cells is 1-based, so j runs from 1 to Count here, while the array used 0 to
            ' Count - 1.
            For j = 1 To DS.Tables(0).Columns.Count
                With Mysheet.Rows(1).Cells(j)
                    .NumberFormat = "@"
                    .Font.Bold = True
                    'заголовок выравниваем по центру
                    .HorizontalAlignment = 3

                    ' AutoFit runs after the values are written, so column widths follow the data.
                    ' It happens only when a header row is included.
                    .EntireColumn.AutoFit()
                End With

            Next

        End If
        ' Keeps Excel from prompting, for example when SaveAs would overwrite an existing file.
        Excel.DisplayAlerts = False
        Try
            ' This Try covers the save, the Quit and the opening of the file. A failure in any of
            ' them shows the file-write message.
            mybook.SaveAs(PathToFile.Trim)

            Excel.Quit()
            ' Clearing the reference stops the Finally blocks from calling Quit a second time.
            Excel = Nothing

            If OpenExcel Then
                ShowByViewerFromReestr(PathToFile.Trim, IntPtr.Zero, False)
            Else
                MsgBox("Экспорт данных успешно произведен.", MsgBoxStyle.Information, "Сообщение")
            End If
        Catch ex As Exception
            MsgBox("Ошибка записи в файл: " & PathToFile.Trim & vbCrLf & _
                   "Возможно файл открыт или используется другим " & _
                   "пользователем или каталог, в котором формируется " & _
                   "файл имеет разрешение только на чтение.", MsgBoxStyle.Exclamation, "Сообщение")
        Finally

            ' Restore the previous culture set for the current thread. 
            Thread.CurrentThread.CurrentCulture = curCult
            ' The caller's DataSet is emptied whether the save succeeded or failed, so its
            ' contents cannot be reused after this call.
            DS.Reset()
            DS.Clear()
            If Not Excel Is Nothing Then
                Excel.Quit()
                Excel = Nothing
            End If
        End Try
        Finally
            ' The outer Finally has no Catch. On errors from CreateObject, the array fill or the
            ' formatting, it restores the culture and quits Excel, then the exception reaches the
            ' caller with DS not reset.
            Thread.CurrentThread.CurrentCulture = curCult
            If Not Excel Is Nothing Then
                ' Alerts are turned off again so that Quit does not stop on a prompt to save the
                ' unsaved workbook.
                Excel.DisplayAlerts = False
                Excel.Quit()
                Excel = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the letters only once per module lifetime; later calls see an upper bound of 256 and
    ''' return at once.
    ''' </summary>
    Private Sub FillNameColumnsExcel()
        If UBound(aNameColumnsExcel) = 0 Then
            ' ReDim(256) gives indices 0 to 256. Indices 0 to 255 are filled with "A" through
            ' "IV", 256 columns in all, and index 256 stays Nothing. A table with 257 columns gets
            ' a range address with no letter, and more columns go past the array's bounds.
            ReDim aNameColumnsExcel(256)
            ' Single letters fill indices 0 to 25, then two-letter names follow in worksheet
            ' order: 26 is "AA", 51 is "AZ", 52 is "BA".
            aNameColumnsExcel(0) = "A"
            aNameColumnsExcel(1) = "B"
            aNameColumnsExcel(2) = "C"
            aNameColumnsExcel(3) = "D"
            aNameColumnsExcel(4) = "E"
            aNameColumnsExcel(5) = "F"
            aNameColumnsExcel(6) = "G"
            aNameColumnsExcel(7) = "H"
            aNameColumnsExcel(8) = "I"
            aNameColumnsExcel(9) = "J"
            aNameColumnsExcel(10) = "K"
            aNameColumnsExcel(11) = "L"
            aNameColumnsExcel(12) = "M"
            aNameColumnsExcel(13) = "N"
            aNameColumnsExcel(14) = "O"
            aNameColumnsExcel(15) = "P"
            aNameColumnsExcel(16) = "Q"
            aNameColumnsExcel(17) = "R"
            aNameColumnsExcel(18) = "S"
            aNameColumnsExcel(19) = "T"
            aNameColumnsExcel(20) = "U"
            aNameColumnsExcel(21) = "V"
            aNameColumnsExcel(22) = "W"
            aNameColumnsExcel(23) = "X"
            aNameColumnsExcel(24) = "Y"
            aNameColumnsExcel(25) = "Z"
            aNameColumnsExcel(26) = "AA"
            aNameColumnsExcel(27) = "AB"
            aNameColumnsExcel(28) = "AC"
            aNameColumnsExcel(29) = "AD"
            aNameColumnsExcel(30) = "AE"
            aNameColumnsExcel(31) = "AF"
            aNameColumnsExcel(32) = "AG"
            aNameColumnsExcel(33) = "AH"
            aNameColumnsExcel(34) = "AI"
            aNameColumnsExcel(35) = "AJ"
            aNameColumnsExcel(36) = "AK"
            aNameColumnsExcel(37) = "AL"
            aNameColumnsExcel(38) = "AM"
            aNameColumnsExcel(39) = "AN"
            aNameColumnsExcel(40) = "AO"
            aNameColumnsExcel(41) = "AP"
            aNameColumnsExcel(42) = "AQ"
            aNameColumnsExcel(43) = "AR"
            aNameColumnsExcel(44) = "AS"
            aNameColumnsExcel(45) = "AT"
            aNameColumnsExcel(46) = "AU"
            aNameColumnsExcel(47) = "AV"
            aNameColumnsExcel(48) = "AW"
            aNameColumnsExcel(49) = "AX"
            aNameColumnsExcel(50) = "AY"
            aNameColumnsExcel(51) = "AZ"
            aNameColumnsExcel(52) = "BA"
            aNameColumnsExcel(53) = "BB"
            aNameColumnsExcel(54) = "BC"
            aNameColumnsExcel(55) = "BD"
            aNameColumnsExcel(56) = "BE"
            aNameColumnsExcel(57) = "BF"
            aNameColumnsExcel(58) = "BG"
            aNameColumnsExcel(59) = "BH"
            aNameColumnsExcel(60) = "BI"
            aNameColumnsExcel(61) = "BJ"
            aNameColumnsExcel(62) = "BK"
            aNameColumnsExcel(63) = "BL"
            aNameColumnsExcel(64) = "BM"
            aNameColumnsExcel(65) = "BN"
            aNameColumnsExcel(66) = "BO"
            aNameColumnsExcel(67) = "BP"
            aNameColumnsExcel(68) = "BQ"
            aNameColumnsExcel(69) = "BR"
            aNameColumnsExcel(70) = "BS"
            aNameColumnsExcel(71) = "BT"
            aNameColumnsExcel(72) = "BU"
            aNameColumnsExcel(73) = "BV"
            aNameColumnsExcel(74) = "BW"
            aNameColumnsExcel(75) = "BX"
            aNameColumnsExcel(76) = "BY"
            aNameColumnsExcel(77) = "BZ"
            aNameColumnsExcel(78) = "CA"
            aNameColumnsExcel(79) = "CB"
            aNameColumnsExcel(80) = "CC"
            aNameColumnsExcel(81) = "CD"
            aNameColumnsExcel(82) = "CE"
            aNameColumnsExcel(83) = "CF"
            aNameColumnsExcel(84) = "CG"
            aNameColumnsExcel(85) = "CH"
            aNameColumnsExcel(86) = "CI"
            aNameColumnsExcel(87) = "CJ"
            aNameColumnsExcel(88) = "CK"
            aNameColumnsExcel(89) = "CL"
            aNameColumnsExcel(90) = "CM"
            aNameColumnsExcel(91) = "CN"
            aNameColumnsExcel(92) = "CO"
            aNameColumnsExcel(93) = "CP"
            aNameColumnsExcel(94) = "CQ"
            aNameColumnsExcel(95) = "CR"
            aNameColumnsExcel(96) = "CS"
            aNameColumnsExcel(97) = "CT"
            aNameColumnsExcel(98) = "CU"
            aNameColumnsExcel(99) = "CV"
            aNameColumnsExcel(100) = "CW"
            aNameColumnsExcel(101) = "CX"
            aNameColumnsExcel(102) = "CY"
            aNameColumnsExcel(103) = "CZ"
            aNameColumnsExcel(104) = "DA"
            aNameColumnsExcel(105) = "DB"
            aNameColumnsExcel(106) = "DC"
            aNameColumnsExcel(107) = "DD"
            aNameColumnsExcel(108) = "DE"
            aNameColumnsExcel(109) = "DF"
            aNameColumnsExcel(110) = "DG"
            aNameColumnsExcel(111) = "DH"
            aNameColumnsExcel(112) = "DI"
            aNameColumnsExcel(113) = "DJ"
            aNameColumnsExcel(114) = "DK"
            aNameColumnsExcel(115) = "DL"
            aNameColumnsExcel(116) = "DM"
            aNameColumnsExcel(117) = "DN"
            aNameColumnsExcel(118) = "DO"
            aNameColumnsExcel(119) = "DP"
            aNameColumnsExcel(120) = "DQ"
            aNameColumnsExcel(121) = "DR"
            aNameColumnsExcel(122) = "DS"
            aNameColumnsExcel(123) = "DT"
            aNameColumnsExcel(124) = "DU"
            aNameColumnsExcel(125) = "DV"
            aNameColumnsExcel(126) = "DW"
            aNameColumnsExcel(127) = "DX"
            aNameColumnsExcel(128) = "DY"
            aNameColumnsExcel(129) = "DZ"
            aNameColumnsExcel(130) = "EA"
            aNameColumnsExcel(131) = "EB"
            aNameColumnsExcel(132) = "EC"
            aNameColumnsExcel(133) = "ED"
            aNameColumnsExcel(134) = "EE"
            aNameColumnsExcel(135) = "EF"
            aNameColumnsExcel(136) = "EG"
            aNameColumnsExcel(137) = "EH"
            aNameColumnsExcel(138) = "EI"
            aNameColumnsExcel(139) = "EJ"
            aNameColumnsExcel(140) = "EK"
            aNameColumnsExcel(141) = "EL"
            aNameColumnsExcel(142) = "EM"
            aNameColumnsExcel(143) = "EN"
            aNameColumnsExcel(144) = "EO"
            aNameColumnsExcel(145) = "EP"
            aNameColumnsExcel(146) = "EQ"
            aNameColumnsExcel(147) = "ER"
            aNameColumnsExcel(148) = "ES"
            aNameColumnsExcel(149) = "ET"
            aNameColumnsExcel(150) = "EU"
            aNameColumnsExcel(151) = "EV"
            aNameColumnsExcel(152) = "EW"
            aNameColumnsExcel(153) = "EX"
            aNameColumnsExcel(154) = "EY"
            aNameColumnsExcel(155) = "EZ"
            aNameColumnsExcel(156) = "FA"
            aNameColumnsExcel(157) = "FB"
            aNameColumnsExcel(158) = "FC"
            aNameColumnsExcel(159) = "FD"
            aNameColumnsExcel(160) = "FE"
            aNameColumnsExcel(161) = "FF"
            aNameColumnsExcel(162) = "FG"
            aNameColumnsExcel(163) = "FH"
            aNameColumnsExcel(164) = "FI"
            aNameColumnsExcel(165) = "FJ"
            aNameColumnsExcel(166) = "FK"
            aNameColumnsExcel(167) = "FL"
            aNameColumnsExcel(168) = "FM"
            aNameColumnsExcel(169) = "FN"
            aNameColumnsExcel(170) = "FO"
            aNameColumnsExcel(171) = "FP"
            aNameColumnsExcel(172) = "FQ"
            aNameColumnsExcel(173) = "FR"
            aNameColumnsExcel(174) = "FS"
            aNameColumnsExcel(175) = "FT"
            aNameColumnsExcel(176) = "FU"
            aNameColumnsExcel(177) = "FV"
            aNameColumnsExcel(178) = "FW"
            aNameColumnsExcel(179) = "FX"
            aNameColumnsExcel(180) = "FY"
            aNameColumnsExcel(181) = "FZ"
            aNameColumnsExcel(182) = "GA"
            aNameColumnsExcel(183) = "GB"
            aNameColumnsExcel(184) = "GC"
            aNameColumnsExcel(185) = "GD"
            aNameColumnsExcel(186) = "GE"
            aNameColumnsExcel(187) = "GF"
            aNameColumnsExcel(188) = "GG"
            aNameColumnsExcel(189) = "GH"
            aNameColumnsExcel(190) = "GI"
            aNameColumnsExcel(191) = "GJ"
            aNameColumnsExcel(192) = "GK"
            aNameColumnsExcel(193) = "GL"
            aNameColumnsExcel(194) = "GM"
            aNameColumnsExcel(195) = "GN"
            aNameColumnsExcel(196) = "GO"
            aNameColumnsExcel(197) = "GP"
            aNameColumnsExcel(198) = "GQ"
            aNameColumnsExcel(199) = "GR"
            aNameColumnsExcel(200) = "GS"
            aNameColumnsExcel(201) = "GT"
            aNameColumnsExcel(202) = "GU"
            aNameColumnsExcel(203) = "GV"
            aNameColumnsExcel(204) = "GW"
            aNameColumnsExcel(205) = "GX"
            aNameColumnsExcel(206) = "GY"
            aNameColumnsExcel(207) = "GZ"
            aNameColumnsExcel(208) = "HA"
            aNameColumnsExcel(209) = "HB"
            aNameColumnsExcel(210) = "HC"
            aNameColumnsExcel(211) = "HD"
            aNameColumnsExcel(212) = "HE"
            aNameColumnsExcel(213) = "HF"
            aNameColumnsExcel(214) = "HG"
            aNameColumnsExcel(215) = "HH"
            aNameColumnsExcel(216) = "HI"
            aNameColumnsExcel(217) = "HJ"
            aNameColumnsExcel(218) = "HK"
            aNameColumnsExcel(219) = "HL"
            aNameColumnsExcel(220) = "HM"
            aNameColumnsExcel(221) = "HN"
            aNameColumnsExcel(222) = "HO"
            aNameColumnsExcel(223) = "HP"
            aNameColumnsExcel(224) = "HQ"
            aNameColumnsExcel(225) = "HR"
            aNameColumnsExcel(226) = "HS"
            aNameColumnsExcel(227) = "HT"
            aNameColumnsExcel(228) = "HU"
            aNameColumnsExcel(229) = "HV"
            aNameColumnsExcel(230) = "HW"
            aNameColumnsExcel(231) = "HX"
            aNameColumnsExcel(232) = "HY"
            aNameColumnsExcel(233) = "HZ"
            aNameColumnsExcel(234) = "IA"
            aNameColumnsExcel(235) = "IB"
            aNameColumnsExcel(236) = "IC"
            aNameColumnsExcel(237) = "ID"
            aNameColumnsExcel(238) = "IE"
            aNameColumnsExcel(239) = "IF"
            aNameColumnsExcel(240) = "IG"
            aNameColumnsExcel(241) = "IH"
            aNameColumnsExcel(242) = "II"
            aNameColumnsExcel(243) = "IJ"
            aNameColumnsExcel(244) = "IK"
            aNameColumnsExcel(245) = "IL"
            aNameColumnsExcel(246) = "IM"
            aNameColumnsExcel(247) = "IN"
            aNameColumnsExcel(248) = "IO"
            aNameColumnsExcel(249) = "IP"
            aNameColumnsExcel(250) = "IQ"
            aNameColumnsExcel(251) = "IR"
            aNameColumnsExcel(252) = "IS"
            aNameColumnsExcel(253) = "IT"
            aNameColumnsExcel(254) = "IU"
            aNameColumnsExcel(255) = "IV"
        End If
    End Sub

    ' Проверяет заполнена ли информация ПС в листе 2
    ' Возвращаемое значение: True - информация заполнена, False - не заполнена
    Public Function Check_PS_List2(ByVal Bank_id As Integer, _
                                   ByVal Resident_id As Integer, _
                                   ByVal Ps_id As Integer) As Boolean

        Dim dtsSelectByIdPS As New DataSet
        Dim dtaSelectByIdPS As SqlClient.SqlDataAdapter, strCommand As String
        ' The default of True is also what the caller gets when no row is found or when reading
        ' fails.
        Check_PS_List2 = True

        Try
            ' Each procedure parameter is bound by name to a command parameter of the same name,
            ' so the values are passed as typed parameters and not spliced into the text.
            strCommand = "EXECUTE PS_SELECT_BY_ID " & _
                                                " @BANK_ID     = @BANK_ID, " & _
                                                " @RESIDENT_ID = @RESIDENT_ID, " & _
                                                " @PS_ID       = @PS_ID"

            ' gConString serves as the adapter's connection and is closed in Finally on every
            ' path.
            dtaSelectByIdPS = New SqlClient.SqlDataAdapter(strCommand, gConString)
            dtaSelectByIdPS.SelectCommand.Parameters.Add("@BANK_ID", SqlDbType.Int).Value = Bank_id
            dtaSelectByIdPS.SelectCommand.Parameters.Add("@RESIDENT_ID", SqlDbType.Int).Value = Resident_id
            dtaSelectByIdPS.SelectCommand.Parameters.Add("@PS_ID", SqlDbType.Int).Value = Ps_id
            dtaSelectByIdPS.SelectCommand.CommandTimeout = gCommandTimeout
            dtaSelectByIdPS.Fill(dtsSelectByIdPS)
            ' With no matching row the result stays True.
            If dtsSelectByIdPS.Tables(0).Rows.Count > 0 Then

                ' The result is False only when the character at zero-based index 19 of N_PS is
                ' "3" or "4" and all three F1_R6 fields are DBNull; if any one of them has a
                ' value, it stays True. An N_PS shorter than 20 characters, or a null one (whose
                ' ToString is empty), makes Substring throw, and the Catch then leaves True.
                If (dtsSelectByIdPS.Tables(0).Rows(0).Item("N_PS").ToString.Substring(19, 1) = "3" Or dtsSelectByIdPS.Tables(0).Rows(0).Item("N_PS").ToString.Substring(19, 1) = "4") AndAlso _
                        (Convert.IsDBNull(dtsSelectByIdPS.Tables(0).Rows(0).Item("F1_R61_USL")) And _
                        Convert.IsDBNull(dtsSelectByIdPS.Tables(0).Rows(0).Item("F1_R62_SROK")) And _
                        Convert.IsDBNull(dtsSelectByIdPS.Tables(0).Rows(0).Item("F1_R63_D_LIST2"))) Then
                    Check_PS_List2 = False
                End If

            End If


        Catch ex As Exception
            ' After the message the function still returns True, so a read error looks the same as
            ' a filled record.
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.Message.ToString, "Ошибка")
        Finally
            gConString.Close()
        End Try
    End Function

End Module
