' Builds the default column layout for a 27-column grid in the array gGridFrm321P_NOTSEND, which
' outlives the call, and then passes that array with the key "Frm321P_NOTSEND" to
' GetIniValuesTSForGrids. Each column is appended by growing the array one slot and filling the
' slot just before the new last one. As a result, columns land at indexes 0 through 26 in the
' order written, and each one's NPP equals its index. Every column gets a display header, a
' single-line _User header, a mapping name, width, alignment, format string and Enabled flag, and
' each _User field starts equal to its default. The six leading identifier columns and PARTNER_ID
' get width 0 and Enabled False; every other column has a positive width and is enabled, except
' PR_TO_REP.
Imports BCCAS.Net
Imports BCCAS.Structs
Imports VK.Classes
Imports BCCAS

Partial Module TSGrids

#Region "frms_NOTSEND"

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the rebuilt array plus whatever
    ''' the final GetIniValuesTSForGrids call does with it. Each call starts over from the
    ''' truncation on the next line, so calling it twice rebuilds the same 27 columns rather than
    ''' appending a second set.
    ''' </summary>
    Public Sub MakeTSForGridFrm321P_NOTSEND()
        ' Creates the array, or cuts it down, to a single slot at index 0. Preserve keeps element
        ' 0 from any earlier build, and the first column block then overwrites the fields it
        ' assigns there. Slots above 0 from an earlier call are dropped.
        ReDim Preserve gGridFrm321P_NOTSEND(0)
        ' Index of the slot the current block fills; each block recomputes it from UBound after
        ' growing the array.
        Dim itm As Integer = 0

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        ' NPP and NPP_User are set to the same number as itm in every block. Inserting a column in
        ' the middle therefore means renumbering every block after it to keep NPP equal to the
        ' index.
        gGridFrm321P_NOTSEND(itm).NPP = 0
        gGridFrm321P_NOTSEND(itm).NPP_User = 0
        ' For the identifier columns the header, the _User header and the mapping name are all the
        ' same plain field name.
        gGridFrm321P_NOTSEND(itm).HeaderText = "RESIDENT_ID"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "RESIDENT_ID"
        gGridFrm321P_NOTSEND(itm).MappingName = "RESIDENT_ID"
        ' Width 0 together with Enabled False marks this column the same way as the other leading
        ' identifier columns and PARTNER_ID. They stay in the array with a mapping name but get no
        ' width.
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        ' An empty string means no format pattern is given; only the date columns and the two
        ' amount columns set one.
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 1
        gGridFrm321P_NOTSEND(itm).NPP_User = 1
        gGridFrm321P_NOTSEND(itm).HeaderText = "OPL_ID"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "OPL_ID"
        gGridFrm321P_NOTSEND(itm).MappingName = "OPL_ID"
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 2
        gGridFrm321P_NOTSEND(itm).NPP_User = 2
        gGridFrm321P_NOTSEND(itm).HeaderText = "PS_ID"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "PS_ID"
        gGridFrm321P_NOTSEND(itm).MappingName = "PS_ID"
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 3
        gGridFrm321P_NOTSEND(itm).NPP_User = 3
        gGridFrm321P_NOTSEND(itm).HeaderText = "SPR_NUMBER"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "SPR_NUMBER"
        gGridFrm321P_NOTSEND(itm).MappingName = "SPR_NUMBER"
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 4
        gGridFrm321P_NOTSEND(itm).NPP_User = 4
        gGridFrm321P_NOTSEND(itm).HeaderText = "SPR_NPP"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "SPR_NPP"
        gGridFrm321P_NOTSEND(itm).MappingName = "SPR_NPP"
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 5
        gGridFrm321P_NOTSEND(itm).NPP_User = 5
        gGridFrm321P_NOTSEND(itm).HeaderText = "ZAPROS_KFM_ALL_ID"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "ZAPROS_KFM_ALL_ID"
        gGridFrm321P_NOTSEND(itm).MappingName = "ZAPROS_KFM_ALL_ID"
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 6
        gGridFrm321P_NOTSEND(itm).NPP_User = 6
        ' The display header is split into three lines with vbCrLf, while the _User header on the
        ' next line joins the same words with spaces.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Отметка" & vbCrLf & "о включении" & vbCrLf & "в ОЭС"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Отметка о включении в ОЭС"
        gGridFrm321P_NOTSEND(itm).MappingName = "PR_TO_REP"
        ' First column with a nonzero width; the columns from here through NSET all get positive
        ' widths.
        gGridFrm321P_NOTSEND(itm).Width = 55
        gGridFrm321P_NOTSEND(itm).Width_User = 55
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        ' PR_TO_REP is the only column with a positive width that is still set to Enabled False.
        gGridFrm321P_NOTSEND(itm).Enabled = False

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 7
        gGridFrm321P_NOTSEND(itm).NPP_User = 7
        ' The display header keeps a trailing space before the line break. The _User header has a
        ' single space between the words, so the two strings are not simply each other with vbCrLf
        ' swapped for a space.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Наименование " & vbCrLf & "Клиента Банка"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Наименование Клиента Банка"
        gGridFrm321P_NOTSEND(itm).MappingName = "NAMER"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 8
        gGridFrm321P_NOTSEND(itm).NPP_User = 8
        gGridFrm321P_NOTSEND(itm).HeaderText = "№ п/п" & vbCrLf & "сведений"
        ' Here the _User header adds a parenthetical that the display header lacks, so _User text
        ' can be longer than the joined display header.
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "№ п/п (порядковый номер сведений)"
        gGridFrm321P_NOTSEND(itm).MappingName = "NUMB_P"
        gGridFrm321P_NOTSEND(itm).Width = 60
        gGridFrm321P_NOTSEND(itm).Width_User = 60
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 9
        gGridFrm321P_NOTSEND(itm).NPP_User = 9
        gGridFrm321P_NOTSEND(itm).HeaderText = "№ п/п" & vbCrLf & "платежа"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "№ п/п платежа"
        gGridFrm321P_NOTSEND(itm).MappingName = "OPLATA_NPP"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 10
        gGridFrm321P_NOTSEND(itm).NPP_User = 10
        ' Centre alignment is used for codes, numbers-as-labels and dates; free text is
        ' left-aligned, and only the two amount columns are right-aligned.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Направление" & vbCrLf & "платежа"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Направление платежа"
        gGridFrm321P_NOTSEND(itm).MappingName = "DIRECTION"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 11
        gGridFrm321P_NOTSEND(itm).NPP_User = 11
        gGridFrm321P_NOTSEND(itm).HeaderText = "Дата" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Дата операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "DATA"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        ' Custom .NET date pattern: two-digit day, dot, two-digit month, dot, four-digit year. The
        ' same pattern is repeated on DATE_S and DATE_PAY_D.
        gGridFrm321P_NOTSEND(itm).Format = "dd.MM.yyyy"
        gGridFrm321P_NOTSEND(itm).Enabled = True

        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 12
        gGridFrm321P_NOTSEND(itm).NPP_User = 12
        ' Same width, alignment and date pattern as DATA, so the two date columns render alike.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Дата" & vbCrLf & "выявления" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Дата выявления операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "DATE_S"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = "dd.MM.yyyy"
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 13
        gGridFrm321P_NOTSEND(itm).NPP_User = 13
        ' Width 80 is narrower than the neighbouring 100-wide columns, because the header here is
        ' split over three short lines.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Код валюты операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "CURREN"
        gGridFrm321P_NOTSEND(itm).Width = 80
        gGridFrm321P_NOTSEND(itm).Width_User = 80
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 14
        gGridFrm321P_NOTSEND(itm).NPP_User = 14
        gGridFrm321P_NOTSEND(itm).HeaderText = "Сумма" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Сумма операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "SUM"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        ' Right alignment is used only for this column and SUME, so amounts line up on their
        ' decimal places.
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Right
        ' Standard .NET numeric format with two decimals and group separators; for example, 1234.5
        ' shows as 1,234.50 under the invariant culture, and the separators follow the current
        ' culture.
        gGridFrm321P_NOTSEND(itm).Format = "N2"
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 15
        gGridFrm321P_NOTSEND(itm).NPP_User = 15
        gGridFrm321P_NOTSEND(itm).HeaderText = "Сумма" & vbCrLf & "операции" & vbCrLf & "в рублях"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Сумма операции в рублях"
        gGridFrm321P_NOTSEND(itm).MappingName = "SUME"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Right
        ' Same N2 format and right alignment as SUM, so both amounts display with two decimals.
        gGridFrm321P_NOTSEND(itm).Format = "N2"
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 16
        gGridFrm321P_NOTSEND(itm).NPP_User = 16
        gGridFrm321P_NOTSEND(itm).HeaderText = "Код" & vbCrLf & "вида" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Код вида операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "VO"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 17
        gGridFrm321P_NOTSEND(itm).NPP_User = 17
        ' Unlike the centred VO column before it, the additional codes are left-aligned, as are
        ' the other free-text columns.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Дополнительные" & vbCrLf & "коды вида" & vbCrLf & "операции"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Дополнительные коды вида операции"
        gGridFrm321P_NOTSEND(itm).MappingName = "DOP_V"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 18
        gGridFrm321P_NOTSEND(itm).NPP_User = 18
        gGridFrm321P_NOTSEND(itm).HeaderText = "Номер" & vbCrLf & "платежного" & vbCrLf & "поручения"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Номер платежного поручения"
        gGridFrm321P_NOTSEND(itm).MappingName = "NUM_PAY_D"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 19
        gGridFrm321P_NOTSEND(itm).NPP_User = 19
        gGridFrm321P_NOTSEND(itm).HeaderText = "Дата" & vbCrLf & "платежного" & vbCrLf & "поручения"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Дата платежного поручения"
        gGridFrm321P_NOTSEND(itm).MappingName = "DATE_PAY_D"
        gGridFrm321P_NOTSEND(itm).Width = 100
        gGridFrm321P_NOTSEND(itm).Width_User = 100
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        ' Third column using the dd.MM.yyyy pattern; keep it in step with DATA and DATE_S if the
        ' date display changes.
        gGridFrm321P_NOTSEND(itm).Format = "dd.MM.yyyy"
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 20
        gGridFrm321P_NOTSEND(itm).NPP_User = 20
        gGridFrm321P_NOTSEND(itm).HeaderText = "Назначение" & vbCrLf & "платежа"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Назначение платежа"
        gGridFrm321P_NOTSEND(itm).MappingName = "PRIM"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 21
        gGridFrm321P_NOTSEND(itm).NPP_User = 21
        gGridFrm321P_NOTSEND(itm).HeaderText = "Дополнительная" & vbCrLf & "информация"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Дополнительная информация"
        gGridFrm321P_NOTSEND(itm).MappingName = "DESCR"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 22
        gGridFrm321P_NOTSEND(itm).NPP_User = 22
        ' At 230 this is the widest column in the layout.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Источник" & vbCrLf & "информации"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Источник информации"
        gGridFrm321P_NOTSEND(itm).MappingName = "TYPE_DOC"
        gGridFrm321P_NOTSEND(itm).Width = 230
        gGridFrm321P_NOTSEND(itm).Width_User = 230
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 23
        gGridFrm321P_NOTSEND(itm).NPP_User = 23
        gGridFrm321P_NOTSEND(itm).HeaderText = "Статус" & vbCrLf & "информации"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Статус информации"
        ' The mapping name PR_USER_ADD differs from the field-style names of the neighbouring
        ' columns, so the header text and the mapping name must be changed separately.
        gGridFrm321P_NOTSEND(itm).MappingName = "PR_USER_ADD"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Center
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        '-----------------------------------
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 24
        gGridFrm321P_NOTSEND(itm).NPP_User = 24
        gGridFrm321P_NOTSEND(itm).HeaderText = "Сетевой" & vbCrLf & "номер" & vbCrLf & "Пользователя"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Сетевой номер Пользователя"
        gGridFrm321P_NOTSEND(itm).MappingName = "NSET"
        ' At 50, NSET is the narrowest column with a positive width, narrower even than PR_TO_REP
        ' at 55.
        gGridFrm321P_NOTSEND(itm).Width = 50
        gGridFrm321P_NOTSEND(itm).Width_User = 50
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        ' PARTNER_ID sits at index 25, between the last visible column NSET and NAMEP. Moving it
        ' changes NAMEP's index, which must then be renumbered.
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 25
        gGridFrm321P_NOTSEND(itm).NPP_User = 25
        gGridFrm321P_NOTSEND(itm).HeaderText = "PARTNER_ID"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "PARTNER_ID"
        gGridFrm321P_NOTSEND(itm).MappingName = "PARTNER_ID"
        ' Like the leading identifier columns, PARTNER_ID gets zero width and Enabled False while
        ' remaining in the array under its mapping name.
        gGridFrm321P_NOTSEND(itm).Width = 0
        gGridFrm321P_NOTSEND(itm).Width_User = 0
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = False


        ' Last column block. After this ReDim UBound is 27 and itm is 26, leaving index 27 as the
        ' unfilled trailing slot.
        ReDim Preserve gGridFrm321P_NOTSEND(UBound(gGridFrm321P_NOTSEND) + 1)
        itm = UBound(gGridFrm321P_NOTSEND) - 1
        gGridFrm321P_NOTSEND(itm).NPP = 26
        gGridFrm321P_NOTSEND(itm).NPP_User = 26
        ' NAMEP is the final visible column, placed after the hidden PARTNER_ID rather than beside
        ' NAMER.
        gGridFrm321P_NOTSEND(itm).HeaderText = "Иностранный" & vbCrLf & "Контрагент"
        gGridFrm321P_NOTSEND(itm).HeaderText_User = "Иностранный Контрагент"
        gGridFrm321P_NOTSEND(itm).MappingName = "NAMEP"
        gGridFrm321P_NOTSEND(itm).Width = 150
        gGridFrm321P_NOTSEND(itm).Width_User = 150
        gGridFrm321P_NOTSEND(itm).Alignment = HorizontalAlignment.Left
        gGridFrm321P_NOTSEND(itm).Format = ""
        gGridFrm321P_NOTSEND(itm).Enabled = True

        ' Runs only after all 27 columns have their defaults, passing the section key
        ' "Frm321P_NOTSEND" and the whole array. A column appended after this line would be added
        ' only after that call had already run.
        GetIniValuesTSForGrids("Frm321P_NOTSEND", gGridFrm321P_NOTSEND)
    End Sub

#End Region

End Module
