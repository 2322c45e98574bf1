' Builds the column layout for one data grid by filling the module-level array
' gGridFrmDOGOVOR_OPLATA with 39 column descriptors, in display order, all in a single method.
' Each descriptor pairs a data field name (MappingName) with a caption, a width, an alignment, a
' display format and an enabled flag. Each descriptor also has a second set of the same values
' with a _User suffix. Seven descriptors are given zero width and Enabled = False, and the other
' 32 are sized and enabled. Once the array is complete, it is passed with the key
' "FrmDOGOVOR_OPLATA" to GetIniValuesTSForGrids, so this method must run before anything reads the
' array.
Partial Module TSGrids

    ''' <summary>
    ''' Rebuilds the whole array on every call rather than adding to it, so calling it again gives
    ''' the same 39 entries in the same order. Column order is simply block order: to insert or move
    ''' a column, move its block and renumber NPP/NPP_User to match the new index.
    ''' </summary>
    Sub MakeTSForGridFrmDOGOVOR_OPLATA()

        ' Shrinks or creates the array at exactly one element (index 0) before any entries are
        ' added. This is what keeps a repeated call from growing the array past its normal size.
        ' Preserve keeps whatever old element 0 held, but the first block below overwrites every
        ' field of it anyway.
        ReDim Preserve gGridFrmDOGOVOR_OPLATA(0)
        ' z holds the index of the entry being filled. Each block recomputes it from UBound, so
        ' the starting value 0 is never used as an index.
        Dim z As Int32 = 0

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        ' UBound - 1 rather than UBound is what makes the fill lag one slot behind the growth.
        ' After the last block UBound is 39 and the entries sit at indexes 0 to 38. One trailing
        ' element therefore stays at its default field values, and any code that loops to UBound
        ' will meet it.
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        ' In every block NPP is set equal to the array index z (0 here, 38 in the last block).
        ' NPP_User starts with the same value. Keep the two in step with block order when editing.
        gGridFrmDOGOVOR_OPLATA(z).NPP = 0
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 0
        ' HeaderText and HeaderText_User are identical for the zero-width entries. For most
        ' visible entries, HeaderText breaks the caption with vbCrLf while HeaderText_User holds
        ' the same words on one line.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "RESIDENT_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "RESIDENT_ID"
        ' MappingName is the field name that ties this descriptor to a data column. Unlike the
        ' captions, it is a plain identifier, so renaming it changes which data the column shows
        ' rather than just its label.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "RESIDENT_ID"
        ' Width 0 together with Enabled = False below marks this entry as one of the seven
        ' non-displayed, non-editable entries. RESIDENT_ID, OPL_ID, SCHET_ID, PARTNER_ID,
        ' IN_PART_BANK_ID, PS_ID and KODV all follow this pattern.
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        ' Alignment uses the Windows Forms HorizontalAlignment enumeration. Left, Center and Right
        ' are all used in this method.
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        ' An empty Format string means no format pattern is applied to this column's values.
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        ' OPL_ID is the second leading zero-width, disabled entry, laid out exactly like
        ' RESIDENT_ID at index 0.
        gGridFrmDOGOVOR_OPLATA(z).NPP = 1
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 1
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "OPL_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "OPL_ID"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "OPL_ID"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 2
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 2
        ' The caption is split with vbCrLf into two lines, "№" and "п/п". HeaderText_User joins
        ' the same words with a space instead.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "№" & vbCrLf & "п/п"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "№ п/п"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "NPP"
        ' At width 50 this is one of the narrowest visible columns. PRIZ_OUT at index 18 is the
        ' only other visible column that narrow.
        gGridFrmDOGOVOR_OPLATA(z).Width = 50
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 50
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 3
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 3
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Направление" & vbCrLf & "платежа"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Направление платежа"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "DIRECTION"
        ' Width 60 is used only here. Every other visible column is 50, 80, 90, 100 or 150 wide.
        gGridFrmDOGOVOR_OPLATA(z).Width = 60
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 60
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 4
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 4
        ' This caption has no vbCrLf, so HeaderText and HeaderText_User are the same single-line
        ' string.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер Счёта"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер Счёта"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_SCHET"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 5
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 5
        ' This three-line caption is built from three pieces joined by vbCrLf. The single-line
        ' user caption is the same three pieces joined by spaces.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код вида" & vbCrLf & "валютной" & vbCrLf & "операции"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код вида валютной операции"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KODOP"
        gGridFrmDOGOVOR_OPLATA(z).Width = 90
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 90
        ' Center alignment is used for the code columns here and for the three date columns. Free
        ' text and identifiers stay Left, and amounts go Right.
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 6
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 6
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "платежа"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код валюты платежа"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "VALP"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 7
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 7
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Сумма" & vbCrLf & "платежа"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Сумма платежа"
        ' SUMP is the first of three amount columns (with SUMK and SUM_VAL). All three are
        ' right-aligned with the "N2" format.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "SUMP"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Right
        ' "N2" is the standard .NET numeric format: two decimal places plus group separators taken
        ' from the current culture. So 1234.5 appears as 1,234.50 under invariant-culture rules.
        gGridFrmDOGOVOR_OPLATA(z).Format = "N2"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 8
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 8
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код валюты" & vbCrLf & "цены" & vbCrLf & "контракта"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код валюты цены контракта"
        ' VALK, like VALP above it, is a centered 80-wide code column with no format.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "VALK"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 9
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 9
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Сумма в валюте" & vbCrLf & "цены" & vbCrLf & "контракта"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Сумма в валюте цены контракта"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "SUMK"
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Right
        ' SUMK uses the same right alignment and "N2" format as SUMP, but it is 100 wide instead
        ' of 80.
        gGridFrmDOGOVOR_OPLATA(z).Format = "N2"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 10
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 10
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Кросс" & vbCrLf & "курс"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Кросс курс"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KKURS"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Right
        ' KKURS is right-aligned like the amounts but has an empty Format. Its values therefore
        ' keep whatever precision they carry instead of being rounded to two decimals by "N2".
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 11
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 11
        ' This is one of the longer captions. It is split into three lines so it fits a 100-wide
        ' column.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код страны банка -" & vbCrLf & "получателя(отправителя)" & vbCrLf & "платежа"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код страны банка - получателя(отправителя) платежа"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KODS"
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 12
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 12
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер УК ( ПС )"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер УК ( ПС )"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_PS"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        ' N_PS is right-aligned while the N_PS_OLD column that follows is left-aligned. Alignment
        ' is set per entry, so changing one does not affect the other.
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Right
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 13
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 13
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер ПС," & vbCrLf & "оформленного" & vbCrLf & "до 18 июня 2004 г"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер ПС, оформленного до 18 июня 2004 г"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_PS_OLD"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 14
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 14
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Дата" & vbCrLf & "платежа"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Дата платежа"
        ' D_REFER is the first of four date columns (D_REFER, D_PLAT, D_DOPSOGL, D_VAL). Each is
        ' centered with the same date pattern.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "D_REFER"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        ' The "dd.MM.yyyy" custom pattern shows a two-digit day, a two-digit month and a
        ' four-digit year separated by dots. It ignores the culture's own short-date order.
        gGridFrmDOGOVOR_OPLATA(z).Format = "dd.MM.yyyy"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 15
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 15
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер" & vbCrLf & "референса"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер референса"
        ' N_REFER is a plain left-aligned text column, 80 wide, with no format.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_REFER"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 16
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 16
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Дата" & vbCrLf & "платёжного" & vbCrLf & "поручения"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Дата платёжного поручения"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "D_PLAT"
        gGridFrmDOGOVOR_OPLATA(z).Width = 90
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 90
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        ' D_PLAT repeats the D_REFER date settings but is 90 wide instead of 80, to fit its
        ' three-line caption.
        gGridFrmDOGOVOR_OPLATA(z).Format = "dd.MM.yyyy"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 17
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 17
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер" & vbCrLf & "платёжного" & vbCrLf & "поручения"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер платёжного поручения"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_PLAT"
        ' N_PLAT is 100 wide, between the 80 and 150 used by the other number-text columns.
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 18
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 18
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Признак" & vbCrLf & "проведения расчётов" & vbCrLf & "через иностранные банки"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Признак проведения расчётов через иностранные банки"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "PRIZ_OUT"
        ' The caption is three lines long but the column is only 50 wide, so the header text has
        ' far less room than in other entries.
        gGridFrmDOGOVOR_OPLATA(z).Width = 50
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 50
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 19
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 19
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Детализация " & vbCrLf & "кодов" & vbCrLf & "35010 и 35020"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Детализация кодов 35010 и 35020"
        ' The field name here is the bare word TYPE. The next entry's field, TYPE_99010, is a
        ' separate column, not a variant of this one.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "TYPE"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 20
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 20
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Детализация " & vbCrLf & "кода" & vbCrLf & "99010"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Детализация кода 99010"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "TYPE_99010"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True


        ' The block pattern carries on unchanged after the blank lines. Index and NPP are both 21.
        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 21
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 21
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер" & vbCrLf & "контракта" & vbCrLf & "до версии 8.0.0"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер контракта до версии 8.0.0"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_KONTR"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 22
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 22
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер" & vbCrLf & "контракта" & vbCrLf & "(договора)"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер контракта (договора)"
        ' N_KONTR_DOG is a different field from N_KONTR at index 21, even though both captions
        ' begin with the same word.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_KONTR_DOG"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 23
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 23
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Номер" & vbCrLf & "доп." & vbCrLf & "соглашения"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Номер доп. соглашения"
        ' N_DOPSOGL and D_DOPSOGL form a pair of adjacent columns, a text column followed by a
        ' date column.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "N_DOPSOGL"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 24
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 24
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Дата" & vbCrLf & "доп." & vbCrLf & "соглашения"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Дата доп. соглашения"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "D_DOPSOGL"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        ' This entry uses the same centered "dd.MM.yyyy" date settings as D_REFER, 80 wide.
        gGridFrmDOGOVOR_OPLATA(z).Format = "dd.MM.yyyy"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 25
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 25
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Примечание"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Примечание"
        ' PRIM is a general text column, left-aligned and 100 wide. PRIM_USLUG at index 35 is a
        ' separate text column.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "PRIM"
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 26
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 26
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код" & vbCrLf & "страны" & vbCrLf & "банка - нерезидента"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код страны банка - нерезидента"
        ' KODS_IN_BANK is left-aligned, unlike the KODS column at index 11, which is centered at
        ' the same width.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KODS_IN_BANK"
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 27
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 27
        ' SCHET_ID begins a run of three zero-width, disabled entries (27 to 29) placed among the
        ' visible columns. Their display position does not matter, but their index and NPP still
        ' do.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "SCHET_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "SCHET_ID"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "SCHET_ID"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 28
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 28
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "PARTNER_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "PARTNER_ID"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "PARTNER_ID"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 29
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 29
        ' IN_PART_BANK_ID is the last of this run of three. Its caption is the raw field name, as
        ' with every zero-width entry except KODV.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "IN_PART_BANK_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "IN_PART_BANK_ID"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "IN_PART_BANK_ID"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 30
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 30
        ' At 150 wide, this three-line caption is among the longest headers in the grid.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код вида работ," & vbCrLf & "услуг, результатов" & vbCrLf & "интеллектуальной деятельности"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код вида работ, услуг, результатов интеллектуальной деятельности"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "VID_USLUG"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 31
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 31
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Направление платежа" & vbCrLf & "при оплате работ, услуг," & vbCrLf & "результатов интеллектуальной деятельности"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Направление платежа при оплате работ, услуг, результатов интеллектуальной деятельности"
        ' VID_DIRECTION is a separate field from DIRECTION at index 3, even though both captions
        ' begin with the same words.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "VID_DIRECTION"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 32
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 32
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Дата" & vbCrLf & "валютирования"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Дата валютирования"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "D_VAL"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        ' D_VAL is the fourth date column. It follows the same centered "dd.MM.yyyy" pattern, 80
        ' wide.
        gGridFrmDOGOVOR_OPLATA(z).Format = "dd.MM.yyyy"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 33
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 33
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код валюты" & vbCrLf & "корреспондентского" & vbCrLf & "счёта"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код валюты корреспондентского счёта"
        ' KOD_VAL is a centered 80-wide code column, the same settings used for VALP and VALK.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KOD_VAL"
        gGridFrmDOGOVOR_OPLATA(z).Width = 80
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 80
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Center
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 34
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 34
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Сумма в валюте" & vbCrLf & "корреспондентского" & vbCrLf & "счета"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Сумма в валюте корреспондентского счета"""
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "SUM_VAL"
        gGridFrmDOGOVOR_OPLATA(z).Width = 100
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 100
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Right
        ' SUM_VAL is the third amount column, with the same right alignment, "N2" format and 100
        ' width as SUMK.
        gGridFrmDOGOVOR_OPLATA(z).Format = "N2"
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 35
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 35
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Примечание" & vbCrLf & "(оплата работ, услуг," & vbCrLf & "результатов интеллектуальной деятельности)"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Примечание (оплата работ, услуг, результатов интеллектуальной деятельности)"
        ' PRIM_USLUG is a 150-wide text column with a three-line caption. Its single-line
        ' HeaderText_User version is the longest user caption in the array.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "PRIM_USLUG"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 36
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 36
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Контрактный" & vbCrLf & "срок" & vbCrLf & "по платежу"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Контрактный срок по платежу"
        ' KONTR_SROK is stored as a plain left-aligned column with an empty Format, so no date or
        ' number pattern is applied to it.
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KONTR_SROK"
        gGridFrmDOGOVOR_OPLATA(z).Width = 150
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 150
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = True

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 37
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 37
        ' PS_ID returns to the zero-width, disabled pattern. It and KODV are the last two entries.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "PS_ID"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "PS_ID"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "PS_ID"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False

        ReDim Preserve gGridFrmDOGOVOR_OPLATA(UBound(gGridFrmDOGOVOR_OPLATA) + 1)
        z = UBound(gGridFrmDOGOVOR_OPLATA) - 1
        gGridFrmDOGOVOR_OPLATA(z).NPP = 38
        gGridFrmDOGOVOR_OPLATA(z).NPP_User = 38
        ' KODV is zero width and disabled like the ID entries, but unlike them its caption is
        ' descriptive text rather than its field name.
        gGridFrmDOGOVOR_OPLATA(z).HeaderText = "Код валюты счёта"
        gGridFrmDOGOVOR_OPLATA(z).HeaderText_User = "Код валюты счёта"
        gGridFrmDOGOVOR_OPLATA(z).MappingName = "KODV"
        gGridFrmDOGOVOR_OPLATA(z).Width = 0
        gGridFrmDOGOVOR_OPLATA(z).Width_User = 0
        gGridFrmDOGOVOR_OPLATA(z).Alignment = HorizontalAlignment.Left
        gGridFrmDOGOVOR_OPLATA(z).Format = ""
        ' After this block UBound is 39. The filled entries are indexes 0 to 38, and index 39
        ' holds default values.
        gGridFrmDOGOVOR_OPLATA(z).Enabled = False


        ' This call runs only after every entry is filled, so the routine receives the complete
        ' 39-entry array, including the trailing default element. The key string is the array's
        ' name without its gGrid prefix.
        GetIniValuesTSForGrids("FrmDOGOVOR_OPLATA", gGridFrmDOGOVOR_OPLATA)


    End Sub


End Module
