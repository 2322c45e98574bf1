' Validates and reports on a transfer of data from one bank client to another within this form.
' Check runs an ordered series of pre-transfer checks and prompts, and in contract mode it calls
' CheckingForDuplicates to compare the chosen contracts with those the target client already
' holds. GetError turns a numeric return code into a readable message, and GetInfDiffForDog
' renders before and after counts for both clients as a fixed-width text table. RefreshForms
' reloads the MDI list forms and the main action menu. These methods share state through the form
' fields _resident_id_from and _resident_id_to and through the GridUK and GridDogovor grids.
Imports System.Text


Partial Public Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

#Region " Перенос информации от Клиент - Клиент : Functions Private "
    ''' <summary>
    ''' Builds a monospaced text table with one row per category of information. Each row shows six
    ''' cells: the source client's before, after and difference counts, then the same three for the
    ''' target client. The result is a single multi-line string.
    ''' </summary>
    Private Function GetInfDiffForDog(ByVal From_Befor As gCountInf, ByVal From_After As gCountInf, _
                                      ByVal To_Befor As gCountInf, ByVal To_After As gCountInf) As String
        ' The header lines, separators and data rows are all drawn to the same fixed width, so the
        ' vertical bars line up only in a monospaced font.
        Dim strNew As New StringBuilder
        strNew.AppendLine("Информационный состав у Клиентов Банка до и после переноса информации :")
        strNew.AppendLine("")
        strNew.AppendLine("---------------------------------------------------------------------------------------------------")
        strNew.AppendLine("| № |  Наименование переносимой информации  | Клиент Банка, от которого| Клиент Банка, к которому |")
        strNew.AppendLine("|п/п|                                       |  переносится информация  |  переносится информация  |")
        ' The two client columns are each split into three 8-character cells: before, after and
        ' difference.
        strNew.AppendLine("|   |                                       |--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("|   |                                       |   до   |  после | разница|   до   |  после | разница|")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' The two difference cells are computed in opposite directions so that both come out
        ' positive for a normal transfer. For the source client it is before minus after (what was
        ' removed), and for the target client it is after minus before (what was added). For
        ' example, source 12 → 9 and target 4 → 7 both show 3.
        strNew.AppendLine("| 1 | Иностранные Контрагенты               | " & CStr(From_Befor.COUNT_PARTNER).PadLeft(6) & " | " & CStr(From_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PARTNER - From_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_After.COUNT_PARTNER - To_Befor.COUNT_PARTNER).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("| 2 | Счета                                 | " & CStr(From_Befor.COUNT_SCHET).PadLeft(6) & " | " & CStr(From_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SCHET - From_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_After.COUNT_SCHET - To_Befor.COUNT_SCHET).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("| 3 | Контракты (договоры)                  | " & CStr(From_Befor.COUNT_DOGOVOR_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_DOGOVOR_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_DOGOVOR_ALL - From_After.COUNT_DOGOVOR_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_DOGOVOR_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_ALL - To_Befor.COUNT_DOGOVOR_ALL).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' Rows numbered 3.1 and 3.2 are labelled as the "with УНК" and "without УНК" parts of row
        ' 3. They use separate counters, and the table does not check that they add up to row 3.
        strNew.AppendLine("|3.1| в том числе: с УНК                    | " & CStr(From_Befor.COUNT_DOGOVOR_UNK).PadLeft(6) & " | " & CStr(From_After.COUNT_DOGOVOR_UNK).PadLeft(6) & " | " & CStr(From_Befor.COUNT_DOGOVOR_UNK - From_After.COUNT_DOGOVOR_UNK).PadLeft(6) & " | " & CStr(To_Befor.COUNT_DOGOVOR_UNK).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_UNK).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_UNK - To_Befor.COUNT_DOGOVOR_UNK).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("|3.2| в том числе: без УНК                  | " & CStr(From_Befor.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " | " & CStr(From_After.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " | " & CStr(From_Befor.COUNT_DOGOVOR_NO_UNK - From_After.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " | " & CStr(To_Befor.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " | " & CStr(To_After.COUNT_DOGOVOR_NO_UNK - To_Befor.COUNT_DOGOVOR_NO_UNK).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("| 4 | Платежи - всего                       | " & CStr(From_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_ALL - From_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_ALL - To_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' PadLeft(6) right-aligns each number inside its cell. A value longer than six characters,
        ' such as a large count or a long negative difference, is not truncated and pushes the
        ' border of that row out of line.
        strNew.AppendLine("|4.1| в том числе: Платежи по УК            | " & CStr(From_Befor.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_PS - From_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_PS - To_Befor.COUNT_OPLATA_PS).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("|4.2| в том числе: Платежи без УК           | " & CStr(From_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_NO_PS - From_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_NO_PS - To_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("| 5 | Подтверждающие документы - всего      | " & CStr(From_Befor.COUNT_PD_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_PD_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PD_ALL - From_After.COUNT_PD_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PD_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_ALL - To_Befor.COUNT_PD_ALL).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("|5.1| в том числе: ПД по УК                 | " & CStr(From_Befor.COUNT_PD_UK).PadLeft(6) & " | " & CStr(From_After.COUNT_PD_UK).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PD_UK - From_After.COUNT_PD_UK).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PD_UK).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_UK).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_UK - To_Befor.COUNT_PD_UK).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("|5.2| в том числе: ПД по контракту(договору)| " & CStr(From_Befor.COUNT_PD_DOG).PadLeft(6) & " | " & CStr(From_After.COUNT_PD_DOG).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PD_DOG - From_After.COUNT_PD_DOG).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PD_DOG).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_DOG).PadLeft(6) & " | " & CStr(To_After.COUNT_PD_DOG - To_Befor.COUNT_PD_DOG).PadLeft(6) & " |")
        strNew.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        strNew.AppendLine("| 6 | Электронные копии документов          | " & CStr(From_Befor.COUNT_GRAFIC_FILES).PadLeft(6) & " | " & CStr(From_After.COUNT_GRAFIC_FILES).PadLeft(6) & " | " & CStr(From_Befor.COUNT_GRAFIC_FILES - From_After.COUNT_GRAFIC_FILES).PadLeft(6) & " | " & CStr(To_Befor.COUNT_GRAFIC_FILES).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAFIC_FILES).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAFIC_FILES - To_Befor.COUNT_GRAFIC_FILES).PadLeft(6) & " |")
        strNew.AppendLine("---------------------------------------------------------------------------------------------------")
        ' The string already ends with a line break, because every line, including the closing
        ' border, is added with AppendLine.
        Return strNew.ToString

    End Function

    ''' <summary>
    ''' Translates a numeric return code into a user-facing message. Codes ending in 0 mostly mean
    ''' that transferring one kind of data failed, and the code 5 above each of them means that
    ''' writing the matching LOG_ table failed.
    ''' </summary>
    Private Function GetError(ByVal rc As Integer) As String
        ' The codes from 230 to 270 and from 370 upwards break the 0/5 pattern. They name a single
        ' table write or a deletion directly, and the 500s, 600s and 700s run in steps of 10 with
        ' gaps.
        Select Case rc
            Case 10
                Return "Не найден Клиент Банка, от которого переносится информация."
            Case 20
                Return "Не найден Клиент Банка, к  которому переносится информация."
            Case 30
                Return "Не найден ПС с указанным номером."
            Case 40
                Return "Не найден ПС с указанным номером для Клиента Банка, от которого переносится информация."
            Case 50
                Return "ПС с указанным номером уже есть для Клиента Банка, к которому переносится информация."
            Case 60
                Return "Ошибка при переносе информации об иностранном контрагенте Клиента Банка."
            Case 65
                Return "Ошибка при записи в таблицу LOG_IN_PART."
            Case 70
                Return "Ошибка при переносе информации о Банке иностранного контрагента."
            Case 75
                Return "Ошибка при записи в таблицу LOG_IN_PART_BANKS."
            Case 80
                Return "Ошибка при переносе информации Счёта."
            Case 85
                Return "Ошибка при записи в таблицу LOG_SCHET."
            Case 90
                Return "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
            Case 95
                Return "Ошибка при записи в таблицу LOG_UPOLNOMR."
            Case 100
                Return "Ошибка при переносе информации о Договоре."
            Case 105
                Return "Ошибка при записи в таблицу LOG_DOGOVOR."
            Case 110
                Return "Ошибка при переносе информации об основном Нерезиденте."
            Case 120
                Return "Ошибка при переносе информации Паспорта сделки."
            Case 125
                Return "Ошибка при записи в таблицу LOG_PS."
            Case 130
                Return "Ошибка при переносе информации разрешений на Паспорт сделки."
            Case 135
                Return "Ошибка при записи в таблицу LOG_RAZRESH."
            Case 140
                Return "Ошибка при переносе информации Займов."
            Case 145
                Return "Ошибка при записи в таблицу LOG_ZAIM."
            Case 150
                Return "Ошибка при переносе информации предыдущих условий контракта."
            Case 155
                Return "Ошибка при записи в таблицу LOG_KREDIT."
            Case 160
                Return "Ошибка при переносе информации Обеспечения исполнения обязательств."
            Case 165
                Return "Ошибка при записи в таблицу LOG_OBESPECH."
            Case 170
                Return "Ошибка при переносе информации Исполнения обязательств иным способом."
            Case 175
                Return "Ошибка при записи в таблицу LOG_ISPOLNEN."
            Case 180
                Return "Ошибка при переносе информации Траншей."
            Case 185
                Return "Ошибка при записи в таблицу LOG_TRANSH."
            Case 190
                Return "Ошибка при переносе информации Графиков платежей."
            Case 195
                Return "Ошибка при записи в таблицу LOG_GRAF_PLAT."
            Case 200
                Return "Ошибка при переносе информации Графиков возвратов."
            Case 205
                Return "Ошибка при записи в таблицу LOG_GRAF_VOZVR."
            Case 210
                Return "Ошибка при переносе информации об изменении задолженности в случаях изменения кода валюты цены кредитного договора."
            Case 215
                Return "Ошибка при записи в таблицу LOG_PS_IZMEN_ZADOL."
            Case 220
                Return "Ошибка при переносе информации о переоформлениях ПС."
            Case 225
                Return "Ошибка при записи в таблицу LOG_PS_MOD."
            Case 230
                Return "Ошибка при записи в таблицу PS_PEREVOD."
            Case 240
                Return "Ошибка при записи в таблицу PS_IV_I."
            Case 250
                Return "Ошибка при записи в таблицу PS_IV_I_VBK."
            Case 260
                Return "Ошибка при записи в таблицу PS_IV_II."
            Case 270
                Return "Ошибка при записи в таблицу PS_IV_II_VBK."
            Case 280
                Return "Ошибка при переносе информации Платежей."
            Case 285
                Return "Ошибка при записи в таблицу LOG_OPLATA."
            Case 290
                Return "Ошибка при переносе информации Платежей в других банках."
            Case 295
                Return "Ошибка при записи в таблицу LOG_OPLATA_VBK."
            Case 300
                Return "Ошибка при переносе информации Справок о подтверждающих документах."
            Case 305
                Return "Ошибка при записи в таблицу LOG_SPR_CONFIRM."
            Case 310
                Return "Ошибка при переносе информации Справок о подтверждающих документах в других банках."
            Case 315
                Return "Ошибка при записи в таблицу LOG_SPR_CONFIRM_VBK."
            Case 320
                Return "Ошибка при переносе информации Справок о валютных операциях."
            Case 325
                Return "Ошибка при записи в таблицу LOG_SPR_VAL_OPR."
            Case 330
                Return "Ошибка при переносе информации Справок о поступлении валюты РФ."
            Case 335
                Return "Ошибка при записи в таблицу LOG_SPR_RUB."
            Case 340
                Return "Ошибка при переносе информации графических образов документов."
            Case 345
                Return "Ошибка при записи в таблицу LOG_GRAFIC_FILES."
            Case 350
                Return "Ошибка при переносе информации о выявленных нарушениях."
            Case 360
                Return "Ошибка при переносе информации о выявленных нарушениях, отравленных в ЦБ."
            Case 370
                Return "Ошибка при записи в таблицу KU_F665."
            Case 380
                Return "Ошибка при записи в таблицу KONTRAKT."
            Case 390
                Return "Ошибка при записи в таблицу SEND_LOG_PS."
            Case 400
                Return "Ошибка при записи в таблицу SEND_LOG_VBK."
            Case 410
                Return "Ошибка при записи в таблицу REZERV."
            Case 415
                Return "Ошибка при записи в таблицу LOG_REZERV."
            Case 420
                Return "Ошибка при записи в таблицу REZERV_V."
            Case 425
                Return "Ошибка при записи в таблицу LOG_REZERV_V."
            Case 430
                Return "Ошибка при записи в таблицу XML_VBK."
            Case 440
                Return "Ошибка при записи в таблицу ZARUBEZH_SCHET."
            Case 460
                Return "Ошибка при записи в таблицу GTD."
            Case 465
                Return "Ошибка при записи в таблицу GTD_ARJ_FTS_DETAILS."
            Case 470
                Return "Ошибка при записи в таблицу RASPRED_OPLATA_OPLATA."
            Case 480
                Return "Ошибка при записи в таблицу RASPRED_OPLATA_SPR_CONFIRM."
            Case 490
                Return "Ошибка при записи в таблицу P364_DETAILS."
            Case 500
                Return "Ошибка при записи в таблицу ZAPROS_FTS_DETAILS."
            Case 505
                Return "Ошибка при записи в таблицу LOG_IN_OUT."
            Case 510
                Return "Ошибка при удалении информации из таблицы ZAPROS_KFM_ALL."
            Case 520
                Return "Ошибка при удалении информации из таблицы ZAPROS_KFM_MONITOR."
            Case 580
                Return "Ошибка при удалении информации из таблицы REZERV_V."
            Case 590
                Return "Ошибка при удалении информации из таблицы REZERV."
            Case 600
                Return "Ошибка при удалении информации из таблицы LOG_GRAFIC_FILES."
            Case 610
                Return "Ошибка при удалении информации из таблицы GRAFIC_FILES."
            Case 620
                Return "Ошибка при удалении информации контракта (договора)."
            Case 700
                Return "Ошибка при записи в таблицу U4512_ECKR_DETAILS."
            Case 710
                Return "Ошибка при записи в таблицу U4512_ECVT_DETAILS."
            Case 720
                Return "Ошибка при записи в таблицу U4512_ESKR_DETAILS."
            Case 730
                Return "Ошибка при записи в таблицу U4512_ESVT_DETAILS."
            Case 800
                Return "Ошибка при записи в таблицу PS_SALDO_ZADOL."
            ' Any code not listed above is not lost: it is echoed back in the text. For example,
            ' rc = 999 gives "Необработанный код возврата : 999".
            Case Else
                Return "Необработанный код возврата : " & rc.ToString
        End Select

    End Function

    ''' <summary>
    ''' Reloads every open MDI list form so they reflect the changed data, then rebuilds the main
    ''' action menu. The order matters: the menu is refreshed last, after the lists it depends on
    ''' have reloaded.
    ''' </summary>
    Private Sub RefreshForms()
        Call FrmMDI_GROUPS.RefreshGroups(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_SCHET.RefreshSchet(BCCAS.Data.RowSelect.NewRow, Nothing, False)
        Call FrmMDI_IN_PART.RefreshInPart(BCCAS.Data.RowSelect.NewRow, Nothing, False)
        ' The foreign-partner banks list is the only one refreshed with RowSelect.CurrentRow;
        ' every other list here is passed RowSelect.NewRow.
        Call FrmMDI_IN_PART_BANKS.RefreshInPartBanks(BCCAS.Data.RowSelect.CurrentRow, Nothing, False)
        Call FrmMDI_UK.RefreshUK(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_DOGOVOR.RefreshDogovor(BCCAS.Data.RowSelect.NewRow, Nothing, Nothing, False)
        Call FrmMDI_OPLATA.RefreshOplata(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_VO.RefreshVO(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_SVO.RefreshSVO(BCCAS.Data.RowSelect.NewRow, Nothing, Nothing)
        Call FrmMDI_PD.RefreshPD(BCCAS.Data.RowSelect.NewRow, Nothing)
        Call FrmMDI_SPD.RefreshSPD(BCCAS.Data.RowSelect.NewRow, Nothing, Nothing, Nothing)
        Call FrmMDI_GRAFIC_FILES.RefreshGraficFiles(BCCAS.Data.RowSelect.NewRow, Nothing, True)
        ' This runs after all the list refreshes, so the menu state is computed against the
        ' reloaded lists.
        VK.FFrmMain.REFRESH_ACTION_MENU()
    End Sub
    ''' <summary>
    ''' Returns one line for each chosen contract of the source client that matches a contract
    ''' already held by the target client. A match requires the same number, date and main
    ''' non-resident name. An empty list means no matches were found, including the case where the
    ''' target's contracts could not be loaded.
    ''' </summary>
    Private Function CheckingForDuplicates() As List(Of String)

        Dim resu As New List(Of String)
        ' Reads the target client's contracts, not the source client's. The second argument is
        ' passed as True, and the rows must expose the N_KONTR, D_KONTR and IN_PART_NAMEP columns.
        Dim dt = DOGOVOR_SELECT(_resident_id_to, True)

        ' When the selection returns Nothing, the whole check is skipped and the empty list is
        ' returned, so Check goes on without a duplicate warning.
        If dt IsNot Nothing Then
            ' Only the rows the user has chosen in the contract grid are compared, not every row
            ' in the grid.
            For Each row As DataGridViewRow In GridDogovor.ChosenRows

                ' FormattedValue gives the text as shown in the grid, so these comparisons depend
                ' on how the grid formats its columns.
                Dim N_KONTR As String = row.Cells("N_KONTR").FormattedValue
                Dim D_KONTR As String = row.Cells("D_KONTR").FormattedValue
                Dim IN_PART_NAMEP As String = row.Cells("IN_PART_NAMEP").FormattedValue

                ' Contracts marked as having no number are never reported as duplicates, because
                ' many unrelated contracts share the same marker. The marker is compared
                ' case-insensitively in its three spellings, without trimming.
                If N_KONTR.ToUpper() <> "Б/Н" AndAlso N_KONTR.ToUpper() <> "Б\Н" AndAlso N_KONTR.ToUpper() <> "БН" Then

                    ' This text serves both as the line shown to the user and as the key used to
                    ' avoid reporting the same contract twice.
                    Dim s = String.Format("№ {0} от {1} с {2}", N_KONTR, D_KONTR, IN_PART_NAMEP)
                    ' If two chosen rows give the same text, the second is skipped without
                    ' scanning the target rows again.
                    If Not resu.Contains(s) Then
                        For Each r As DataRow In dt.Rows
                            ' All three fields are trimmed and upper-cased on both sides. For
                            ' example, a grid number "12a" matches a stored "12A ". The stored
                            ' date is formatted as dd.MM.yyyy, so it only matches if the grid also
                            ' displays D_KONTR in that pattern.
                            If r("N_KONTR").ToString().Trim().ToUpper() = N_KONTR.Trim().ToUpper() AndAlso
                            Format(r("D_KONTR"), "dd.MM.yyyy").Trim().ToUpper() = D_KONTR.Trim.ToUpper AndAlso
                            r("IN_PART_NAMEP").ToString().Trim().ToUpper() = IN_PART_NAMEP.Trim().ToUpper() Then
                                resu.Add(String.Format("№ {0} от {1} с {2}", N_KONTR, D_KONTR, IN_PART_NAMEP))
                                ' One match is enough to report a source contract, so the scan
                                ' over the target rows stops at the first hit.
                                Exit For
                            End If
                        Next
                    End If
                End If
            Next
        End If

        ' The entries are in the order of the chosen grid rows.
        Return resu
    End Function

    ''' <summary>
    ''' Runs the pre-transfer checks in a fixed order and returns True only if every check passes
    ''' and the user confirms. On each failure it shows an information message and returns False at
    ''' once, so later checks and prompts are not reached.
    ''' </summary>
    Private Function Check() As Boolean

        ' The stored source id must still equal the source combo's current selection. If the user
        ' picked another source client and the stored id does not match it, the transfer stops
        ' here.
        If _resident_id_from <> cmbResidentsFrom.SelectedValue Then
            BCCAS.Message.Information("Выберите Клиента Банка, от которого переносится информация.", Text)
            Return False
        End If

        ' Only the presence of a target selection is tested here; the target id itself is read
        ' from _resident_id_to below.
        If cmbResidentsTo.SelectedValue Is Nothing Then
            BCCAS.Message.Information("Выберите Клиента Банка, к которому переносится информация.", Text)
            Return False
        End If

        ' This compares the stored ids, not the combo values, so it relies on _resident_id_to
        ' being kept in step with cmbResidentsTo.
        If _resident_id_from = _resident_id_to Then
            BCCAS.Message.Information("Выбран один и тот же Клиент Банка.", Text)
            Return False
        End If

        ' An empty protocol path is reported separately from a missing directory. Its message also
        ' tells the user where in the settings menu the directory is set and that the transfer
        ' must then be repeated.
        If gPathProtokol.Length = 0 Then
            BCCAS.Message.Information("Не указан путь к каталогу протоколов.", "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & vbCrLf & "Повторите действия по переносу информации от одного Клиента Банка к другому Клиенту Банка.", Text)
            Return False
        End If

        ' The directory must already exist; Check does not create it.
        If Not System.IO.Directory.Exists(gPathProtokol) Then
            BCCAS.Message.Information("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", Text)
            Return False
        End If

        ' This is the default wording for the confirmation prompt, used when neither the УК mode
        ' nor the contract mode is selected.
        Dim str As String = "всю информацию"

        ' УК mode: the source client must have at least one УК in the grid, and at least one of
        ' them must be chosen.
        If rbUK.Checked Then
            If GridUK.Rows.Count = 0 Then
                BCCAS.Message.Information("У Клиента Банка, от которого переносится информация, не найдены УК.", Text)
                Return False
            End If
            If GridUK.ChosenRowCount = 0 Then
                BCCAS.Message.Information("Выберите УК для переноса информации.", Text)
                Return False
            End If

            ' The prompt says "all" only when the chosen count equals the grid's row count. For
            ' example, 3 chosen out of 3 gives "всем УК", and 2 out of 3 gives "выбранным УК".
            str = "информацию по " & If(GridUK.ChosenRowCount = GridUK.Rows.Count, "всем УК", "выбранным УК")

        End If

        ' Contract mode works on contracts without УНК. It needs a non-empty grid with at least
        ' one chosen row, and it adds a duplicate check that the user can override.
        If rbDogovor.Checked Then
            If GridDogovor.Rows.Count = 0 Then
                BCCAS.Message.Information("У Клиента Банка, от которого переносится информация, не найдены контракты (договоры) без УНК.", Text)
                Return False
            End If
            If GridDogovor.ChosenRowCount = 0 Then
                BCCAS.Message.Information("Выберите контракты (договоры) без УНК для переноса информации.", Text)
                Return False
            End If

            ' Duplicates do not block the transfer on their own. The user sees the list and
            ' chooses whether to go on.
            Dim res = CheckingForDuplicates()
            If res.Count > 0 Then
                ' Each duplicate is put on its own line using CR LF. Answering No aborts the
                ' transfer; any other answer continues to the final confirmation.
                If BCCAS.Message.Question(String.Format("У Клиента, от которого переносится информация, и Клиента, к которому переносится информация, обнаружены совпадения (номер, дата, наименование основного нерезидента) в следующих контрактах (договорах):" & vbCrLf + vbCrLf & "{0}", String.Join(Chr(13) & Chr(10), res)), "Продолжить перенос информации?", Text, True) = DialogResult.No Then
                    Return False
                End If
            End If

            ' The "all" or "selected" wording is chosen in the same way as in УК mode, with "без
            ' УНК" appended.
            str = "информацию по " & If(GridDogovor.ChosenRowCount = GridDogovor.Rows.Count, "всем контрактам (договорам)", "выбранным контрактам (договорам)") & " без УНК"

        End If

        ' Final confirmation: the prompt names the scope built above and shows both clients by
        ' their combo text. Answering No cancels the transfer.
        If BCCAS.Message.Question("Вы действительно хотите перенести " & str & "?", "Клиент Банка, от которого переносится информация :" & vbCrLf & cmbResidentsFrom.Text & vbCrLf & vbCrLf & "Клиент Банка, к  которому переносится информация :" & vbCrLf & cmbResidentsTo.Text, Text, True) = DialogResult.No Then
            Return False
        End If

        ' Reaching this point means every check passed and the user confirmed the transfer.
        Return True
    End Function

#End Region

End Class
