' Builds the column layouts for two grids as global arrays of GridFrm entries, then overlays the
' user's saved column order and widths from the "GRID" section of an INI file. Each entry holds a
' display position, a multi-line and a single-line header, the data field it maps to, a width, an
' alignment, a display format and an Enabled flag. Each builder resets its array, appends entries
' one at a time, and calls GetIniValuesTSForGrids last so the saved values land on the finished
' array. Both arrays keep one unused slot at the end, and the loader's loop and clamp depend on
' it. Saved keys combine the form string with MappingName, so renaming either one stops earlier
' saved settings from matching.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Module TSGrids

    ''' <summary>
    ''' Fills gGridF665_FIX with 12 columns, NPP 0 to 11, each with its default order and width
    ''' copied into the _User fields, then applies saved settings under the
    ''' "Frm665CalcAmountPrevMonth" prefix.
    ''' </summary>
    Public Sub MakeTSForGridFrm665CalcAmountPrevMonth()
        Dim i As Integer = 0

        ' Shrinks the array to a single element, so repeated calls start over instead of appending
        ' to an earlier layout. Element 0 is overwritten by the first column below.
        ReDim Preserve gGridF665_FIX(0)

        'BANK_ID
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        ' Each ReDim adds one slot and the entry is written one slot below the new upper bound, so
        ' the last slot is always left empty. After this first block UBound is 1 and data sits at
        ' index 0; after all 12 blocks UBound is 12 and indexes 0 to 11 are filled.
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 0
        gGridF665_FIX(i).NPP_User = 0
        gGridF665_FIX(i).HeaderText = "BANK_ID"
        gGridF665_FIX(i).HeaderText_User = "BANK_ID"
        gGridF665_FIX(i).MappingName = "BANK_ID"
        ' The ID columns keep width 0 and Enabled False. GetIniValuesTSForGrids reads a saved
        ' width only for enabled entries, so Width_User stays 0 for these columns.
        gGridF665_FIX(i).Width = 0
        gGridF665_FIX(i).Width_User = 0
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = False

        'USER_ID
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 1
        gGridF665_FIX(i).NPP_User = 1
        gGridF665_FIX(i).HeaderText = "USER_ID"
        gGridF665_FIX(i).HeaderText_User = "USER_ID"
        gGridF665_FIX(i).MappingName = "USER_ID"
        gGridF665_FIX(i).Width = 0
        gGridF665_FIX(i).Width_User = 0
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = False

        'Дата фиксации
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 2
        gGridF665_FIX(i).NPP_User = 2
        ' HeaderText breaks the caption over several lines with vbCrLf, while HeaderText_User
        ' holds the same caption on one line.
        gGridF665_FIX(i).HeaderText = "Дата" & vbCrLf & "фиксации"
        gGridF665_FIX(i).HeaderText_User = "Дата фиксации"
        gGridF665_FIX(i).MappingName = "DATE_FIX"
        gGridF665_FIX(i).Width = 110
        gGridF665_FIX(i).Width_User = 110
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        ' This is a .NET date format string, so the fixing date is shown with the time to the
        ' second. The matching column in the 664 grid shows only the date.
        gGridF665_FIX(i).Format = "dd.MM.yyyy HH:mm:ss"
        gGridF665_FIX(i).Enabled = True

        'С отчетного периода (месяц)
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 3
        gGridF665_FIX(i).NPP_User = 3
        gGridF665_FIX(i).HeaderText = "С отчетного" & vbCrLf & "периода" & vbCrLf & "(месяц)"
        gGridF665_FIX(i).HeaderText_User = "С отчетного периода (месяц)"
        gGridF665_FIX(i).MappingName = "MONTH_BEG"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        'С отчетного периода (год)
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 4
        gGridF665_FIX(i).NPP_User = 4
        gGridF665_FIX(i).HeaderText = "С отчетного" & vbCrLf & "периода" & vbCrLf & "(год)"
        gGridF665_FIX(i).HeaderText_User = "С отчетного периода (год)"
        gGridF665_FIX(i).MappingName = "YEAR_BEG"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        'По отчётный период (месяц)
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 5
        gGridF665_FIX(i).NPP_User = 5
        gGridF665_FIX(i).HeaderText = "По отчётный" & vbCrLf & "период" & vbCrLf & "(месяц)"
        gGridF665_FIX(i).HeaderText_User = "По отчётный период (месяц)"
        gGridF665_FIX(i).MappingName = "MONTH_END"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        'По отчётный период (год)
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 6
        gGridF665_FIX(i).NPP_User = 6
        gGridF665_FIX(i).HeaderText = "По отчётный" & vbCrLf & "период" & vbCrLf & "(год)"
        gGridF665_FIX(i).HeaderText_User = "По отчётный период (год)"
        gGridF665_FIX(i).MappingName = "YEAR_END"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        'Кол-во зафиксированных периодов
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 7
        gGridF665_FIX(i).NPP_User = 7
        gGridF665_FIX(i).HeaderText = "Кол-во" & vbCrLf & "зафиксированных" & vbCrLf & "периодов"
        gGridF665_FIX(i).HeaderText_User = "Кол-во зафиксированных периодов"
        gGridF665_FIX(i).MappingName = "COUNT_MONTH"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True


        'Сетевой номер Пользователя
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 8
        gGridF665_FIX(i).NPP_User = 8
        gGridF665_FIX(i).HeaderText = "Сетевой" & vbCrLf & "номер" & vbCrLf & "Пользователя"
        gGridF665_FIX(i).HeaderText_User = "Сетевой номер Пользователя"
        gGridF665_FIX(i).MappingName = "N_SET"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        'Ф.И.О. Пользователя
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 9
        gGridF665_FIX(i).NPP_User = 9
        gGridF665_FIX(i).HeaderText = "Ф.И.О" & vbCrLf & "Пользователя"
        gGridF665_FIX(i).HeaderText_User = "Ф.И.О. Пользователя"
        gGridF665_FIX(i).MappingName = "FIO"
        gGridF665_FIX(i).Width = 100
        gGridF665_FIX(i).Width_User = 100
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = True

        '10 MONTH_BEG_NUM
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        ' MONTH_BEG_NUM and MONTH_END_NUM follow the same hidden pattern as the ID columns: width
        ' 0 and not enabled, so no saved width is read for them.
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 10
        gGridF665_FIX(i).NPP_User = 10
        gGridF665_FIX(i).HeaderText = "MONTH_BEG_NUM"
        gGridF665_FIX(i).HeaderText_User = "MONTH_BEG_NUM"
        gGridF665_FIX(i).MappingName = "MONTH_BEG_NUM"
        gGridF665_FIX(i).Width = 0
        gGridF665_FIX(i).Width_User = 0
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = False

        '11 MONTH_END_NUM
        ReDim Preserve gGridF665_FIX(UBound(gGridF665_FIX) + 1)
        i = UBound(gGridF665_FIX) - 1
        gGridF665_FIX(i).NPP = 11
        gGridF665_FIX(i).NPP_User = 11
        gGridF665_FIX(i).HeaderText = "MONTH_END_NUM"
        gGridF665_FIX(i).HeaderText_User = "MONTH_END_NUM"
        gGridF665_FIX(i).MappingName = "MONTH_END_NUM"
        gGridF665_FIX(i).Width = 0
        gGridF665_FIX(i).Width_User = 0
        gGridF665_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF665_FIX(i).Format = ""
        gGridF665_FIX(i).Enabled = False

        ' Must run after every column is appended, because the loader takes its loop limit and its
        ' NPP_User clamp from the array's current upper bound.
        Call GetIniValuesTSForGrids("Frm665CalcAmountPrevMonth", gGridF665_FIX)

    End Sub

    ''' <summary>
    ''' Fills gGridF664_FIX with 9 columns, NPP 0 to 8, in the same way, then applies saved settings
    ''' under the "Frm664CalcAmountPrevMonth" prefix.
    ''' </summary>
    Public Sub MakeTSForGridFrm664CalcAmountPrevMonth()
        Dim i As Integer = 0

        ' Resets the array to one element, as in the 665 builder, so that entries from an earlier
        ' call are not kept.
        ReDim Preserve gGridF664_FIX(0)

        'BANK_ID
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 0
        gGridF664_FIX(i).NPP_User = 0
        gGridF664_FIX(i).HeaderText = "BANK_ID"
        gGridF664_FIX(i).HeaderText_User = "BANK_ID"
        gGridF664_FIX(i).MappingName = "BANK_ID"
        gGridF664_FIX(i).Width = 0
        gGridF664_FIX(i).Width_User = 0
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = False

        'UID
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 1
        gGridF664_FIX(i).NPP_User = 1
        gGridF664_FIX(i).HeaderText = "UID"
        gGridF664_FIX(i).HeaderText_User = "UID"
        gGridF664_FIX(i).MappingName = "UID"
        gGridF664_FIX(i).Width = 0
        gGridF664_FIX(i).Width_User = 0
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = False

        'MARK
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 2
        gGridF664_FIX(i).NPP_User = 2
        gGridF664_FIX(i).HeaderText = "Выбрать" & vbCrLf & "для" & vbCrLf & "сравнения"
        gGridF664_FIX(i).HeaderText_User = "Выбрать для сравнения"
        gGridF664_FIX(i).MappingName = "MARK"
        ' MARK has a visible default width of 70 but Enabled False, so a saved ".W" value is never
        ' read for it and Width_User stays 70. A saved ".N" position is still applied.
        gGridF664_FIX(i).Width = 70
        gGridF664_FIX(i).Width_User = 70
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = False

        'Дата фиксации
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 3
        gGridF664_FIX(i).NPP_User = 3
        gGridF664_FIX(i).HeaderText = "Дата" & vbCrLf & "фиксации"
        gGridF664_FIX(i).HeaderText_User = "Дата фиксации"
        gGridF664_FIX(i).MappingName = "DATE_FIX"
        gGridF664_FIX(i).Width = 110
        gGridF664_FIX(i).Width_User = 110
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        ' Here the fixing date is formatted without a time part, unlike the 665 grid.
        gGridF664_FIX(i).Format = "dd.MM.yyyy"
        gGridF664_FIX(i).Enabled = True

        'Отчётный период (месяц)
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 4
        gGridF664_FIX(i).NPP_User = 4
        gGridF664_FIX(i).HeaderText = "Отчётный" & vbCrLf & "период" & vbCrLf & "(месяц)"
        gGridF664_FIX(i).HeaderText_User = "Отчётный период (месяц)"
        gGridF664_FIX(i).MappingName = "MONTH"
        gGridF664_FIX(i).Width = 100
        gGridF664_FIX(i).Width_User = 100
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = True

        'Отчётный период (год)
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 5
        gGridF664_FIX(i).NPP_User = 5
        gGridF664_FIX(i).HeaderText = "Отчётный" & vbCrLf & "период" & vbCrLf & "(год)"
        gGridF664_FIX(i).HeaderText_User = "Отчётный период (год)"
        gGridF664_FIX(i).MappingName = "YEAR"
        gGridF664_FIX(i).Width = 100
        gGridF664_FIX(i).Width_User = 100
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = True

        'Сетевой номер Пользователя
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 6
        gGridF664_FIX(i).NPP_User = 6
        gGridF664_FIX(i).HeaderText = "Сетевой" & vbCrLf & "номер" & vbCrLf & "Пользователя"
        gGridF664_FIX(i).HeaderText_User = "Сетевой номер Пользователя"
        gGridF664_FIX(i).MappingName = "N_SET"
        gGridF664_FIX(i).Width = 100
        gGridF664_FIX(i).Width_User = 100
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = True

        'Ф.И.О. Пользователя
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 7
        gGridF664_FIX(i).NPP_User = 7
        gGridF664_FIX(i).HeaderText = "Ф.И.О" & vbCrLf & "Пользователя"
        gGridF664_FIX(i).HeaderText_User = "Ф.И.О. Пользователя"
        gGridF664_FIX(i).MappingName = "FIO"
        gGridF664_FIX(i).Width = 100
        gGridF664_FIX(i).Width_User = 100
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Left
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = True

        'Пользователь удален
        ReDim Preserve gGridF664_FIX(UBound(gGridF664_FIX) + 1)
        i = UBound(gGridF664_FIX) - 1
        gGridF664_FIX(i).NPP = 8
        gGridF664_FIX(i).NPP_User = 8
        gGridF664_FIX(i).HeaderText = "Пользователь" & vbCrLf & "удален"
        gGridF664_FIX(i).HeaderText_User = "Пользователь удален"
        gGridF664_FIX(i).MappingName = "DEL_FLAG"
        gGridF664_FIX(i).Width = 100
        gGridF664_FIX(i).Width_User = 100
        gGridF664_FIX(i).Alignment = HorizontalAlignment.Center
        gGridF664_FIX(i).Format = ""
        gGridF664_FIX(i).Enabled = True

        ' After the 9 blocks UBound is 9, so the loader visits indexes 0 to 8 and caps saved
        ' positions at 8.
        Call GetIniValuesTSForGrids("Frm664CalcAmountPrevMonth", gGridF664_FIX)

    End Sub


    ''' <summary>
    ''' Overwrites NPP_User, and for enabled entries Width_User, in the array passed in, using INI
    ''' values stored under keys made from pFrm, the upper-cased MappingName and a ".N" or ".W"
    ''' suffix. Defaults stay in place wherever a key is missing or blank.
    ''' </summary>
    Public Sub GetIniValuesTSForGrids(ByVal pFrm As String, ByRef pGridFrm() As GridFrm)
        Dim IniValue As String = ""
        Dim k As Integer

        k = 0
        ' Stops one short of UBound, so the empty trailing slot left by the builders is skipped.
        ' With the 665 array, UBound is 12 and k runs from 0 to 11.
        Do While k < UBound(pGridFrm, 1)
            ' Builds keys such as "Frm665CalcAmountPrevMonth" & "DATE_FIX" & ".N" from section
            ' "GRID" in the file named by gBCCASSETFileName. Trim and ToUpper apply to MappingName
            ' only; pFrm is used exactly as passed.
            IniValue = INIFILES.GetPrivateIni("GRID", pFrm & pGridFrm(k).MappingName.ToString.Trim.ToUpper & ".N", gBCCASSETFileName)
            If IniValue.Trim.Length <> 0 Then
                pGridFrm(k).NPP_User = CInt(IniValue.Trim)
                ' Caps a saved position at the last filled index, UBound - 1. For example, a saved
                ' 15 in the 12-column 665 grid becomes 11. Only values that are too high are
                ' changed, and positions shared by two columns are not checked.
                If pGridFrm(k).NPP_User > UBound(pGridFrm, 1) - 1 Then pGridFrm(k).NPP_User = UBound(pGridFrm, 1) - 1
            End If
            ' Widths are read only for enabled columns, so disabled columns keep whatever
            ' Width_User their builder set.
            If pGridFrm(k).Enabled = True Then
                IniValue = INIFILES.GetPrivateIni("GRID", pFrm & pGridFrm(k).MappingName.ToString.Trim.ToUpper & ".W", gBCCASSETFileName)
                If IniValue.Trim.Length <> 0 Then
                    ' A saved width replaces the default without any range check. Width itself is
                    ' left unchanged, so the builder's default remains available next to the user
                    ' value.
                    pGridFrm(k).Width_User = CInt(IniValue.Trim)
                End If
            End If
            k = k + 1
        Loop

    End Sub

End Module
