' Builds the default column layout of the Frm321P_MONITOR grid in the shared array
' gGridFrm321P_MONITOR, then passes that array to GetIniValuesTSForGrids under the key
' "Frm321P_MONITOR". MakeTSForGridFrm321P_MONITOR first cuts the array down to one element, then
' adds one entry per column, giving each a field mapping, header text, width, alignment, display
' format and editable flag. Order, header and width are each stored twice: a default copy and a
' _User copy. The array is module-level state, so any code that reads the layout has to run after
' this routine. Calling the routine again rebuilds the same 37 entries instead of adding
' duplicates.
Imports CrystalDecisions.Windows.Forms
Imports BCCAS.VKSDate


Partial Module TSGrids
    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only results are the rewritten
    ''' gGridFrm321P_MONITOR and whatever GetIniValuesTSForGrids does with that array. The column
    ''' order is the order of the blocks below, so moving a block moves the column.
    ''' </summary>
    Sub MakeTSForGridFrm321P_MONITOR()
        ' Shrinking to a single element drops every column left over from an earlier run, so
        ' repeated calls do not pile up entries. It also makes sure the array exists before the
        ' first UBound call; UBound on a Nothing array would throw, while ReDim Preserve on
        ' Nothing just creates a one-element array.
        ReDim Preserve gGridFrm321P_MONITOR(0)
        ' Holds the index of the entry being filled. Each block sets it again from UBound and
        ' never increments it.
        Dim i As Integer = 0

        '  0
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        ' Each block grows the array first and then writes one slot below the new top. On the
        ' first pass UBound goes from 0 to 1 and i becomes 0, which overwrites the element kept by
        ' the truncation above. After all 37 blocks UBound is 37, entries 0 to 36 are filled and
        ' slot 37 keeps default values.
        i = UBound(gGridFrm321P_MONITOR) - 1
        ' NPP equals i in every block, so an entry's NPP matches its array index. Inserting a
        ' column in the middle means renumbering NPP, NPP_User and the block comments of every
        ' later entry.
        gGridFrm321P_MONITOR(i).NPP = 0
        ' The _User copies start out equal to the defaults, so before the closing call a
        ' user-facing value and its default are the same for every column.
        gGridFrm321P_MONITOR(i).NPP_User = 0
        ' HeaderText, HeaderText_User and MappingName are all the same identifier here. This
        ' pattern also appears on the zero-width entries 34 to 36.
        gGridFrm321P_MONITOR(i).HeaderText = "MONITOR_ID"
        gGridFrm321P_MONITOR(i).HeaderText_User = "MONITOR_ID"
        ' MappingName is the field key that ties this entry to the data. Renaming it without
        ' changing the data source breaks the link for this column.
        gGridFrm321P_MONITOR(i).MappingName = "MONITOR_ID"
        ' Zero width and Enabled = False together mark this entry apart from the visible columns.
        ' Entries 34, 35 and 36 use the same pair.
        gGridFrm321P_MONITOR(i).Width = 0
        gGridFrm321P_MONITOR(i).Width_User = 0
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = False

        '  1
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 1
        gGridFrm321P_MONITOR(i).NPP_User = 1
        ' vbCrLf splits the header across lines. HeaderText_User holds the same words joined by
        ' single spaces, so the two values differ only in line breaks.
        gGridFrm321P_MONITOR(i).HeaderText = "Отметка" & vbCrLf & "о переносе"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Отметка о переносе"
        gGridFrm321P_MONITOR(i).MappingName = "PR_TO_PERENOS"
        ' Width and Width_User are both set to 70. Changing the default without changing the _User
        ' copy makes the two values disagree before GetIniValuesTSForGrids runs.
        gGridFrm321P_MONITOR(i).Width = 70
        gGridFrm321P_MONITOR(i).Width_User = 70
        ' Centred alignment is used for short codes, flags and dates throughout this layout. Free
        ' text and names are left-aligned, and amounts are right-aligned.
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = False

        '  2
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 2
        gGridFrm321P_MONITOR(i).NPP_User = 2
        gGridFrm321P_MONITOR(i).HeaderText = "Наименование" & vbCrLf & "Клиента Банка"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Наименование Клиента Банка"
        gGridFrm321P_MONITOR(i).MappingName = "NAMER"
        ' At 200 this is the second widest default column. Only the P_NOTES entry at 400 is wider.
        gGridFrm321P_MONITOR(i).Width = 200
        gGridFrm321P_MONITOR(i).Width_User = 200
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  3
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 3
        gGridFrm321P_MONITOR(i).NPP_User = 3
        gGridFrm321P_MONITOR(i).HeaderText = "Счет" & vbCrLf & "Клиента Банка"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Счет Клиента Банка"
        ' ACC_B0 is a plain text column with an empty Format, so values are shown without any
        ' formatting string.
        gGridFrm321P_MONITOR(i).MappingName = "ACC_B0"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  4
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 4
        gGridFrm321P_MONITOR(i).NPP_User = 4
        gGridFrm321P_MONITOR(i).HeaderText = "Дата" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дата операции"
        gGridFrm321P_MONITOR(i).MappingName = "DATA"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        ' "dd.MM.yyyy" is a .NET custom date format with a two-digit day, two-digit month and
        ' four-digit year separated by dots. Day 5 of month 3 shows as "05.03." followed by the
        ' year. The same format string is used on DATA, DATE_S, DATE_PAY_D, D_REFER and D_PS.
        gGridFrm321P_MONITOR(i).Format = "dd.MM.yyyy"
        gGridFrm321P_MONITOR(i).Enabled = True

        '  5
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 5
        gGridFrm321P_MONITOR(i).NPP_User = 5
        ' This header has two line breaks and so three lines. Entries 7, 8, 10, 11, 12 to 15, 17
        ' to 20, 25, 31 and 33 also have three-line headers.
        gGridFrm321P_MONITOR(i).HeaderText = "Дата" & vbCrLf & "выявления" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дата выявления операции"
        ' DATE_S keeps the same date format and centring as DATA above, so the two dates line up
        ' visually side by side.
        gGridFrm321P_MONITOR(i).MappingName = "DATE_S"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = "dd.MM.yyyy"
        gGridFrm321P_MONITOR(i).Enabled = True
        '  6
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 6
        gGridFrm321P_MONITOR(i).NPP_User = 6
        gGridFrm321P_MONITOR(i).HeaderText = "Направление" & vbCrLf & "платежа"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Направление платежа"
        ' Only width, header and mapping change from the previous block. The edit pattern is
        ' identical, so a new column can be added by copying a block and renumbering it.
        gGridFrm321P_MONITOR(i).MappingName = "DIRECTION"
        gGridFrm321P_MONITOR(i).Width = 80
        gGridFrm321P_MONITOR(i).Width_User = 80
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        ' 7
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 7
        gGridFrm321P_MONITOR(i).NPP_User = 7
        gGridFrm321P_MONITOR(i).HeaderText = "Код вида" & vbCrLf & "валютной" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Код вида валютной операции"
        ' KODOP is a code column, so it is centred with no format string, like CURREN and
        ' TOTAL_VALW.
        gGridFrm321P_MONITOR(i).MappingName = "KODOP"
        gGridFrm321P_MONITOR(i).Width = 80
        gGridFrm321P_MONITOR(i).Width_User = 80
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  8
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 8
        gGridFrm321P_MONITOR(i).NPP_User = 8
        gGridFrm321P_MONITOR(i).HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Код валюты операции"
        gGridFrm321P_MONITOR(i).MappingName = "CURREN"
        gGridFrm321P_MONITOR(i).Width = 80
        gGridFrm321P_MONITOR(i).Width_User = 80
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  9
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 9
        gGridFrm321P_MONITOR(i).NPP_User = 9
        gGridFrm321P_MONITOR(i).HeaderText = "Сумма" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Сумма операции"
        ' The field key here is the string "SUM". It is only text matched against the data and has
        ' no link to any VB function of that name.
        gGridFrm321P_MONITOR(i).MappingName = "SUM"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        ' Amount columns are right-aligned so that their digits line up across rows.
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        ' "N2" is the standard .NET numeric format with group separators and exactly two decimals.
        ' For example, 1234.5 shows as "1,234.50" under an English culture; the separator
        ' characters follow the current culture. The same format is used on SUME and on the four
        ' TOTAL_SUM_* columns.
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True

        ' 10
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 10
        gGridFrm321P_MONITOR(i).NPP_User = 10
        gGridFrm321P_MONITOR(i).HeaderText = "Сумма" & vbCrLf & "операции" & vbCrLf & "в рублях"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Сумма операции в рублях"
        ' SUME follows SUM with the same width, alignment and format, so the two amount columns
        ' look alike.
        gGridFrm321P_MONITOR(i).MappingName = "SUME"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True

        ' 11
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 11
        gGridFrm321P_MONITOR(i).NPP_User = 11
        gGridFrm321P_MONITOR(i).HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "приведения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Код валюты приведения"
        ' TOTAL_VALW is centred like the other code columns, even though it sits among amount
        ' columns.
        gGridFrm321P_MONITOR(i).MappingName = "TOTAL_VALW"
        gGridFrm321P_MONITOR(i).Width = 80
        gGridFrm321P_MONITOR(i).Width_User = 80
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 12
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 12
        gGridFrm321P_MONITOR(i).NPP_User = 12
        ' This is one of the four longest headers. Its three lines sit in a 150-wide column, and
        ' the single-line _User text is kept for places that need the header without breaks.
        gGridFrm321P_MONITOR(i).HeaderText = "Общая сумма зачислений" & vbCrLf & "по Клиенту Банка" & vbCrLf & "в валюте приведения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Общая сумма зачислений по Клиенту Банка в валюте приведения"
        ' TOTAL_SUM_RESIDENT_IN and TOTAL_SUM_RESIDENT_OUT are a pair. TOTAL_SUM_PS_IN and
        ' TOTAL_SUM_PS_OUT below form a matching pair with identical width, alignment and format.
        gGridFrm321P_MONITOR(i).MappingName = "TOTAL_SUM_RESIDENT_IN"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 13
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 13
        gGridFrm321P_MONITOR(i).NPP_User = 13
        gGridFrm321P_MONITOR(i).HeaderText = "Общая сумма списаний" & vbCrLf & "по Клиенту Банка" & vbCrLf & "в валюте приведения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Общая сумма списаний по Клиенту Банка в валюте приведения"
        gGridFrm321P_MONITOR(i).MappingName = "TOTAL_SUM_RESIDENT_OUT"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True

        ' 14
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 14
        gGridFrm321P_MONITOR(i).NPP_User = 14
        gGridFrm321P_MONITOR(i).HeaderText = "Общая сумма зачислений" & vbCrLf & "по УК ( ПС )" & vbCrLf & "в валюте приведения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Общая сумма зачислений по УК ( ПС ) в валюте приведения"
        ' The PS pair repeats the settings of the RESIDENT pair. A formatting change meant for all
        ' four totals has to be made in four blocks.
        gGridFrm321P_MONITOR(i).MappingName = "TOTAL_SUM_PS_IN"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 15
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 15
        gGridFrm321P_MONITOR(i).NPP_User = 15
        gGridFrm321P_MONITOR(i).HeaderText = "Общая сумма списаний" & vbCrLf & "по УК ( ПС )" & vbCrLf & "в валюте приведения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Общая сумма списаний по УК ( ПС ) в валюте приведения"
        gGridFrm321P_MONITOR(i).MappingName = "TOTAL_SUM_PS_OUT"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Right
        gGridFrm321P_MONITOR(i).Format = "N2"
        gGridFrm321P_MONITOR(i).Enabled = True

        ' 16
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 16
        gGridFrm321P_MONITOR(i).NPP_User = 16
        gGridFrm321P_MONITOR(i).HeaderText = "Финансирование" & vbCrLf & "терроризма"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Финансирование терроризма"
        ' TERROR is left-aligned with no format, which treats it as text rather than as a number
        ' or a flag.
        gGridFrm321P_MONITOR(i).MappingName = "TERROR"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 17
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 17
        gGridFrm321P_MONITOR(i).NPP_User = 17
        gGridFrm321P_MONITOR(i).HeaderText = "Код" & vbCrLf & "вида" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Код вида операции"
        ' VO is centred but given a width of 150, wider than the 80 used by the other code
        ' columns.
        gGridFrm321P_MONITOR(i).MappingName = "VO"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 18
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 18
        gGridFrm321P_MONITOR(i).NPP_User = 18
        gGridFrm321P_MONITOR(i).HeaderText = "Дополнительные" & vbCrLf & "коды вида" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дополнительные коды вида операции"
        ' DOP_V is left-aligned with no format, the same settings as the other text columns.
        gGridFrm321P_MONITOR(i).MappingName = "DOP_V"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 19
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 19
        gGridFrm321P_MONITOR(i).NPP_User = 19
        ' This header has a space before its first vbCrLf, while HeaderText_User has a single
        ' space at that point. So the two strings differ by more than the line breaks.
        gGridFrm321P_MONITOR(i).HeaderText = "Номер " & vbCrLf & "платежного" & vbCrLf & "поручения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер платежного поручения"
        gGridFrm321P_MONITOR(i).MappingName = "NUM_PAY_D"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 20
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 20
        gGridFrm321P_MONITOR(i).NPP_User = 20
        gGridFrm321P_MONITOR(i).HeaderText = "Дата" & vbCrLf & "платежного" & vbCrLf & "поручения"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дата платежного поручения"
        ' DATE_PAY_D uses the same date format and centring as the other date columns.
        gGridFrm321P_MONITOR(i).MappingName = "DATE_PAY_D"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = "dd.MM.yyyy"
        gGridFrm321P_MONITOR(i).Enabled = True


        ' 21
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 21
        gGridFrm321P_MONITOR(i).NPP_User = 21
        ' This header has no vbCrLf, so HeaderText and HeaderText_User are identical. Its width of
        ' 400 is the largest in the layout.
        gGridFrm321P_MONITOR(i).HeaderText = "Описание"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Описание"
        gGridFrm321P_MONITOR(i).MappingName = "P_NOTES"
        gGridFrm321P_MONITOR(i).Width = 400
        gGridFrm321P_MONITOR(i).Width_User = 400
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  22
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 22
        gGridFrm321P_MONITOR(i).NPP_User = 22
        gGridFrm321P_MONITOR(i).HeaderText = "Источник" & vbCrLf & "информации"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Источник информации"
        ' TYPE_DOC takes the common left-aligned, unformatted text settings with width 150.
        gGridFrm321P_MONITOR(i).MappingName = "TYPE_DOC"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        '  23
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 23
        gGridFrm321P_MONITOR(i).NPP_User = 23
        gGridFrm321P_MONITOR(i).HeaderText = "Иностранный" & vbCrLf & "Контрагент"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Иностранный Контрагент"
        ' NAMEP is given 150, narrower than the 200 of NAMER.
        gGridFrm321P_MONITOR(i).MappingName = "NAMEP"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  24
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 24
        gGridFrm321P_MONITOR(i).NPP_User = 24
        gGridFrm321P_MONITOR(i).HeaderText = "Номер" & vbCrLf & "Справки"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер Справки"
        ' SPR_NUMBER and SPR_NPP share width 70 and centring, the same settings as the
        ' PR_TO_PERENOS column.
        gGridFrm321P_MONITOR(i).MappingName = "SPR_NUMBER"
        gGridFrm321P_MONITOR(i).Width = 70
        gGridFrm321P_MONITOR(i).Width_User = 70
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        '  25
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 25
        gGridFrm321P_MONITOR(i).NPP_User = 25
        gGridFrm321P_MONITOR(i).HeaderText = "Номер" & vbCrLf & "строки" & vbCrLf & "в Справке"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер строки в Справке"
        gGridFrm321P_MONITOR(i).MappingName = "SPR_NPP"
        gGridFrm321P_MONITOR(i).Width = 70
        gGridFrm321P_MONITOR(i).Width_User = 70
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  26
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 26
        gGridFrm321P_MONITOR(i).NPP_User = 26
        gGridFrm321P_MONITOR(i).HeaderText = "Номер" & vbCrLf & "платежа"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер платежа"
        ' The string "NPP" here is a field key for the data. It is independent of the NPP property
        ' set to 26 just above, and changing one does not affect the other.
        gGridFrm321P_MONITOR(i).MappingName = "NPP"
        ' At 55 this is one of the narrowest visible columns. Only NSET at 50 is narrower.
        gGridFrm321P_MONITOR(i).Width = 55
        gGridFrm321P_MONITOR(i).Width_User = 55
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  27
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 27
        gGridFrm321P_MONITOR(i).NPP_User = 27
        gGridFrm321P_MONITOR(i).HeaderText = "Дата" & vbCrLf & "платежа"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дата платежа"
        ' D_REFER is a date column with the shared "dd.MM.yyyy" format. N_REFER below is plain
        ' left-aligned text.
        gGridFrm321P_MONITOR(i).MappingName = "D_REFER"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = "dd.MM.yyyy"
        gGridFrm321P_MONITOR(i).Enabled = True

        '  28
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 28
        gGridFrm321P_MONITOR(i).NPP_User = 28
        gGridFrm321P_MONITOR(i).HeaderText = "Номер" & vbCrLf & "референса"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер референса"
        gGridFrm321P_MONITOR(i).MappingName = "N_REFER"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        '  29
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 29
        gGridFrm321P_MONITOR(i).NPP_User = 29
        ' This header also has no line break. Entry 30 for D_PS starts a new line before the same
        ' parenthesised part.
        gGridFrm321P_MONITOR(i).HeaderText = "Номер УК ( ПС )"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Номер УК ( ПС )"
        gGridFrm321P_MONITOR(i).MappingName = "N_PS"
        gGridFrm321P_MONITOR(i).Width = 150
        gGridFrm321P_MONITOR(i).Width_User = 150
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        '  30
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 30
        gGridFrm321P_MONITOR(i).NPP_User = 30
        gGridFrm321P_MONITOR(i).HeaderText = "Дата" & vbCrLf & "УК ( ПС )"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Дата УК ( ПС )"
        gGridFrm321P_MONITOR(i).MappingName = "D_PS"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Center
        gGridFrm321P_MONITOR(i).Format = "dd.MM.yyyy"
        gGridFrm321P_MONITOR(i).Enabled = True

        '  31
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 31
        gGridFrm321P_MONITOR(i).NPP_User = 31
        gGridFrm321P_MONITOR(i).HeaderText = "Признак" & vbCrLf & "конверсионной" & vbCrLf & "операции"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Признак конверсионной операции"
        gGridFrm321P_MONITOR(i).MappingName = "PR_CON"
        ' PR_CON is left-aligned, unlike the centred PR_TO_PERENOS column that also has a
        ' flag-like name.
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True


        '  32
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 32
        gGridFrm321P_MONITOR(i).NPP_User = 32
        gGridFrm321P_MONITOR(i).HeaderText = "Ф.И.О." & vbCrLf & "Пользователя"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Ф.И.О. Пользователя"
        ' UID_NAME is given only 100, so long values may not fit at the default width.
        gGridFrm321P_MONITOR(i).MappingName = "UID_NAME"
        gGridFrm321P_MONITOR(i).Width = 100
        gGridFrm321P_MONITOR(i).Width_User = 100
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  33
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 33
        gGridFrm321P_MONITOR(i).NPP_User = 33
        gGridFrm321P_MONITOR(i).HeaderText = "Сетевой" & vbCrLf & "номер" & vbCrLf & "Пользователя"
        gGridFrm321P_MONITOR(i).HeaderText_User = "Сетевой номер Пользователя"
        gGridFrm321P_MONITOR(i).MappingName = "NSET"
        ' NSET has the smallest non-zero width in the layout, 50.
        gGridFrm321P_MONITOR(i).Width = 50
        gGridFrm321P_MONITOR(i).Width_User = 50
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = True

        '  34 
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 34
        gGridFrm321P_MONITOR(i).NPP_User = 34
        ' Entries 34 to 36 copy the pattern of entry 0: the header equals the mapping name, the
        ' width is zero and Enabled is False. They still take part in the layout, so their mapped
        ' fields travel with the grid's data even though they are given no width.
        gGridFrm321P_MONITOR(i).HeaderText = "CHECK321P"
        gGridFrm321P_MONITOR(i).HeaderText_User = "CHECK321P"
        gGridFrm321P_MONITOR(i).MappingName = "CHECK321P"
        gGridFrm321P_MONITOR(i).Width = 0
        gGridFrm321P_MONITOR(i).Width_User = 0
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        ' Enabled is False here, as on entries 0, 35 and 36. These are the only entries with
        ' Enabled set to False.
        gGridFrm321P_MONITOR(i).Enabled = False

        '  35
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 35
        gGridFrm321P_MONITOR(i).NPP_User = 35
        gGridFrm321P_MONITOR(i).HeaderText = "CHECK321P_IN_PART"
        gGridFrm321P_MONITOR(i).HeaderText_User = "CHECK321P_IN_PART"
        gGridFrm321P_MONITOR(i).MappingName = "CHECK321P_IN_PART"
        gGridFrm321P_MONITOR(i).Width = 0
        gGridFrm321P_MONITOR(i).Width_User = 0
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = False


        '  36
        ReDim Preserve gGridFrm321P_MONITOR(UBound(gGridFrm321P_MONITOR) + 1)
        ' PARTNER_ID is the last filled entry, at index 36. A column added after this block takes
        ' index 37, and the default slot moves up to index 38.
        i = UBound(gGridFrm321P_MONITOR) - 1
        gGridFrm321P_MONITOR(i).NPP = 36
        gGridFrm321P_MONITOR(i).NPP_User = 36
        gGridFrm321P_MONITOR(i).HeaderText = "PARTNER_ID"
        gGridFrm321P_MONITOR(i).HeaderText_User = "PARTNER_ID"
        gGridFrm321P_MONITOR(i).MappingName = "PARTNER_ID"
        gGridFrm321P_MONITOR(i).Width = 0
        gGridFrm321P_MONITOR(i).Width_User = 0
        gGridFrm321P_MONITOR(i).Alignment = HorizontalAlignment.Left
        gGridFrm321P_MONITOR(i).Format = ""
        gGridFrm321P_MONITOR(i).Enabled = False

        ' Called last, so the routine receives the array with all 37 entries and their default and
        ' _User values already set. Because arrays are reference types, any element changes it
        ' makes go into the same array the rest of the module reads. The first argument is the
        ' only thing that tells it which grid this layout belongs to.
        GetIniValuesTSForGrids("Frm321P_MONITOR", gGridFrm321P_MONITOR)

    End Sub


End Module
