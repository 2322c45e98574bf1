' Builds the default column layout for the grid keyed "Frm321P_SEND" in the shared module array
' gGridFrm321P_SEND, one entry per column in display order. Each of the fifteen blocks grows the
' array by one slot and then fills the slot just below the new top. As a result, entries 0 to 14
' hold the columns and one spare slot at the end keeps default values. Each entry holds a
' position, header text, data field name, width, alignment, format string and enabled flag, with
' the position, header and width each kept twice (plain and _User). Once every entry is set, the
' array and the grid key are passed to GetIniValuesTSForGrids.
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Partial Module TSGrids

#Region " Grid form321P_SEND"

    ''' <summary>
    ''' Rebuilds the array from scratch on each call, so a second call yields the same fifteen
    ''' entries instead of appending more. It has to run before anything reads gGridFrm321P_SEND for
    ''' this grid.
    ''' </summary>
    Public Sub MakeTSForGridFrm321P_SEND()

        '  0. "ZAPROS_KFM_ALL_ID"
        '  1. "ZAPROS_KFM_ID"
        '  2. "№ п/п сведений"
        '  3. "Дата представления сведений"
        '  4. "Дата операции"
        '  5. "Код валюты операции"
        '  6. "Сумма операции"
        '  7. "Сумма операции в рублях"
        '  8. "Код вида операции"
        '  9. "Дополнительные коды вида операции"
        ' 10. "Наименование Клиента Банка"
        ' 11. "Имя файла"
        ' 12. "Путь к файлу"
        ' 13. "Дата формирования файла"
        ' 14. "Сетевой номер Пользователя"

        ReDim Preserve gGridFrm321P_SEND(0) 'обнуление массива

        ' The ReDim Preserve to (0) just above cuts the array to a single slot and drops the
        ' entries of any earlier call. The first block below then overwrites all of slot 0's
        ' fields, so no stale values survive.
        Dim j As Integer = 0

        '0
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        ' Worked trace: after the truncation UBound is 0, the ReDim raises it to 1, and j = 1 - 1
        ' = 0, so column 0 goes into slot 0. In the last block UBound goes from 14 to 15 and j =
        ' 14, so the array ends with 16 slots and the top one stays at defaults. The ReDim and
        ' this index line repeat as a pair before every block and must stay together, or entries
        ' land in the wrong slot.
        j = UBound(gGridFrm321P_SEND) - 1

        ' NPP and NPP_User both equal the slot index in every block. If a column is inserted or
        ' moved, the numbers in every later block must shift by one to stay in step with j.
        gGridFrm321P_SEND(j).NPP = 0
        gGridFrm321P_SEND(j).NPP_User = 0
        gGridFrm321P_SEND(j).HeaderText = "ZAPROS_KFM_ALL_ID"
        gGridFrm321P_SEND(j).HeaderText_User = "ZAPROS_KFM_ALL_ID"
        gGridFrm321P_SEND(j).MappingName = "ZAPROS_KFM_ALL_ID"
        ' This entry and the next, the two ID fields, get width 0 while keeping a MappingName like
        ' the visible columns. They are also the only two entries with Enabled set to False.
        gGridFrm321P_SEND(j).Width = 0
        gGridFrm321P_SEND(j).Width_User = 0
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = False

        '1
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 1
        gGridFrm321P_SEND(j).NPP_User = 1
        gGridFrm321P_SEND(j).HeaderText = "ZAPROS_KFM_ID"
        gGridFrm321P_SEND(j).HeaderText_User = "ZAPROS_KFM_ID"
        gGridFrm321P_SEND(j).MappingName = "ZAPROS_KFM_ID"
        gGridFrm321P_SEND(j).Width = 0
        gGridFrm321P_SEND(j).Width_User = 0
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = False

        '2
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 2
        gGridFrm321P_SEND(j).NPP_User = 2
        ' HeaderText breaks the caption over several lines with vbCrLf to fit a narrow header,
        ' while HeaderText_User holds the same words on one line. A caption change must be made in
        ' both.
        gGridFrm321P_SEND(j).HeaderText = "№ п/п" & vbCrLf & "сведений"
        gGridFrm321P_SEND(j).HeaderText_User = "№ п/п сведений"
        gGridFrm321P_SEND(j).MappingName = "NUMB_P"
        gGridFrm321P_SEND(j).Width = 50
        gGridFrm321P_SEND(j).Width_User = 50
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '3
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 3
        gGridFrm321P_SEND(j).NPP_User = 3
        gGridFrm321P_SEND(j).HeaderText = "Дата" & vbCrLf & "представления" & vbCrLf & "сведений"
        gGridFrm321P_SEND(j).HeaderText_User = "Дата представления сведений"
        gGridFrm321P_SEND(j).MappingName = "DATE_P"
        gGridFrm321P_SEND(j).Width = 100
        gGridFrm321P_SEND(j).Width_User = 100
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Center
        ' "dd.MM.yyyy" is a .NET custom date format giving a two-digit day and month and a
        ' four-digit year, separated by dots. Entries 4 and 13 use the same string, and all three
        ' date columns are centred at width 100.
        gGridFrm321P_SEND(j).Format = "dd.MM.yyyy"
        gGridFrm321P_SEND(j).Enabled = True

        '4
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 4
        gGridFrm321P_SEND(j).NPP_User = 4
        gGridFrm321P_SEND(j).HeaderText = "Дата" & vbCrLf & "операции"
        gGridFrm321P_SEND(j).HeaderText_User = "Дата операции"
        gGridFrm321P_SEND(j).MappingName = "DATA"
        gGridFrm321P_SEND(j).Width = 100
        gGridFrm321P_SEND(j).Width_User = 100
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Center
        gGridFrm321P_SEND(j).Format = "dd.MM.yyyy"
        gGridFrm321P_SEND(j).Enabled = True

        '5
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 5
        gGridFrm321P_SEND(j).NPP_User = 5
        gGridFrm321P_SEND(j).HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "операции"
        gGridFrm321P_SEND(j).HeaderText_User = "Код валюты операции"
        gGridFrm321P_SEND(j).MappingName = "CURREN"
        gGridFrm321P_SEND(j).Width = 80
        gGridFrm321P_SEND(j).Width_User = 80
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Center
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '6
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 6
        gGridFrm321P_SEND(j).NPP_User = 6
        gGridFrm321P_SEND(j).HeaderText = "Сумма" & vbCrLf & "операции"
        gGridFrm321P_SEND(j).HeaderText_User = "Сумма операции"
        gGridFrm321P_SEND(j).MappingName = "SUM"
        gGridFrm321P_SEND(j).Width = 100
        gGridFrm321P_SEND(j).Width_User = 100
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Right
        ' "N2" is the standard .NET numeric format with group separators and two decimals, so
        ' 1234.5 shows as 1,234.50 under an English culture; the separators follow the current
        ' culture. Entry 7 uses the same format and right alignment so both amount columns line
        ' up.
        gGridFrm321P_SEND(j).Format = "N2"
        gGridFrm321P_SEND(j).Enabled = True

        '7
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 7
        gGridFrm321P_SEND(j).NPP_User = 7
        gGridFrm321P_SEND(j).HeaderText = "Сумма" & vbCrLf & "операции" & vbCrLf & "в рублях"
        gGridFrm321P_SEND(j).HeaderText_User = "Сумма операции в рублях"
        gGridFrm321P_SEND(j).MappingName = "SUME"
        gGridFrm321P_SEND(j).Width = 100
        gGridFrm321P_SEND(j).Width_User = 100
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Right
        gGridFrm321P_SEND(j).Format = "N2"
        gGridFrm321P_SEND(j).Enabled = True

        '8
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 8
        gGridFrm321P_SEND(j).NPP_User = 8
        gGridFrm321P_SEND(j).HeaderText = "Код" & vbCrLf & "вида" & vbCrLf & "операции"
        gGridFrm321P_SEND(j).HeaderText_User = "Код вида операции"
        gGridFrm321P_SEND(j).MappingName = "VO"
        ' Entries 8 through 12 all share width 150, the widest in this layout.
        gGridFrm321P_SEND(j).Width = 150
        gGridFrm321P_SEND(j).Width_User = 150
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Center
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '9
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 9
        gGridFrm321P_SEND(j).NPP_User = 9
        gGridFrm321P_SEND(j).HeaderText = "Дополнительные" & vbCrLf & "коды вида" & vbCrLf & "операции"
        gGridFrm321P_SEND(j).HeaderText_User = "Дополнительные коды вида операции"
        gGridFrm321P_SEND(j).MappingName = "DOP_V"
        gGridFrm321P_SEND(j).Width = 150
        gGridFrm321P_SEND(j).Width_User = 150
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '10
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 10
        gGridFrm321P_SEND(j).NPP_User = 10
        gGridFrm321P_SEND(j).HeaderText = "Наименование " & vbCrLf & "Клиента Банка"
        gGridFrm321P_SEND(j).HeaderText_User = "Наименование Клиента Банка"
        gGridFrm321P_SEND(j).MappingName = "NAMER"
        gGridFrm321P_SEND(j).Width = 150
        gGridFrm321P_SEND(j).Width_User = 150
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '11
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 11
        gGridFrm321P_SEND(j).NPP_User = 11
        gGridFrm321P_SEND(j).HeaderText = "Имя" & vbCrLf & "файла"
        gGridFrm321P_SEND(j).HeaderText_User = "Имя файла"
        gGridFrm321P_SEND(j).MappingName = "DBFFILENAME"
        gGridFrm321P_SEND(j).Width = 150
        gGridFrm321P_SEND(j).Width_User = 150
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '12
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 12
        gGridFrm321P_SEND(j).NPP_User = 12
        gGridFrm321P_SEND(j).HeaderText = "Путь" & vbCrLf & "к файлу"
        gGridFrm321P_SEND(j).HeaderText_User = "Путь к файлу"
        gGridFrm321P_SEND(j).MappingName = "DBFFILEPATH"
        gGridFrm321P_SEND(j).Width = 150
        gGridFrm321P_SEND(j).Width_User = 150
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True

        '13
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 13
        gGridFrm321P_SEND(j).NPP_User = 13
        gGridFrm321P_SEND(j).HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
        gGridFrm321P_SEND(j).HeaderText_User = "Дата формирования файла"
        gGridFrm321P_SEND(j).MappingName = "DATE_Z"
        gGridFrm321P_SEND(j).Width = 100
        gGridFrm321P_SEND(j).Width_User = 100
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Center
        gGridFrm321P_SEND(j).Format = "dd.MM.yyyy"
        gGridFrm321P_SEND(j).Enabled = True

        '14
        ReDim Preserve gGridFrm321P_SEND(UBound(gGridFrm321P_SEND) + 1)
        j = UBound(gGridFrm321P_SEND) - 1

        gGridFrm321P_SEND(j).NPP = 14
        gGridFrm321P_SEND(j).NPP_User = 14
        gGridFrm321P_SEND(j).HeaderText = "Сетевой" & vbCrLf & "номер" & vbCrLf & "Пользователя"
        gGridFrm321P_SEND(j).HeaderText_User = "Сетевой номер Пользователя"
        gGridFrm321P_SEND(j).MappingName = "NSET"
        ' Like entry 2, this column is 50 wide, the narrowest visible width here.
        gGridFrm321P_SEND(j).Width = 50
        gGridFrm321P_SEND(j).Width_User = 50
        gGridFrm321P_SEND(j).Alignment = HorizontalAlignment.Left
        gGridFrm321P_SEND(j).Format = ""
        gGridFrm321P_SEND(j).Enabled = True


        ' Called only after all fifteen entries hold their defaults, with the array passed in and
        ' "Frm321P_SEND" naming this grid. Moving the call above any block would hand it an
        ' incomplete layout.
        GetIniValuesTSForGrids("Frm321P_SEND", gGridFrm321P_SEND)
    End Sub

#End Region

End Module
